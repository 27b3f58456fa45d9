Partial Class frmShipSummaryList
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShipSummaryList))
        Me.s_menu_print = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_top = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtTotRejQty = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtTotDisAmount = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtActAmount = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtActGain = New System.Windows.Forms.TextBox
        Me.lblActGain = New System.Windows.Forms.Label
        Me.txtTotGain = New System.Windows.Forms.TextBox
        Me.lblTotGain = New System.Windows.Forms.Label
        Me.txtTotAmount = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtTotQty = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.s_menu_search = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_Top = New System.Windows.Forms.ToolStripMenuItem
        Me.btnFindSwitch = New System.Windows.Forms.Button
        Me.t_menu_record_Preview = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_export = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_Last = New System.Windows.Forms.ToolStripMenuItem
        Me.picProgress = New System.Windows.Forms.PictureBox
        Me.panFind = New System.Windows.Forms.Panel
        Me.txtBusiness = New System.Windows.Forms.ComboBox
        Me.txtBusinType = New System.Windows.Forms.ComboBox
        Me.txtDateType = New System.Windows.Forms.ComboBox
        Me.txtType = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.btnFind = New System.Windows.Forms.Button
        Me.txtFind = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtDateTo = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtDateFm = New System.Windows.Forms.TextBox
        Me.s_menu_close = New System.Windows.Forms.ToolStripMenuItem
        Me.tvPanel = New System.Windows.Forms.Panel
        Me.lblClose = New System.Windows.Forms.Label
        Me.lblOk = New System.Windows.Forms.Label
        Me.tv = New System.Windows.Forms.TreeView
        Me.Calendar = New System.Windows.Forms.MonthCalendar
        Me.t_menu_record_Search = New System.Windows.Forms.ToolStripMenuItem
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.s_menu_Go = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_Next = New System.Windows.Forms.ToolStripMenuItem
        Me.lblTotRec = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtPerPage = New System.Windows.Forms.ComboBox
        Me.lblTotPage = New System.Windows.Forms.Label
        Me.t_menu_Record = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_Print = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_Export = New System.Windows.Forms.ToolStripMenuItem
        Me.label5 = New System.Windows.Forms.Label
        Me.s_menu_sp2 = New System.Windows.Forms.ToolStripMenuItem
        Me.lblPage = New System.Windows.Forms.Label
        Me.txtGo = New System.Windows.Forms.ComboBox
        Me.s_menu = New System.Windows.Forms.MenuStrip
        Me.s_menu_preview = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_next = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_last = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu = New System.Windows.Forms.MenuStrip
        Me.t_menu_Guide = New System.Windows.Forms.ToolStripMenuItem
        Me.m_guide_Ship = New System.Windows.Forms.ToolStripMenuItem
        Me.m_guide_shipitem = New System.Windows.Forms.ToolStripMenuItem
        Me.m_guide_ShipRpt = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_Help = New System.Windows.Forms.ToolStripMenuItem
        Me.m_help_HelpTopic = New System.Windows.Forms.ToolStripMenuItem
        Me.m_help_AboutJXC = New System.Windows.Forms.ToolStripMenuItem
        Me.m_help_OnlineHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.Label1 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GV = New System.Windows.Forms.DataGridView
        Me.Lst = New System.Windows.Forms.ListBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblSumType = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        CType(Me.picProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panFind.SuspendLayout()
        Me.tvPanel.SuspendLayout()
        Me.s_menu.SuspendLayout()
        Me.t_menu.SuspendLayout()
        CType(Me.GV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        's_menu_print
        '
        Me.s_menu_print.Image = CType(resources.GetObject("s_menu_print.Image"), System.Drawing.Image)
        Me.s_menu_print.Name = "s_menu_print"
        Me.s_menu_print.Size = New System.Drawing.Size(75, 20)
        Me.s_menu_print.Text = "打印(&P)"
        '
        's_menu_top
        '
        Me.s_menu_top.Image = CType(resources.GetObject("s_menu_top.Image"), System.Drawing.Image)
        Me.s_menu_top.Name = "s_menu_top"
        Me.s_menu_top.Size = New System.Drawing.Size(57, 20)
        Me.s_menu_top.Text = "首页"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.txtTotRejQty)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.txtTotDisAmount)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.txtActAmount)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.txtActGain)
        Me.Panel1.Controls.Add(Me.lblActGain)
        Me.Panel1.Controls.Add(Me.txtTotGain)
        Me.Panel1.Controls.Add(Me.lblTotGain)
        Me.Panel1.Controls.Add(Me.txtTotAmount)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.txtTotQty)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Location = New System.Drawing.Point(166, 659)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(840, 62)
        Me.Panel1.TabIndex = 312
        '
        'txtTotRejQty
        '
        Me.txtTotRejQty.BackColor = System.Drawing.Color.LightCyan
        Me.txtTotRejQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotRejQty.Location = New System.Drawing.Point(135, 15)
        Me.txtTotRejQty.Name = "txtTotRejQty"
        Me.txtTotRejQty.Size = New System.Drawing.Size(110, 21)
        Me.txtTotRejQty.TabIndex = 301
        Me.txtTotRejQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(133, 2)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(71, 12)
        Me.Label18.TabIndex = 302
        Me.Label18.Text = "退货总数量:"
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(7, 41)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(611, 12)
        Me.Label17.TabIndex = 300
        Me.Label17.Text = "注:退货信息的统计仅限于退货单关联了送货单那部份单证，没有关联送货单的退货记录在此不能反应其退货信息。"
        '
        'txtTotDisAmount
        '
        Me.txtTotDisAmount.BackColor = System.Drawing.Color.LightCyan
        Me.txtTotDisAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotDisAmount.Location = New System.Drawing.Point(520, 13)
        Me.txtTotDisAmount.Name = "txtTotDisAmount"
        Me.txtTotDisAmount.Size = New System.Drawing.Size(105, 21)
        Me.txtTotDisAmount.TabIndex = 102
        Me.txtTotDisAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(516, 1)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(71, 12)
        Me.Label15.TabIndex = 101
        Me.Label15.Text = "让利总金额:"
        '
        'txtActAmount
        '
        Me.txtActAmount.BackColor = System.Drawing.Color.LightCyan
        Me.txtActAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtActAmount.Location = New System.Drawing.Point(394, 13)
        Me.txtActAmount.Name = "txtActAmount"
        Me.txtActAmount.Size = New System.Drawing.Size(114, 21)
        Me.txtActAmount.TabIndex = 100
        Me.txtActAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(391, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(95, 12)
        Me.Label16.TabIndex = 99
        Me.Label16.Text = "实际销售总金额:"
        '
        'txtActGain
        '
        Me.txtActGain.BackColor = System.Drawing.Color.LightCyan
        Me.txtActGain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtActGain.Location = New System.Drawing.Point(741, 15)
        Me.txtActGain.Name = "txtActGain"
        Me.txtActGain.Size = New System.Drawing.Size(95, 21)
        Me.txtActGain.TabIndex = 98
        Me.txtActGain.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblActGain
        '
        Me.lblActGain.AutoSize = True
        Me.lblActGain.Location = New System.Drawing.Point(737, 3)
        Me.lblActGain.Name = "lblActGain"
        Me.lblActGain.Size = New System.Drawing.Size(95, 12)
        Me.lblActGain.TabIndex = 97
        Me.lblActGain.Text = "实际销售总利润:"
        '
        'txtTotGain
        '
        Me.txtTotGain.BackColor = System.Drawing.Color.LightCyan
        Me.txtTotGain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotGain.Location = New System.Drawing.Point(631, 15)
        Me.txtTotGain.Name = "txtTotGain"
        Me.txtTotGain.Size = New System.Drawing.Size(96, 21)
        Me.txtTotGain.TabIndex = 96
        Me.txtTotGain.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTotGain
        '
        Me.lblTotGain.AutoSize = True
        Me.lblTotGain.Location = New System.Drawing.Point(628, 1)
        Me.lblTotGain.Name = "lblTotGain"
        Me.lblTotGain.Size = New System.Drawing.Size(71, 12)
        Me.lblTotGain.TabIndex = 95
        Me.lblTotGain.Text = "销售总利润:"
        '
        'txtTotAmount
        '
        Me.txtTotAmount.BackColor = System.Drawing.Color.LightCyan
        Me.txtTotAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotAmount.Location = New System.Drawing.Point(261, 14)
        Me.txtTotAmount.Name = "txtTotAmount"
        Me.txtTotAmount.Size = New System.Drawing.Size(126, 21)
        Me.txtTotAmount.TabIndex = 90
        Me.txtTotAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(260, 1)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 12)
        Me.Label7.TabIndex = 89
        Me.Label7.Text = "销售总金额:"
        '
        'txtTotQty
        '
        Me.txtTotQty.BackColor = System.Drawing.Color.LightCyan
        Me.txtTotQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotQty.Location = New System.Drawing.Point(8, 14)
        Me.txtTotQty.Name = "txtTotQty"
        Me.txtTotQty.Size = New System.Drawing.Size(112, 21)
        Me.txtTotQty.TabIndex = 88
        Me.txtTotQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(8, 1)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(71, 12)
        Me.Label12.TabIndex = 89
        Me.Label12.Text = "销售总数量:"
        '
        's_menu_search
        '
        Me.s_menu_search.Image = CType(resources.GetObject("s_menu_search.Image"), System.Drawing.Image)
        Me.s_menu_search.Name = "s_menu_search"
        Me.s_menu_search.Size = New System.Drawing.Size(81, 20)
        Me.s_menu_search.Text = "高级查询"
        '
        't_menu_record_Top
        '
        Me.t_menu_record_Top.Name = "t_menu_record_Top"
        Me.t_menu_record_Top.Size = New System.Drawing.Size(142, 22)
        Me.t_menu_record_Top.Text = "首页"
        '
        'btnFindSwitch
        '
        Me.btnFindSwitch.Location = New System.Drawing.Point(470, 56)
        Me.btnFindSwitch.Name = "btnFindSwitch"
        Me.btnFindSwitch.Size = New System.Drawing.Size(99, 21)
        Me.btnFindSwitch.TabIndex = 309
        Me.btnFindSwitch.Text = "返回快速查询"
        Me.btnFindSwitch.UseVisualStyleBackColor = True
        '
        't_menu_record_Preview
        '
        Me.t_menu_record_Preview.Name = "t_menu_record_Preview"
        Me.t_menu_record_Preview.Size = New System.Drawing.Size(142, 22)
        Me.t_menu_record_Preview.Text = "上一页"
        '
        's_menu_export
        '
        Me.s_menu_export.Image = CType(resources.GetObject("s_menu_export.Image"), System.Drawing.Image)
        Me.s_menu_export.Name = "s_menu_export"
        Me.s_menu_export.Size = New System.Drawing.Size(75, 20)
        Me.s_menu_export.Text = "导出(&O)"
        '
        't_menu_record_Last
        '
        Me.t_menu_record_Last.Name = "t_menu_record_Last"
        Me.t_menu_record_Last.Size = New System.Drawing.Size(142, 22)
        Me.t_menu_record_Last.Text = "尾页"
        '
        'picProgress
        '
        Me.picProgress.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picProgress.Image = CType(resources.GetObject("picProgress.Image"), System.Drawing.Image)
        Me.picProgress.Location = New System.Drawing.Point(454, 299)
        Me.picProgress.Name = "picProgress"
        Me.picProgress.Size = New System.Drawing.Size(32, 32)
        Me.picProgress.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picProgress.TabIndex = 306
        Me.picProgress.TabStop = False
        Me.picProgress.Visible = False
        '
        'panFind
        '
        Me.panFind.Controls.Add(Me.txtBusiness)
        Me.panFind.Controls.Add(Me.txtBusinType)
        Me.panFind.Controls.Add(Me.txtDateType)
        Me.panFind.Controls.Add(Me.txtType)
        Me.panFind.Controls.Add(Me.Label11)
        Me.panFind.Controls.Add(Me.btnFind)
        Me.panFind.Controls.Add(Me.txtFind)
        Me.panFind.Controls.Add(Me.Label4)
        Me.panFind.Controls.Add(Me.txtDateTo)
        Me.panFind.Controls.Add(Me.Label9)
        Me.panFind.Controls.Add(Me.txtDateFm)
        Me.panFind.Location = New System.Drawing.Point(164, 52)
        Me.panFind.Name = "panFind"
        Me.panFind.Size = New System.Drawing.Size(831, 58)
        Me.panFind.TabIndex = 307
        '
        'txtBusiness
        '
        Me.txtBusiness.BackColor = System.Drawing.SystemColors.Window
        Me.txtBusiness.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtBusiness.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtBusiness.Location = New System.Drawing.Point(315, 33)
        Me.txtBusiness.Name = "txtBusiness"
        Me.txtBusiness.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBusiness.Size = New System.Drawing.Size(152, 20)
        Me.txtBusiness.TabIndex = 253
        '
        'txtBusinType
        '
        Me.txtBusinType.BackColor = System.Drawing.SystemColors.MenuBar
        Me.txtBusinType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.txtBusinType.ForeColor = System.Drawing.SystemColors.MenuText
        Me.txtBusinType.FormattingEnabled = True
        Me.txtBusinType.Location = New System.Drawing.Point(226, 33)
        Me.txtBusinType.Name = "txtBusinType"
        Me.txtBusinType.Size = New System.Drawing.Size(83, 20)
        Me.txtBusinType.TabIndex = 252
        '
        'txtDateType
        '
        Me.txtDateType.BackColor = System.Drawing.SystemColors.MenuBar
        Me.txtDateType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.txtDateType.ForeColor = System.Drawing.SystemColors.MenuText
        Me.txtDateType.FormattingEnabled = True
        Me.txtDateType.Location = New System.Drawing.Point(14, 4)
        Me.txtDateType.Name = "txtDateType"
        Me.txtDateType.Size = New System.Drawing.Size(83, 20)
        Me.txtDateType.TabIndex = 251
        '
        'txtType
        '
        Me.txtType.BackColor = System.Drawing.SystemColors.Window
        Me.txtType.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtType.Location = New System.Drawing.Point(37, 31)
        Me.txtType.Name = "txtType"
        Me.txtType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtType.Size = New System.Drawing.Size(152, 20)
        Me.txtType.TabIndex = 5
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 36)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(35, 12)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "分类:"
        '
        'btnFind
        '
        Me.btnFind.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.btnFind.Location = New System.Drawing.Point(686, 31)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(60, 22)
        Me.btnFind.TabIndex = 224
        Me.btnFind.Text = "查找(&F)"
        Me.btnFind.UseVisualStyleBackColor = False
        '
        'txtFind
        '
        Me.txtFind.FormattingEnabled = True
        Me.txtFind.Location = New System.Drawing.Point(569, 32)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(99, 20)
        Me.txtFind.TabIndex = 221
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(499, 37)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 12)
        Me.Label4.TabIndex = 220
        Me.Label4.Text = "关键字查找:"
        '
        'txtDateTo
        '
        Me.txtDateTo.Location = New System.Drawing.Point(204, 4)
        Me.txtDateTo.Name = "txtDateTo"
        Me.txtDateTo.Size = New System.Drawing.Size(78, 21)
        Me.txtDateTo.TabIndex = 239
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(180, 7)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(17, 12)
        Me.Label9.TabIndex = 238
        Me.Label9.Text = "至"
        '
        'txtDateFm
        '
        Me.txtDateFm.Location = New System.Drawing.Point(96, 4)
        Me.txtDateFm.Name = "txtDateFm"
        Me.txtDateFm.Size = New System.Drawing.Size(78, 21)
        Me.txtDateFm.TabIndex = 237
        '
        's_menu_close
        '
        Me.s_menu_close.Image = CType(resources.GetObject("s_menu_close.Image"), System.Drawing.Image)
        Me.s_menu_close.Name = "s_menu_close"
        Me.s_menu_close.Size = New System.Drawing.Size(75, 20)
        Me.s_menu_close.Text = "关闭(&C)"
        '
        'tvPanel
        '
        Me.tvPanel.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.tvPanel.Controls.Add(Me.lblClose)
        Me.tvPanel.Controls.Add(Me.lblOk)
        Me.tvPanel.Controls.Add(Me.tv)
        Me.tvPanel.Location = New System.Drawing.Point(480, 101)
        Me.tvPanel.Name = "tvPanel"
        Me.tvPanel.Size = New System.Drawing.Size(47, 67)
        Me.tvPanel.TabIndex = 311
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
        Me.tv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tv.Location = New System.Drawing.Point(3, 3)
        Me.tv.Name = "tv"
        Me.tv.Size = New System.Drawing.Size(41, 48)
        Me.tv.TabIndex = 41
        '
        'Calendar
        '
        Me.Calendar.Location = New System.Drawing.Point(254, 127)
        Me.Calendar.Name = "Calendar"
        Me.Calendar.TabIndex = 310
        Me.Calendar.Visible = False
        '
        't_menu_record_Search
        '
        Me.t_menu_record_Search.Name = "t_menu_record_Search"
        Me.t_menu_record_Search.Size = New System.Drawing.Size(142, 22)
        Me.t_menu_record_Search.Text = "高级条件过滤"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label10.Location = New System.Drawing.Point(169, 60)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(293, 14)
        Me.Label10.TabIndex = 308
        Me.Label10.Text = "当前已使用[高级查询]的条件范围过滤记录"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(978, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 12)
        Me.Label3.TabIndex = 301
        Me.Label3.Text = "行"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(5, 676)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 12)
        Me.Label8.TabIndex = 299
        Me.Label8.Text = "当前记录:"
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
        't_menu_record_Next
        '
        Me.t_menu_record_Next.Name = "t_menu_record_Next"
        Me.t_menu_record_Next.Size = New System.Drawing.Size(142, 22)
        Me.t_menu_record_Next.Text = "下一页"
        '
        'lblTotRec
        '
        Me.lblTotRec.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotRec.AutoSize = True
        Me.lblTotRec.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblTotRec.ForeColor = System.Drawing.Color.Black
        Me.lblTotRec.Location = New System.Drawing.Point(62, 676)
        Me.lblTotRec.Name = "lblTotRec"
        Me.lblTotRec.Size = New System.Drawing.Size(12, 12)
        Me.lblTotRec.TabIndex = 300
        Me.lblTotRec.Text = "0"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 628)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 295
        Me.Label2.Text = "当前页数:"
        '
        'txtPerPage
        '
        Me.txtPerPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPerPage.FormattingEnabled = True
        Me.txtPerPage.Location = New System.Drawing.Point(925, 27)
        Me.txtPerPage.Name = "txtPerPage"
        Me.txtPerPage.Size = New System.Drawing.Size(52, 20)
        Me.txtPerPage.TabIndex = 294
        '
        'lblTotPage
        '
        Me.lblTotPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotPage.AutoSize = True
        Me.lblTotPage.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblTotPage.ForeColor = System.Drawing.Color.Black
        Me.lblTotPage.Location = New System.Drawing.Point(60, 653)
        Me.lblTotPage.Name = "lblTotPage"
        Me.lblTotPage.Size = New System.Drawing.Size(12, 12)
        Me.lblTotPage.TabIndex = 298
        Me.lblTotPage.Text = "0"
        '
        't_menu_Record
        '
        Me.t_menu_Record.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.t_menu_record_Search, Me.t_menu_record_Top, Me.t_menu_record_Preview, Me.t_menu_record_Next, Me.t_menu_record_Last, Me.t_menu_record_Print, Me.t_menu_record_Export})
        Me.t_menu_Record.Name = "t_menu_Record"
        Me.t_menu_Record.Size = New System.Drawing.Size(59, 20)
        Me.t_menu_Record.Text = "记录(&R)"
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
        'label5
        '
        Me.label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.label5.AutoSize = True
        Me.label5.Location = New System.Drawing.Point(4, 653)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(47, 12)
        Me.label5.TabIndex = 297
        Me.label5.Text = "总页数:"
        '
        's_menu_sp2
        '
        Me.s_menu_sp2.Enabled = False
        Me.s_menu_sp2.Name = "s_menu_sp2"
        Me.s_menu_sp2.Size = New System.Drawing.Size(23, 20)
        Me.s_menu_sp2.Text = "|"
        '
        'lblPage
        '
        Me.lblPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPage.AutoSize = True
        Me.lblPage.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblPage.ForeColor = System.Drawing.Color.Black
        Me.lblPage.Location = New System.Drawing.Point(61, 628)
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Size = New System.Drawing.Size(12, 12)
        Me.lblPage.TabIndex = 296
        Me.lblPage.Text = "0"
        '
        'txtGo
        '
        Me.txtGo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.txtGo.FormattingEnabled = True
        Me.txtGo.Location = New System.Drawing.Point(375, 27)
        Me.txtGo.Name = "txtGo"
        Me.txtGo.Size = New System.Drawing.Size(48, 20)
        Me.txtGo.TabIndex = 313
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
        Me.s_menu.Size = New System.Drawing.Size(1012, 26)
        Me.s_menu.TabIndex = 291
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
        't_menu
        '
        Me.t_menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.t_menu_Record, Me.t_menu_Guide, Me.t_menu_Help})
        Me.t_menu.Location = New System.Drawing.Point(0, 0)
        Me.t_menu.Name = "t_menu"
        Me.t_menu.Size = New System.Drawing.Size(1012, 24)
        Me.t_menu.TabIndex = 305
        Me.t_menu.Text = "MenuStrip1"
        '
        't_menu_Guide
        '
        Me.t_menu_Guide.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m_guide_Ship, Me.m_guide_shipitem, Me.m_guide_ShipRpt})
        Me.t_menu_Guide.Name = "t_menu_Guide"
        Me.t_menu_Guide.Size = New System.Drawing.Size(59, 20)
        Me.t_menu_Guide.Text = "导航(&G)"
        '
        'm_guide_Ship
        '
        Me.m_guide_Ship.Name = "m_guide_Ship"
        Me.m_guide_Ship.Size = New System.Drawing.Size(166, 22)
        Me.m_guide_Ship.Text = "送货单管理"
        '
        'm_guide_shipitem
        '
        Me.m_guide_shipitem.Name = "m_guide_shipitem"
        Me.m_guide_shipitem.Size = New System.Drawing.Size(166, 22)
        Me.m_guide_shipitem.Text = "送货历史记录查询"
        '
        'm_guide_ShipRpt
        '
        Me.m_guide_ShipRpt.Name = "m_guide_ShipRpt"
        Me.m_guide_ShipRpt.Size = New System.Drawing.Size(166, 22)
        Me.m_guide_ShipRpt.Text = "送货单综合报表"
        '
        't_menu_Help
        '
        Me.t_menu_Help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m_help_HelpTopic, Me.m_help_AboutJXC, Me.m_help_OnlineHelp})
        Me.t_menu_Help.Name = "t_menu_Help"
        Me.t_menu_Help.Size = New System.Drawing.Size(59, 20)
        Me.t_menu_Help.Text = "帮助(&H)"
        '
        'm_help_HelpTopic
        '
        Me.m_help_HelpTopic.Name = "m_help_HelpTopic"
        Me.m_help_HelpTopic.Size = New System.Drawing.Size(178, 22)
        Me.m_help_HelpTopic.Text = "帮助主题"
        '
        'm_help_AboutJXC
        '
        Me.m_help_AboutJXC.Name = "m_help_AboutJXC"
        Me.m_help_AboutJXC.Size = New System.Drawing.Size(178, 22)
        Me.m_help_AboutJXC.Text = "关于互存通分销系统"
        '
        'm_help_OnlineHelp
        '
        Me.m_help_OnlineHelp.Name = "m_help_OnlineHelp"
        Me.m_help_OnlineHelp.Size = New System.Drawing.Size(178, 22)
        Me.m_help_OnlineHelp.Text = "在线帮助"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(865, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 293
        Me.Label1.Text = "每页显示:"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'GV
        '
        Me.GV.AllowUserToOrderColumns = True
        Me.GV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GV.Location = New System.Drawing.Point(166, 112)
        Me.GV.Name = "GV"
        Me.GV.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GV.RowTemplate.Height = 23
        Me.GV.Size = New System.Drawing.Size(842, 541)
        Me.GV.TabIndex = 292
        '
        'Lst
        '
        Me.Lst.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Lst.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lst.FormattingEnabled = True
        Me.Lst.ItemHeight = 16
        Me.Lst.Location = New System.Drawing.Point(6, 83)
        Me.Lst.Name = "Lst"
        Me.Lst.Size = New System.Drawing.Size(154, 500)
        Me.Lst.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 62)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 16)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "数据统计方式"
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(4, 586)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(119, 12)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "当前使用的统计方式:"
        '
        'lblSumType
        '
        Me.lblSumType.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSumType.AutoSize = True
        Me.lblSumType.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblSumType.ForeColor = System.Drawing.Color.Black
        Me.lblSumType.Location = New System.Drawing.Point(13, 602)
        Me.lblSumType.Name = "lblSumType"
        Me.lblSumType.Size = New System.Drawing.Size(12, 12)
        Me.lblSumType.TabIndex = 3
        Me.lblSumType.Text = "0"
        '
        'frmShipSummaryList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1012, 733)
        Me.Controls.Add(Me.tvPanel)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtPerPage)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.lblSumType)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Lst)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.picProgress)
        Me.Controls.Add(Me.Calendar)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblTotRec)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblTotPage)
        Me.Controls.Add(Me.label5)
        Me.Controls.Add(Me.lblPage)
        Me.Controls.Add(Me.txtGo)
        Me.Controls.Add(Me.s_menu)
        Me.Controls.Add(Me.t_menu)
        Me.Controls.Add(Me.GV)
        Me.Controls.Add(Me.panFind)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.btnFindSwitch)
        Me.Name = "frmShipSummaryList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "送货单销售统计查询"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picProgress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panFind.ResumeLayout(False)
        Me.panFind.PerformLayout()
        Me.tvPanel.ResumeLayout(False)
        Me.tvPanel.PerformLayout()
        Me.s_menu.ResumeLayout(False)
        Me.s_menu.PerformLayout()
        Me.t_menu.ResumeLayout(False)
        Me.t_menu.PerformLayout()
        CType(Me.GV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
