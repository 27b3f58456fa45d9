<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCheckinRptC
    Inherits frmRptPeriod

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.Name = "frmCheckinRptC"
        Me.Text = "考勤统计报表"
        Me.ResumeLayout(False)
    End Sub
End Class
