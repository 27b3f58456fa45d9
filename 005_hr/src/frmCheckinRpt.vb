<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmCheckinRpt
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "考勤综合报表"
    End Sub
End Class
