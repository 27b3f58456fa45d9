''' <summary>
''' Form whose only initialization sets its window title to 调拨综合报表.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmStrChgRpt
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "调拨综合报表"
    End Sub
End Class
