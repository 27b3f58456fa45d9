<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMonthlyJXCList
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMonthlyJXCList))
        Me.t_menu_record_Last = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_Print = New System.Windows.Forms.ToolStripMenuItem
        Me.tvPanel = New System.Windows.Forms.Panel
        Me.lblClose = New System.Windows.Forms.Label
        Me.lblOk = New System.Windows.Forms.Label
        Me.tv = New System.Windows.Forms.TreeView
        Me.t_menu_record_Top = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtTotShipRejAmount = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtTotShipGain = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtTotShipAmount = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtTotRejAmount = New System.Windows.Forms.TextBox
        Me.lblTotGain = New System.Windows.Forms.Label
        Me.txtTotRecAmount = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtTotGrAmount = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtTotPurAmount = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.t_menu_record_Preview = New System.Windows.Forms.ToolStripMenuItem
        Me.btnFindSwitch = New System.Windows.Forms.Button
        Me.t_menu_record_Search = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_Export = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_Next = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_sp2 = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_last = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_print = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_export = New System.Windows.Forms.ToolStripMenuItem
        Me.panFind = New System.Windows.Forms.Panel
        Me.txtBrands = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtPeriod = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtInvType = New System.Windows.Forms.ComboBox
        Me.txtType = New System.Windows.Forms.ComboBox
        Me.btnFind = New System.Windows.Forms.Button
        Me.txtFind = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.s_menu_next = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_preview = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_top = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_Record = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_Go = New System.Windows.Forms.ToolStripMenuItem
        Me.picProgress = New System.Windows.Forms.PictureBox
        Me.s_menu_search = New System.Windows.Forms.ToolStripMenuItem
        Me.txtGo = New System.Windows.Forms.ComboBox
        Me.picSelCustView = New System.Windows.Forms.PictureBox
        Me.s_menu = New System.Windows.Forms.MenuStrip
        Me.s_menu_close = New System.Windows.Forms.ToolStripMenuItem
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.t_menu = New System.Windows.Forms.MenuStrip
        Me.t_menu_Guide = New System.Windows.Forms.ToolStripMenuItem
        Me.m_guide_Ship = New System.Windows.Forms.ToolStripMenuItem
        Me.m_guide_shipsummary = New System.Windows.Forms.ToolStripMenuItem
        Me.m_guide_ShipRpt = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_Help = New System.Windows.Forms.ToolStripMenuItem
        Me.m_help_HelpTopic = New System.Windows.Forms.ToolStripMenuItem
        Me.m_help_AboutJXC = New System.Windows.Forms.ToolStripMenuItem
        Me.m_help_OnlineHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.Label1 = New System.Windows.Forms.Label
        Me.GV = New System.Windows.Forms.DataGridView
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtCustView = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblTotRec = New System.Windows.Forms.Label
        Me.lblTotPage = New System.Windows.Forms.Label
        Me.label5 = New System.Windows.Forms.Label
        Me.lblPage = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtPerPage = New System.Windows.Forms.ComboBox
        Me.tvPanel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.panFind.SuspendLayout()
        CType(Me.picProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSelCustView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.s_menu.SuspendLayout()
        Me.t_menu.SuspendLayout()
        CType(Me.GV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        'tvPanel
        '
        Me.tvPanel.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.tvPanel.Controls.Add(Me.lblClose)
        Me.tvPanel.Controls.Add(Me.lblOk)
        Me.tvPanel.Controls.Add(Me.tv)
        Me.tvPanel.Location = New System.Drawing.Point(33, 78)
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
        Me.tv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tv.Location = New System.Drawing.Point(3, 3)
        Me.tv.Name = "tv"
        Me.tv.Size = New System.Drawing.Size(41, 48)
        Me.tv.TabIndex = 41
        '
        't_menu_record_Top
        '
        Me.t_menu_record_Top.Name = "t_menu_record_Top"
        Me.t_menu_record_Top.Size = New System.Drawing.Size(142, 22)
        Me.t_menu_record_Top.Text = "首页"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.txtTotShipRejAmount)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.txtTotShipGain)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.txtTotShipAmount)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.txtTotRejAmount)
        Me.Panel1.Controls.Add(Me.lblTotGain)
        Me.Panel1.Controls.Add(Me.txtTotRecAmount)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.txtTotGrAmount)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.txtTotPurAmount)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Location = New System.Drawing.Point(6, 605)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1002, 60)
        Me.Panel1.TabIndex = 312
        '
        'txtTotShipRejAmount
        '
        Me.txtTotShipRejAmount.BackColor = System.Drawing.Color.LightCyan
        Me.txtTotShipRejAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotShipRejAmount.Location = New System.Drawing.Point(503, 31)
        Me.txtTotShipRejAmount.Name = "txtTotShipRejAmount"
        Me.txtTotShipRejAmount.Size = New System.Drawing.Size(111, 21)
        Me.txtTotShipRejAmount.TabIndex = 104
        Me.txtTotShipRejAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(406, 34)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(95, 12)
        Me.Label15.TabIndex = 103
        Me.Label15.Text = "客户退货总金额:"
        '
        'txtTotShipGain
        '
        Me.txtTotShipGain.BackColor = System.Drawing.Color.LightCyan
        Me.txtTotShipGain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotShipGain.Location = New System.Drawing.Point(290, 31)
        Me.txtTotShipGain.Name = "txtTotShipGain"
        Me.txtTotShipGain.Size = New System.Drawing.Size(108, 21)
        Me.txtTotShipGain.TabIndex = 102
        Me.txtTotShipGain.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(199, 34)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(95, 12)
        Me.Label16.TabIndex = 100
        Me.Label16.Text = "销售送货总利润:"
        '
        'txtTotShipAmount
        '
        Me.txtTotShipAmount.BackColor = System.Drawing.Color.LightCyan
        Me.txtTotShipAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotShipAmount.Location = New System.Drawing.Point(92, 31)
        Me.txtTotShipAmount.Name = "txtTotShipAmount"
        Me.txtTotShipAmount.Size = New System.Drawing.Size(102, 21)
        Me.txtTotShipAmount.TabIndex = 99
        Me.txtTotShipAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(2, 34)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(95, 12)
        Me.Label17.TabIndex = 101
        Me.Label17.Text = "销售送货总金额:"
        '
        'txtTotRejAmount
        '
        Me.txtTotRejAmount.BackColor = System.Drawing.Color.LightCyan
        Me.txtTotRejAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotRejAmount.Location = New System.Drawing.Point(711, 2)
        Me.txtTotRejAmount.Name = "txtTotRejAmount"
        Me.txtTotRejAmount.Size = New System.Drawing.Size(105, 21)
        Me.txtTotRejAmount.TabIndex = 98
        Me.txtTotRejAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTotGain
        '
        Me.lblTotGain.AutoSize = True
        Me.lblTotGain.Location = New System.Drawing.Point(634, 6)
        Me.lblTotGain.Name = "lblTotGain"
        Me.lblTotGain.Size = New System.Drawing.Size(71, 12)
        Me.lblTotGain.TabIndex = 97
        Me.lblTotGain.Text = "退货总金额:"
        '
        'txtTotRecAmount
        '
        Me.txtTotRecAmount.BackColor = System.Drawing.Color.LightCyan
        Me.txtTotRecAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotRecAmount.Location = New System.Drawing.Point(503, 2)
        Me.txtTotRecAmount.Name = "txtTotRecAmount"
        Me.txtTotRecAmount.Size = New System.Drawing.Size(111, 21)
        Me.txtTotRecAmount.TabIndex = 96
        Me.txtTotRecAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(406, 5)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(95, 12)
        Me.Label13.TabIndex = 95
        Me.Label13.Text = "其他收货总金额:"
        '
        'txtTotGrAmount
        '
        Me.txtTotGrAmount.BackColor = System.Drawing.Color.LightCyan
        Me.txtTotGrAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotGrAmount.Location = New System.Drawing.Point(290, 2)
        Me.txtTotGrAmount.Name = "txtTotGrAmount"
        Me.txtTotGrAmount.Size = New System.Drawing.Size(108, 21)
        Me.txtTotGrAmount.TabIndex = 90
        Me.txtTotGrAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(199, 5)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(83, 12)
        Me.Label7.TabIndex = 89
        Me.Label7.Text = "收货单总金额:"
        '
        'txtTotPurAmount
        '
        Me.txtTotPurAmount.BackColor = System.Drawing.Color.LightCyan
        Me.txtTotPurAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotPurAmount.Location = New System.Drawing.Point(92, 2)
        Me.txtTotPurAmount.Name = "txtTotPurAmount"
        Me.txtTotPurAmount.Size = New System.Drawing.Size(102, 21)
        Me.txtTotPurAmount.TabIndex = 88
        Me.txtTotPurAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(2, 5)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(95, 12)
        Me.Label12.TabIndex = 89
        Me.Label12.Text = "采购订单总金额:"
        '
        't_menu_record_Preview
        '
        Me.t_menu_record_Preview.Name = "t_menu_record_Preview"
        Me.t_menu_record_Preview.Size = New System.Drawing.Size(142, 22)
        Me.t_menu_record_Preview.Text = "上一页"
        '
        'btnFindSwitch
        '
        Me.btnFindSwitch.Location = New System.Drawing.Point(317, 56)
        Me.btnFindSwitch.Name = "btnFindSwitch"
        Me.btnFindSwitch.Size = New System.Drawing.Size(99, 21)
        Me.btnFindSwitch.TabIndex = 309
        Me.btnFindSwitch.Text = "返回快速查询"
        Me.btnFindSwitch.UseVisualStyleBackColor = True
        '
        't_menu_record_Search
        '
        Me.t_menu_record_Search.Name = "t_menu_record_Search"
        Me.t_menu_record_Search.Size = New System.Drawing.Size(142, 22)
        Me.t_menu_record_Search.Text = "高级条件过滤"
        '
        't_menu_record_Export
        '
        Me.t_menu_record_Export.Name = "t_menu_record_Export"
        Me.t_menu_record_Export.Size = New System.Drawing.Size(142, 22)
        Me.t_menu_record_Export.Text = "导出"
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
        's_menu_last
        '
        Me.s_menu_last.Image = CType(resources.GetObject("s_menu_last.Image"), System.Drawing.Image)
        Me.s_menu_last.Name = "s_menu_last"
        Me.s_menu_last.Size = New System.Drawing.Size(57, 20)
        Me.s_menu_last.Text = "尾页"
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
        'panFind
        '
        Me.panFind.Controls.Add(Me.txtBrands)
        Me.panFind.Controls.Add(Me.Label9)
        Me.panFind.Controls.Add(Me.txtPeriod)
        Me.panFind.Controls.Add(Me.Label11)
        Me.panFind.Controls.Add(Me.txtInvType)
        Me.panFind.Controls.Add(Me.txtType)
        Me.panFind.Controls.Add(Me.btnFind)
        Me.panFind.Controls.Add(Me.txtFind)
        Me.panFind.Controls.Add(Me.Label4)
        Me.panFind.Location = New System.Drawing.Point(2, 52)
        Me.panFind.Name = "panFind"
        Me.panFind.Size = New System.Drawing.Size(863, 30)
        Me.panFind.TabIndex = 307
        '
        'txtBrands
        '
        Me.txtBrands.FormattingEnabled = True
        Me.txtBrands.Location = New System.Drawing.Point(458, 5)
        Me.txtBrands.Name = "txtBrands"
        Me.txtBrands.Size = New System.Drawing.Size(89, 20)
        Me.txtBrands.TabIndex = 360
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(422, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 12)
        Me.Label9.TabIndex = 359
        Me.Label9.Text = "品牌:"
        '
        'txtPeriod
        '
        Me.txtPeriod.FormattingEnabled = True
        Me.txtPeriod.Location = New System.Drawing.Point(76, 5)
        Me.txtPeriod.Name = "txtPeriod"
        Me.txtPeriod.Size = New System.Drawing.Size(74, 20)
        Me.txtPeriod.TabIndex = 358
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(8, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 12)
        Me.Label11.TabIndex = 357
        Me.Label11.Text = "结存年月份:"
        '
        'txtInvType
        '
        Me.txtInvType.BackColor = System.Drawing.SystemColors.MenuBar
        Me.txtInvType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.txtInvType.ForeColor = System.Drawing.SystemColors.MenuText
        Me.txtInvType.FormattingEnabled = True
        Me.txtInvType.Location = New System.Drawing.Point(162, 3)
        Me.txtInvType.Name = "txtInvType"
        Me.txtInvType.Size = New System.Drawing.Size(83, 20)
        Me.txtInvType.TabIndex = 253
        '
        'txtType
        '
        Me.txtType.BackColor = System.Drawing.SystemColors.Window
        Me.txtType.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtType.Location = New System.Drawing.Point(250, 4)
        Me.txtType.Name = "txtType"
        Me.txtType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtType.Size = New System.Drawing.Size(155, 20)
        Me.txtType.TabIndex = 249
        '
        'btnFind
        '
        Me.btnFind.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.btnFind.Location = New System.Drawing.Point(774, 3)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(60, 22)
        Me.btnFind.TabIndex = 224
        Me.btnFind.Text = "查找(&F)"
        Me.btnFind.UseVisualStyleBackColor = False
        '
        'txtFind
        '
        Me.txtFind.FormattingEnabled = True
        Me.txtFind.Location = New System.Drawing.Point(636, 5)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(127, 20)
        Me.txtFind.TabIndex = 221
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(566, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 12)
        Me.Label4.TabIndex = 220
        Me.Label4.Text = "关键字查找:"
        '
        's_menu_next
        '
        Me.s_menu_next.Image = CType(resources.GetObject("s_menu_next.Image"), System.Drawing.Image)
        Me.s_menu_next.Name = "s_menu_next"
        Me.s_menu_next.Size = New System.Drawing.Size(69, 20)
        Me.s_menu_next.Text = "下一页"
        '
        's_menu_preview
        '
        Me.s_menu_preview.Image = CType(resources.GetObject("s_menu_preview.Image"), System.Drawing.Image)
        Me.s_menu_preview.Name = "s_menu_preview"
        Me.s_menu_preview.Size = New System.Drawing.Size(69, 20)
        Me.s_menu_preview.Text = "上一页"
        '
        's_menu_top
        '
        Me.s_menu_top.Image = CType(resources.GetObject("s_menu_top.Image"), System.Drawing.Image)
        Me.s_menu_top.Name = "s_menu_top"
        Me.s_menu_top.Size = New System.Drawing.Size(57, 20)
        Me.s_menu_top.Text = "首页"
        '
        't_menu_Record
        '
        Me.t_menu_Record.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.t_menu_record_Search, Me.t_menu_record_Top, Me.t_menu_record_Preview, Me.t_menu_record_Next, Me.t_menu_record_Last, Me.t_menu_record_Print, Me.t_menu_record_Export})
        Me.t_menu_Record.Name = "t_menu_Record"
        Me.t_menu_Record.Size = New System.Drawing.Size(59, 20)
        Me.t_menu_Record.Text = "记录(&R)"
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
        'picProgress
        '
        Me.picProgress.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picProgress.Image = CType(resources.GetObject("picProgress.Image"), System.Drawing.Image)
        Me.picProgress.Location = New System.Drawing.Point(560, 360)
        Me.picProgress.Name = "picProgress"
        Me.picProgress.Size = New System.Drawing.Size(32, 32)
        Me.picProgress.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picProgress.TabIndex = 306
        Me.picProgress.TabStop = False
        Me.picProgress.Visible = False
        '
        's_menu_search
        '
        Me.s_menu_search.Image = CType(resources.GetObject("s_menu_search.Image"), System.Drawing.Image)
        Me.s_menu_search.Name = "s_menu_search"
        Me.s_menu_search.Size = New System.Drawing.Size(81, 20)
        Me.s_menu_search.Text = "高级查询"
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
        'picSelCustView
        '
        Me.picSelCustView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picSelCustView.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSelCustView.Image = CType(resources.GetObject("picSelCustView.Image"), System.Drawing.Image)
        Me.picSelCustView.Location = New System.Drawing.Point(989, 578)
        Me.picSelCustView.Name = "picSelCustView"
        Me.picSelCustView.Size = New System.Drawing.Size(19, 17)
        Me.picSelCustView.TabIndex = 304
        Me.picSelCustView.TabStop = False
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
        's_menu_close
        '
        Me.s_menu_close.Image = CType(resources.GetObject("s_menu_close.Image"), System.Drawing.Image)
        Me.s_menu_close.Name = "s_menu_close"
        Me.s_menu_close.Size = New System.Drawing.Size(75, 20)
        Me.s_menu_close.Text = "关闭(&C)"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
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
        Me.t_menu_Guide.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m_guide_Ship, Me.m_guide_shipsummary, Me.m_guide_ShipRpt})
        Me.t_menu_Guide.Name = "t_menu_Guide"
        Me.t_menu_Guide.Size = New System.Drawing.Size(59, 20)
        Me.t_menu_Guide.Text = "导航(&G)"
        '
        'm_guide_Ship
        '
        Me.m_guide_Ship.Name = "m_guide_Ship"
        Me.m_guide_Ship.Size = New System.Drawing.Size(154, 22)
        Me.m_guide_Ship.Text = "送货单管理"
        '
        'm_guide_shipsummary
        '
        Me.m_guide_shipsummary.Name = "m_guide_shipsummary"
        Me.m_guide_shipsummary.Size = New System.Drawing.Size(154, 22)
        Me.m_guide_shipsummary.Text = "销售统计查询"
        '
        'm_guide_ShipRpt
        '
        Me.m_guide_ShipRpt.Name = "m_guide_ShipRpt"
        Me.m_guide_ShipRpt.Size = New System.Drawing.Size(154, 22)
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
        Me.Label1.Location = New System.Drawing.Point(871, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 293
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
        Me.GV.Size = New System.Drawing.Size(1005, 488)
        Me.GV.TabIndex = 292
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label10.Location = New System.Drawing.Point(13, 60)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(293, 14)
        Me.Label10.TabIndex = 308
        Me.Label10.Text = "当前已使用[高级查询]的条件范围过滤记录"
        '
        'txtCustView
        '
        Me.txtCustView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCustView.FormattingEnabled = True
        Me.txtCustView.Location = New System.Drawing.Point(855, 577)
        Me.txtCustView.Name = "txtCustView"
        Me.txtCustView.Size = New System.Drawing.Size(132, 20)
        Me.txtCustView.TabIndex = 302
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(989, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 12)
        Me.Label3.TabIndex = 301
        Me.Label3.Text = "行"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(822, 582)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 12)
        Me.Label6.TabIndex = 303
        Me.Label6.Text = "视图:"
        '
        'lblTotRec
        '
        Me.lblTotRec.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotRec.AutoSize = True
        Me.lblTotRec.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblTotRec.ForeColor = System.Drawing.Color.Black
        Me.lblTotRec.Location = New System.Drawing.Point(249, 577)
        Me.lblTotRec.Name = "lblTotRec"
        Me.lblTotRec.Size = New System.Drawing.Size(12, 12)
        Me.lblTotRec.TabIndex = 300
        Me.lblTotRec.Text = "0"
        '
        'lblTotPage
        '
        Me.lblTotPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotPage.AutoSize = True
        Me.lblTotPage.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblTotPage.ForeColor = System.Drawing.Color.Black
        Me.lblTotPage.Location = New System.Drawing.Point(151, 577)
        Me.lblTotPage.Name = "lblTotPage"
        Me.lblTotPage.Size = New System.Drawing.Size(12, 12)
        Me.lblTotPage.TabIndex = 298
        Me.lblTotPage.Text = "0"
        '
        'label5
        '
        Me.label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.label5.AutoSize = True
        Me.label5.Location = New System.Drawing.Point(103, 577)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(47, 12)
        Me.label5.TabIndex = 297
        Me.label5.Text = "总页数:"
        '
        'lblPage
        '
        Me.lblPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPage.AutoSize = True
        Me.lblPage.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblPage.ForeColor = System.Drawing.Color.Black
        Me.lblPage.Location = New System.Drawing.Point(61, 577)
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Size = New System.Drawing.Size(12, 12)
        Me.lblPage.TabIndex = 296
        Me.lblPage.Text = "0"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(192, 577)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 12)
        Me.Label8.TabIndex = 299
        Me.Label8.Text = "当前记录:"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 577)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 295
        Me.Label2.Text = "当前页数:"
        '
        'txtPerPage
        '
        Me.txtPerPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPerPage.FormattingEnabled = True
        Me.txtPerPage.Location = New System.Drawing.Point(936, 59)
        Me.txtPerPage.Name = "txtPerPage"
        Me.txtPerPage.Size = New System.Drawing.Size(52, 20)
        Me.txtPerPage.TabIndex = 294
        '
        'frmMonthlyJXCList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1012, 683)
        Me.Controls.Add(Me.panFind)
        Me.Controls.Add(Me.tvPanel)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnFindSwitch)
        Me.Controls.Add(Me.picProgress)
        Me.Controls.Add(Me.txtGo)
        Me.Controls.Add(Me.picSelCustView)
        Me.Controls.Add(Me.s_menu)
        Me.Controls.Add(Me.t_menu)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GV)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtCustView)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblTotRec)
        Me.Controls.Add(Me.lblTotPage)
        Me.Controls.Add(Me.label5)
        Me.Controls.Add(Me.lblPage)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPerPage)
        Me.Name = "frmMonthlyJXCList"
        Me.Text = "商品月度进销存统计查询"
        Me.tvPanel.ResumeLayout(False)
        Me.tvPanel.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.panFind.ResumeLayout(False)
        Me.panFind.PerformLayout()
        CType(Me.picProgress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSelCustView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.s_menu.ResumeLayout(False)
        Me.s_menu.PerformLayout()
        Me.t_menu.ResumeLayout(False)
        Me.t_menu.PerformLayout()
        CType(Me.GV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents t_menu_record_Last As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Print As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tvPanel As System.Windows.Forms.Panel
    Friend WithEvents lblClose As System.Windows.Forms.Label
    Friend WithEvents lblOk As System.Windows.Forms.Label
    Friend WithEvents tv As System.Windows.Forms.TreeView
    Friend WithEvents t_menu_record_Top As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtTotRejAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblTotGain As System.Windows.Forms.Label
    Friend WithEvents txtTotRecAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtTotGrAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtTotPurAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents t_menu_record_Preview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnFindSwitch As System.Windows.Forms.Button
    Friend WithEvents t_menu_record_Search As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Export As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Next As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_sp2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_last As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_print As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_export As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents panFind As System.Windows.Forms.Panel
    Friend WithEvents txtInvType As System.Windows.Forms.ComboBox
    Public WithEvents txtType As System.Windows.Forms.ComboBox
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents txtFind As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents s_menu_next As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_preview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_top As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_Record As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_Go As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents picProgress As System.Windows.Forms.PictureBox
    Friend WithEvents s_menu_search As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtGo As System.Windows.Forms.ComboBox
    Friend WithEvents picSelCustView As System.Windows.Forms.PictureBox
    Friend WithEvents s_menu As System.Windows.Forms.MenuStrip
    Friend WithEvents s_menu_close As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents t_menu As System.Windows.Forms.MenuStrip
    Friend WithEvents t_menu_Guide As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_guide_Ship As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_guide_shipsummary As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_guide_ShipRpt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_Help As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_help_HelpTopic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_help_AboutJXC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_help_OnlineHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GV As System.Windows.Forms.DataGridView
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtCustView As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblTotRec As System.Windows.Forms.Label
    Friend WithEvents lblTotPage As System.Windows.Forms.Label
    Friend WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents lblPage As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPerPage As System.Windows.Forms.ComboBox
    Friend WithEvents txtBrands As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPeriod As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtTotShipRejAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtTotShipGain As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtTotShipAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
End Class
