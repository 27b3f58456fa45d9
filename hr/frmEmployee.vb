<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmEmployee
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "员工档案管理"
    End Sub
End Class
