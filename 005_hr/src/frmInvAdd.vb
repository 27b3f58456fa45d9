<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmInvAdd
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "批量调价"
    End Sub
End Class
