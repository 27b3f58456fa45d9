<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmShipRpt
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "送货单综合报表"
    End Sub
End Class
