''' <summary>
''' On load, fills the print menu with the "retire" reports. Choosing one prints employee rows with
''' retire=1 whose name is like the find box text, and shows them in frmShowEmployee.
''' </summary>
Public Class frmRetireRpt

    Private Sub frmRetireRpt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        IniReportList(s_menu_print, "retire", AddressOf doReportMenuClick)
    End Sub

    Private Sub doReportMenuClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PrintRecords("Print_Employee", "A.retire=1", sender.ToString, GetType(frmShowEmployee), "A.name", "like", txtFind.Text)
    End Sub
End Class
