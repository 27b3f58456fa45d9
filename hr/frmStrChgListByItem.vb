''' <summary>
''' Form whose only initialization sets its window title to 调拨历史记录查询.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmStrChgListByItem
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "调拨历史记录查询"
    End Sub
End Class
