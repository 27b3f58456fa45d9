<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCheckinRpt
    Inherits frmRptPeriod

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.Name = "frmCheckinRpt"
        Me.Text = "考勤综合报表"
        Me.ResumeLayout(False)
    End Sub
End Class
