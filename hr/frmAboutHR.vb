''' <summary>
''' Designer form whose InitializeComponent only sets the window title.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmAboutHR
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "关于考勤管理系统"
    End Sub
End Class
