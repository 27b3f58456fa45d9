''' <summary>
''' Designer part of the form; it only sets the window title to 入库历史记录查询.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmPrdInListByItem
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "入库历史记录查询"
    End Sub
End Class
