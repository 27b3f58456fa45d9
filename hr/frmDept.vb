<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmDept
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "部门分组"
    End Sub
End Class
