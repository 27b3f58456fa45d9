<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmClientRpt
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "综合报表"
    End Sub
End Class
