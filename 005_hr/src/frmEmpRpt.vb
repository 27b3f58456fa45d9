<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmEmpRpt
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "员工档案报表"
    End Sub
End Class
