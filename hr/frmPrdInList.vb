''' <summary>
''' Designer part of the form; it only sets the window title to 入库管理.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmPrdInList
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "入库管理"
    End Sub
End Class
