<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmDeptSwitch
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "更改所属部门"
    End Sub
End Class
