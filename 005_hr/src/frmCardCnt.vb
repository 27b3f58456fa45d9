<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmCardCnt
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "刷卡数据管理"
    End Sub
End Class
