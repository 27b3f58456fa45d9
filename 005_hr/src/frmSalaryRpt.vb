Public Class frmSalaryRpt

    Private Sub frmSalaryRpt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtPeriodFm.Text = Format(Date.Now, "yyyyMM")
        txtPeriodTo.Text = txtPeriodFm.Text
        IniReportList(s_menu_print, "salary", AddressOf doReportMenuClick)
    End Sub

    Private Sub doReportMenuClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PrintRecords("Print_Salary", "", sender.ToString, GetType(frmShowSalary), "A.period", ">=", txtPeriodFm.Text, "A.period", "<=", txtPeriodTo.Text)
    End Sub
End Class
