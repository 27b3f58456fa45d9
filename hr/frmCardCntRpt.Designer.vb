<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCardCntRpt
    Inherits frmRpt

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtDateFm = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtDateTo = New System.Windows.Forms.DateTimePicker
        Me.s_menu_cardcnt = New System.Windows.Forms.ToolStripMenuItem
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "日期:"
        '
        'txtDateFm
        '
        Me.txtDateFm.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.txtDateFm.Location = New System.Drawing.Point(60, 40)
        Me.txtDateFm.Name = "txtDateFm"
        Me.txtDateFm.Size = New System.Drawing.Size(100, 21)
        Me.txtDateFm.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(170, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "至"
        '
        'txtDateTo
        '
        Me.txtDateTo.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.txtDateTo.Location = New System.Drawing.Point(196, 40)
        Me.txtDateTo.Name = "txtDateTo"
        Me.txtDateTo.Size = New System.Drawing.Size(100, 21)
        Me.txtDateTo.TabIndex = 4
        '
        's_menu_print
        '
        Me.s_menu_print.Text = "刷卡记录(&P)"
        '
        's_menu_cardcnt
        '
        Me.s_menu_cardcnt.Name = "s_menu_cardcnt"
        Me.s_menu_cardcnt.Size = New System.Drawing.Size(75, 20)
        Me.s_menu_cardcnt.Text = "考勤统计(&T)"
        Me.s_menu.Items.Insert(1, Me.s_menu_cardcnt)
        '
        'frmCardCntRpt
        '
        Me.ClientSize = New System.Drawing.Size(360, 100)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDateFm)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtDateTo)
        Me.Name = "frmCardCntRpt"
        Me.Text = "刷卡综合报表"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDateFm As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDateTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents s_menu_cardcnt As System.Windows.Forms.ToolStripMenuItem
End Class
