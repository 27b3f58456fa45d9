''' <summary>
''' Form opened from frmShipSummaryList's guide menu; InitializeComponent only sets its caption.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmShipListByItem
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "送货历史记录查询"
    End Sub
End Class
