Public Class frmCheckinRptC

    Private Sub frmCheckinRptC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtPeriodFm.Text = Format(Date.Now, "yyyyMM")
        txtPeriodTo.Text = txtPeriodFm.Text
        IniReportList(s_menu_print, "checkinc", AddressOf doReportMenuClick)
    End Sub

    Private Sub doReportMenuClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        pub_tmpValueArr(1) = txtPeriodFm.Text
        pub_tmpValueArr(2) = txtPeriodTo.Text
        PrintRecords("Print_Salary", "", sender.ToString, GetType(frmShowCheckinC), "A.period", ">=", txtPeriodFm.Text, "A.period", "<=", txtPeriodTo.Text)
    End Sub
End Class
