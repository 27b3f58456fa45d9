<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmShipList
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "送货单管理"
    End Sub
End Class
