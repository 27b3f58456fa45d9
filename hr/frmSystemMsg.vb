''' <summary>
''' Designer-generated form class; its initialization only sets the window caption to 测试最小化工具栏图标.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmSystemMsg
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "测试最小化工具栏图标"
    End Sub
End Class
