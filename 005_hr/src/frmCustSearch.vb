<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmCustSearch
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "高级查询"
    End Sub
End Class
