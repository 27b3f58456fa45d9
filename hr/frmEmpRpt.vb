Public Class frmEmpRpt

    Private Sub frmEmpRpt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        IniReportList(s_menu_print, "emp", AddressOf doReportMenuClick)
    End Sub

    Private Sub doReportMenuClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PrintRecords("Print_Employee", "A.retire=0", sender.ToString, GetType(frmShowEmployee), "A.name", "like", txtFind.Text)
    End Sub
End Class
