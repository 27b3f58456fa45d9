''' <summary>
''' Designer-built form whose only setting here is its window title, for dormitory management.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmLiveInList
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "宿舍管理"
    End Sub
End Class
