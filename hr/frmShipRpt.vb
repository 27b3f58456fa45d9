''' <summary>
''' The delivery notes' report: a report of the "ship" list prints the lines of every note through Print_ship into
''' frmShowReport (its tables joined as frmShipAdd joins them for one note).
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmShipRpt
    Inherits frmRpt

    Private Sub InitializeComponent()
        Me.Text = "送货单综合报表"
    End Sub

    Private Sub frmShipRpt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        IniReportList(s_menu_print, "ship", AddressOf doReportMenuClick)
    End Sub

    Private Sub doReportMenuClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PrintRecords("Print_ship", "A.shipno=B.shipno and A.code=E.code and B.itemno=C.itemno and C.typecode=D.code", sender.ToString, GetType(frmShowReport))
    End Sub
End Class
