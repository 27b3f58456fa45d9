''' <summary>
''' On load, lists the "salary" period reports, with frmShowSalary as their viewer.
''' </summary>
Public Class frmSalaryRpt

    Private Sub frmSalaryRpt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        IniPeriodReports("salary", GetType(frmShowSalary))
    End Sub
End Class
