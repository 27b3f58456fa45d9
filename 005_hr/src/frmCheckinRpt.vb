Public Class frmCheckinRpt

    Private Sub frmCheckinRpt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtPeriodFm.Text = Format(Date.Now, "yyyyMM")
        txtPeriodTo.Text = txtPeriodFm.Text
        IniReportList(s_menu_print, "checkin", AddressOf doReportMenuClick)
    End Sub

    ''' <summary>
    ''' The salary rows (attendance and pay) of the months from txtPeriodFm to txtPeriodTo (yyyyMM).
    ''' </summary>
    Private Sub doReportMenuClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PrintRecords("Print_Salary", "", sender.ToString, GetType(frmShowCheckIn), "A.period", ">=", txtPeriodFm.Text, "A.period", "<=", txtPeriodTo.Text)
    End Sub
End Class
