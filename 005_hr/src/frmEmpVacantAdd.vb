<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmEmpVacantAdd
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "招聘登记"
    End Sub
End Class
