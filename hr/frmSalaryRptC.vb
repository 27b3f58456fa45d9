''' <summary>
''' On load, lists the "salaryc" period reports, with frmShowSalaryC as their viewer.
''' </summary>
Public Class frmSalaryRptC

    Private Sub frmSalaryRptC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        IniPeriodReports("salaryc", GetType(frmShowSalaryC))
    End Sub
End Class
