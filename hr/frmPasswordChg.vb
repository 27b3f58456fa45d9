''' <summary>
''' Designer part of the form; it only sets the window title to 修改密码.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmPasswordChg
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "修改密码"
    End Sub
End Class
