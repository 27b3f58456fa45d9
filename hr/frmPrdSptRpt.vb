''' <summary>
''' Designer part of the form; it only sets the window title to 拆分综合报表.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmPrdSptRpt
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "拆分综合报表"
    End Sub
End Class
