''' <summary>
''' Designer-built form whose only setting here is its window title, a stock in/out history query.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmInOutHisList
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "入出库历史记录查询"
    End Sub
End Class
