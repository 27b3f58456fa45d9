<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmCheckinRptC
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "考勤统计报表"
    End Sub
End Class
