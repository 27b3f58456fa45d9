Partial Class frmOnHandList
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOnHandList))
        Me.txtDateType = New System.Windows.Forms.ComboBox
        Me.panFind = New System.Windows.Forms.Panel
        Me.txtInvType = New System.Windows.Forms.ComboBox
        Me.txtStrId = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtOnHandType = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtType = New System.Windows.Forms.ComboBox
        Me.btnFind = New System.Windows.Forms.Button
        Me.txtFind = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtDateTo = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtDateFm = New System.Windows.Forms.TextBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.m_guide_InOutHis = New System.Windows.Forms.ToolStripMenuItem
        Me.m_help_OnlineHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.m_guide_inventory = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_Guide = New System.Windows.Forms.ToolStripMenuItem
        Me.m_help_AboutHr = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_Help = New System.Windows.Forms.ToolStripMenuItem
        Me.m_help_HelpTopic = New System.Windows.Forms.ToolStripMenuItem
        Me.lblClose = New System.Windows.Forms.Label
        Me.tvPanel = New System.Windows.Forms.Panel
        Me.lblOk = New System.Windows.Forms.Label
        Me.tv = New System.Windows.Forms.TreeView
        Me.Calendar = New System.Windows.Forms.MonthCalendar
        Me.t_menu_record_Export = New System.Windows.Forms.ToolStripMenuItem
        Me.btnFindSwitch = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.t_menu_record_Print = New System.Windows.Forms.ToolStripMenuItem
        Me.txtCustView = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblTotRec = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtPerPage = New System.Windows.Forms.ComboBox
        Me.t_menu_record_Last = New System.Windows.Forms.ToolStripMenuItem
        Me.lblTotPage = New System.Windows.Forms.Label
        Me.label5 = New System.Windows.Forms.Label
        Me.lblPage = New System.Windows.Forms.Label
        Me.t_menu_record_Top = New System.Windows.Forms.ToolStripMenuItem
        Me.txtGo = New System.Windows.Forms.ComboBox
        Me.t_menu_record_Preview = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_Search = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_Next = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_sp2 = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_Record = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_SetLoc = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_Sp1 = New System.Windows.Forms.ToolStripSeparator
        Me.t_menu_record_Sp2 = New System.Windows.Forms.ToolStripSeparator
        Me.t_menu_record_SelAll = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_DeSelAll = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu = New System.Windows.Forms.MenuStrip
        Me.s_menu_SetLoc = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_sp1 = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_search = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_top = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_preview = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_next = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_last = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_Go = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_print = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_export = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_close = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu = New System.Windows.Forms.MenuStrip
        Me.Label1 = New System.Windows.Forms.Label
        Me.GV = New System.Windows.Forms.DataGridView
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.txtTotInRec = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtTotInQty = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.inGV = New System.Windows.Forms.DataGridView
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.txtTotOutRec = New System.Windows.Forms.TextBox
        Me.txtTotOutQty = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.outGV = New System.Windows.Forms.DataGridView
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtTotOutQtys = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtTotInOutRec = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtTotInQtys = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.inoutGV = New System.Windows.Forms.DataGridView
        Me.panDt = New System.Windows.Forms.Panel
        Me.btnFindDt = New System.Windows.Forms.Button
        Me.Label18 = New System.Windows.Forms.Label
        Me.lblWrh = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.lblDescn = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.picSelCustView = New System.Windows.Forms.PictureBox
        Me.picProgress = New System.Windows.Forms.PictureBox
        Me.panFind.SuspendLayout()
        Me.tvPanel.SuspendLayout()
        Me.s_menu.SuspendLayout()
        Me.t_menu.SuspendLayout()
        CType(Me.GV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.inGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.outGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.inoutGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panDt.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.picSelCustView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtDateType
        '
        Me.txtDateType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDateType.BackColor = System.Drawing.SystemColors.MenuBar
        Me.txtDateType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.txtDateType.ForeColor = System.Drawing.SystemColors.MenuText
        Me.txtDateType.FormattingEnabled = True
        Me.txtDateType.Location = New System.Drawing.Point(457, 2)
        Me.txtDateType.Name = "txtDateType"
        Me.txtDateType.Size = New System.Drawing.Size(73, 20)
        Me.txtDateType.TabIndex = 251
        '
        'panFind
        '
        Me.panFind.Controls.Add(Me.txtInvType)
        Me.panFind.Controls.Add(Me.txtStrId)
        Me.panFind.Controls.Add(Me.Label24)
        Me.panFind.Controls.Add(Me.txtOnHandType)
        Me.panFind.Controls.Add(Me.Label23)
        Me.panFind.Controls.Add(Me.txtType)
        Me.panFind.Controls.Add(Me.btnFind)
        Me.panFind.Controls.Add(Me.txtFind)
        Me.panFind.Controls.Add(Me.Label4)
        Me.panFind.Location = New System.Drawing.Point(2, 52)
        Me.panFind.Name = "panFind"
        Me.panFind.Size = New System.Drawing.Size(832, 30)
        Me.panFind.TabIndex = 284
        '
        'txtInvType
        '
        Me.txtInvType.BackColor = System.Drawing.SystemColors.MenuBar
        Me.txtInvType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.txtInvType.ForeColor = System.Drawing.SystemColors.MenuText
        Me.txtInvType.FormattingEnabled = True
        Me.txtInvType.Location = New System.Drawing.Point(298, 4)
        Me.txtInvType.Name = "txtInvType"
        Me.txtInvType.Size = New System.Drawing.Size(83, 20)
        Me.txtInvType.TabIndex = 255
        '
        'txtStrId
        '
        Me.txtStrId.FormattingEnabled = True
        Me.txtStrId.Location = New System.Drawing.Point(41, 5)
        Me.txtStrId.Name = "txtStrId"
        Me.txtStrId.Size = New System.Drawing.Size(90, 20)
        Me.txtStrId.TabIndex = 254
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(3, 9)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(35, 12)
        Me.Label24.TabIndex = 253
        Me.Label24.Text = "仓库:"
        '
        'txtOnHandType
        '
        Me.txtOnHandType.FormattingEnabled = True
        Me.txtOnHandType.Location = New System.Drawing.Point(198, 5)
        Me.txtOnHandType.Name = "txtOnHandType"
        Me.txtOnHandType.Size = New System.Drawing.Size(90, 20)
        Me.txtOnHandType.TabIndex = 252
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(139, 10)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(59, 12)
        Me.Label23.TabIndex = 251
        Me.Label23.Text = "库存情况:"
        '
        'txtType
        '
        Me.txtType.BackColor = System.Drawing.SystemColors.Window
        Me.txtType.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtType.Location = New System.Drawing.Point(380, 4)
        Me.txtType.Name = "txtType"
        Me.txtType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtType.Size = New System.Drawing.Size(152, 20)
        Me.txtType.TabIndex = 249
        '
        'btnFind
        '
        Me.btnFind.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.btnFind.Location = New System.Drawing.Point(732, 2)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(60, 22)
        Me.btnFind.TabIndex = 224
        Me.btnFind.Text = "查找(&F)"
        Me.btnFind.UseVisualStyleBackColor = False
        '
        'txtFind
        '
        Me.txtFind.FormattingEnabled = True
        Me.txtFind.Location = New System.Drawing.Point(598, 5)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(125, 20)
        Me.txtFind.TabIndex = 221
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(548, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 12)
        Me.Label4.TabIndex = 220
        Me.Label4.Text = "关键字:"
        '
        'txtDateTo
        '
        Me.txtDateTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDateTo.Location = New System.Drawing.Point(637, 2)
        Me.txtDateTo.Name = "txtDateTo"
        Me.txtDateTo.Size = New System.Drawing.Size(78, 21)
        Me.txtDateTo.TabIndex = 239
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(613, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(17, 12)
        Me.Label9.TabIndex = 238
        Me.Label9.Text = "至"
        '
        'txtDateFm
        '
        Me.txtDateFm.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDateFm.Location = New System.Drawing.Point(529, 2)
        Me.txtDateFm.Name = "txtDateFm"
        Me.txtDateFm.Size = New System.Drawing.Size(78, 21)
        Me.txtDateFm.TabIndex = 237
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'm_guide_InOutHis
        '
        Me.m_guide_InOutHis.Name = "m_guide_InOutHis"
        Me.m_guide_InOutHis.Size = New System.Drawing.Size(178, 22)
        Me.m_guide_InOutHis.Text = "入出库历史记录查询"
        '
        'm_help_OnlineHelp
        '
        Me.m_help_OnlineHelp.Name = "m_help_OnlineHelp"
        Me.m_help_OnlineHelp.Size = New System.Drawing.Size(202, 22)
        Me.m_help_OnlineHelp.Text = "在线帮助"
        '
        'm_guide_inventory
        '
        Me.m_guide_inventory.Name = "m_guide_inventory"
        Me.m_guide_inventory.Size = New System.Drawing.Size(178, 22)
        Me.m_guide_inventory.Text = "产品结构库"
        '
        't_menu_Guide
        '
        Me.t_menu_Guide.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m_guide_InOutHis, Me.m_guide_inventory})
        Me.t_menu_Guide.Name = "t_menu_Guide"
        Me.t_menu_Guide.Size = New System.Drawing.Size(59, 20)
        Me.t_menu_Guide.Text = "导航(&G)"
        '
        'm_help_AboutHr
        '
        Me.m_help_AboutHr.Name = "m_help_AboutHr"
        Me.m_help_AboutHr.Size = New System.Drawing.Size(202, 22)
        Me.m_help_AboutHr.Text = "关于互存通考勤管理系统"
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
        'tvPanel
        '
        Me.tvPanel.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.tvPanel.Controls.Add(Me.lblClose)
        Me.tvPanel.Controls.Add(Me.lblOk)
        Me.tvPanel.Controls.Add(Me.tv)
        Me.tvPanel.Location = New System.Drawing.Point(330, 78)
        Me.tvPanel.Name = "tvPanel"
        Me.tvPanel.Size = New System.Drawing.Size(47, 67)
        Me.tvPanel.TabIndex = 288
        Me.tvPanel.Visible = False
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
        Me.Calendar.Location = New System.Drawing.Point(617, 349)
        Me.Calendar.Name = "Calendar"
        Me.Calendar.TabIndex = 287
        Me.Calendar.Visible = False
        '
        't_menu_record_Export
        '
        Me.t_menu_record_Export.Name = "t_menu_record_Export"
        Me.t_menu_record_Export.Size = New System.Drawing.Size(142, 22)
        Me.t_menu_record_Export.Text = "导出"
        '
        'btnFindSwitch
        '
        Me.btnFindSwitch.Location = New System.Drawing.Point(317, 56)
        Me.btnFindSwitch.Name = "btnFindSwitch"
        Me.btnFindSwitch.Size = New System.Drawing.Size(99, 21)
        Me.btnFindSwitch.TabIndex = 286
        Me.btnFindSwitch.Text = "返回快速查询"
        Me.btnFindSwitch.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label10.Location = New System.Drawing.Point(13, 60)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(293, 14)
        Me.Label10.TabIndex = 285
        Me.Label10.Text = "当前已使用[高级查询]的条件范围过滤记录"
        '
        't_menu_record_Print
        '
        Me.t_menu_record_Print.Name = "t_menu_record_Print"
        Me.t_menu_record_Print.Size = New System.Drawing.Size(142, 22)
        Me.t_menu_record_Print.Text = "打印"
        '
        'txtCustView
        '
        Me.txtCustView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCustView.FormattingEnabled = True
        Me.txtCustView.Location = New System.Drawing.Point(844, 4)
        Me.txtCustView.Name = "txtCustView"
        Me.txtCustView.Size = New System.Drawing.Size(132, 20)
        Me.txtCustView.TabIndex = 279
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(989, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 12)
        Me.Label3.TabIndex = 278
        Me.Label3.Text = "行"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(811, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 12)
        Me.Label6.TabIndex = 280
        Me.Label6.Text = "视图:"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(263, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 12)
        Me.Label8.TabIndex = 276
        Me.Label8.Text = "当前记录:"
        '
        'lblTotRec
        '
        Me.lblTotRec.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotRec.AutoSize = True
        Me.lblTotRec.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblTotRec.ForeColor = System.Drawing.Color.Black
        Me.lblTotRec.Location = New System.Drawing.Point(323, 9)
        Me.lblTotRec.Name = "lblTotRec"
        Me.lblTotRec.Size = New System.Drawing.Size(12, 12)
        Me.lblTotRec.TabIndex = 277
        Me.lblTotRec.Text = "0"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 272
        Me.Label2.Text = "当前页数:"
        '
        'txtPerPage
        '
        Me.txtPerPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPerPage.FormattingEnabled = True
        Me.txtPerPage.Location = New System.Drawing.Point(936, 59)
        Me.txtPerPage.Name = "txtPerPage"
        Me.txtPerPage.Size = New System.Drawing.Size(52, 20)
        Me.txtPerPage.TabIndex = 271
        '
        't_menu_record_Last
        '
        Me.t_menu_record_Last.Name = "t_menu_record_Last"
        Me.t_menu_record_Last.Size = New System.Drawing.Size(142, 22)
        Me.t_menu_record_Last.Text = "尾页"
        '
        'lblTotPage
        '
        Me.lblTotPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotPage.AutoSize = True
        Me.lblTotPage.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblTotPage.ForeColor = System.Drawing.Color.Black
        Me.lblTotPage.Location = New System.Drawing.Point(176, 9)
        Me.lblTotPage.Name = "lblTotPage"
        Me.lblTotPage.Size = New System.Drawing.Size(12, 12)
        Me.lblTotPage.TabIndex = 275
        Me.lblTotPage.Text = "0"
        '
        'label5
        '
        Me.label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.label5.AutoSize = True
        Me.label5.Location = New System.Drawing.Point(125, 9)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(47, 12)
        Me.label5.TabIndex = 274
        Me.label5.Text = "总页数:"
        '
        'lblPage
        '
        Me.lblPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPage.AutoSize = True
        Me.lblPage.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblPage.ForeColor = System.Drawing.Color.Black
        Me.lblPage.Location = New System.Drawing.Point(65, 9)
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Size = New System.Drawing.Size(12, 12)
        Me.lblPage.TabIndex = 273
        Me.lblPage.Text = "0"
        '
        't_menu_record_Top
        '
        Me.t_menu_record_Top.Name = "t_menu_record_Top"
        Me.t_menu_record_Top.Size = New System.Drawing.Size(142, 22)
        Me.t_menu_record_Top.Text = "首页"
        '
        'txtGo
        '
        Me.txtGo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.txtGo.FormattingEnabled = True
        Me.txtGo.Location = New System.Drawing.Point(464, 27)
        Me.txtGo.Name = "txtGo"
        Me.txtGo.Size = New System.Drawing.Size(48, 20)
        Me.txtGo.TabIndex = 290
        '
        't_menu_record_Preview
        '
        Me.t_menu_record_Preview.Name = "t_menu_record_Preview"
        Me.t_menu_record_Preview.Size = New System.Drawing.Size(142, 22)
        Me.t_menu_record_Preview.Text = "上一页"
        '
        't_menu_record_Search
        '
        Me.t_menu_record_Search.Name = "t_menu_record_Search"
        Me.t_menu_record_Search.Size = New System.Drawing.Size(142, 22)
        Me.t_menu_record_Search.Text = "高级条件过滤"
        '
        't_menu_record_Next
        '
        Me.t_menu_record_Next.Name = "t_menu_record_Next"
        Me.t_menu_record_Next.Size = New System.Drawing.Size(142, 22)
        Me.t_menu_record_Next.Text = "下一页"
        '
        's_menu_sp2
        '
        Me.s_menu_sp2.Enabled = False
        Me.s_menu_sp2.Name = "s_menu_sp2"
        Me.s_menu_sp2.Size = New System.Drawing.Size(23, 20)
        Me.s_menu_sp2.Text = "|"
        '
        't_menu_Record
        '
        Me.t_menu_Record.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.t_menu_record_SetLoc, Me.t_menu_record_Sp1, Me.t_menu_record_Search, Me.t_menu_record_Top, Me.t_menu_record_Preview, Me.t_menu_record_Next, Me.t_menu_record_Last, Me.t_menu_record_Print, Me.t_menu_record_Export, Me.t_menu_record_Sp2, Me.t_menu_record_SelAll, Me.t_menu_record_DeSelAll})
        Me.t_menu_Record.Name = "t_menu_Record"
        Me.t_menu_Record.Size = New System.Drawing.Size(59, 20)
        Me.t_menu_Record.Text = "记录(&R)"
        '
        't_menu_record_SetLoc
        '
        Me.t_menu_record_SetLoc.Name = "t_menu_record_SetLoc"
        Me.t_menu_record_SetLoc.Size = New System.Drawing.Size(142, 22)
        Me.t_menu_record_SetLoc.Text = "设置卡位"
        '
        't_menu_record_Sp1
        '
        Me.t_menu_record_Sp1.Name = "t_menu_record_Sp1"
        Me.t_menu_record_Sp1.Size = New System.Drawing.Size(139, 6)
        '
        't_menu_record_Sp2
        '
        Me.t_menu_record_Sp2.Name = "t_menu_record_Sp2"
        Me.t_menu_record_Sp2.Size = New System.Drawing.Size(139, 6)
        '
        't_menu_record_SelAll
        '
        Me.t_menu_record_SelAll.Name = "t_menu_record_SelAll"
        Me.t_menu_record_SelAll.Size = New System.Drawing.Size(142, 22)
        Me.t_menu_record_SelAll.Text = "全选"
        '
        't_menu_record_DeSelAll
        '
        Me.t_menu_record_DeSelAll.Name = "t_menu_record_DeSelAll"
        Me.t_menu_record_DeSelAll.Size = New System.Drawing.Size(142, 22)
        Me.t_menu_record_DeSelAll.Text = "全不选"
        '
        's_menu
        '
        Me.s_menu.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.s_menu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.s_menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.s_menu_SetLoc, Me.s_menu_sp1, Me.s_menu_search, Me.s_menu_top, Me.s_menu_preview, Me.s_menu_next, Me.s_menu_last, Me.s_menu_Go, Me.s_menu_sp2, Me.s_menu_print, Me.s_menu_export, Me.s_menu_close})
        Me.s_menu.Location = New System.Drawing.Point(0, 24)
        Me.s_menu.Name = "s_menu"
        Me.s_menu.Padding = New System.Windows.Forms.Padding(3)
        Me.s_menu.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.s_menu.Size = New System.Drawing.Size(1012, 26)
        Me.s_menu.TabIndex = 268
        '
        's_menu_SetLoc
        '
        Me.s_menu_SetLoc.Name = "s_menu_SetLoc"
        Me.s_menu_SetLoc.Size = New System.Drawing.Size(65, 20)
        Me.s_menu_SetLoc.Text = "设置卡位"
        '
        's_menu_sp1
        '
        Me.s_menu_sp1.Enabled = False
        Me.s_menu_sp1.Name = "s_menu_sp1"
        Me.s_menu_sp1.Size = New System.Drawing.Size(23, 20)
        Me.s_menu_sp1.Text = "|"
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
        't_menu
        '
        Me.t_menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.t_menu_Record, Me.t_menu_Guide, Me.t_menu_Help})
        Me.t_menu.Location = New System.Drawing.Point(0, 0)
        Me.t_menu.Name = "t_menu"
        Me.t_menu.Size = New System.Drawing.Size(1012, 24)
        Me.t_menu.TabIndex = 282
        Me.t_menu.Text = "MenuStrip1"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(871, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 270
        Me.Label1.Text = "每页显示:"
        '
        'GV
        '
        Me.GV.AllowUserToOrderColumns = True
        Me.GV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GV.Location = New System.Drawing.Point(3, 83)
        Me.GV.Name = "GV"
        Me.GV.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GV.RowTemplate.Height = 23
        Me.GV.Size = New System.Drawing.Size(1005, 290)
        Me.GV.TabIndex = 269
        '
        'TabControl
        '
        Me.TabControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Location = New System.Drawing.Point(2, 409)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(1006, 319)
        Me.TabControl.TabIndex = 291
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.txtTotInRec)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.txtTotInQty)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.inGV)
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(998, 294)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "入库记录"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'txtTotInRec
        '
        Me.txtTotInRec.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTotInRec.BackColor = System.Drawing.Color.LightCyan
        Me.txtTotInRec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotInRec.Location = New System.Drawing.Point(44, 272)
        Me.txtTotInRec.Name = "txtTotInRec"
        Me.txtTotInRec.Size = New System.Drawing.Size(44, 21)
        Me.txtTotInRec.TabIndex = 273
        Me.txtTotInRec.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(89, 278)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(17, 12)
        Me.Label14.TabIndex = 284
        Me.Label14.Text = "条"
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(2, 278)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(47, 12)
        Me.Label22.TabIndex = 283
        Me.Label22.Text = "总记录:"
        '
        'txtTotInQty
        '
        Me.txtTotInQty.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTotInQty.BackColor = System.Drawing.Color.LightCyan
        Me.txtTotInQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotInQty.Location = New System.Drawing.Point(185, 272)
        Me.txtTotInQty.Name = "txtTotInQty"
        Me.txtTotInQty.Size = New System.Drawing.Size(97, 21)
        Me.txtTotInQty.TabIndex = 271
        Me.txtTotInQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(112, 278)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(71, 12)
        Me.Label13.TabIndex = 272
        Me.Label13.Text = "入库总数量:"
        '
        'inGV
        '
        Me.inGV.AllowUserToOrderColumns = True
        Me.inGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.inGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.inGV.Location = New System.Drawing.Point(4, 5)
        Me.inGV.Name = "inGV"
        Me.inGV.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.inGV.RowTemplate.Height = 23
        Me.inGV.Size = New System.Drawing.Size(988, 263)
        Me.inGV.TabIndex = 270
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.txtTotOutRec)
        Me.TabPage2.Controls.Add(Me.txtTotOutQty)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.outGV)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Location = New System.Drawing.Point(4, 21)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(998, 294)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "出库记录"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'txtTotOutRec
        '
        Me.txtTotOutRec.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTotOutRec.BackColor = System.Drawing.Color.LightCyan
        Me.txtTotOutRec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotOutRec.Location = New System.Drawing.Point(41, 271)
        Me.txtTotOutRec.Name = "txtTotOutRec"
        Me.txtTotOutRec.Size = New System.Drawing.Size(44, 21)
        Me.txtTotOutRec.TabIndex = 278
        Me.txtTotOutRec.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotOutQty
        '
        Me.txtTotOutQty.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTotOutQty.BackColor = System.Drawing.Color.LightCyan
        Me.txtTotOutQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotOutQty.Location = New System.Drawing.Point(185, 271)
        Me.txtTotOutQty.Name = "txtTotOutQty"
        Me.txtTotOutQty.Size = New System.Drawing.Size(97, 21)
        Me.txtTotOutQty.TabIndex = 276
        Me.txtTotOutQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(112, 277)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(71, 12)
        Me.Label16.TabIndex = 277
        Me.Label16.Text = "出库总数量:"
        '
        'outGV
        '
        Me.outGV.AllowUserToOrderColumns = True
        Me.outGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.outGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.outGV.Location = New System.Drawing.Point(4, 5)
        Me.outGV.Name = "outGV"
        Me.outGV.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.outGV.RowTemplate.Height = 23
        Me.outGV.Size = New System.Drawing.Size(948, 263)
        Me.outGV.TabIndex = 275
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(87, 277)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(17, 12)
        Me.Label15.TabIndex = 284
        Me.Label15.Text = "条"
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(0, 277)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(47, 12)
        Me.Label21.TabIndex = 283
        Me.Label21.Text = "总记录:"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label19)
        Me.TabPage3.Controls.Add(Me.txtTotOutQtys)
        Me.TabPage3.Controls.Add(Me.Label17)
        Me.TabPage3.Controls.Add(Me.txtTotInOutRec)
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Controls.Add(Me.txtTotInQtys)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.inoutGV)
        Me.TabPage3.Location = New System.Drawing.Point(4, 21)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(998, 294)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "入(出)库记录"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(91, 277)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(17, 12)
        Me.Label19.TabIndex = 282
        Me.Label19.Text = "条"
        '
        'txtTotOutQtys
        '
        Me.txtTotOutQtys.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTotOutQtys.BackColor = System.Drawing.Color.LightCyan
        Me.txtTotOutQtys.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotOutQtys.Location = New System.Drawing.Point(410, 270)
        Me.txtTotOutQtys.Name = "txtTotOutQtys"
        Me.txtTotOutQtys.ReadOnly = True
        Me.txtTotOutQtys.Size = New System.Drawing.Size(97, 21)
        Me.txtTotOutQtys.TabIndex = 280
        Me.txtTotOutQtys.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(337, 276)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(71, 12)
        Me.Label17.TabIndex = 281
        Me.Label17.Text = "出库总数量:"
        '
        'txtTotInOutRec
        '
        Me.txtTotInOutRec.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTotInOutRec.BackColor = System.Drawing.Color.LightCyan
        Me.txtTotInOutRec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotInOutRec.Location = New System.Drawing.Point(47, 271)
        Me.txtTotInOutRec.Name = "txtTotInOutRec"
        Me.txtTotInOutRec.ReadOnly = True
        Me.txtTotInOutRec.Size = New System.Drawing.Size(44, 21)
        Me.txtTotInOutRec.TabIndex = 278
        Me.txtTotInOutRec.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(4, 277)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 12)
        Me.Label7.TabIndex = 279
        Me.Label7.Text = "总记录:"
        '
        'txtTotInQtys
        '
        Me.txtTotInQtys.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTotInQtys.BackColor = System.Drawing.Color.LightCyan
        Me.txtTotInQtys.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotInQtys.Location = New System.Drawing.Point(184, 271)
        Me.txtTotInQtys.Name = "txtTotInQtys"
        Me.txtTotInQtys.ReadOnly = True
        Me.txtTotInQtys.Size = New System.Drawing.Size(97, 21)
        Me.txtTotInQtys.TabIndex = 276
        Me.txtTotInQtys.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(112, 277)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(71, 12)
        Me.Label12.TabIndex = 277
        Me.Label12.Text = "入库总数量:"
        '
        'inoutGV
        '
        Me.inoutGV.AllowUserToOrderColumns = True
        Me.inoutGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.inoutGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.inoutGV.Location = New System.Drawing.Point(4, 5)
        Me.inoutGV.Name = "inoutGV"
        Me.inoutGV.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.inoutGV.RowTemplate.Height = 23
        Me.inoutGV.Size = New System.Drawing.Size(948, 263)
        Me.inoutGV.TabIndex = 275
        '
        'panDt
        '
        Me.panDt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panDt.Controls.Add(Me.btnFindDt)
        Me.panDt.Controls.Add(Me.Label18)
        Me.panDt.Controls.Add(Me.lblWrh)
        Me.panDt.Controls.Add(Me.txtDateType)
        Me.panDt.Controls.Add(Me.txtDateTo)
        Me.panDt.Controls.Add(Me.Label9)
        Me.panDt.Controls.Add(Me.txtDateFm)
        Me.panDt.Controls.Add(Me.Label20)
        Me.panDt.Controls.Add(Me.lblDescn)
        Me.panDt.Location = New System.Drawing.Point(218, 406)
        Me.panDt.Name = "panDt"
        Me.panDt.Size = New System.Drawing.Size(787, 22)
        Me.panDt.TabIndex = 292
        '
        'btnFindDt
        '
        Me.btnFindDt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindDt.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.btnFindDt.Location = New System.Drawing.Point(721, 2)
        Me.btnFindDt.Name = "btnFindDt"
        Me.btnFindDt.Size = New System.Drawing.Size(60, 20)
        Me.btnFindDt.TabIndex = 280
        Me.btnFindDt.Text = "刷新(&R)"
        Me.btnFindDt.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 5)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(35, 12)
        Me.Label18.TabIndex = 276
        Me.Label18.Text = "仓库:"
        '
        'lblWrh
        '
        Me.lblWrh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblWrh.AutoSize = True
        Me.lblWrh.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblWrh.ForeColor = System.Drawing.Color.Black
        Me.lblWrh.Location = New System.Drawing.Point(40, 5)
        Me.lblWrh.Name = "lblWrh"
        Me.lblWrh.Size = New System.Drawing.Size(12, 12)
        Me.lblWrh.TabIndex = 277
        Me.lblWrh.Text = "0"
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(105, 5)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(59, 12)
        Me.Label20.TabIndex = 278
        Me.Label20.Text = "商品名称:"
        '
        'lblDescn
        '
        Me.lblDescn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblDescn.AutoSize = True
        Me.lblDescn.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblDescn.ForeColor = System.Drawing.Color.Black
        Me.lblDescn.Location = New System.Drawing.Point(162, 5)
        Me.lblDescn.Name = "lblDescn"
        Me.lblDescn.Size = New System.Drawing.Size(12, 12)
        Me.lblDescn.TabIndex = 279
        Me.lblDescn.Text = "0"
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.Controls.Add(Me.txtCustView)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.lblTotRec)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.lblTotPage)
        Me.Panel3.Controls.Add(Me.label5)
        Me.Panel3.Controls.Add(Me.lblPage)
        Me.Panel3.Controls.Add(Me.picSelCustView)
        Me.Panel3.Location = New System.Drawing.Point(3, 376)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1003, 31)
        Me.Panel3.TabIndex = 293
        '
        'picSelCustView
        '
        Me.picSelCustView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picSelCustView.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSelCustView.Image = CType(resources.GetObject("picSelCustView.Image"), System.Drawing.Image)
        Me.picSelCustView.Location = New System.Drawing.Point(978, 5)
        Me.picSelCustView.Name = "picSelCustView"
        Me.picSelCustView.Size = New System.Drawing.Size(19, 17)
        Me.picSelCustView.TabIndex = 281
        Me.picSelCustView.TabStop = False
        '
        'picProgress
        '
        Me.picProgress.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.picProgress.Image = CType(resources.GetObject("picProgress.Image"), System.Drawing.Image)
        Me.picProgress.Location = New System.Drawing.Point(474, 271)
        Me.picProgress.Name = "picProgress"
        Me.picProgress.Size = New System.Drawing.Size(32, 32)
        Me.picProgress.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picProgress.TabIndex = 283
        Me.picProgress.TabStop = False
        Me.picProgress.Visible = False
        '
        'frmOnHandList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1012, 733)
        Me.Controls.Add(Me.Calendar)
        Me.Controls.Add(Me.picProgress)
        Me.Controls.Add(Me.tvPanel)
        Me.Controls.Add(Me.panDt)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.panFind)
        Me.Controls.Add(Me.btnFindSwitch)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtPerPage)
        Me.Controls.Add(Me.txtGo)
        Me.Controls.Add(Me.s_menu)
        Me.Controls.Add(Me.t_menu)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GV)
        Me.Name = "frmOnHandList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "库存查询"
        Me.panFind.ResumeLayout(False)
        Me.panFind.PerformLayout()
        Me.tvPanel.ResumeLayout(False)
        Me.tvPanel.PerformLayout()
        Me.s_menu.ResumeLayout(False)
        Me.s_menu.PerformLayout()
        Me.t_menu.ResumeLayout(False)
        Me.t_menu.PerformLayout()
        CType(Me.GV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.inGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.outGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.inoutGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panDt.ResumeLayout(False)
        Me.panDt.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picSelCustView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picProgress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
