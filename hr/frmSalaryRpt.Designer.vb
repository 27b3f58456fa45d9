<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSalaryRpt
    Inherits frmRptPeriod

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.Name = "frmSalaryRpt"
        Me.Text = "工资报表"
        Me.ResumeLayout(False)
    End Sub
End Class
