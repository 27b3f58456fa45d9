<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmSalaryRptC
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "工资统计报表"
    End Sub
End Class
