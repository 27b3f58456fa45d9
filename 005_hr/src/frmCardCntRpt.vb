<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmCardCntRpt
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "刷卡综合报表"
    End Sub
End Class
