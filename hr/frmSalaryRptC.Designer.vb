<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSalaryRptC
    Inherits frmRptPeriod

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.Name = "frmSalaryRptC"
        Me.Text = "工资统计报表"
        Me.ResumeLayout(False)
    End Sub
End Class
