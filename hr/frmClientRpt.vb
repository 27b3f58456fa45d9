''' <summary>
''' The clients' report: a report of the "client" list prints every client through Print_Client into frmShowReport.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmClientRpt
    Inherits frmRpt

    Private Sub InitializeComponent()
        Me.Text = "综合报表"
    End Sub

    Private Sub frmClientRpt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        IniReportList(s_menu_print, "client", AddressOf doReportMenuClick)
    End Sub

    Private Sub doReportMenuClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PrintRecords("Print_Client", "A.areacode=B.code", sender.ToString, GetType(frmShowReport))
    End Sub
End Class
