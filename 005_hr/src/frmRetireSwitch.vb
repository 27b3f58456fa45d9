<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmRetireSwitch
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "在职(离职)状态切换"
    End Sub
End Class
