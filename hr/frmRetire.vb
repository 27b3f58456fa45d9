''' <summary>
''' Designer part of the form; it only sets the window title to 离职管理.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmRetire
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "离职管理"
    End Sub
End Class
