''' <summary>
''' Designer-built form whose only setting here is its window title, an employee record query.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmEmployeeBrow
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "员工档案综合查询"
    End Sub
End Class
