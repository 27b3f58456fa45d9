<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmClientPay
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "付款处理"
    End Sub
End Class
