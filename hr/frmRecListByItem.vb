''' <summary>
''' Designer part of the form; it only sets the window title to 采购历史记录查询.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmRecListByItem
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "采购历史记录查询"
    End Sub
End Class
