''' <summary>
''' Designer part of the form; it only sets the window title to 拆分历史记录查询.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmPrdSptListByItem
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "拆分历史记录查询"
    End Sub
End Class
