''' <summary>
''' Designer part of the form; it only sets the window title to 常用数据管理.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmOtherData
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "常用数据管理"
    End Sub
End Class
