<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmClientQutationEdit
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "添加报价"
    End Sub
End Class
