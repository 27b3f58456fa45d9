Partial Class frmShipAdd
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShipAdd))
        Me.txtTotAmount = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtRemk = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtPayMode = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtCompactNo = New System.Windows.Forms.TextBox
        Me.txtTotQty = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtShortName = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtCode = New System.Windows.Forms.TextBox
        Me.lblTotPage = New System.Windows.Forms.Label
        Me.lblPage = New System.Windows.Forms.Label
        Me.lblGuide = New System.Windows.Forms.Label
        Me.txtCoin = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtRate = New System.Windows.Forms.TextBox
        Me.txtDeliDate = New System.Windows.Forms.DateTimePicker
        Me.txtShipDate = New System.Windows.Forms.DateTimePicker
        Me.Label13 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtTotGain = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtTotDisAmount = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.s_menu_sp1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtShipNo = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.GV = New System.Windows.Forms.DataGridView
        Me.s_menu = New System.Windows.Forms.MenuStrip
        Me.s_menu_add = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_edit = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_cancel = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_save = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_del = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_approve = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_reapprove = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_sp2 = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_top = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_preview = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_next = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_last = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_sp3 = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_print = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_close = New System.Windows.Forms.ToolStripMenuItem
        Me.txtInvoice = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtTel = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtRecLoc = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtStrId = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtCarNo = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.lblMsg = New System.Windows.Forms.Label
        Me.picFind = New System.Windows.Forms.PictureBox
        Me.picProgress = New System.Windows.Forms.PictureBox
        Me.Panel1.SuspendLayout()
        CType(Me.GV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.s_menu.SuspendLayout()
        CType(Me.picFind, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtTotAmount
        '
        Me.txtTotAmount.BackColor = System.Drawing.Color.LightCyan
        Me.txtTotAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotAmount.Location = New System.Drawing.Point(218, 4)
        Me.txtTotAmount.Name = "txtTotAmount"
        Me.txtTotAmount.Size = New System.Drawing.Size(80, 21)
        Me.txtTotAmount.TabIndex = 90
        Me.txtTotAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(158, 7)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 12)
        Me.Label11.TabIndex = 89
        Me.Label11.Text = "合计金额:"
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(118, 536)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(35, 12)
        Me.Label18.TabIndex = 311
        Me.Label18.Text = "合计:"
        '
        'txtRemk
        '
        Me.txtRemk.Location = New System.Drawing.Point(87, 203)
        Me.txtRemk.Multiline = True
        Me.txtRemk.Name = "txtRemk"
        Me.txtRemk.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemk.Size = New System.Drawing.Size(597, 49)
        Me.txtRemk.TabIndex = 301
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 212)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 12)
        Me.Label10.TabIndex = 300
        Me.Label10.Text = "备注说明:"
        '
        'txtPayMode
        '
        Me.txtPayMode.FormattingEnabled = True
        Me.txtPayMode.Location = New System.Drawing.Point(87, 171)
        Me.txtPayMode.Name = "txtPayMode"
        Me.txtPayMode.Size = New System.Drawing.Size(111, 20)
        Me.txtPayMode.TabIndex = 296
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(248, 174)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 12)
        Me.Label8.TabIndex = 297
        Me.Label8.Text = "币种/汇率:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 174)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 12)
        Me.Label9.TabIndex = 295
        Me.Label9.Text = "结算方式:"
        '
        'txtCompactNo
        '
        Me.txtCompactNo.Location = New System.Drawing.Point(87, 136)
        Me.txtCompactNo.Name = "txtCompactNo"
        Me.txtCompactNo.Size = New System.Drawing.Size(111, 21)
        Me.txtCompactNo.TabIndex = 289
        '
        'txtTotQty
        '
        Me.txtTotQty.BackColor = System.Drawing.Color.LightCyan
        Me.txtTotQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotQty.Location = New System.Drawing.Point(68, 4)
        Me.txtTotQty.Name = "txtTotQty"
        Me.txtTotQty.Size = New System.Drawing.Size(80, 21)
        Me.txtTotQty.TabIndex = 88
        Me.txtTotQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 139)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 288
        Me.Label3.Text = "合同编号:"
        '
        'txtShortName
        '
        Me.txtShortName.Location = New System.Drawing.Point(323, 76)
        Me.txtShortName.Name = "txtShortName"
        Me.txtShortName.Size = New System.Drawing.Size(132, 21)
        Me.txtShortName.TabIndex = 293
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(248, 79)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 12)
        Me.Label4.TabIndex = 292
        Me.Label4.Text = "客户名称:"
        '
        'txtCode
        '
        Me.txtCode.Location = New System.Drawing.Point(87, 76)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(117, 21)
        Me.txtCode.TabIndex = 291
        '
        'lblTotPage
        '
        Me.lblTotPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotPage.AutoSize = True
        Me.lblTotPage.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblTotPage.ForeColor = System.Drawing.Color.Black
        Me.lblTotPage.Location = New System.Drawing.Point(153, 536)
        Me.lblTotPage.Name = "lblTotPage"
        Me.lblTotPage.Size = New System.Drawing.Size(12, 12)
        Me.lblTotPage.TabIndex = 312
        Me.lblTotPage.Text = "0"
        '
        'lblPage
        '
        Me.lblPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPage.AutoSize = True
        Me.lblPage.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblPage.ForeColor = System.Drawing.Color.Black
        Me.lblPage.Location = New System.Drawing.Point(44, 536)
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Size = New System.Drawing.Size(12, 12)
        Me.lblPage.TabIndex = 310
        Me.lblPage.Text = "0"
        '
        'lblGuide
        '
        Me.lblGuide.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGuide.AutoSize = True
        Me.lblGuide.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblGuide.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblGuide.Location = New System.Drawing.Point(27, 527)
        Me.lblGuide.Name = "lblGuide"
        Me.lblGuide.Size = New System.Drawing.Size(0, 12)
        Me.lblGuide.TabIndex = 307
        '
        'txtCoin
        '
        Me.txtCoin.FormattingEnabled = True
        Me.txtCoin.Location = New System.Drawing.Point(323, 171)
        Me.txtCoin.Name = "txtCoin"
        Me.txtCoin.Size = New System.Drawing.Size(78, 20)
        Me.txtCoin.TabIndex = 298
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(8, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(59, 12)
        Me.Label12.TabIndex = 89
        Me.Label12.Text = "合计数量:"
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(-2, 536)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(47, 12)
        Me.Label17.TabIndex = 309
        Me.Label17.Text = "当前第:"
        '
        'txtRate
        '
        Me.txtRate.Location = New System.Drawing.Point(412, 171)
        Me.txtRate.Name = "txtRate"
        Me.txtRate.Size = New System.Drawing.Size(43, 21)
        Me.txtRate.TabIndex = 299
        Me.txtRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDeliDate
        '
        Me.txtDeliDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDeliDate.Location = New System.Drawing.Point(547, 42)
        Me.txtDeliDate.Name = "txtDeliDate"
        Me.txtDeliDate.Size = New System.Drawing.Size(88, 21)
        Me.txtDeliDate.TabIndex = 287
        '
        'txtShipDate
        '
        Me.txtShipDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtShipDate.Location = New System.Drawing.Point(323, 42)
        Me.txtShipDate.Name = "txtShipDate"
        Me.txtShipDate.Size = New System.Drawing.Size(88, 21)
        Me.txtShipDate.TabIndex = 285
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(402, 174)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(11, 12)
        Me.Label13.TabIndex = 305
        Me.Label13.Text = "/"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.txtTotGain)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.txtTotDisAmount)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.txtTotAmount)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.txtTotQty)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Location = New System.Drawing.Point(326, 529)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(616, 30)
        Me.Panel1.TabIndex = 304
        '
        'txtTotGain
        '
        Me.txtTotGain.BackColor = System.Drawing.Color.LightCyan
        Me.txtTotGain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotGain.Location = New System.Drawing.Point(518, 5)
        Me.txtTotGain.Name = "txtTotGain"
        Me.txtTotGain.Size = New System.Drawing.Size(80, 21)
        Me.txtTotGain.TabIndex = 94
        Me.txtTotGain.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(458, 8)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(59, 12)
        Me.Label20.TabIndex = 93
        Me.Label20.Text = "合计利润:"
        '
        'txtTotDisAmount
        '
        Me.txtTotDisAmount.BackColor = System.Drawing.Color.LightCyan
        Me.txtTotDisAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotDisAmount.Location = New System.Drawing.Point(370, 4)
        Me.txtTotDisAmount.Name = "txtTotDisAmount"
        Me.txtTotDisAmount.Size = New System.Drawing.Size(80, 21)
        Me.txtTotDisAmount.TabIndex = 92
        Me.txtTotDisAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(310, 7)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(59, 12)
        Me.Label19.TabIndex = 91
        Me.Label19.Text = "折扣优惠:"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        's_menu_sp1
        '
        Me.s_menu_sp1.Enabled = False
        Me.s_menu_sp1.Name = "s_menu_sp1"
        Me.s_menu_sp1.Size = New System.Drawing.Size(23, 20)
        Me.s_menu_sp1.Text = "|"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 79)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 12)
        Me.Label5.TabIndex = 290
        Me.Label5.Text = "客户编号:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(482, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 286
        Me.Label2.Text = "交货日期:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(248, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 283
        Me.Label1.Text = "订单日期:"
        '
        'txtShipNo
        '
        Me.txtShipNo.Location = New System.Drawing.Point(87, 43)
        Me.txtShipNo.Name = "txtShipNo"
        Me.txtShipNo.Size = New System.Drawing.Size(117, 21)
        Me.txtShipNo.TabIndex = 282
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 46)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 12)
        Me.Label7.TabIndex = 281
        Me.Label7.Text = "订单编号:"
        '
        'GV
        '
        Me.GV.AllowUserToOrderColumns = True
        Me.GV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GV.Location = New System.Drawing.Point(1, 261)
        Me.GV.Name = "GV"
        Me.GV.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GV.RowTemplate.Height = 23
        Me.GV.ShowCellErrors = False
        Me.GV.ShowRowErrors = False
        Me.GV.Size = New System.Drawing.Size(942, 266)
        Me.GV.TabIndex = 302
        '
        's_menu
        '
        Me.s_menu.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.s_menu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.s_menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.s_menu_add, Me.s_menu_edit, Me.s_menu_cancel, Me.s_menu_save, Me.s_menu_del, Me.s_menu_sp1, Me.s_menu_approve, Me.s_menu_reapprove, Me.s_menu_sp2, Me.s_menu_top, Me.s_menu_preview, Me.s_menu_next, Me.s_menu_last, Me.s_menu_sp3, Me.s_menu_print, Me.s_menu_close})
        Me.s_menu.Location = New System.Drawing.Point(0, 0)
        Me.s_menu.Name = "s_menu"
        Me.s_menu.Padding = New System.Windows.Forms.Padding(3)
        Me.s_menu.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.s_menu.Size = New System.Drawing.Size(942, 26)
        Me.s_menu.TabIndex = 303
        '
        's_menu_add
        '
        Me.s_menu_add.Image = CType(resources.GetObject("s_menu_add.Image"), System.Drawing.Image)
        Me.s_menu_add.Name = "s_menu_add"
        Me.s_menu_add.Size = New System.Drawing.Size(57, 20)
        Me.s_menu_add.Text = "添加"
        '
        's_menu_edit
        '
        Me.s_menu_edit.Image = My.Resources.Resources.draftbox
        Me.s_menu_edit.Name = "s_menu_edit"
        Me.s_menu_edit.Size = New System.Drawing.Size(57, 20)
        Me.s_menu_edit.Text = "编辑"
        '
        's_menu_cancel
        '
        Me.s_menu_cancel.Image = My.Resources.Resources.undo
        Me.s_menu_cancel.Name = "s_menu_cancel"
        Me.s_menu_cancel.Size = New System.Drawing.Size(57, 20)
        Me.s_menu_cancel.Text = "取消"
        '
        's_menu_save
        '
        Me.s_menu_save.Image = My.Resources.Resources.save
        Me.s_menu_save.Name = "s_menu_save"
        Me.s_menu_save.Size = New System.Drawing.Size(75, 20)
        Me.s_menu_save.Text = "保存(&E)"
        '
        's_menu_del
        '
        Me.s_menu_del.Image = CType(resources.GetObject("s_menu_del.Image"), System.Drawing.Image)
        Me.s_menu_del.Name = "s_menu_del"
        Me.s_menu_del.Size = New System.Drawing.Size(75, 20)
        Me.s_menu_del.Text = "删除(&D)"
        '
        's_menu_approve
        '
        Me.s_menu_approve.Image = My.Resources.Resources.pwdchg
        Me.s_menu_approve.Name = "s_menu_approve"
        Me.s_menu_approve.Size = New System.Drawing.Size(57, 20)
        Me.s_menu_approve.Text = "批核"
        '
        's_menu_reapprove
        '
        Me.s_menu_reapprove.Image = My.Resources.Resources.draftbox
        Me.s_menu_reapprove.Name = "s_menu_reapprove"
        Me.s_menu_reapprove.Size = New System.Drawing.Size(57, 20)
        Me.s_menu_reapprove.Text = "复核"
        '
        's_menu_sp2
        '
        Me.s_menu_sp2.Enabled = False
        Me.s_menu_sp2.Name = "s_menu_sp2"
        Me.s_menu_sp2.Size = New System.Drawing.Size(23, 20)
        Me.s_menu_sp2.Text = "|"
        '
        's_menu_top
        '
        Me.s_menu_top.Image = CType(resources.GetObject("s_menu_top.Image"), System.Drawing.Image)
        Me.s_menu_top.Name = "s_menu_top"
        Me.s_menu_top.Size = New System.Drawing.Size(57, 20)
        Me.s_menu_top.Text = "首行"
        '
        's_menu_preview
        '
        Me.s_menu_preview.Image = CType(resources.GetObject("s_menu_preview.Image"), System.Drawing.Image)
        Me.s_menu_preview.Name = "s_menu_preview"
        Me.s_menu_preview.Size = New System.Drawing.Size(69, 20)
        Me.s_menu_preview.Text = "上一张"
        '
        's_menu_next
        '
        Me.s_menu_next.Image = CType(resources.GetObject("s_menu_next.Image"), System.Drawing.Image)
        Me.s_menu_next.Name = "s_menu_next"
        Me.s_menu_next.Size = New System.Drawing.Size(69, 20)
        Me.s_menu_next.Text = "下一张"
        '
        's_menu_last
        '
        Me.s_menu_last.Image = CType(resources.GetObject("s_menu_last.Image"), System.Drawing.Image)
        Me.s_menu_last.Name = "s_menu_last"
        Me.s_menu_last.Size = New System.Drawing.Size(57, 20)
        Me.s_menu_last.Text = "尾行"
        '
        's_menu_sp3
        '
        Me.s_menu_sp3.Enabled = False
        Me.s_menu_sp3.Name = "s_menu_sp3"
        Me.s_menu_sp3.Size = New System.Drawing.Size(23, 20)
        Me.s_menu_sp3.Text = "|"
        '
        's_menu_print
        '
        Me.s_menu_print.Image = CType(resources.GetObject("s_menu_print.Image"), System.Drawing.Image)
        Me.s_menu_print.Name = "s_menu_print"
        Me.s_menu_print.Size = New System.Drawing.Size(75, 20)
        Me.s_menu_print.Text = "打印(&P)"
        '
        's_menu_close
        '
        Me.s_menu_close.Image = CType(resources.GetObject("s_menu_close.Image"), System.Drawing.Image)
        Me.s_menu_close.Name = "s_menu_close"
        Me.s_menu_close.Size = New System.Drawing.Size(75, 20)
        Me.s_menu_close.Text = "关闭(&C)"
        '
        'txtInvoice
        '
        Me.txtInvoice.Location = New System.Drawing.Point(323, 139)
        Me.txtInvoice.Name = "txtInvoice"
        Me.txtInvoice.Size = New System.Drawing.Size(132, 21)
        Me.txtInvoice.TabIndex = 314
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(248, 142)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 12)
        Me.Label14.TabIndex = 313
        Me.Label14.Text = "发票编号:"
        '
        'txtTel
        '
        Me.txtTel.Location = New System.Drawing.Point(547, 79)
        Me.txtTel.Name = "txtTel"
        Me.txtTel.Size = New System.Drawing.Size(137, 21)
        Me.txtTel.TabIndex = 316
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(482, 82)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 12)
        Me.Label6.TabIndex = 315
        Me.Label6.Text = "送货电话:"
        '
        'txtRecLoc
        '
        Me.txtRecLoc.Location = New System.Drawing.Point(87, 107)
        Me.txtRecLoc.Name = "txtRecLoc"
        Me.txtRecLoc.Size = New System.Drawing.Size(368, 21)
        Me.txtRecLoc.TabIndex = 318
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(12, 110)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(59, 12)
        Me.Label15.TabIndex = 317
        Me.Label15.Text = "送货地址:"
        '
        'txtStrId
        '
        Me.txtStrId.FormattingEnabled = True
        Me.txtStrId.Location = New System.Drawing.Point(547, 108)
        Me.txtStrId.Name = "txtStrId"
        Me.txtStrId.Size = New System.Drawing.Size(137, 20)
        Me.txtStrId.TabIndex = 320
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(482, 111)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(59, 12)
        Me.Label16.TabIndex = 319
        Me.Label16.Text = "扣减仓库:"
        '
        'txtCarNo
        '
        Me.txtCarNo.FormattingEnabled = True
        Me.txtCarNo.Location = New System.Drawing.Point(547, 142)
        Me.txtCarNo.Name = "txtCarNo"
        Me.txtCarNo.Size = New System.Drawing.Size(137, 20)
        Me.txtCarNo.TabIndex = 322
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(482, 145)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(59, 12)
        Me.Label21.TabIndex = 321
        Me.Label21.Text = "配送车辆:"
        '
        'lblMsg
        '
        Me.lblMsg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblMsg.AutoSize = True
        Me.lblMsg.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.Black
        Me.lblMsg.Location = New System.Drawing.Point(0, 554)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(53, 12)
        Me.lblMsg.TabIndex = 323
        Me.lblMsg.Text = "提示内容"
        '
        'picFind
        '
        Me.picFind.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picFind.Image = My.Resources.Resources.findreplace
        Me.picFind.Location = New System.Drawing.Point(206, 77)
        Me.picFind.Name = "picFind"
        Me.picFind.Size = New System.Drawing.Size(20, 20)
        Me.picFind.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFind.TabIndex = 308
        Me.picFind.TabStop = False
        '
        'picProgress
        '
        Me.picProgress.Image = CType(resources.GetObject("picProgress.Image"), System.Drawing.Image)
        Me.picProgress.Location = New System.Drawing.Point(394, 317)
        Me.picProgress.Name = "picProgress"
        Me.picProgress.Size = New System.Drawing.Size(32, 32)
        Me.picProgress.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picProgress.TabIndex = 306
        Me.picProgress.TabStop = False
        Me.picProgress.Visible = False
        '
        'frmShipAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(942, 573)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.txtCarNo)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtStrId)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtRecLoc)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtTel)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtInvoice)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtRemk)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtPayMode)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtCompactNo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtShortName)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.lblTotPage)
        Me.Controls.Add(Me.lblPage)
        Me.Controls.Add(Me.picFind)
        Me.Controls.Add(Me.lblGuide)
        Me.Controls.Add(Me.picProgress)
        Me.Controls.Add(Me.txtCoin)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtRate)
        Me.Controls.Add(Me.txtDeliDate)
        Me.Controls.Add(Me.txtShipDate)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtShipNo)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.s_menu)
        Me.Controls.Add(Me.GV)
        Me.Name = "frmShipAdd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "编辑送货单"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.GV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.s_menu.ResumeLayout(False)
        Me.s_menu.PerformLayout()
        CType(Me.picFind, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picProgress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
