''' <summary>
''' Designer-marked form; its InitializeComponent does nothing except set the window caption.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmCardCntAdd
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "补刷卡"
    End Sub
End Class
