<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccClientList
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAccClientList))
        Me.s_menu_sp1 = New System.Windows.Forms.ToolStripMenuItem
        Me.txtCustView = New System.Windows.Forms.ComboBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtTotAccBal = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtTotRecBal = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtTotAccReced = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtTotAccRec = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtTotPayBal = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtTotAccPayed = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtTotAccPay = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.t_menu_record_sp = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_selAll = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_Export = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_deSelAll = New System.Windows.Forms.ToolStripMenuItem
        Me.txtGo = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.t_menu = New System.Windows.Forms.MenuStrip
        Me.t_menu_File = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_File_add = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_File_edit = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_File_Close = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_Record = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_Search = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_Top = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_Preview = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_Next = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_Last = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_Print = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_Guide = New System.Windows.Forms.ToolStripMenuItem
        Me.m_guide_PaymentHis = New System.Windows.Forms.ToolStripMenuItem
        Me.m_guide_AccRpt = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_Help = New System.Windows.Forms.ToolStripMenuItem
        Me.m_help_HelpTopic = New System.Windows.Forms.ToolStripMenuItem
        Me.m_help_AboutJXC = New System.Windows.Forms.ToolStripMenuItem
        Me.m_help_OnlineHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblTotPage = New System.Windows.Forms.Label
        Me.txtPerPage = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Calendar = New System.Windows.Forms.MonthCalendar
        Me.lblPage = New System.Windows.Forms.Label
        Me.lblTotRec = New System.Windows.Forms.Label
        Me.GV = New System.Windows.Forms.DataGridView
        Me.txtShortName = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtBillType = New System.Windows.Forms.ComboBox
        Me.s_menu = New System.Windows.Forms.MenuStrip
        Me.s_menu_add = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_edit = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_search = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_top = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_preview = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_next = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_last = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_Go = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_sp2 = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_print = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_export = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_close = New System.Windows.Forms.ToolStripMenuItem
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.panFind = New System.Windows.Forms.Panel
        Me.btnFind = New System.Windows.Forms.Button
        Me.txtFind = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtDateTo = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtDateFm = New System.Windows.Forms.TextBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label10 = New System.Windows.Forms.Label
        Me.btnFindSwitch = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.picSelCustView = New System.Windows.Forms.PictureBox
        Me.picProgress = New System.Windows.Forms.PictureBox
        Me.Panel1.SuspendLayout()
        Me.t_menu.SuspendLayout()
        CType(Me.GV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.s_menu.SuspendLayout()
        Me.panFind.SuspendLayout()
        CType(Me.picSelCustView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        's_menu_sp1
        '
        Me.s_menu_sp1.Enabled = False
        Me.s_menu_sp1.Name = "s_menu_sp1"
        Me.s_menu_sp1.Size = New System.Drawing.Size(23, 20)
        Me.s_menu_sp1.Text = "|"
        '
        'txtCustView
        '
        Me.txtCustView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCustView.FormattingEnabled = True
        Me.txtCustView.Location = New System.Drawing.Point(814, 631)
        Me.txtCustView.Name = "txtCustView"
        Me.txtCustView.Size = New System.Drawing.Size(132, 20)
        Me.txtCustView.TabIndex = 354
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.txtTotAccBal)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.txtTotRecBal)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.txtTotAccReced)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.txtTotAccRec)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.txtTotPayBal)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.txtTotAccPayed)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.txtTotAccPay)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Location = New System.Drawing.Point(0, 598)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(973, 28)
        Me.Panel1.TabIndex = 353
        '
        'txtTotAccBal
        '
        Me.txtTotAccBal.BackColor = System.Drawing.Color.Bisque
        Me.txtTotAccBal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotAccBal.Location = New System.Drawing.Point(875, 3)
        Me.txtTotAccBal.Name = "txtTotAccBal"
        Me.txtTotAccBal.Size = New System.Drawing.Size(85, 21)
        Me.txtTotAccBal.TabIndex = 100
        Me.txtTotAccBal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(817, 6)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(59, 12)
        Me.Label19.TabIndex = 99
        Me.Label19.Text = "收支结余:"
        '
        'txtTotRecBal
        '
        Me.txtTotRecBal.BackColor = System.Drawing.Color.LightCyan
        Me.txtTotRecBal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotRecBal.Location = New System.Drawing.Point(715, 2)
        Me.txtTotRecBal.Name = "txtTotRecBal"
        Me.txtTotRecBal.Size = New System.Drawing.Size(85, 21)
        Me.txtTotRecBal.TabIndex = 98
        Me.txtTotRecBal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(681, 5)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(35, 12)
        Me.Label16.TabIndex = 97
        Me.Label16.Text = "结余:"
        '
        'txtTotAccReced
        '
        Me.txtTotAccReced.BackColor = System.Drawing.Color.LightCyan
        Me.txtTotAccReced.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotAccReced.Location = New System.Drawing.Point(583, 2)
        Me.txtTotAccReced.Name = "txtTotAccReced"
        Me.txtTotAccReced.Size = New System.Drawing.Size(91, 21)
        Me.txtTotAccReced.TabIndex = 96
        Me.txtTotAccReced.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(549, 5)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(35, 12)
        Me.Label17.TabIndex = 94
        Me.Label17.Text = "已收:"
        '
        'txtTotAccRec
        '
        Me.txtTotAccRec.BackColor = System.Drawing.Color.LightCyan
        Me.txtTotAccRec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotAccRec.Location = New System.Drawing.Point(446, 2)
        Me.txtTotAccRec.Name = "txtTotAccRec"
        Me.txtTotAccRec.Size = New System.Drawing.Size(95, 21)
        Me.txtTotAccRec.TabIndex = 93
        Me.txtTotAccRec.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(412, 5)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(35, 12)
        Me.Label18.TabIndex = 95
        Me.Label18.Text = "应收:"
        '
        'txtTotPayBal
        '
        Me.txtTotPayBal.BackColor = System.Drawing.Color.MistyRose
        Me.txtTotPayBal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotPayBal.Location = New System.Drawing.Point(299, 2)
        Me.txtTotPayBal.Name = "txtTotPayBal"
        Me.txtTotPayBal.Size = New System.Drawing.Size(85, 21)
        Me.txtTotPayBal.TabIndex = 92
        Me.txtTotPayBal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(265, 5)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 12)
        Me.Label7.TabIndex = 91
        Me.Label7.Text = "结余:"
        '
        'txtTotAccPayed
        '
        Me.txtTotAccPayed.BackColor = System.Drawing.Color.MistyRose
        Me.txtTotAccPayed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotAccPayed.Location = New System.Drawing.Point(169, 2)
        Me.txtTotAccPayed.Name = "txtTotAccPayed"
        Me.txtTotAccPayed.Size = New System.Drawing.Size(91, 21)
        Me.txtTotAccPayed.TabIndex = 90
        Me.txtTotAccPayed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(135, 5)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(35, 12)
        Me.Label11.TabIndex = 89
        Me.Label11.Text = "已付:"
        '
        'txtTotAccPay
        '
        Me.txtTotAccPay.BackColor = System.Drawing.Color.MistyRose
        Me.txtTotAccPay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotAccPay.Location = New System.Drawing.Point(35, 2)
        Me.txtTotAccPay.Name = "txtTotAccPay"
        Me.txtTotAccPay.Size = New System.Drawing.Size(95, 21)
        Me.txtTotAccPay.TabIndex = 88
        Me.txtTotAccPay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(2, 5)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(35, 12)
        Me.Label12.TabIndex = 89
        Me.Label12.Text = "应付:"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(841, 65)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 337
        Me.Label1.Text = "每页显示:"
        '
        't_menu_record_sp
        '
        Me.t_menu_record_sp.Name = "t_menu_record_sp"
        Me.t_menu_record_sp.Size = New System.Drawing.Size(142, 22)
        Me.t_menu_record_sp.Text = "-"
        '
        't_menu_record_selAll
        '
        Me.t_menu_record_selAll.Name = "t_menu_record_selAll"
        Me.t_menu_record_selAll.Size = New System.Drawing.Size(142, 22)
        Me.t_menu_record_selAll.Text = "全选"
        '
        't_menu_record_Export
        '
        Me.t_menu_record_Export.Name = "t_menu_record_Export"
        Me.t_menu_record_Export.Size = New System.Drawing.Size(142, 22)
        Me.t_menu_record_Export.Text = "导出"
        '
        't_menu_record_deSelAll
        '
        Me.t_menu_record_deSelAll.Name = "t_menu_record_deSelAll"
        Me.t_menu_record_deSelAll.Size = New System.Drawing.Size(142, 22)
        Me.t_menu_record_deSelAll.Text = "全不选"
        '
        'txtGo
        '
        Me.txtGo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.txtGo.FormattingEnabled = True
        Me.txtGo.Location = New System.Drawing.Point(594, 28)
        Me.txtGo.Name = "txtGo"
        Me.txtGo.Size = New System.Drawing.Size(48, 20)
        Me.txtGo.TabIndex = 357
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(259, 634)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 12)
        Me.Label8.TabIndex = 343
        Me.Label8.Text = "当前:"
        '
        't_menu
        '
        Me.t_menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.t_menu_File, Me.t_menu_Record, Me.t_menu_Guide, Me.t_menu_Help})
        Me.t_menu.Location = New System.Drawing.Point(0, 0)
        Me.t_menu.Name = "t_menu"
        Me.t_menu.Size = New System.Drawing.Size(972, 24)
        Me.t_menu.TabIndex = 346
        Me.t_menu.Text = "MenuStrip1"
        '
        't_menu_File
        '
        Me.t_menu_File.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.t_menu_File_add, Me.t_menu_File_edit, Me.t_menu_File_Close})
        Me.t_menu_File.Name = "t_menu_File"
        Me.t_menu_File.Size = New System.Drawing.Size(83, 20)
        Me.t_menu_File.Text = "账单操作(&O)"
        '
        't_menu_File_add
        '
        Me.t_menu_File_add.Name = "t_menu_File_add"
        Me.t_menu_File_add.Size = New System.Drawing.Size(136, 22)
        Me.t_menu_File_add.Text = "付款处理(&A)"
        '
        't_menu_File_edit
        '
        Me.t_menu_File_edit.Name = "t_menu_File_edit"
        Me.t_menu_File_edit.Size = New System.Drawing.Size(136, 22)
        Me.t_menu_File_edit.Text = "账单明细"
        '
        't_menu_File_Close
        '
        Me.t_menu_File_Close.Name = "t_menu_File_Close"
        Me.t_menu_File_Close.Size = New System.Drawing.Size(136, 22)
        Me.t_menu_File_Close.Text = "关闭(&C)"
        '
        't_menu_Record
        '
        Me.t_menu_Record.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.t_menu_record_Search, Me.t_menu_record_Top, Me.t_menu_record_Preview, Me.t_menu_record_Next, Me.t_menu_record_Last, Me.t_menu_record_Print, Me.t_menu_record_Export, Me.t_menu_record_sp, Me.t_menu_record_selAll, Me.t_menu_record_deSelAll})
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
        't_menu_Guide
        '
        Me.t_menu_Guide.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m_guide_PaymentHis, Me.m_guide_AccRpt})
        Me.t_menu_Guide.Name = "t_menu_Guide"
        Me.t_menu_Guide.Size = New System.Drawing.Size(59, 20)
        Me.t_menu_Guide.Text = "导航(&G)"
        '
        'm_guide_PaymentHis
        '
        Me.m_guide_PaymentHis.Name = "m_guide_PaymentHis"
        Me.m_guide_PaymentHis.Size = New System.Drawing.Size(118, 22)
        Me.m_guide_PaymentHis.Text = "结账历史"
        '
        'm_guide_AccRpt
        '
        Me.m_guide_AccRpt.Name = "m_guide_AccRpt"
        Me.m_guide_AccRpt.Size = New System.Drawing.Size(118, 22)
        Me.m_guide_AccRpt.Text = "综合报表"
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
        'label5
        '
        Me.label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.label5.AutoSize = True
        Me.label5.Location = New System.Drawing.Point(121, 634)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(47, 12)
        Me.label5.TabIndex = 341
        Me.label5.Text = "总页数:"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(956, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 12)
        Me.Label3.TabIndex = 345
        Me.Label3.Text = "行"
        '
        'lblTotPage
        '
        Me.lblTotPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotPage.AutoSize = True
        Me.lblTotPage.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblTotPage.ForeColor = System.Drawing.Color.Black
        Me.lblTotPage.Location = New System.Drawing.Point(172, 634)
        Me.lblTotPage.Name = "lblTotPage"
        Me.lblTotPage.Size = New System.Drawing.Size(12, 12)
        Me.lblTotPage.TabIndex = 342
        Me.lblTotPage.Text = "0"
        '
        'txtPerPage
        '
        Me.txtPerPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPerPage.FormattingEnabled = True
        Me.txtPerPage.Location = New System.Drawing.Point(906, 61)
        Me.txtPerPage.Name = "txtPerPage"
        Me.txtPerPage.Size = New System.Drawing.Size(52, 20)
        Me.txtPerPage.TabIndex = 338
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(1, 634)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 339
        Me.Label2.Text = "当前页数:"
        '
        'Calendar
        '
        Me.Calendar.Location = New System.Drawing.Point(218, 87)
        Me.Calendar.Name = "Calendar"
        Me.Calendar.TabIndex = 349
        Me.Calendar.Visible = False
        '
        'lblPage
        '
        Me.lblPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPage.AutoSize = True
        Me.lblPage.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblPage.ForeColor = System.Drawing.Color.Black
        Me.lblPage.Location = New System.Drawing.Point(61, 634)
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Size = New System.Drawing.Size(12, 12)
        Me.lblPage.TabIndex = 340
        Me.lblPage.Text = "0"
        '
        'lblTotRec
        '
        Me.lblTotRec.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotRec.AutoSize = True
        Me.lblTotRec.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblTotRec.ForeColor = System.Drawing.Color.Black
        Me.lblTotRec.Location = New System.Drawing.Point(300, 634)
        Me.lblTotRec.Name = "lblTotRec"
        Me.lblTotRec.Size = New System.Drawing.Size(12, 12)
        Me.lblTotRec.TabIndex = 344
        Me.lblTotRec.Text = "0"
        '
        'GV
        '
        Me.GV.AllowUserToOrderColumns = True
        Me.GV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GV.Location = New System.Drawing.Point(-1, 85)
        Me.GV.Name = "GV"
        Me.GV.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GV.RowTemplate.Height = 23
        Me.GV.Size = New System.Drawing.Size(973, 508)
        Me.GV.TabIndex = 336
        '
        'txtShortName
        '
        Me.txtShortName.FormattingEnabled = True
        Me.txtShortName.Location = New System.Drawing.Point(35, 5)
        Me.txtShortName.Name = "txtShortName"
        Me.txtShortName.Size = New System.Drawing.Size(130, 20)
        Me.txtShortName.TabIndex = 241
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(3, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(35, 12)
        Me.Label15.TabIndex = 256
        Me.Label15.Text = "客户:"
        '
        'txtBillType
        '
        Me.txtBillType.FormattingEnabled = True
        Me.txtBillType.Location = New System.Drawing.Point(471, 5)
        Me.txtBillType.Name = "txtBillType"
        Me.txtBillType.Size = New System.Drawing.Size(95, 20)
        Me.txtBillType.TabIndex = 253
        '
        's_menu
        '
        Me.s_menu.AutoSize = False
        Me.s_menu.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.s_menu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.s_menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.s_menu_add, Me.s_menu_edit, Me.s_menu_sp1, Me.s_menu_search, Me.s_menu_top, Me.s_menu_preview, Me.s_menu_next, Me.s_menu_last, Me.s_menu_Go, Me.s_menu_sp2, Me.s_menu_print, Me.s_menu_export, Me.s_menu_close})
        Me.s_menu.Location = New System.Drawing.Point(0, 24)
        Me.s_menu.Name = "s_menu"
        Me.s_menu.Padding = New System.Windows.Forms.Padding(3)
        Me.s_menu.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.s_menu.Size = New System.Drawing.Size(972, 26)
        Me.s_menu.TabIndex = 348
        '
        's_menu_add
        '
        Me.s_menu_add.Image = CType(resources.GetObject("s_menu_add.Image"), System.Drawing.Image)
        Me.s_menu_add.Name = "s_menu_add"
        Me.s_menu_add.Size = New System.Drawing.Size(99, 20)
        Me.s_menu_add.Text = "付款处理(&A)"
        '
        's_menu_edit
        '
        Me.s_menu_edit.Image = CType(resources.GetObject("s_menu_edit.Image"), System.Drawing.Image)
        Me.s_menu_edit.Name = "s_menu_edit"
        Me.s_menu_edit.Size = New System.Drawing.Size(99, 20)
        Me.s_menu_edit.Text = "账单明细(&E)"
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
        Me.s_menu_Go.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.s_menu_Go.Name = "s_menu_Go"
        Me.s_menu_Go.Size = New System.Drawing.Size(80, 20)
        Me.s_menu_Go.Text = "跳至:"
        Me.s_menu_Go.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        's_menu_sp2
        '
        Me.s_menu_sp2.Enabled = False
        Me.s_menu_sp2.Name = "s_menu_sp2"
        Me.s_menu_sp2.Size = New System.Drawing.Size(23, 20)
        Me.s_menu_sp2.Text = "|"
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
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(419, 10)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 12)
        Me.Label14.TabIndex = 255
        Me.Label14.Text = "结账类型:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(175, 10)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(59, 12)
        Me.Label13.TabIndex = 254
        Me.Label13.Text = "发生日期:"
        '
        'panFind
        '
        Me.panFind.Controls.Add(Me.txtShortName)
        Me.panFind.Controls.Add(Me.Label15)
        Me.panFind.Controls.Add(Me.txtBillType)
        Me.panFind.Controls.Add(Me.Label14)
        Me.panFind.Controls.Add(Me.Label13)
        Me.panFind.Controls.Add(Me.btnFind)
        Me.panFind.Controls.Add(Me.txtFind)
        Me.panFind.Controls.Add(Me.Label4)
        Me.panFind.Controls.Add(Me.txtDateTo)
        Me.panFind.Controls.Add(Me.Label9)
        Me.panFind.Controls.Add(Me.txtDateFm)
        Me.panFind.Location = New System.Drawing.Point(3, 53)
        Me.panFind.Name = "panFind"
        Me.panFind.Size = New System.Drawing.Size(832, 30)
        Me.panFind.TabIndex = 350
        '
        'btnFind
        '
        Me.btnFind.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.btnFind.Location = New System.Drawing.Point(770, 3)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(60, 22)
        Me.btnFind.TabIndex = 224
        Me.btnFind.Text = "查找(&F)"
        Me.btnFind.UseVisualStyleBackColor = False
        '
        'txtFind
        '
        Me.txtFind.FormattingEnabled = True
        Me.txtFind.Location = New System.Drawing.Point(645, 5)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(113, 20)
        Me.txtFind.TabIndex = 221
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(573, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 12)
        Me.Label4.TabIndex = 220
        Me.Label4.Text = "关键字查找:"
        '
        'txtDateTo
        '
        Me.txtDateTo.Location = New System.Drawing.Point(331, 5)
        Me.txtDateTo.Name = "txtDateTo"
        Me.txtDateTo.Size = New System.Drawing.Size(78, 21)
        Me.txtDateTo.TabIndex = 239
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(313, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(17, 12)
        Me.Label9.TabIndex = 238
        Me.Label9.Text = "至"
        '
        'txtDateFm
        '
        Me.txtDateFm.Location = New System.Drawing.Point(233, 5)
        Me.txtDateFm.Name = "txtDateFm"
        Me.txtDateFm.Size = New System.Drawing.Size(78, 21)
        Me.txtDateFm.TabIndex = 237
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(781, 636)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 12)
        Me.Label10.TabIndex = 355
        Me.Label10.Text = "视图:"
        '
        'btnFindSwitch
        '
        Me.btnFindSwitch.Location = New System.Drawing.Point(318, 60)
        Me.btnFindSwitch.Name = "btnFindSwitch"
        Me.btnFindSwitch.Size = New System.Drawing.Size(99, 21)
        Me.btnFindSwitch.TabIndex = 352
        Me.btnFindSwitch.Text = "返回快速查询"
        Me.btnFindSwitch.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label6.Location = New System.Drawing.Point(14, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(293, 14)
        Me.Label6.TabIndex = 351
        Me.Label6.Text = "当前已使用[高级查询]的条件范围过滤记录"
        '
        'picSelCustView
        '
        Me.picSelCustView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picSelCustView.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSelCustView.Image = CType(resources.GetObject("picSelCustView.Image"), System.Drawing.Image)
        Me.picSelCustView.Location = New System.Drawing.Point(948, 632)
        Me.picSelCustView.Name = "picSelCustView"
        Me.picSelCustView.Size = New System.Drawing.Size(19, 17)
        Me.picSelCustView.TabIndex = 356
        Me.picSelCustView.TabStop = False
        '
        'picProgress
        '
        Me.picProgress.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picProgress.Image = CType(resources.GetObject("picProgress.Image"), System.Drawing.Image)
        Me.picProgress.Location = New System.Drawing.Point(518, 332)
        Me.picProgress.Name = "picProgress"
        Me.picProgress.Size = New System.Drawing.Size(32, 32)
        Me.picProgress.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picProgress.TabIndex = 347
        Me.picProgress.TabStop = False
        Me.picProgress.Visible = False
        '
        'frmAccClientList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(972, 653)
        Me.Controls.Add(Me.txtGo)
        Me.Controls.Add(Me.txtCustView)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.picSelCustView)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblTotPage)
        Me.Controls.Add(Me.txtPerPage)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Calendar)
        Me.Controls.Add(Me.lblPage)
        Me.Controls.Add(Me.lblTotRec)
        Me.Controls.Add(Me.GV)
        Me.Controls.Add(Me.panFind)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.btnFindSwitch)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.picProgress)
        Me.Controls.Add(Me.s_menu)
        Me.Controls.Add(Me.t_menu)
        Me.Name = "frmAccClientList"
        Me.Text = "往来客户对账单"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.t_menu.ResumeLayout(False)
        Me.t_menu.PerformLayout()
        CType(Me.GV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.s_menu.ResumeLayout(False)
        Me.s_menu.PerformLayout()
        Me.panFind.ResumeLayout(False)
        Me.panFind.PerformLayout()
        CType(Me.picSelCustView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picProgress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents s_menu_sp1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtCustView As System.Windows.Forms.ComboBox
    Friend WithEvents s_menu_edit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_preview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_search As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtTotPayBal As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtTotAccPayed As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtTotAccPay As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents t_menu_record_sp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_next As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_selAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Export As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_deSelAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents picSelCustView As System.Windows.Forms.PictureBox
    Friend WithEvents s_menu_close As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_last As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtGo As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents t_menu As System.Windows.Forms.MenuStrip
    Friend WithEvents t_menu_File As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_File_add As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_File_edit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_File_Close As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_Record As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Search As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Top As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Preview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Next As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Last As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Print As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_Guide As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_guide_PaymentHis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_guide_AccRpt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_Help As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_help_HelpTopic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_help_AboutJXC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_help_OnlineHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblTotPage As System.Windows.Forms.Label
    Friend WithEvents txtPerPage As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents s_menu_top As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Calendar As System.Windows.Forms.MonthCalendar
    Friend WithEvents lblPage As System.Windows.Forms.Label
    Friend WithEvents lblTotRec As System.Windows.Forms.Label
    Friend WithEvents GV As System.Windows.Forms.DataGridView
    Friend WithEvents txtShortName As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtBillType As System.Windows.Forms.ComboBox
    Friend WithEvents s_menu As System.Windows.Forms.MenuStrip
    Friend WithEvents s_menu_add As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_Go As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_sp2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_print As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_export As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents panFind As System.Windows.Forms.Panel
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents txtFind As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDateTo As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDateFm As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnFindSwitch As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents picProgress As System.Windows.Forms.PictureBox
    Friend WithEvents txtTotAccBal As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtTotRecBal As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtTotAccReced As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtTotAccRec As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
End Class
