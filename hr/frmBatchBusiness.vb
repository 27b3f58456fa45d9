''' <summary>
''' Designer-marked form whose InitializeComponent only assigns the window caption text.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmBatchBusiness
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "批量设置业务员归属"
    End Sub
End Class
