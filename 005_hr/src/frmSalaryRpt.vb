<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmSalaryRpt
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "工资报表"
    End Sub
End Class
