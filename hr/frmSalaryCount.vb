''' <summary>
''' Designer part of the form; it only sets the window title to 计算工资.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmSalaryCount
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "计算工资"
    End Sub
End Class
