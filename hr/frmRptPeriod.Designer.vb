<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRptPeriod
    Inherits frmRpt

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtPeriodFm = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtPeriodTo = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "年月:"
        '
        'txtPeriodFm
        '
        Me.txtPeriodFm.Location = New System.Drawing.Point(60, 40)
        Me.txtPeriodFm.Name = "txtPeriodFm"
        Me.txtPeriodFm.Size = New System.Drawing.Size(80, 21)
        Me.txtPeriodFm.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(150, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "至"
        '
        'txtPeriodTo
        '
        Me.txtPeriodTo.Location = New System.Drawing.Point(176, 40)
        Me.txtPeriodTo.Name = "txtPeriodTo"
        Me.txtPeriodTo.Size = New System.Drawing.Size(80, 21)
        Me.txtPeriodTo.TabIndex = 4
        '
        'frmRptPeriod
        '
        Me.ClientSize = New System.Drawing.Size(360, 100)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtPeriodFm)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPeriodTo)
        Me.Name = "frmRptPeriod"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPeriodFm As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPeriodTo As System.Windows.Forms.TextBox
End Class
