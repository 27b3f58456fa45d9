''' <summary>
''' Designer-generated form whose only set-up titles the window for building this month's
''' attendance.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmCheckInAdd
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "建立当月考勤"
    End Sub
End Class
