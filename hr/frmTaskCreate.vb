''' <summary>
''' Designer-generated form class; its initialization only sets the window caption to 创建任务.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmTaskCreate
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "创建任务"
    End Sub
End Class
