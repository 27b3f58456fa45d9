<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmSummaryAdd
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "添加"
    End Sub
End Class
