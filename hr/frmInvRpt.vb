''' <summary>
''' Designer-built form whose only setting here is its window title, for printing.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmInvRpt
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "打印"
    End Sub
End Class
