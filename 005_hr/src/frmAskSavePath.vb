<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmAskSavePath
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "导出"
    End Sub
End Class
