''' <summary>
''' The report forms of the months from txtPeriodFm to txtPeriodTo (yyyyMM, this month at first): a report
''' chosen under the print menu gets the salary rows (attendance and pay) of those months, and the C reports'
''' viewers read the months from pub_tmpValueArr(1) and (2).
''' </summary>
Public Class frmRptPeriod
    Dim PeriodViewForm As Type

    Protected Sub IniPeriodReports(ByVal TargetName As String, ByVal ViewForm As Type)
        txtPeriodFm.Text = Format(Date.Now, "yyyyMM")
        txtPeriodTo.Text = txtPeriodFm.Text
        PeriodViewForm = ViewForm
        IniReportList(s_menu_print, TargetName, AddressOf doReportMenuClick)
    End Sub

    Private Sub doReportMenuClick(ByVal sender As Object, ByVal e As EventArgs)
        pub_tmpValueArr(1) = txtPeriodFm.Text
        pub_tmpValueArr(2) = txtPeriodTo.Text
        PrintRecords("Print_Salary", "", sender.ToString, PeriodViewForm, "A.period", ">=", txtPeriodFm.Text, "A.period", "<=", txtPeriodTo.Text)
    End Sub
End Class
