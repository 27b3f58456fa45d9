''' <summary>
''' Designer-generated form whose only set-up titles the window for analysing card swipe data.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmCardCntProcess
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "分析刷卡数据"
    End Sub
End Class
