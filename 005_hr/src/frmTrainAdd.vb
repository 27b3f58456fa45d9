<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmTrainAdd
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "培训登记"
    End Sub
End Class
