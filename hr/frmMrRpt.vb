''' <summary>
''' Form showing only its caption, which names the outbound summary report.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmMrRpt
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "出库综合报表"
    End Sub
End Class
