<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmCustView
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "视图"
    End Sub
End Class
