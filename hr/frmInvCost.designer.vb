<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInvCost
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInvCost))
        Me.btnFind = New System.Windows.Forms.Button
        Me.lblPage = New System.Windows.Forms.Label
        Me.label5 = New System.Windows.Forms.Label
        Me.txtPerPage = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.t_menu_File_Del = New System.Windows.Forms.ToolStripMenuItem
        Me.txtFind = New System.Windows.Forms.ComboBox
        Me.GV = New System.Windows.Forms.DataGridView
        Me.t_menu_File_Close = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_Record = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_Search = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_Top = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_Preview = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_Next = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_Last = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_Print = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_Export = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_Guide = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_Help = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu = New System.Windows.Forms.MenuStrip
        Me.s_menu_add = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_del = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_sp1 = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_search = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_top = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_preview = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_next = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_last = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_sp2 = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_print = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_export = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_close = New System.Windows.Forms.ToolStripMenuItem
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.t_menu_File_add = New System.Windows.Forms.ToolStripMenuItem
        Me.picProgress = New System.Windows.Forms.PictureBox
        Me.t_menu_File = New System.Windows.Forms.ToolStripMenuItem
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblTotPage = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblTotRec = New System.Windows.Forms.Label
        Me.t_menu = New System.Windows.Forms.MenuStrip
        Me.Label6 = New System.Windows.Forms.Label
        Me.tvPanel = New System.Windows.Forms.Panel
        Me.lblClose = New System.Windows.Forms.Label
        Me.lblOk = New System.Windows.Forms.Label
        Me.tv = New System.Windows.Forms.TreeView
        Me.txtType = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtTotCost = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtTotOnhand = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.chkIsPrice = New System.Windows.Forms.CheckBox
        Me.chkIsOnhand = New System.Windows.Forms.CheckBox
        CType(Me.GV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.s_menu.SuspendLayout()
        CType(Me.picProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.t_menu.SuspendLayout()
        Me.tvPanel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnFind
        '
        Me.btnFind.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.btnFind.Location = New System.Drawing.Point(637, 59)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(60, 22)
        Me.btnFind.TabIndex = 204
        Me.btnFind.Text = "查找(&F)"
        Me.btnFind.UseVisualStyleBackColor = False
        '
        'lblPage
        '
        Me.lblPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPage.AutoSize = True
        Me.lblPage.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblPage.ForeColor = System.Drawing.Color.Black
        Me.lblPage.Location = New System.Drawing.Point(63, 626)
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Size = New System.Drawing.Size(12, 12)
        Me.lblPage.TabIndex = 206
        Me.lblPage.Text = "0"
        '
        'label5
        '
        Me.label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.label5.AutoSize = True
        Me.label5.Location = New System.Drawing.Point(123, 626)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(47, 12)
        Me.label5.TabIndex = 207
        Me.label5.Text = "总页数:"
        '
        'txtPerPage
        '
        Me.txtPerPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPerPage.FormattingEnabled = True
        Me.txtPerPage.Location = New System.Drawing.Point(908, 59)
        Me.txtPerPage.Name = "txtPerPage"
        Me.txtPerPage.Size = New System.Drawing.Size(52, 20)
        Me.txtPerPage.TabIndex = 202
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(843, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 201
        Me.Label1.Text = "每页显示:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(421, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 12)
        Me.Label4.TabIndex = 199
        Me.Label4.Text = "关键字查找:"
        '
        't_menu_File_Del
        '
        Me.t_menu_File_Del.Name = "t_menu_File_Del"
        Me.t_menu_File_Del.Size = New System.Drawing.Size(136, 22)
        Me.t_menu_File_Del.Text = "删除报价(&D)"
        '
        'txtFind
        '
        Me.txtFind.FormattingEnabled = True
        Me.txtFind.Location = New System.Drawing.Point(491, 60)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(140, 20)
        Me.txtFind.TabIndex = 200
        '
        'GV
        '
        Me.GV.AllowUserToOrderColumns = True
        Me.GV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GV.Location = New System.Drawing.Point(0, 83)
        Me.GV.Name = "GV"
        Me.GV.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GV.RowTemplate.Height = 23
        Me.GV.Size = New System.Drawing.Size(969, 530)
        Me.GV.TabIndex = 196
        '
        't_menu_File_Close
        '
        Me.t_menu_File_Close.Name = "t_menu_File_Close"
        Me.t_menu_File_Close.Size = New System.Drawing.Size(136, 22)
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
        't_menu_Guide
        '
        Me.t_menu_Guide.Name = "t_menu_Guide"
        Me.t_menu_Guide.Size = New System.Drawing.Size(59, 20)
        Me.t_menu_Guide.Text = "导航(&G)"
        '
        't_menu_Help
        '
        Me.t_menu_Help.Name = "t_menu_Help"
        Me.t_menu_Help.Size = New System.Drawing.Size(59, 20)
        Me.t_menu_Help.Text = "帮助(&H)"
        '
        's_menu
        '
        Me.s_menu.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.s_menu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.s_menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.s_menu_add, Me.s_menu_del, Me.s_menu_sp1, Me.s_menu_search, Me.s_menu_top, Me.s_menu_preview, Me.s_menu_next, Me.s_menu_last, Me.s_menu_sp2, Me.s_menu_print, Me.s_menu_export, Me.s_menu_close})
        Me.s_menu.Location = New System.Drawing.Point(0, 24)
        Me.s_menu.Name = "s_menu"
        Me.s_menu.Padding = New System.Windows.Forms.Padding(3)
        Me.s_menu.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.s_menu.Size = New System.Drawing.Size(972, 26)
        Me.s_menu.TabIndex = 194
        '
        's_menu_add
        '
        Me.s_menu_add.Image = CType(resources.GetObject("s_menu_add.Image"), System.Drawing.Image)
        Me.s_menu_add.Name = "s_menu_add"
        Me.s_menu_add.Size = New System.Drawing.Size(81, 20)
        Me.s_menu_add.Text = "批量调价"
        '
        's_menu_del
        '
        Me.s_menu_del.Image = CType(resources.GetObject("s_menu_del.Image"), System.Drawing.Image)
        Me.s_menu_del.Name = "s_menu_del"
        Me.s_menu_del.Size = New System.Drawing.Size(99, 20)
        Me.s_menu_del.Text = "删除报价(&D)"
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
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        't_menu_File_add
        '
        Me.t_menu_File_add.Name = "t_menu_File_add"
        Me.t_menu_File_add.Size = New System.Drawing.Size(136, 22)
        Me.t_menu_File_add.Text = "批量调价"
        '
        'picProgress
        '
        Me.picProgress.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picProgress.Image = CType(resources.GetObject("picProgress.Image"), System.Drawing.Image)
        Me.picProgress.Location = New System.Drawing.Point(417, 286)
        Me.picProgress.Name = "picProgress"
        Me.picProgress.Size = New System.Drawing.Size(32, 32)
        Me.picProgress.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picProgress.TabIndex = 216
        Me.picProgress.TabStop = False
        Me.picProgress.Visible = False
        '
        't_menu_File
        '
        Me.t_menu_File.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.t_menu_File_add, Me.t_menu_File_Del, Me.t_menu_File_Close})
        Me.t_menu_File.Name = "t_menu_File"
        Me.t_menu_File.Size = New System.Drawing.Size(83, 20)
        Me.t_menu_File.Text = "商品操作(&O)"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(958, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 12)
        Me.Label3.TabIndex = 211
        Me.Label3.Text = "行"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(261, 626)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 12)
        Me.Label8.TabIndex = 209
        Me.Label8.Text = "当前:"
        '
        'lblTotPage
        '
        Me.lblTotPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotPage.AutoSize = True
        Me.lblTotPage.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblTotPage.ForeColor = System.Drawing.Color.Black
        Me.lblTotPage.Location = New System.Drawing.Point(174, 626)
        Me.lblTotPage.Name = "lblTotPage"
        Me.lblTotPage.Size = New System.Drawing.Size(12, 12)
        Me.lblTotPage.TabIndex = 208
        Me.lblTotPage.Text = "0"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 626)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 205
        Me.Label2.Text = "当前页数:"
        '
        'lblTotRec
        '
        Me.lblTotRec.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotRec.AutoSize = True
        Me.lblTotRec.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblTotRec.ForeColor = System.Drawing.Color.Black
        Me.lblTotRec.Location = New System.Drawing.Point(302, 626)
        Me.lblTotRec.Name = "lblTotRec"
        Me.lblTotRec.Size = New System.Drawing.Size(12, 12)
        Me.lblTotRec.TabIndex = 210
        Me.lblTotRec.Text = "0"
        '
        't_menu
        '
        Me.t_menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.t_menu_File, Me.t_menu_Record, Me.t_menu_Guide, Me.t_menu_Help})
        Me.t_menu.Location = New System.Drawing.Point(0, 0)
        Me.t_menu.Name = "t_menu"
        Me.t_menu.Size = New System.Drawing.Size(972, 24)
        Me.t_menu.TabIndex = 215
        Me.t_menu.Text = "MenuStrip1"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label6.Location = New System.Drawing.Point(689, 626)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(287, 12)
        Me.Label6.TabIndex = 217
        Me.Label6.Text = "提示:更改商品成本价格内容，可直接在表格上修改。"
        '
        'tvPanel
        '
        Me.tvPanel.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.tvPanel.Controls.Add(Me.lblClose)
        Me.tvPanel.Controls.Add(Me.lblOk)
        Me.tvPanel.Controls.Add(Me.tv)
        Me.tvPanel.Location = New System.Drawing.Point(38, 83)
        Me.tvPanel.Name = "tvPanel"
        Me.tvPanel.Size = New System.Drawing.Size(47, 67)
        Me.tvPanel.TabIndex = 291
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
        'txtType
        '
        Me.txtType.BackColor = System.Drawing.SystemColors.Window
        Me.txtType.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtType.Location = New System.Drawing.Point(38, 59)
        Me.txtType.Name = "txtType"
        Me.txtType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtType.Size = New System.Drawing.Size(152, 20)
        Me.txtType.TabIndex = 289
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(7, 64)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(35, 12)
        Me.Label11.TabIndex = 290
        Me.Label11.Text = "分类:"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.txtTotCost)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.txtTotOnhand)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Location = New System.Drawing.Point(331, 619)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(355, 30)
        Me.Panel1.TabIndex = 305
        '
        'txtTotCost
        '
        Me.txtTotCost.BackColor = System.Drawing.Color.LightCyan
        Me.txtTotCost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotCost.Location = New System.Drawing.Point(219, 4)
        Me.txtTotCost.Name = "txtTotCost"
        Me.txtTotCost.Size = New System.Drawing.Size(126, 21)
        Me.txtTotCost.TabIndex = 90
        Me.txtTotCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(148, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 12)
        Me.Label7.TabIndex = 89
        Me.Label7.Text = "合计总价值:"
        '
        'txtTotOnhand
        '
        Me.txtTotOnhand.BackColor = System.Drawing.Color.LightCyan
        Me.txtTotOnhand.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotOnhand.Location = New System.Drawing.Point(63, 4)
        Me.txtTotOnhand.Name = "txtTotOnhand"
        Me.txtTotOnhand.Size = New System.Drawing.Size(80, 21)
        Me.txtTotOnhand.TabIndex = 88
        Me.txtTotOnhand.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(3, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(59, 12)
        Me.Label12.TabIndex = 89
        Me.Label12.Text = "总库存数:"
        '
        'chkIsPrice
        '
        Me.chkIsPrice.AutoSize = True
        Me.chkIsPrice.Location = New System.Drawing.Point(228, 62)
        Me.chkIsPrice.Name = "chkIsPrice"
        Me.chkIsPrice.Size = New System.Drawing.Size(96, 16)
        Me.chkIsPrice.TabIndex = 306
        Me.chkIsPrice.Text = "成本价大于零"
        Me.chkIsPrice.UseVisualStyleBackColor = True
        '
        'chkIsOnhand
        '
        Me.chkIsOnhand.AutoSize = True
        Me.chkIsOnhand.Location = New System.Drawing.Point(345, 61)
        Me.chkIsOnhand.Name = "chkIsOnhand"
        Me.chkIsOnhand.Size = New System.Drawing.Size(60, 16)
        Me.chkIsOnhand.TabIndex = 308
        Me.chkIsOnhand.Text = "有库存"
        Me.chkIsOnhand.UseVisualStyleBackColor = True
        '
        'frmInvCost
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(972, 653)
        Me.Controls.Add(Me.chkIsOnhand)
        Me.Controls.Add(Me.chkIsPrice)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.tvPanel)
        Me.Controls.Add(Me.txtType)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.btnFind)
        Me.Controls.Add(Me.lblPage)
        Me.Controls.Add(Me.label5)
        Me.Controls.Add(Me.txtPerPage)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtFind)
        Me.Controls.Add(Me.s_menu)
        Me.Controls.Add(Me.picProgress)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblTotPage)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblTotRec)
        Me.Controls.Add(Me.t_menu)
        Me.Controls.Add(Me.GV)
        Me.Name = "frmInvCost"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "商品成本价管理"
        CType(Me.GV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.s_menu.ResumeLayout(False)
        Me.s_menu.PerformLayout()
        CType(Me.picProgress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.t_menu.ResumeLayout(False)
        Me.t_menu.PerformLayout()
        Me.tvPanel.ResumeLayout(False)
        Me.tvPanel.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents lblPage As System.Windows.Forms.Label
    Friend WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents txtPerPage As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents t_menu_File_Del As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtFind As System.Windows.Forms.ComboBox
    Friend WithEvents GV As System.Windows.Forms.DataGridView
    Friend WithEvents t_menu_File_Close As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_Record As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Search As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Top As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Preview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Next As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Last As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Print As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Export As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_Guide As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_Help As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu As System.Windows.Forms.MenuStrip
    Friend WithEvents s_menu_add As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_del As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_sp1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_search As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_top As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_preview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_next As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_last As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_sp2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_print As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_export As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_close As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents t_menu_File_add As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents picProgress As System.Windows.Forms.PictureBox
    Friend WithEvents t_menu_File As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblTotPage As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblTotRec As System.Windows.Forms.Label
    Friend WithEvents t_menu As System.Windows.Forms.MenuStrip
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tvPanel As System.Windows.Forms.Panel
    Friend WithEvents lblClose As System.Windows.Forms.Label
    Friend WithEvents lblOk As System.Windows.Forms.Label
    Friend WithEvents tv As System.Windows.Forms.TreeView
    Public WithEvents txtType As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtTotCost As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtTotOnhand As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkIsPrice As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsOnhand As System.Windows.Forms.CheckBox
End Class
