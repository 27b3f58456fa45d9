''' <summary>
''' Form showing only its caption, which names outbound history query.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmMrListByItem
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "出库历史记录查询"
    End Sub
End Class
