''' <summary>
''' Designer part of the form; it only sets the window title to 采购管理.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmRecList
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "采购管理"
    End Sub
End Class
