<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMonthlySumProcess
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtPeriod = New System.Windows.Forms.TextBox
        Me.txtDateFm = New System.Windows.Forms.DateTimePicker
        Me.txtDateTo = New System.Windows.Forms.DateTimePicker
        Me.rdProcess = New System.Windows.Forms.RadioButton
        Me.rdApprove = New System.Windows.Forms.RadioButton
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.panDate = New System.Windows.Forms.Panel
        Me.panel_PB = New System.Windows.Forms.Panel
        Me.lblMsg = New System.Windows.Forms.Label
        Me.pb = New System.Windows.Forms.ProgressBar
        Me.Label6 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.txtPrevPeriod = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.panDate.SuspendLayout()
        Me.panel_PB.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(2, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "结存年月名称:"
        '
        'txtPeriod
        '
        Me.txtPeriod.Location = New System.Drawing.Point(83, 61)
        Me.txtPeriod.Name = "txtPeriod"
        Me.txtPeriod.Size = New System.Drawing.Size(67, 21)
        Me.txtPeriod.TabIndex = 1
        '
        'txtDateFm
        '
        Me.txtDateFm.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDateFm.Location = New System.Drawing.Point(80, 2)
        Me.txtDateFm.Name = "txtDateFm"
        Me.txtDateFm.Size = New System.Drawing.Size(92, 21)
        Me.txtDateFm.TabIndex = 2
        '
        'txtDateTo
        '
        Me.txtDateTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDateTo.Location = New System.Drawing.Point(199, 2)
        Me.txtDateTo.Name = "txtDateTo"
        Me.txtDateTo.Size = New System.Drawing.Size(92, 21)
        Me.txtDateTo.TabIndex = 3
        '
        'rdProcess
        '
        Me.rdProcess.AutoSize = True
        Me.rdProcess.Location = New System.Drawing.Point(103, 27)
        Me.rdProcess.Name = "rdProcess"
        Me.rdProcess.Size = New System.Drawing.Size(71, 16)
        Me.rdProcess.TabIndex = 4
        Me.rdProcess.TabStop = True
        Me.rdProcess.Text = "结存分析"
        Me.rdProcess.UseVisualStyleBackColor = True
        '
        'rdApprove
        '
        Me.rdApprove.AutoSize = True
        Me.rdApprove.Location = New System.Drawing.Point(211, 27)
        Me.rdApprove.Name = "rdApprove"
        Me.rdApprove.Size = New System.Drawing.Size(71, 16)
        Me.rdApprove.TabIndex = 5
        Me.rdApprove.TabStop = True
        Me.rdApprove.Text = "结存审批"
        Me.rdApprove.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.btnClose.Location = New System.Drawing.Point(195, 262)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(95, 22)
        Me.btnClose.TabIndex = 347
        Me.btnClose.Text = "关闭(&C)"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.btnOK.Location = New System.Drawing.Point(80, 262)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(89, 22)
        Me.btnOK.TabIndex = 346
        Me.btnOK.Text = "确认(&O)"
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 348
        Me.Label2.Text = "结存日期:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(178, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 12)
        Me.Label3.TabIndex = 349
        Me.Label3.Text = "至"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label4.Location = New System.Drawing.Point(93, 85)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(269, 12)
        Me.Label4.TabIndex = 350
        Me.Label4.Text = "作为一个记录结存日期范围的标识名称,如:201201"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label5.Location = New System.Drawing.Point(78, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(269, 12)
        Me.Label5.TabIndex = 351
        Me.Label5.Text = "如果你的结存方式不是按月统计，请修改日期范围"
        '
        'panDate
        '
        Me.panDate.Controls.Add(Me.Label5)
        Me.panDate.Controls.Add(Me.Label3)
        Me.panDate.Controls.Add(Me.Label2)
        Me.panDate.Controls.Add(Me.txtDateTo)
        Me.panDate.Controls.Add(Me.txtDateFm)
        Me.panDate.Location = New System.Drawing.Point(2, 109)
        Me.panDate.Name = "panDate"
        Me.panDate.Size = New System.Drawing.Size(373, 42)
        Me.panDate.TabIndex = 352
        '
        'panel_PB
        '
        Me.panel_PB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panel_PB.Controls.Add(Me.lblMsg)
        Me.panel_PB.Controls.Add(Me.pb)
        Me.panel_PB.Location = New System.Drawing.Point(-1, 294)
        Me.panel_PB.Name = "panel_PB"
        Me.panel_PB.Size = New System.Drawing.Size(390, 46)
        Me.panel_PB.TabIndex = 353
        Me.panel_PB.Visible = False
        '
        'lblMsg
        '
        Me.lblMsg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblMsg.AutoSize = True
        Me.lblMsg.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblMsg.Location = New System.Drawing.Point(7, 8)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(149, 12)
        Me.lblMsg.TabIndex = 140
        Me.lblMsg.Text = "开始分析数据，请稍侯...."
        '
        'pb
        '
        Me.pb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pb.Location = New System.Drawing.Point(3, 23)
        Me.pb.Name = "pb"
        Me.pb.Size = New System.Drawing.Size(382, 12)
        Me.pb.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.pb.TabIndex = 139
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(166, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 12)
        Me.Label6.TabIndex = 354
        Me.Label6.Text = "上月名称:"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'txtPrevPeriod
        '
        Me.txtPrevPeriod.FormattingEnabled = True
        Me.txtPrevPeriod.Location = New System.Drawing.Point(226, 61)
        Me.txtPrevPeriod.Name = "txtPrevPeriod"
        Me.txtPrevPeriod.Size = New System.Drawing.Size(74, 20)
        Me.txtPrevPeriod.TabIndex = 356
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label7.Location = New System.Drawing.Point(3, 164)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 12)
        Me.Label7.TabIndex = 357
        Me.Label7.Text = "提示:"
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label8.Location = New System.Drawing.Point(10, 176)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(363, 20)
        Me.Label8.TabIndex = 358
        Me.Label8.Text = "1.月度结存是将所有商品按指定的日期范围进行统计汇总过程。"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(296, 64)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 12)
        Me.Label9.TabIndex = 359
        Me.Label9.Text = "(存在时必选)"
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label10.Location = New System.Drawing.Point(10, 196)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(363, 32)
        Me.Label10.TabIndex = 360
        Me.Label10.Text = "2.结存名称建议用年月表示，日期范围按你公司每月结算范围进行调整。"
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label11.Location = New System.Drawing.Point(10, 223)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(363, 32)
        Me.Label11.TabIndex = 361
        Me.Label11.Text = "3.上月名称的作用是将上用库存结余引用到当前分析结果上，上一月份有结存时，必须选择。"
        '
        'frmMonthlySumProcess
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(388, 341)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtPrevPeriod)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.panel_PB)
        Me.Controls.Add(Me.panDate)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.rdApprove)
        Me.Controls.Add(Me.rdProcess)
        Me.Controls.Add(Me.txtPeriod)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label9)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(396, 368)
        Me.MinimizeBox = False
        Me.Name = "frmMonthlySumProcess"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "月度结存统计管理"
        Me.panDate.ResumeLayout(False)
        Me.panDate.PerformLayout()
        Me.panel_PB.ResumeLayout(False)
        Me.panel_PB.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPeriod As System.Windows.Forms.TextBox
    Friend WithEvents txtDateFm As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtDateTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents rdProcess As System.Windows.Forms.RadioButton
    Friend WithEvents rdApprove As System.Windows.Forms.RadioButton
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents panDate As System.Windows.Forms.Panel
    Friend WithEvents panel_PB As System.Windows.Forms.Panel
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents pb As System.Windows.Forms.ProgressBar
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents txtPrevPeriod As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
