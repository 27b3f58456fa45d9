<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmUserEdit
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "编辑用户"
    End Sub
End Class
