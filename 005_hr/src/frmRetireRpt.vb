<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmRetireRpt
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "离职档案报表"
    End Sub
End Class
