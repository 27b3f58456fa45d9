''' <summary>
''' Designer-generated form class; its initialization only sets the window caption to 异常刷卡管理.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmUnNormalCardList
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "异常刷卡管理"
    End Sub
End Class
