<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmInventory
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "产品结构库"
    End Sub
End Class
