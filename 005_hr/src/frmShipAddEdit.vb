<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmShipAddEdit
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "编辑送货单"
    End Sub
End Class
