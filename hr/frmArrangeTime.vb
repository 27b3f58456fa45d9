''' <summary>
''' Designer form whose InitializeComponent only sets the window title.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmArrangeTime
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "排班管理"
    End Sub
End Class
