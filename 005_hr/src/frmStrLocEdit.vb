<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmStrLocEdit
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "设置卡位"
    End Sub
End Class
