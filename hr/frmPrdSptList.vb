''' <summary>
''' Designer part of the form; it only sets the window title to 拆分管理.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmPrdSptList
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "拆分管理"
    End Sub
End Class
