<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCardList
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCardList))
        Me.t_menu_record_Next = New System.Windows.Forms.ToolStripMenuItem
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.panFind = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtDateType = New System.Windows.Forms.ComboBox
        Me.txtDept = New System.Windows.Forms.ComboBox
        Me.btnFind = New System.Windows.Forms.Button
        Me.txtFind = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtDateTo = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtDateFm = New System.Windows.Forms.TextBox
        Me.t_menu_record_Export = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_sp2 = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_Guide = New System.Windows.Forms.ToolStripMenuItem
        Me.m_guide_unNormal = New System.Windows.Forms.ToolStripMenuItem
        Me.m_guide_CardCnt = New System.Windows.Forms.ToolStripMenuItem
        Me.m_guide_CardAdd = New System.Windows.Forms.ToolStripMenuItem
        Me.btnFindSwitch = New System.Windows.Forms.Button
        Me.txtGo = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblPage = New System.Windows.Forms.Label
        Me.lblTotRec = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtPerPage = New System.Windows.Forms.ComboBox
        Me.lblTotPage = New System.Windows.Forms.Label
        Me.label5 = New System.Windows.Forms.Label
        Me.s_menu = New System.Windows.Forms.MenuStrip
        Me.s_menu_search = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_top = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_preview = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_next = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_last = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_Go = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_print = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_export = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_close = New System.Windows.Forms.ToolStripMenuItem
        Me.Label6 = New System.Windows.Forms.Label
        Me.t_menu_record_Preview = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu = New System.Windows.Forms.MenuStrip
        Me.t_menu_Record = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_Search = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_Top = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_Last = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_Print = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_Help = New System.Windows.Forms.ToolStripMenuItem
        Me.m_help_HelpTopic = New System.Windows.Forms.ToolStripMenuItem
        Me.m_help_AboutHr = New System.Windows.Forms.ToolStripMenuItem
        Me.m_help_OnlineHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.tvPanel = New System.Windows.Forms.Panel
        Me.lblClose = New System.Windows.Forms.Label
        Me.lblOk = New System.Windows.Forms.Label
        Me.tv = New System.Windows.Forms.TreeView
        Me.Calendar = New System.Windows.Forms.MonthCalendar
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtCustView = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GV = New System.Windows.Forms.DataGridView
        Me.picSelCustView = New System.Windows.Forms.PictureBox
        Me.picProgress = New System.Windows.Forms.PictureBox
        Me.panFind.SuspendLayout()
        Me.s_menu.SuspendLayout()
        Me.t_menu.SuspendLayout()
        Me.tvPanel.SuspendLayout()
        CType(Me.GV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSelCustView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        't_menu_record_Next
        '
        Me.t_menu_record_Next.Name = "t_menu_record_Next"
        Me.t_menu_record_Next.Size = New System.Drawing.Size(142, 22)
        Me.t_menu_record_Next.Text = "下一页"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'panFind
        '
        Me.panFind.Controls.Add(Me.Label7)
        Me.panFind.Controls.Add(Me.txtDateType)
        Me.panFind.Controls.Add(Me.txtDept)
        Me.panFind.Controls.Add(Me.btnFind)
        Me.panFind.Controls.Add(Me.txtFind)
        Me.panFind.Controls.Add(Me.Label4)
        Me.panFind.Controls.Add(Me.txtDateTo)
        Me.panFind.Controls.Add(Me.Label9)
        Me.panFind.Controls.Add(Me.txtDateFm)
        Me.panFind.Location = New System.Drawing.Point(2, 60)
        Me.panFind.Name = "panFind"
        Me.panFind.Size = New System.Drawing.Size(846, 30)
        Me.panFind.TabIndex = 329
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 12)
        Me.Label7.TabIndex = 252
        Me.Label7.Text = "部门名称:"
        '
        'txtDateType
        '
        Me.txtDateType.BackColor = System.Drawing.SystemColors.MenuBar
        Me.txtDateType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.txtDateType.ForeColor = System.Drawing.SystemColors.MenuText
        Me.txtDateType.FormattingEnabled = True
        Me.txtDateType.Location = New System.Drawing.Point(225, 5)
        Me.txtDateType.Name = "txtDateType"
        Me.txtDateType.Size = New System.Drawing.Size(83, 20)
        Me.txtDateType.TabIndex = 251
        '
        'txtDept
        '
        Me.txtDept.BackColor = System.Drawing.SystemColors.Window
        Me.txtDept.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtDept.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDept.Location = New System.Drawing.Point(66, 4)
        Me.txtDept.Name = "txtDept"
        Me.txtDept.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDept.Size = New System.Drawing.Size(152, 20)
        Me.txtDept.TabIndex = 249
        '
        'btnFind
        '
        Me.btnFind.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.btnFind.Location = New System.Drawing.Point(723, 3)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(60, 22)
        Me.btnFind.TabIndex = 224
        Me.btnFind.Text = "查找(&F)"
        Me.btnFind.UseVisualStyleBackColor = False
        '
        'txtFind
        '
        Me.txtFind.FormattingEnabled = True
        Me.txtFind.Location = New System.Drawing.Point(577, 5)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(125, 20)
        Me.txtFind.TabIndex = 221
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(507, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 12)
        Me.Label4.TabIndex = 220
        Me.Label4.Text = "关键字查找:"
        '
        'txtDateTo
        '
        Me.txtDateTo.Location = New System.Drawing.Point(415, 5)
        Me.txtDateTo.Name = "txtDateTo"
        Me.txtDateTo.Size = New System.Drawing.Size(78, 21)
        Me.txtDateTo.TabIndex = 239
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(391, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(17, 12)
        Me.Label9.TabIndex = 238
        Me.Label9.Text = "至"
        '
        'txtDateFm
        '
        Me.txtDateFm.Location = New System.Drawing.Point(307, 5)
        Me.txtDateFm.Name = "txtDateFm"
        Me.txtDateFm.Size = New System.Drawing.Size(78, 21)
        Me.txtDateFm.TabIndex = 237
        '
        't_menu_record_Export
        '
        Me.t_menu_record_Export.Name = "t_menu_record_Export"
        Me.t_menu_record_Export.Size = New System.Drawing.Size(142, 22)
        Me.t_menu_record_Export.Text = "导出"
        '
        's_menu_sp2
        '
        Me.s_menu_sp2.Enabled = False
        Me.s_menu_sp2.Name = "s_menu_sp2"
        Me.s_menu_sp2.Size = New System.Drawing.Size(23, 20)
        Me.s_menu_sp2.Text = "|"
        '
        't_menu_Guide
        '
        Me.t_menu_Guide.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m_guide_unNormal, Me.m_guide_CardCnt, Me.m_guide_CardAdd})
        Me.t_menu_Guide.Name = "t_menu_Guide"
        Me.t_menu_Guide.Size = New System.Drawing.Size(59, 20)
        Me.t_menu_Guide.Text = "导航(&G)"
        '
        'm_guide_unNormal
        '
        Me.m_guide_unNormal.Name = "m_guide_unNormal"
        Me.m_guide_unNormal.Size = New System.Drawing.Size(142, 22)
        Me.m_guide_unNormal.Text = "异常刷卡"
        '
        'm_guide_CardCnt
        '
        Me.m_guide_CardCnt.Name = "m_guide_CardCnt"
        Me.m_guide_CardCnt.Size = New System.Drawing.Size(142, 22)
        Me.m_guide_CardCnt.Text = "刷卡综合管理"
        '
        'm_guide_CardAdd
        '
        Me.m_guide_CardAdd.Name = "m_guide_CardAdd"
        Me.m_guide_CardAdd.Size = New System.Drawing.Size(142, 22)
        Me.m_guide_CardAdd.Text = "补刷卡"
        '
        'btnFindSwitch
        '
        Me.btnFindSwitch.Location = New System.Drawing.Point(317, 64)
        Me.btnFindSwitch.Name = "btnFindSwitch"
        Me.btnFindSwitch.Size = New System.Drawing.Size(99, 21)
        Me.btnFindSwitch.TabIndex = 331
        Me.btnFindSwitch.Text = "返回快速查询"
        Me.btnFindSwitch.UseVisualStyleBackColor = True
        '
        'txtGo
        '
        Me.txtGo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.txtGo.FormattingEnabled = True
        Me.txtGo.Location = New System.Drawing.Point(375, 26)
        Me.txtGo.Name = "txtGo"
        Me.txtGo.Size = New System.Drawing.Size(48, 20)
        Me.txtGo.TabIndex = 334
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(719, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 315
        Me.Label1.Text = "每页显示:"
        '
        'lblPage
        '
        Me.lblPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPage.AutoSize = True
        Me.lblPage.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblPage.ForeColor = System.Drawing.Color.Black
        Me.lblPage.Location = New System.Drawing.Point(64, 549)
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Size = New System.Drawing.Size(12, 12)
        Me.lblPage.TabIndex = 318
        Me.lblPage.Text = "0"
        '
        'lblTotRec
        '
        Me.lblTotRec.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotRec.AutoSize = True
        Me.lblTotRec.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblTotRec.ForeColor = System.Drawing.Color.Black
        Me.lblTotRec.Location = New System.Drawing.Point(322, 549)
        Me.lblTotRec.Name = "lblTotRec"
        Me.lblTotRec.Size = New System.Drawing.Size(12, 12)
        Me.lblTotRec.TabIndex = 322
        Me.lblTotRec.Text = "0"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 549)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 317
        Me.Label2.Text = "当前页数:"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(262, 549)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 12)
        Me.Label8.TabIndex = 321
        Me.Label8.Text = "当前记录:"
        '
        'txtPerPage
        '
        Me.txtPerPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPerPage.FormattingEnabled = True
        Me.txtPerPage.Location = New System.Drawing.Point(784, 27)
        Me.txtPerPage.Name = "txtPerPage"
        Me.txtPerPage.Size = New System.Drawing.Size(52, 20)
        Me.txtPerPage.TabIndex = 316
        '
        'lblTotPage
        '
        Me.lblTotPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotPage.AutoSize = True
        Me.lblTotPage.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblTotPage.ForeColor = System.Drawing.Color.Black
        Me.lblTotPage.Location = New System.Drawing.Point(175, 549)
        Me.lblTotPage.Name = "lblTotPage"
        Me.lblTotPage.Size = New System.Drawing.Size(12, 12)
        Me.lblTotPage.TabIndex = 320
        Me.lblTotPage.Text = "0"
        '
        'label5
        '
        Me.label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.label5.AutoSize = True
        Me.label5.Location = New System.Drawing.Point(124, 549)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(47, 12)
        Me.label5.TabIndex = 319
        Me.label5.Text = "总页数:"
        '
        's_menu
        '
        Me.s_menu.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.s_menu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.s_menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.s_menu_search, Me.s_menu_top, Me.s_menu_preview, Me.s_menu_next, Me.s_menu_last, Me.s_menu_Go, Me.s_menu_sp2, Me.s_menu_print, Me.s_menu_export, Me.s_menu_close})
        Me.s_menu.Location = New System.Drawing.Point(0, 24)
        Me.s_menu.Name = "s_menu"
        Me.s_menu.Padding = New System.Windows.Forms.Padding(3)
        Me.s_menu.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.s_menu.Size = New System.Drawing.Size(861, 26)
        Me.s_menu.TabIndex = 313
        '
        's_menu_search
        '
        Me.s_menu_search.Image = CType(resources.GetObject("s_menu_search.Image"), System.Drawing.Image)
        Me.s_menu_search.Name = "s_menu_search"
        Me.s_menu_search.Size = New System.Drawing.Size(81, 20)
        Me.s_menu_search.Text = "高级查询"
        '
        's_menu_top
        '
        Me.s_menu_top.Image = CType(resources.GetObject("s_menu_top.Image"), System.Drawing.Image)
        Me.s_menu_top.Name = "s_menu_top"
        Me.s_menu_top.Size = New System.Drawing.Size(57, 20)
        Me.s_menu_top.Text = "首页"
        '
        's_menu_preview
        '
        Me.s_menu_preview.Image = CType(resources.GetObject("s_menu_preview.Image"), System.Drawing.Image)
        Me.s_menu_preview.Name = "s_menu_preview"
        Me.s_menu_preview.Size = New System.Drawing.Size(69, 20)
        Me.s_menu_preview.Text = "上一页"
        '
        's_menu_next
        '
        Me.s_menu_next.Image = CType(resources.GetObject("s_menu_next.Image"), System.Drawing.Image)
        Me.s_menu_next.Name = "s_menu_next"
        Me.s_menu_next.Size = New System.Drawing.Size(69, 20)
        Me.s_menu_next.Text = "下一页"
        '
        's_menu_last
        '
        Me.s_menu_last.Image = CType(resources.GetObject("s_menu_last.Image"), System.Drawing.Image)
        Me.s_menu_last.Name = "s_menu_last"
        Me.s_menu_last.Size = New System.Drawing.Size(57, 20)
        Me.s_menu_last.Text = "尾页"
        '
        's_menu_Go
        '
        Me.s_menu_Go.AutoSize = False
        Me.s_menu_Go.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.s_menu_Go.Enabled = False
        Me.s_menu_Go.Name = "s_menu_Go"
        Me.s_menu_Go.Size = New System.Drawing.Size(80, 20)
        Me.s_menu_Go.Text = "跳至"
        Me.s_menu_Go.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        's_menu_print
        '
        Me.s_menu_print.Image = CType(resources.GetObject("s_menu_print.Image"), System.Drawing.Image)
        Me.s_menu_print.Name = "s_menu_print"
        Me.s_menu_print.Size = New System.Drawing.Size(75, 20)
        Me.s_menu_print.Text = "打印(&P)"
        '
        's_menu_export
        '
        Me.s_menu_export.Image = CType(resources.GetObject("s_menu_export.Image"), System.Drawing.Image)
        Me.s_menu_export.Name = "s_menu_export"
        Me.s_menu_export.Size = New System.Drawing.Size(75, 20)
        Me.s_menu_export.Text = "导出(&O)"
        '
        's_menu_close
        '
        Me.s_menu_close.Image = CType(resources.GetObject("s_menu_close.Image"), System.Drawing.Image)
        Me.s_menu_close.Name = "s_menu_close"
        Me.s_menu_close.Size = New System.Drawing.Size(75, 20)
        Me.s_menu_close.Text = "关闭(&C)"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(665, 553)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 12)
        Me.Label6.TabIndex = 325
        Me.Label6.Text = "视图:"
        '
        't_menu_record_Preview
        '
        Me.t_menu_record_Preview.Name = "t_menu_record_Preview"
        Me.t_menu_record_Preview.Size = New System.Drawing.Size(142, 22)
        Me.t_menu_record_Preview.Text = "上一页"
        '
        't_menu
        '
        Me.t_menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.t_menu_Record, Me.t_menu_Guide, Me.t_menu_Help})
        Me.t_menu.Location = New System.Drawing.Point(0, 0)
        Me.t_menu.Name = "t_menu"
        Me.t_menu.Size = New System.Drawing.Size(861, 24)
        Me.t_menu.TabIndex = 327
        Me.t_menu.Text = "MenuStrip1"
        '
        't_menu_Record
        '
        Me.t_menu_Record.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.t_menu_record_Search, Me.t_menu_record_Top, Me.t_menu_record_Preview, Me.t_menu_record_Next, Me.t_menu_record_Last, Me.t_menu_record_Print, Me.t_menu_record_Export})
        Me.t_menu_Record.Name = "t_menu_Record"
        Me.t_menu_Record.Size = New System.Drawing.Size(59, 20)
        Me.t_menu_Record.Text = "记录(&R)"
        '
        't_menu_record_Search
        '
        Me.t_menu_record_Search.Name = "t_menu_record_Search"
        Me.t_menu_record_Search.Size = New System.Drawing.Size(142, 22)
        Me.t_menu_record_Search.Text = "高级条件过滤"
        '
        't_menu_record_Top
        '
        Me.t_menu_record_Top.Name = "t_menu_record_Top"
        Me.t_menu_record_Top.Size = New System.Drawing.Size(142, 22)
        Me.t_menu_record_Top.Text = "首页"
        '
        't_menu_record_Last
        '
        Me.t_menu_record_Last.Name = "t_menu_record_Last"
        Me.t_menu_record_Last.Size = New System.Drawing.Size(142, 22)
        Me.t_menu_record_Last.Text = "尾页"
        '
        't_menu_record_Print
        '
        Me.t_menu_record_Print.Name = "t_menu_record_Print"
        Me.t_menu_record_Print.Size = New System.Drawing.Size(142, 22)
        Me.t_menu_record_Print.Text = "打印"
        '
        't_menu_Help
        '
        Me.t_menu_Help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m_help_HelpTopic, Me.m_help_AboutHr, Me.m_help_OnlineHelp})
        Me.t_menu_Help.Name = "t_menu_Help"
        Me.t_menu_Help.Size = New System.Drawing.Size(59, 20)
        Me.t_menu_Help.Text = "帮助(&H)"
        '
        'm_help_HelpTopic
        '
        Me.m_help_HelpTopic.Name = "m_help_HelpTopic"
        Me.m_help_HelpTopic.Size = New System.Drawing.Size(202, 22)
        Me.m_help_HelpTopic.Text = "帮助主题"
        '
        'm_help_AboutHr
        '
        Me.m_help_AboutHr.Name = "m_help_AboutHr"
        Me.m_help_AboutHr.Size = New System.Drawing.Size(202, 22)
        Me.m_help_AboutHr.Text = "关于互存通考勤管理系统"
        '
        'm_help_OnlineHelp
        '
        Me.m_help_OnlineHelp.Name = "m_help_OnlineHelp"
        Me.m_help_OnlineHelp.Size = New System.Drawing.Size(202, 22)
        Me.m_help_OnlineHelp.Text = "在线帮助"
        '
        'tvPanel
        '
        Me.tvPanel.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.tvPanel.Controls.Add(Me.lblClose)
        Me.tvPanel.Controls.Add(Me.lblOk)
        Me.tvPanel.Controls.Add(Me.tv)
        Me.tvPanel.Location = New System.Drawing.Point(33, 86)
        Me.tvPanel.Name = "tvPanel"
        Me.tvPanel.Size = New System.Drawing.Size(47, 67)
        Me.tvPanel.TabIndex = 333
        Me.tvPanel.Visible = False
        '
        'lblClose
        '
        Me.lblClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblClose.AutoSize = True
        Me.lblClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblClose.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblClose.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblClose.Location = New System.Drawing.Point(10, 54)
        Me.lblClose.Name = "lblClose"
        Me.lblClose.Size = New System.Drawing.Size(31, 12)
        Me.lblClose.TabIndex = 44
        Me.lblClose.Text = "关闭"
        '
        'lblOk
        '
        Me.lblOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOk.AutoSize = True
        Me.lblOk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblOk.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblOk.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblOk.Location = New System.Drawing.Point(-31, 54)
        Me.lblOk.Name = "lblOk"
        Me.lblOk.Size = New System.Drawing.Size(31, 12)
        Me.lblOk.TabIndex = 43
        Me.lblOk.Text = "选择"
        '
        'tv
        '
        Me.tv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tv.Location = New System.Drawing.Point(3, 3)
        Me.tv.Name = "tv"
        Me.tv.Size = New System.Drawing.Size(41, 48)
        Me.tv.TabIndex = 41
        '
        'Calendar
        '
        Me.Calendar.Location = New System.Drawing.Point(205, 91)
        Me.Calendar.Name = "Calendar"
        Me.Calendar.TabIndex = 332
        Me.Calendar.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label10.Location = New System.Drawing.Point(13, 68)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(293, 14)
        Me.Label10.TabIndex = 330
        Me.Label10.Text = "当前已使用[高级查询]的条件范围过滤记录"
        '
        'txtCustView
        '
        Me.txtCustView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCustView.FormattingEnabled = True
        Me.txtCustView.Location = New System.Drawing.Point(700, 548)
        Me.txtCustView.Name = "txtCustView"
        Me.txtCustView.Size = New System.Drawing.Size(132, 20)
        Me.txtCustView.TabIndex = 324
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(835, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 12)
        Me.Label3.TabIndex = 323
        Me.Label3.Text = "行"
        '
        'GV
        '
        Me.GV.AllowUserToOrderColumns = True
        Me.GV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GV.Location = New System.Drawing.Point(3, 92)
        Me.GV.Name = "GV"
        Me.GV.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GV.RowTemplate.Height = 23
        Me.GV.Size = New System.Drawing.Size(852, 450)
        Me.GV.TabIndex = 314
        '
        'picSelCustView
        '
        Me.picSelCustView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picSelCustView.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSelCustView.Image = CType(resources.GetObject("picSelCustView.Image"), System.Drawing.Image)
        Me.picSelCustView.Location = New System.Drawing.Point(834, 549)
        Me.picSelCustView.Name = "picSelCustView"
        Me.picSelCustView.Size = New System.Drawing.Size(19, 17)
        Me.picSelCustView.TabIndex = 326
        Me.picSelCustView.TabStop = False
        '
        'picProgress
        '
        Me.picProgress.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picProgress.Image = CType(resources.GetObject("picProgress.Image"), System.Drawing.Image)
        Me.picProgress.Location = New System.Drawing.Point(372, 353)
        Me.picProgress.Name = "picProgress"
        Me.picProgress.Size = New System.Drawing.Size(32, 32)
        Me.picProgress.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picProgress.TabIndex = 328
        Me.picProgress.TabStop = False
        Me.picProgress.Visible = False
        '
        'frmCardList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(861, 573)
        Me.Controls.Add(Me.txtGo)
        Me.Controls.Add(Me.picSelCustView)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblPage)
        Me.Controls.Add(Me.lblTotRec)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtPerPage)
        Me.Controls.Add(Me.lblTotPage)
        Me.Controls.Add(Me.label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.tvPanel)
        Me.Controls.Add(Me.picProgress)
        Me.Controls.Add(Me.Calendar)
        Me.Controls.Add(Me.txtCustView)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GV)
        Me.Controls.Add(Me.s_menu)
        Me.Controls.Add(Me.t_menu)
        Me.Controls.Add(Me.panFind)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.btnFindSwitch)
        Me.Name = "frmCardList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "刷卡原始记录查询"
        Me.panFind.ResumeLayout(False)
        Me.panFind.PerformLayout()
        Me.s_menu.ResumeLayout(False)
        Me.s_menu.PerformLayout()
        Me.t_menu.ResumeLayout(False)
        Me.t_menu.PerformLayout()
        Me.tvPanel.ResumeLayout(False)
        Me.tvPanel.PerformLayout()
        CType(Me.GV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSelCustView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picProgress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents t_menu_record_Next As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents panFind As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtDateType As System.Windows.Forms.ComboBox
    Public WithEvents txtDept As System.Windows.Forms.ComboBox
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents txtFind As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDateTo As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDateFm As System.Windows.Forms.TextBox
    Friend WithEvents t_menu_record_Export As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_sp2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_Guide As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_guide_unNormal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_guide_CardCnt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnFindSwitch As System.Windows.Forms.Button
    Friend WithEvents txtGo As System.Windows.Forms.ComboBox
    Friend WithEvents picSelCustView As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblPage As System.Windows.Forms.Label
    Friend WithEvents lblTotRec As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtPerPage As System.Windows.Forms.ComboBox
    Friend WithEvents lblTotPage As System.Windows.Forms.Label
    Friend WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents s_menu As System.Windows.Forms.MenuStrip
    Friend WithEvents s_menu_search As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_top As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_preview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_next As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_last As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_Go As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_print As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_export As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_close As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents t_menu_record_Preview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu As System.Windows.Forms.MenuStrip
    Friend WithEvents t_menu_Record As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Search As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Top As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Last As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Print As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_Help As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_help_HelpTopic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_help_AboutHr As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_help_OnlineHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tvPanel As System.Windows.Forms.Panel
    Friend WithEvents lblClose As System.Windows.Forms.Label
    Friend WithEvents lblOk As System.Windows.Forms.Label
    Friend WithEvents tv As System.Windows.Forms.TreeView
    Friend WithEvents picProgress As System.Windows.Forms.PictureBox
    Friend WithEvents Calendar As System.Windows.Forms.MonthCalendar
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtCustView As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GV As System.Windows.Forms.DataGridView
    Friend WithEvents m_guide_CardAdd As System.Windows.Forms.ToolStripMenuItem
End Class
