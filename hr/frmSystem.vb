''' <summary>
''' Designer-generated form class; its initialization only sets the window caption to 系统环境设置.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmSystem
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "系统环境设置"
    End Sub
End Class
