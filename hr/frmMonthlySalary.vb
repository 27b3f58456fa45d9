''' <summary>
''' Form showing only its caption: monthly salary detail record query.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmMonthlySalary
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "每月工资明细记录查询"
    End Sub
End Class
