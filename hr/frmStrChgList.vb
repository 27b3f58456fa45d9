''' <summary>
''' Form whose only initialization sets its window title to 调拨管理.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmStrChgList
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "调拨管理"
    End Sub
End Class
