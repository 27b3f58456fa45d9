<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSalaryEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSalaryEdit))
        Me.lblGuideMsg = New System.Windows.Forms.Label
        Me.plNormal = New System.Windows.Forms.Panel
        Me.rdSample = New System.Windows.Forms.RadioButton
        Me.rdNormal = New System.Windows.Forms.RadioButton
        Me.txtRetire = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtCustView = New System.Windows.Forms.ComboBox
        Me.btnFind = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtMonth = New System.Windows.Forms.ComboBox
        Me.txtYear = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtFind = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GV = New System.Windows.Forms.DataGridView
        Me.txtDept = New System.Windows.Forms.ComboBox
        Me.m_help = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_hlp_salary = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_hlp_online = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_hlp_about = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_report = New System.Windows.Forms.ToolStripMenuItem
        Me.lblOk = New System.Windows.Forms.Label
        Me.menu_dilday = New System.Windows.Forms.ToolStripMenuItem
        Me.lblClose = New System.Windows.Forms.Label
        Me.m_guide = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_baseSalary = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_reportc = New System.Windows.Forms.ToolStripMenuItem
        Me.lblTotEmpRec = New System.Windows.Forms.Label
        Me.tv = New System.Windows.Forms.TreeView
        Me.tvPanel = New System.Windows.Forms.Panel
        Me.m_menu = New System.Windows.Forms.MenuStrip
        Me.m_data = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_deptchg = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_retirechg = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_deleterec = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_countsal = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_approve = New System.Windows.Forms.ToolStripMenuItem
        Me.menu_exportExcel = New System.Windows.Forms.ToolStripMenuItem
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblApprove = New System.Windows.Forms.Label
        Me.s_menu = New System.Windows.Forms.MenuStrip
        Me.s_menu_changedept = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_switchRetire = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_Delete = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_approve = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_print = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_export = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_close = New System.Windows.Forms.ToolStripMenuItem
        Me.picProgress = New System.Windows.Forms.PictureBox
        Me.picSelCustView = New System.Windows.Forms.PictureBox
        Me.plNormal.SuspendLayout()
        CType(Me.GV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tvPanel.SuspendLayout()
        Me.m_menu.SuspendLayout()
        Me.s_menu.SuspendLayout()
        CType(Me.picProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSelCustView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblGuideMsg
        '
        Me.lblGuideMsg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblGuideMsg.AutoSize = True
        Me.lblGuideMsg.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblGuideMsg.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblGuideMsg.Location = New System.Drawing.Point(260, 601)
        Me.lblGuideMsg.Name = "lblGuideMsg"
        Me.lblGuideMsg.Size = New System.Drawing.Size(29, 12)
        Me.lblGuideMsg.TabIndex = 158
        Me.lblGuideMsg.Text = "未知"
        Me.lblGuideMsg.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'plNormal
        '
        Me.plNormal.Controls.Add(Me.rdSample)
        Me.plNormal.Controls.Add(Me.rdNormal)
        Me.plNormal.Location = New System.Drawing.Point(873, 52)
        Me.plNormal.Name = "plNormal"
        Me.plNormal.Size = New System.Drawing.Size(119, 26)
        Me.plNormal.TabIndex = 166
        '
        'rdSample
        '
        Me.rdSample.AutoSize = True
        Me.rdSample.Location = New System.Drawing.Point(64, 9)
        Me.rdSample.Name = "rdSample"
        Me.rdSample.Size = New System.Drawing.Size(47, 16)
        Me.rdSample.TabIndex = 13
        Me.rdSample.TabStop = True
        Me.rdSample.Text = "样版"
        Me.rdSample.UseVisualStyleBackColor = True
        '
        'rdNormal
        '
        Me.rdNormal.AutoSize = True
        Me.rdNormal.Location = New System.Drawing.Point(5, 9)
        Me.rdNormal.Name = "rdNormal"
        Me.rdNormal.Size = New System.Drawing.Size(47, 16)
        Me.rdNormal.TabIndex = 12
        Me.rdNormal.TabStop = True
        Me.rdNormal.Text = "正常"
        Me.rdNormal.UseVisualStyleBackColor = True
        '
        'txtRetire
        '
        Me.txtRetire.FormattingEnabled = True
        Me.txtRetire.Location = New System.Drawing.Point(455, 55)
        Me.txtRetire.Name = "txtRetire"
        Me.txtRetire.Size = New System.Drawing.Size(86, 20)
        Me.txtRetire.TabIndex = 153
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(825, 598)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 12)
        Me.Label6.TabIndex = 159
        Me.Label6.Text = "视图:"
        '
        'txtCustView
        '
        Me.txtCustView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCustView.FormattingEnabled = True
        Me.txtCustView.Location = New System.Drawing.Point(859, 593)
        Me.txtCustView.Name = "txtCustView"
        Me.txtCustView.Size = New System.Drawing.Size(110, 20)
        Me.txtCustView.TabIndex = 160
        '
        'btnFind
        '
        Me.btnFind.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnFind.Location = New System.Drawing.Point(705, 52)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(57, 23)
        Me.btnFind.TabIndex = 156
        Me.btnFind.Text = "查找(&F)"
        Me.btnFind.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(205, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 12)
        Me.Label5.TabIndex = 150
        Me.Label5.Text = "月"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(137, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 12)
        Me.Label4.TabIndex = 148
        Me.Label4.Text = "年"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 146
        Me.Label3.Text = "当前处理:"
        '
        'txtMonth
        '
        Me.txtMonth.FormattingEnabled = True
        Me.txtMonth.Location = New System.Drawing.Point(155, 55)
        Me.txtMonth.Name = "txtMonth"
        Me.txtMonth.Size = New System.Drawing.Size(50, 20)
        Me.txtMonth.TabIndex = 149
        '
        'txtYear
        '
        Me.txtYear.FormattingEnabled = True
        Me.txtYear.Location = New System.Drawing.Point(70, 55)
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Size = New System.Drawing.Size(67, 20)
        Me.txtYear.TabIndex = 147
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(564, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 12)
        Me.Label2.TabIndex = 154
        Me.Label2.Text = "关键字:"
        '
        'txtFind
        '
        Me.txtFind.Location = New System.Drawing.Point(612, 54)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(88, 21)
        Me.txtFind.TabIndex = 155
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(230, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 151
        Me.Label1.Text = "部门名称:"
        '
        'GV
        '
        Me.GV.AllowUserToAddRows = False
        Me.GV.AllowUserToOrderColumns = True
        Me.GV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GV.Location = New System.Drawing.Point(0, 81)
        Me.GV.Name = "GV"
        Me.GV.RowTemplate.Height = 23
        Me.GV.Size = New System.Drawing.Size(992, 506)
        Me.GV.TabIndex = 167
        '
        'txtDept
        '
        Me.txtDept.FormattingEnabled = True
        Me.txtDept.Location = New System.Drawing.Point(289, 55)
        Me.txtDept.Name = "txtDept"
        Me.txtDept.Size = New System.Drawing.Size(160, 20)
        Me.txtDept.TabIndex = 152
        '
        'm_help
        '
        Me.m_help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu_hlp_salary, Me.menu_hlp_online, Me.menu_hlp_about})
        Me.m_help.Name = "m_help"
        Me.m_help.Size = New System.Drawing.Size(59, 20)
        Me.m_help.Text = "帮助(&H)"
        '
        'menu_hlp_salary
        '
        Me.menu_hlp_salary.Name = "menu_hlp_salary"
        Me.menu_hlp_salary.Size = New System.Drawing.Size(226, 22)
        Me.menu_hlp_salary.Text = "如何使用工资记录"
        '
        'menu_hlp_online
        '
        Me.menu_hlp_online.Name = "menu_hlp_online"
        Me.menu_hlp_online.Size = New System.Drawing.Size(226, 22)
        Me.menu_hlp_online.Text = "在线帮助主题"
        '
        'menu_hlp_about
        '
        Me.menu_hlp_about.Name = "menu_hlp_about"
        Me.menu_hlp_about.Size = New System.Drawing.Size(226, 22)
        Me.menu_hlp_about.Text = "关于互存通人力资源管理系统"
        '
        'menu_report
        '
        Me.menu_report.Name = "menu_report"
        Me.menu_report.Size = New System.Drawing.Size(142, 22)
        Me.menu_report.Text = "工资报表"
        '
        'lblOk
        '
        Me.lblOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOk.AutoSize = True
        Me.lblOk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblOk.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblOk.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblOk.Location = New System.Drawing.Point(-29, 52)
        Me.lblOk.Name = "lblOk"
        Me.lblOk.Size = New System.Drawing.Size(31, 12)
        Me.lblOk.TabIndex = 43
        Me.lblOk.Text = "选择"
        '
        'menu_dilday
        '
        Me.menu_dilday.Name = "menu_dilday"
        Me.menu_dilday.Size = New System.Drawing.Size(142, 22)
        Me.menu_dilday.Text = "满勤设置"
        '
        'lblClose
        '
        Me.lblClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblClose.AutoSize = True
        Me.lblClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblClose.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblClose.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblClose.Location = New System.Drawing.Point(12, 52)
        Me.lblClose.Name = "lblClose"
        Me.lblClose.Size = New System.Drawing.Size(31, 12)
        Me.lblClose.TabIndex = 44
        Me.lblClose.Text = "关闭"
        '
        'm_guide
        '
        Me.m_guide.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu_dilday, Me.menu_baseSalary, Me.menu_report, Me.menu_reportc})
        Me.m_guide.Name = "m_guide"
        Me.m_guide.Size = New System.Drawing.Size(59, 20)
        Me.m_guide.Text = "导航(&G)"
        '
        'menu_baseSalary
        '
        Me.menu_baseSalary.Name = "menu_baseSalary"
        Me.menu_baseSalary.Size = New System.Drawing.Size(142, 22)
        Me.menu_baseSalary.Text = "基本工资管理"
        '
        'menu_reportc
        '
        Me.menu_reportc.Name = "menu_reportc"
        Me.menu_reportc.Size = New System.Drawing.Size(142, 22)
        Me.menu_reportc.Text = "工资统计报表"
        '
        'lblTotEmpRec
        '
        Me.lblTotEmpRec.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotEmpRec.AutoSize = True
        Me.lblTotEmpRec.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblTotEmpRec.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblTotEmpRec.Location = New System.Drawing.Point(6, 601)
        Me.lblTotEmpRec.Name = "lblTotEmpRec"
        Me.lblTotEmpRec.Size = New System.Drawing.Size(29, 12)
        Me.lblTotEmpRec.TabIndex = 157
        Me.lblTotEmpRec.Text = "未知"
        Me.lblTotEmpRec.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tv
        '
        Me.tv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tv.Location = New System.Drawing.Point(2, 1)
        Me.tv.Name = "tv"
        Me.tv.Size = New System.Drawing.Size(47, 48)
        Me.tv.TabIndex = 41
        '
        'tvPanel
        '
        Me.tvPanel.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.tvPanel.Controls.Add(Me.lblClose)
        Me.tvPanel.Controls.Add(Me.lblOk)
        Me.tvPanel.Controls.Add(Me.tv)
        Me.tvPanel.Location = New System.Drawing.Point(291, 75)
        Me.tvPanel.Name = "tvPanel"
        Me.tvPanel.Size = New System.Drawing.Size(53, 67)
        Me.tvPanel.TabIndex = 164
        Me.tvPanel.Visible = False
        '
        'm_menu
        '
        Me.m_menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m_data, Me.m_guide, Me.m_help})
        Me.m_menu.Location = New System.Drawing.Point(0, 0)
        Me.m_menu.Name = "m_menu"
        Me.m_menu.Size = New System.Drawing.Size(992, 24)
        Me.m_menu.TabIndex = 163
        '
        'm_data
        '
        Me.m_data.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menu_deptchg, Me.menu_retirechg, Me.menu_deleterec, Me.menu_countsal, Me.menu_approve, Me.menu_exportExcel})
        Me.m_data.Name = "m_data"
        Me.m_data.Size = New System.Drawing.Size(59, 20)
        Me.m_data.Text = "记录(&R)"
        '
        'menu_deptchg
        '
        Me.menu_deptchg.Name = "menu_deptchg"
        Me.menu_deptchg.Size = New System.Drawing.Size(178, 22)
        Me.menu_deptchg.Text = "更改所属部门"
        '
        'menu_retirechg
        '
        Me.menu_retirechg.Name = "menu_retirechg"
        Me.menu_retirechg.Size = New System.Drawing.Size(178, 22)
        Me.menu_retirechg.Text = "在职(离职)状态切换"
        '
        'menu_deleterec
        '
        Me.menu_deleterec.Name = "menu_deleterec"
        Me.menu_deleterec.Size = New System.Drawing.Size(178, 22)
        Me.menu_deleterec.Text = "删除员工当月工资"
        '
        'menu_countsal
        '
        Me.menu_countsal.Name = "menu_countsal"
        Me.menu_countsal.Size = New System.Drawing.Size(178, 22)
        Me.menu_countsal.Text = "计算工资记录"
        '
        'menu_approve
        '
        Me.menu_approve.Name = "menu_approve"
        Me.menu_approve.Size = New System.Drawing.Size(178, 22)
        Me.menu_approve.Text = "批核(还原)工资记录"
        '
        'menu_exportExcel
        '
        Me.menu_exportExcel.Name = "menu_exportExcel"
        Me.menu_exportExcel.Size = New System.Drawing.Size(178, 22)
        Me.menu_exportExcel.Text = "导出记录(Excel)"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'lblApprove
        '
        Me.lblApprove.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblApprove.AutoSize = True
        Me.lblApprove.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblApprove.ForeColor = System.Drawing.Color.Red
        Me.lblApprove.Location = New System.Drawing.Point(478, 602)
        Me.lblApprove.Name = "lblApprove"
        Me.lblApprove.Size = New System.Drawing.Size(29, 12)
        Me.lblApprove.TabIndex = 169
        Me.lblApprove.Text = "未知"
        Me.lblApprove.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        's_menu
        '
        Me.s_menu.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.s_menu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.s_menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.s_menu_changedept, Me.s_menu_switchRetire, Me.s_menu_Delete, Me.s_menu_approve, Me.s_menu_print, Me.s_menu_export, Me.s_menu_close})
        Me.s_menu.Location = New System.Drawing.Point(0, 24)
        Me.s_menu.Name = "s_menu"
        Me.s_menu.Padding = New System.Windows.Forms.Padding(3)
        Me.s_menu.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.s_menu.Size = New System.Drawing.Size(992, 26)
        Me.s_menu.TabIndex = 238
        '
        's_menu_changedept
        '
        Me.s_menu_changedept.Image = My.Resources.Resources.sellplanflow
        Me.s_menu_changedept.Name = "s_menu_changedept"
        Me.s_menu_changedept.Size = New System.Drawing.Size(105, 20)
        Me.s_menu_changedept.Text = "更改所属部门"
        '
        's_menu_switchRetire
        '
        Me.s_menu_switchRetire.Image = My.Resources.Resources.discuss
        Me.s_menu_switchRetire.Name = "s_menu_switchRetire"
        Me.s_menu_switchRetire.Size = New System.Drawing.Size(141, 20)
        Me.s_menu_switchRetire.Text = "切换在职(离职)状态"
        '
        's_menu_Delete
        '
        Me.s_menu_Delete.Image = My.Resources.Resources.del
        Me.s_menu_Delete.Name = "s_menu_Delete"
        Me.s_menu_Delete.Size = New System.Drawing.Size(81, 20)
        Me.s_menu_Delete.Text = "删除考勤"
        '
        's_menu_approve
        '
        Me.s_menu_approve.Image = My.Resources.Resources.yes
        Me.s_menu_approve.Name = "s_menu_approve"
        Me.s_menu_approve.Size = New System.Drawing.Size(117, 20)
        Me.s_menu_approve.Text = "审批(还原)考勤"
        '
        's_menu_print
        '
        Me.s_menu_print.Image = CType(resources.GetObject("s_menu_print.Image"), System.Drawing.Image)
        Me.s_menu_print.Name = "s_menu_print"
        Me.s_menu_print.Size = New System.Drawing.Size(99, 20)
        Me.s_menu_print.Text = "综合打印(&P)"
        '
        's_menu_export
        '
        Me.s_menu_export.Image = My.Resources.Resources._wage
        Me.s_menu_export.Name = "s_menu_export"
        Me.s_menu_export.Size = New System.Drawing.Size(99, 20)
        Me.s_menu_export.Text = "导出(Excel)"
        '
        's_menu_close
        '
        Me.s_menu_close.Image = CType(resources.GetObject("s_menu_close.Image"), System.Drawing.Image)
        Me.s_menu_close.Name = "s_menu_close"
        Me.s_menu_close.Size = New System.Drawing.Size(75, 20)
        Me.s_menu_close.Text = "关闭(&C)"
        '
        'picProgress
        '
        Me.picProgress.Image = CType(resources.GetObject("picProgress.Image"), System.Drawing.Image)
        Me.picProgress.Location = New System.Drawing.Point(480, 320)
        Me.picProgress.Name = "picProgress"
        Me.picProgress.Size = New System.Drawing.Size(32, 32)
        Me.picProgress.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picProgress.TabIndex = 168
        Me.picProgress.TabStop = False
        Me.picProgress.Visible = False
        '
        'picSelCustView
        '
        Me.picSelCustView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picSelCustView.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSelCustView.Image = CType(resources.GetObject("picSelCustView.Image"), System.Drawing.Image)
        Me.picSelCustView.Location = New System.Drawing.Point(971, 594)
        Me.picSelCustView.Name = "picSelCustView"
        Me.picSelCustView.Size = New System.Drawing.Size(19, 17)
        Me.picSelCustView.TabIndex = 165
        Me.picSelCustView.TabStop = False
        '
        'frmSalaryEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(992, 623)
        Me.Controls.Add(Me.s_menu)
        Me.Controls.Add(Me.lblApprove)
        Me.Controls.Add(Me.picProgress)
        Me.Controls.Add(Me.lblGuideMsg)
        Me.Controls.Add(Me.plNormal)
        Me.Controls.Add(Me.txtRetire)
        Me.Controls.Add(Me.picSelCustView)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtCustView)
        Me.Controls.Add(Me.btnFind)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtMonth)
        Me.Controls.Add(Me.txtYear)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtFind)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDept)
        Me.Controls.Add(Me.lblTotEmpRec)
        Me.Controls.Add(Me.tvPanel)
        Me.Controls.Add(Me.m_menu)
        Me.Controls.Add(Me.GV)
        Me.Name = "frmSalaryEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "修改工资记录"
        Me.plNormal.ResumeLayout(False)
        Me.plNormal.PerformLayout()
        CType(Me.GV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tvPanel.ResumeLayout(False)
        Me.tvPanel.PerformLayout()
        Me.m_menu.ResumeLayout(False)
        Me.m_menu.PerformLayout()
        Me.s_menu.ResumeLayout(False)
        Me.s_menu.PerformLayout()
        CType(Me.picProgress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSelCustView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblGuideMsg As System.Windows.Forms.Label
    Friend WithEvents plNormal As System.Windows.Forms.Panel
    Friend WithEvents rdSample As System.Windows.Forms.RadioButton
    Friend WithEvents rdNormal As System.Windows.Forms.RadioButton
    Friend WithEvents txtRetire As System.Windows.Forms.ComboBox
    Friend WithEvents picSelCustView As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCustView As System.Windows.Forms.ComboBox
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtMonth As System.Windows.Forms.ComboBox
    Friend WithEvents txtYear As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFind As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GV As System.Windows.Forms.DataGridView
    Friend WithEvents txtDept As System.Windows.Forms.ComboBox
    Friend WithEvents m_help As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu_hlp_salary As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu_hlp_online As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu_hlp_about As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu_report As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblOk As System.Windows.Forms.Label
    Friend WithEvents menu_dilday As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblClose As System.Windows.Forms.Label
    Friend WithEvents m_guide As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu_baseSalary As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblTotEmpRec As System.Windows.Forms.Label
    Friend WithEvents tv As System.Windows.Forms.TreeView
    Friend WithEvents tvPanel As System.Windows.Forms.Panel
    Friend WithEvents m_menu As System.Windows.Forms.MenuStrip
    Friend WithEvents m_data As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu_deptchg As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu_retirechg As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu_deleterec As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu_approve As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu_exportExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents picProgress As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents menu_countsal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblApprove As System.Windows.Forms.Label
    Friend WithEvents s_menu As System.Windows.Forms.MenuStrip
    Friend WithEvents s_menu_changedept As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_switchRetire As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_Delete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_approve As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_print As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_export As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_close As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu_reportc As System.Windows.Forms.ToolStripMenuItem
End Class
