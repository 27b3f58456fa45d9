''' <summary>
''' Designer-generated form whose only set-up titles the window for approving or restoring
''' attendance.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmCheckInApprove
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "审批（还原）考勤"
    End Sub
End Class
