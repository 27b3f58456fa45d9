''' <summary>
''' Designer part of the form; it only sets the window title to 上班规则.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmSetTime
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "上班规则"
    End Sub
End Class
