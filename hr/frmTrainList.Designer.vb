<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTrainList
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTrainList))
        Me.txtResult = New System.Windows.Forms.ComboBox()
        Me.m_help_OnlineHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.m_guide_emprpt = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_guide_retire = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_guide_Pos = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_help_AboutHr = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_help_HelpTopic = New System.Windows.Forms.ToolStripMenuItem()
        Me.t_menu_Help = New System.Windows.Forms.ToolStripMenuItem()
        Me.t_menu_record_Preview = New System.Windows.Forms.ToolStripMenuItem()
        Me.t_menu_record_Next = New System.Windows.Forms.ToolStripMenuItem()
        Me.t_menu_record_Last = New System.Windows.Forms.ToolStripMenuItem()
        Me.t_menu_record_Print = New System.Windows.Forms.ToolStripMenuItem()
        Me.t_menu_record_Export = New System.Windows.Forms.ToolStripMenuItem()
        Me.t_menu = New System.Windows.Forms.MenuStrip()
        Me.t_menu_File = New System.Windows.Forms.ToolStripMenuItem()
        Me.t_menu_File_add = New System.Windows.Forms.ToolStripMenuItem()
        Me.t_menu_File_Edit = New System.Windows.Forms.ToolStripMenuItem()
        Me.t_menu_File_Del = New System.Windows.Forms.ToolStripMenuItem()
        Me.t_menu_File_sp1 = New System.Windows.Forms.ToolStripSeparator()
        Me.t_menu_File_Approve = New System.Windows.Forms.ToolStripMenuItem()
        Me.t_menu_File_sp2 = New System.Windows.Forms.ToolStripSeparator()
        Me.t_menu_File_Close = New System.Windows.Forms.ToolStripMenuItem()
        Me.t_menu_Record = New System.Windows.Forms.ToolStripMenuItem()
        Me.t_menu_record_Search = New System.Windows.Forms.ToolStripMenuItem()
        Me.t_menu_record_Top = New System.Windows.Forms.ToolStripMenuItem()
        Me.t_menu_Guide = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_guide_dept = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtFind = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtPerPage = New System.Windows.Forms.ComboBox()
        Me.panCustMsg = New System.Windows.Forms.Panel()
        Me.btnFindSwitch = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.panFind = New System.Windows.Forms.Panel()
        Me.txtDateTo = New System.Windows.Forms.TextBox()
        Me.txtDateFm = New System.Windows.Forms.TextBox()
        Me.txtDateType = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCustView = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.s_menu_sp2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.s_menu_sp1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.s_menu = New System.Windows.Forms.MenuStrip()
        Me.s_menu_add = New System.Windows.Forms.ToolStripMenuItem()
        Me.s_menu_edit = New System.Windows.Forms.ToolStripMenuItem()
        Me.s_menu_del = New System.Windows.Forms.ToolStripMenuItem()
        Me.s_menu_approve = New System.Windows.Forms.ToolStripMenuItem()
        Me.s_menu_search = New System.Windows.Forms.ToolStripMenuItem()
        Me.s_menu_top = New System.Windows.Forms.ToolStripMenuItem()
        Me.s_menu_preview = New System.Windows.Forms.ToolStripMenuItem()
        Me.s_menu_next = New System.Windows.Forms.ToolStripMenuItem()
        Me.s_menu_last = New System.Windows.Forms.ToolStripMenuItem()
        Me.s_menu_print = New System.Windows.Forms.ToolStripMenuItem()
        Me.s_menu_export = New System.Windows.Forms.ToolStripMenuItem()
        Me.s_menu_close = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblTotRec = New System.Windows.Forms.Label()
        Me.lblTotPage = New System.Windows.Forms.Label()
        Me.GV = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblPage = New System.Windows.Forms.Label()
        Me.label5 = New System.Windows.Forms.Label()
        Me.picProgress = New System.Windows.Forms.PictureBox()
        Me.picSelCustView = New System.Windows.Forms.PictureBox()
        Me.Calendar = New System.Windows.Forms.MonthCalendar()
        Me.t_menu.SuspendLayout
        Me.panCustMsg.SuspendLayout
        Me.panFind.SuspendLayout
        Me.s_menu.SuspendLayout
        CType(Me.GV,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.picProgress,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.picSelCustView,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'txtResult
        '
        Me.txtResult.FormattingEnabled = true
        Me.txtResult.Location = New System.Drawing.Point(378, 9)
        Me.txtResult.Name = "txtResult"
        Me.txtResult.Size = New System.Drawing.Size(152, 20)
        Me.txtResult.TabIndex = 167
        '
        'm_help_OnlineHelp
        '
        Me.m_help_OnlineHelp.Name = "m_help_OnlineHelp"
        Me.m_help_OnlineHelp.Size = New System.Drawing.Size(202, 22)
        Me.m_help_OnlineHelp.Text = "在线帮助"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'm_guide_emprpt
        '
        Me.m_guide_emprpt.Name = "m_guide_emprpt"
        Me.m_guide_emprpt.Size = New System.Drawing.Size(142, 22)
        Me.m_guide_emprpt.Text = "人事综合报表"
        '
        'm_guide_retire
        '
        Me.m_guide_retire.Name = "m_guide_retire"
        Me.m_guide_retire.Size = New System.Drawing.Size(142, 22)
        Me.m_guide_retire.Text = "离职档案"
        '
        'm_guide_Pos
        '
        Me.m_guide_Pos.Name = "m_guide_Pos"
        Me.m_guide_Pos.Size = New System.Drawing.Size(142, 22)
        Me.m_guide_Pos.Text = "职位管理"
        '
        'm_help_AboutHr
        '
        Me.m_help_AboutHr.Name = "m_help_AboutHr"
        Me.m_help_AboutHr.Size = New System.Drawing.Size(202, 22)
        Me.m_help_AboutHr.Text = "关于星云考勤管理系统"
        '
        'm_help_HelpTopic
        '
        Me.m_help_HelpTopic.Name = "m_help_HelpTopic"
        Me.m_help_HelpTopic.Size = New System.Drawing.Size(202, 22)
        Me.m_help_HelpTopic.Text = "帮助主题"
        '
        't_menu_Help
        '
        Me.t_menu_Help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m_help_HelpTopic, Me.m_help_AboutHr, Me.m_help_OnlineHelp})
        Me.t_menu_Help.Name = "t_menu_Help"
        Me.t_menu_Help.Size = New System.Drawing.Size(59, 20)
        Me.t_menu_Help.Text = "帮助(&H)"
        '
        't_menu_record_Preview
        '
        Me.t_menu_record_Preview.Name = "t_menu_record_Preview"
        Me.t_menu_record_Preview.Size = New System.Drawing.Size(142, 22)
        Me.t_menu_record_Preview.Text = "上一页"
        '
        't_menu_record_Next
        '
        Me.t_menu_record_Next.Name = "t_menu_record_Next"
        Me.t_menu_record_Next.Size = New System.Drawing.Size(142, 22)
        Me.t_menu_record_Next.Text = "下一页"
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
        't_menu_record_Export
        '
        Me.t_menu_record_Export.Name = "t_menu_record_Export"
        Me.t_menu_record_Export.Size = New System.Drawing.Size(142, 22)
        Me.t_menu_record_Export.Text = "导出"
        '
        't_menu
        '
        Me.t_menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.t_menu_File, Me.t_menu_Record, Me.t_menu_Guide, Me.t_menu_Help})
        Me.t_menu.Location = New System.Drawing.Point(0, 0)
        Me.t_menu.Name = "t_menu"
        Me.t_menu.Size = New System.Drawing.Size(972, 24)
        Me.t_menu.TabIndex = 313
        Me.t_menu.Text = "MenuStrip1"
        '
        't_menu_File
        '
        Me.t_menu_File.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.t_menu_File_add, Me.t_menu_File_Edit, Me.t_menu_File_Del, Me.t_menu_File_sp1, Me.t_menu_File_Approve, Me.t_menu_File_sp2, Me.t_menu_File_Close})
        Me.t_menu_File.Name = "t_menu_File"
        Me.t_menu_File.Size = New System.Drawing.Size(83, 20)
        Me.t_menu_File.Text = "档案操作(&O)"
        '
        't_menu_File_add
        '
        Me.t_menu_File_add.Name = "t_menu_File_add"
        Me.t_menu_File_add.Size = New System.Drawing.Size(160, 22)
        Me.t_menu_File_add.Text = "培训登记(&A)"
        '
        't_menu_File_Edit
        '
        Me.t_menu_File_Edit.Name = "t_menu_File_Edit"
        Me.t_menu_File_Edit.Size = New System.Drawing.Size(160, 22)
        Me.t_menu_File_Edit.Text = "修改培训内容(&E)"
        '
        't_menu_File_Del
        '
        Me.t_menu_File_Del.Name = "t_menu_File_Del"
        Me.t_menu_File_Del.Size = New System.Drawing.Size(160, 22)
        Me.t_menu_File_Del.Text = "删除培训(&D)"
        '
        't_menu_File_sp1
        '
        Me.t_menu_File_sp1.Name = "t_menu_File_sp1"
        Me.t_menu_File_sp1.Size = New System.Drawing.Size(157, 6)
        '
        't_menu_File_Approve
        '
        Me.t_menu_File_Approve.Name = "t_menu_File_Approve"
        Me.t_menu_File_Approve.Size = New System.Drawing.Size(160, 22)
        Me.t_menu_File_Approve.Text = "审批培训"
        '
        't_menu_File_sp2
        '
        Me.t_menu_File_sp2.Name = "t_menu_File_sp2"
        Me.t_menu_File_sp2.Size = New System.Drawing.Size(157, 6)
        '
        't_menu_File_Close
        '
        Me.t_menu_File_Close.Name = "t_menu_File_Close"
        Me.t_menu_File_Close.Size = New System.Drawing.Size(160, 22)
        Me.t_menu_File_Close.Text = "关闭(&C)"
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
        't_menu_Guide
        '
        Me.t_menu_Guide.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m_guide_dept, Me.m_guide_Pos, Me.m_guide_retire, Me.m_guide_emprpt})
        Me.t_menu_Guide.Name = "t_menu_Guide"
        Me.t_menu_Guide.Size = New System.Drawing.Size(59, 20)
        Me.t_menu_Guide.Text = "导航(&G)"
        '
        'm_guide_dept
        '
        Me.m_guide_dept.Name = "m_guide_dept"
        Me.m_guide_dept.Size = New System.Drawing.Size(142, 22)
        Me.m_guide_dept.Text = "部门分组"
        '
        'Label9
        '
        Me.Label9.AutoSize = true
        Me.Label9.Location = New System.Drawing.Point(319, 13)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 12)
        Me.Label9.TabIndex = 166
        Me.Label9.Text = "培训结果:"
        '
        'Label11
        '
        Me.Label11.AutoSize = true
        Me.Label11.Font = New System.Drawing.Font("宋体", 10!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134,Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label11.Location = New System.Drawing.Point(7, 14)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(293, 14)
        Me.Label11.TabIndex = 287
        Me.Label11.Text = "当前已使用[高级查询]的条件范围过滤记录"
        '
        'txtFind
        '
        Me.txtFind.FormattingEnabled = true
        Me.txtFind.Location = New System.Drawing.Point(592, 8)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(110, 20)
        Me.txtFind.TabIndex = 154
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = true
        Me.Label3.Location = New System.Drawing.Point(940, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 12)
        Me.Label3.TabIndex = 165
        Me.Label3.Text = "行"
        '
        'txtPerPage
        '
        Me.txtPerPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.txtPerPage.FormattingEnabled = true
        Me.txtPerPage.Location = New System.Drawing.Point(890, 8)
        Me.txtPerPage.Name = "txtPerPage"
        Me.txtPerPage.Size = New System.Drawing.Size(52, 20)
        Me.txtPerPage.TabIndex = 156
        '
        'panCustMsg
        '
        Me.panCustMsg.Controls.Add(Me.btnFindSwitch)
        Me.panCustMsg.Controls.Add(Me.Label11)
        Me.panCustMsg.Location = New System.Drawing.Point(4, 50)
        Me.panCustMsg.Name = "panCustMsg"
        Me.panCustMsg.Size = New System.Drawing.Size(458, 37)
        Me.panCustMsg.TabIndex = 314
        Me.panCustMsg.Visible = false
        '
        'btnFindSwitch
        '
        Me.btnFindSwitch.Location = New System.Drawing.Point(312, 10)
        Me.btnFindSwitch.Name = "btnFindSwitch"
        Me.btnFindSwitch.Size = New System.Drawing.Size(99, 21)
        Me.btnFindSwitch.TabIndex = 288
        Me.btnFindSwitch.Text = "返回快速查询"
        Me.btnFindSwitch.UseVisualStyleBackColor = true
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.btnSave.Location = New System.Drawing.Point(708, 6)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(60, 22)
        Me.btnSave.TabIndex = 158
        Me.btnSave.Text = "查找(&F)"
        Me.btnSave.UseVisualStyleBackColor = false
        '
        'panFind
        '
        Me.panFind.Controls.Add(Me.txtDateTo)
        Me.panFind.Controls.Add(Me.txtDateFm)
        Me.panFind.Controls.Add(Me.txtDateType)
        Me.panFind.Controls.Add(Me.txtResult)
        Me.panFind.Controls.Add(Me.Label9)
        Me.panFind.Controls.Add(Me.Label7)
        Me.panFind.Controls.Add(Me.txtFind)
        Me.panFind.Controls.Add(Me.Label3)
        Me.panFind.Controls.Add(Me.btnSave)
        Me.panFind.Controls.Add(Me.txtPerPage)
        Me.panFind.Controls.Add(Me.Label1)
        Me.panFind.Controls.Add(Me.Label4)
        Me.panFind.Location = New System.Drawing.Point(5, 51)
        Me.panFind.Name = "panFind"
        Me.panFind.Size = New System.Drawing.Size(967, 36)
        Me.panFind.TabIndex = 315
        '
        'txtDateTo
        '
        Me.txtDateTo.Location = New System.Drawing.Point(223, 8)
        Me.txtDateTo.Name = "txtDateTo"
        Me.txtDateTo.Size = New System.Drawing.Size(78, 21)
        Me.txtDateTo.TabIndex = 321
        '
        'txtDateFm
        '
        Me.txtDateFm.Location = New System.Drawing.Point(115, 8)
        Me.txtDateFm.Name = "txtDateFm"
        Me.txtDateFm.Size = New System.Drawing.Size(78, 21)
        Me.txtDateFm.TabIndex = 320
        '
        'txtDateType
        '
        Me.txtDateType.BackColor = System.Drawing.SystemColors.MenuBar
        Me.txtDateType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.txtDateType.ForeColor = System.Drawing.SystemColors.MenuText
        Me.txtDateType.FormattingEnabled = true
        Me.txtDateType.Location = New System.Drawing.Point(7, 9)
        Me.txtDateType.Name = "txtDateType"
        Me.txtDateType.Size = New System.Drawing.Size(104, 20)
        Me.txtDateType.TabIndex = 319
        '
        'Label7
        '
        Me.Label7.AutoSize = true
        Me.Label7.Location = New System.Drawing.Point(199, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(17, 12)
        Me.Label7.TabIndex = 317
        Me.Label7.Text = "至"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = true
        Me.Label1.Location = New System.Drawing.Point(825, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 155
        Me.Label1.Text = "每页显示:"
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.Location = New System.Drawing.Point(550, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 12)
        Me.Label4.TabIndex = 153
        Me.Label4.Text = "关键字:"
        '
        'txtCustView
        '
        Me.txtCustView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.txtCustView.FormattingEnabled = true
        Me.txtCustView.Location = New System.Drawing.Point(811, 614)
        Me.txtCustView.Name = "txtCustView"
        Me.txtCustView.Size = New System.Drawing.Size(132, 20)
        Me.txtCustView.TabIndex = 308
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = true
        Me.Label8.Location = New System.Drawing.Point(270, 617)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 12)
        Me.Label8.TabIndex = 306
        Me.Label8.Text = "当前人数:"
        '
        's_menu_sp2
        '
        Me.s_menu_sp2.Enabled = false
        Me.s_menu_sp2.Name = "s_menu_sp2"
        Me.s_menu_sp2.Size = New System.Drawing.Size(23, 20)
        Me.s_menu_sp2.Text = "|"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = true
        Me.Label6.Location = New System.Drawing.Point(778, 619)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 12)
        Me.Label6.TabIndex = 309
        Me.Label6.Text = "视图:"
        '
        's_menu_sp1
        '
        Me.s_menu_sp1.Enabled = false
        Me.s_menu_sp1.Name = "s_menu_sp1"
        Me.s_menu_sp1.Size = New System.Drawing.Size(23, 20)
        Me.s_menu_sp1.Text = "|"
        '
        's_menu
        '
        Me.s_menu.Font = New System.Drawing.Font("宋体", 9!)
        Me.s_menu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.s_menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.s_menu_add, Me.s_menu_edit, Me.s_menu_del, Me.s_menu_approve, Me.s_menu_sp1, Me.s_menu_search, Me.s_menu_top, Me.s_menu_preview, Me.s_menu_next, Me.s_menu_last, Me.s_menu_sp2, Me.s_menu_print, Me.s_menu_export, Me.s_menu_close})
        Me.s_menu.Location = New System.Drawing.Point(0, 24)
        Me.s_menu.Name = "s_menu"
        Me.s_menu.Padding = New System.Windows.Forms.Padding(3)
        Me.s_menu.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.s_menu.Size = New System.Drawing.Size(972, 26)
        Me.s_menu.TabIndex = 312
        '
        's_menu_add
        '
        Me.s_menu_add.Image = CType(resources.GetObject("s_menu_add.Image"),System.Drawing.Image)
        Me.s_menu_add.Name = "s_menu_add"
        Me.s_menu_add.Size = New System.Drawing.Size(99, 20)
        Me.s_menu_add.Text = "培训登记(&A)"
        '
        's_menu_edit
        '
        Me.s_menu_edit.Image = CType(resources.GetObject("s_menu_edit.Image"),System.Drawing.Image)
        Me.s_menu_edit.Name = "s_menu_edit"
        Me.s_menu_edit.Size = New System.Drawing.Size(99, 20)
        Me.s_menu_edit.Text = "修改内容(&E)"
        '
        's_menu_del
        '
        Me.s_menu_del.Image = CType(resources.GetObject("s_menu_del.Image"),System.Drawing.Image)
        Me.s_menu_del.Name = "s_menu_del"
        Me.s_menu_del.Size = New System.Drawing.Size(99, 20)
        Me.s_menu_del.Text = "删除培训(&D)"
        '
        's_menu_approve
        '
        Me.s_menu_approve.Image = My.Resources.Resources.draftbox
        Me.s_menu_approve.Name = "s_menu_approve"
        Me.s_menu_approve.Size = New System.Drawing.Size(57, 20)
        Me.s_menu_approve.Text = "审批"
        '
        's_menu_search
        '
        Me.s_menu_search.Image = CType(resources.GetObject("s_menu_search.Image"),System.Drawing.Image)
        Me.s_menu_search.Name = "s_menu_search"
        Me.s_menu_search.Size = New System.Drawing.Size(81, 20)
        Me.s_menu_search.Text = "高级查询"
        '
        's_menu_top
        '
        Me.s_menu_top.Image = CType(resources.GetObject("s_menu_top.Image"),System.Drawing.Image)
        Me.s_menu_top.Name = "s_menu_top"
        Me.s_menu_top.Size = New System.Drawing.Size(57, 20)
        Me.s_menu_top.Text = "首页"
        '
        's_menu_preview
        '
        Me.s_menu_preview.Image = CType(resources.GetObject("s_menu_preview.Image"),System.Drawing.Image)
        Me.s_menu_preview.Name = "s_menu_preview"
        Me.s_menu_preview.Size = New System.Drawing.Size(69, 20)
        Me.s_menu_preview.Text = "上一页"
        '
        's_menu_next
        '
        Me.s_menu_next.Image = CType(resources.GetObject("s_menu_next.Image"),System.Drawing.Image)
        Me.s_menu_next.Name = "s_menu_next"
        Me.s_menu_next.Size = New System.Drawing.Size(69, 20)
        Me.s_menu_next.Text = "下一页"
        '
        's_menu_last
        '
        Me.s_menu_last.Image = CType(resources.GetObject("s_menu_last.Image"),System.Drawing.Image)
        Me.s_menu_last.Name = "s_menu_last"
        Me.s_menu_last.Size = New System.Drawing.Size(57, 20)
        Me.s_menu_last.Text = "尾页"
        '
        's_menu_print
        '
        Me.s_menu_print.Image = CType(resources.GetObject("s_menu_print.Image"),System.Drawing.Image)
        Me.s_menu_print.Name = "s_menu_print"
        Me.s_menu_print.Size = New System.Drawing.Size(75, 20)
        Me.s_menu_print.Text = "打印(&P)"
        '
        's_menu_export
        '
        Me.s_menu_export.Image = CType(resources.GetObject("s_menu_export.Image"),System.Drawing.Image)
        Me.s_menu_export.Name = "s_menu_export"
        Me.s_menu_export.Size = New System.Drawing.Size(75, 20)
        Me.s_menu_export.Text = "导出(&O)"
        '
        's_menu_close
        '
        Me.s_menu_close.Image = CType(resources.GetObject("s_menu_close.Image"),System.Drawing.Image)
        Me.s_menu_close.Name = "s_menu_close"
        Me.s_menu_close.Size = New System.Drawing.Size(75, 20)
        Me.s_menu_close.Text = "关闭(&C)"
        '
        'lblTotRec
        '
        Me.lblTotRec.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.lblTotRec.AutoSize = true
        Me.lblTotRec.Font = New System.Drawing.Font("宋体", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134,Byte))
        Me.lblTotRec.ForeColor = System.Drawing.Color.Black
        Me.lblTotRec.Location = New System.Drawing.Point(330, 617)
        Me.lblTotRec.Name = "lblTotRec"
        Me.lblTotRec.Size = New System.Drawing.Size(12, 12)
        Me.lblTotRec.TabIndex = 307
        Me.lblTotRec.Text = "0"
        '
        'lblTotPage
        '
        Me.lblTotPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.lblTotPage.AutoSize = true
        Me.lblTotPage.Font = New System.Drawing.Font("宋体", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134,Byte))
        Me.lblTotPage.ForeColor = System.Drawing.Color.Black
        Me.lblTotPage.Location = New System.Drawing.Point(183, 617)
        Me.lblTotPage.Name = "lblTotPage"
        Me.lblTotPage.Size = New System.Drawing.Size(12, 12)
        Me.lblTotPage.TabIndex = 305
        Me.lblTotPage.Text = "0"
        '
        'GV
        '
        Me.GV.AllowUserToOrderColumns = true
        Me.GV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GV.Location = New System.Drawing.Point(3, 92)
        Me.GV.Name = "GV"
        Me.GV.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.GV.RowTemplate.Height = 23
        Me.GV.Size = New System.Drawing.Size(967, 516)
        Me.GV.TabIndex = 301
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = true
        Me.Label2.Location = New System.Drawing.Point(10, 617)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 302
        Me.Label2.Text = "当前页数:"
        '
        'lblPage
        '
        Me.lblPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.lblPage.AutoSize = true
        Me.lblPage.Font = New System.Drawing.Font("宋体", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134,Byte))
        Me.lblPage.ForeColor = System.Drawing.Color.Black
        Me.lblPage.Location = New System.Drawing.Point(72, 617)
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Size = New System.Drawing.Size(12, 12)
        Me.lblPage.TabIndex = 303
        Me.lblPage.Text = "0"
        '
        'label5
        '
        Me.label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.label5.AutoSize = true
        Me.label5.Location = New System.Drawing.Point(132, 617)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(47, 12)
        Me.label5.TabIndex = 304
        Me.label5.Text = "总页数:"
        '
        'picProgress
        '
        Me.picProgress.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.picProgress.Image = CType(resources.GetObject("picProgress.Image"),System.Drawing.Image)
        Me.picProgress.Location = New System.Drawing.Point(430, 285)
        Me.picProgress.Name = "picProgress"
        Me.picProgress.Size = New System.Drawing.Size(32, 32)
        Me.picProgress.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picProgress.TabIndex = 311
        Me.picProgress.TabStop = false
        Me.picProgress.Visible = false
        '
        'picSelCustView
        '
        Me.picSelCustView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.picSelCustView.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSelCustView.Image = CType(resources.GetObject("picSelCustView.Image"),System.Drawing.Image)
        Me.picSelCustView.Location = New System.Drawing.Point(945, 615)
        Me.picSelCustView.Name = "picSelCustView"
        Me.picSelCustView.Size = New System.Drawing.Size(19, 17)
        Me.picSelCustView.TabIndex = 310
        Me.picSelCustView.TabStop = false
        '
        'Calendar
        '
        Me.Calendar.Location = New System.Drawing.Point(136, 131)
        Me.Calendar.Name = "Calendar"
        Me.Calendar.TabIndex = 320
        Me.Calendar.Visible = false
        '
        'frmTrainList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 12!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(972, 653)
        Me.Controls.Add(Me.Calendar)
        Me.Controls.Add(Me.panFind)
        Me.Controls.Add(Me.picProgress)
        Me.Controls.Add(Me.panCustMsg)
        Me.Controls.Add(Me.txtCustView)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.s_menu)
        Me.Controls.Add(Me.lblTotRec)
        Me.Controls.Add(Me.lblTotPage)
        Me.Controls.Add(Me.GV)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblPage)
        Me.Controls.Add(Me.picSelCustView)
        Me.Controls.Add(Me.label5)
        Me.Controls.Add(Me.t_menu)
        Me.Name = "frmTrainList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "培训信息管理"
        Me.t_menu.ResumeLayout(false)
        Me.t_menu.PerformLayout
        Me.panCustMsg.ResumeLayout(false)
        Me.panCustMsg.PerformLayout
        Me.panFind.ResumeLayout(false)
        Me.panFind.PerformLayout
        Me.s_menu.ResumeLayout(false)
        Me.s_menu.PerformLayout
        CType(Me.GV,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.picProgress,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.picSelCustView,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents txtResult As System.Windows.Forms.ComboBox
    Friend WithEvents m_help_OnlineHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents m_guide_emprpt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_guide_retire As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_guide_Pos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_help_AboutHr As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_help_HelpTopic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_Help As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Preview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Next As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Last As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Print As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Export As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu As System.Windows.Forms.MenuStrip
    Friend WithEvents t_menu_File As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_File_add As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_File_Edit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_File_Del As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_File_Close As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_Record As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Search As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Top As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_Guide As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_guide_dept As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_next As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_last As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_print As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_export As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_close As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_preview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_top As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_search As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents picProgress As System.Windows.Forms.PictureBox
    Friend WithEvents s_menu_add As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_edit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_del As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtFind As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPerPage As System.Windows.Forms.ComboBox
    Friend WithEvents panCustMsg As System.Windows.Forms.Panel
    Friend WithEvents btnFindSwitch As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents panFind As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCustView As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents s_menu_sp2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents s_menu_sp1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu As System.Windows.Forms.MenuStrip
    Friend WithEvents lblTotRec As System.Windows.Forms.Label
    Friend WithEvents lblTotPage As System.Windows.Forms.Label
    Friend WithEvents GV As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblPage As System.Windows.Forms.Label
    Friend WithEvents picSelCustView As System.Windows.Forms.PictureBox
    Friend WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents txtDateType As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Calendar As System.Windows.Forms.MonthCalendar
    Friend WithEvents txtDateTo As System.Windows.Forms.TextBox
    Friend WithEvents txtDateFm As System.Windows.Forms.TextBox
    Friend WithEvents t_menu_File_sp1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents t_menu_File_Approve As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_File_sp2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents s_menu_approve As System.Windows.Forms.ToolStripMenuItem
End Class
