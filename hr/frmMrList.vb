''' <summary>
''' Form showing only its caption, which names outbound stock management.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmMrList
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "出库管理"
    End Sub
End Class
