<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmCashBankAdd
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "添加现金银行"
    End Sub
End Class
