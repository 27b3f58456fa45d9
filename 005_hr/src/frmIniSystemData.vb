<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmIniSystemData
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "初始系统数据"
    End Sub
End Class
