<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmClientRec
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "收款处理"
    End Sub
End Class
