''' <summary>
''' Designer-built form whose only setting here is its window title, for adding make-up leave.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmHolidayAdd
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Text = "补假期"
    End Sub
End Class
