<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmpVacant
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEmpVacant))
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.panFind = New System.Windows.Forms.Panel
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtFind = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.txtPerPage = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnFindSwitch = New System.Windows.Forms.Button
        Me.panCustMsg = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.t_menu_File = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_File_add = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_File_Edit = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_File_Del = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_File_Close = New System.Windows.Forms.ToolStripMenuItem
        Me.GV = New System.Windows.Forms.DataGridView
        Me.txtCustView = New System.Windows.Forms.ComboBox
        Me.picProgress = New System.Windows.Forms.PictureBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblTotRec = New System.Windows.Forms.Label
        Me.lblTotPage = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.picSelCustView = New System.Windows.Forms.PictureBox
        Me.label5 = New System.Windows.Forms.Label
        Me.lblPage = New System.Windows.Forms.Label
        Me.s_menu_print = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_last = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_add = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_next = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_edit = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_del = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_preview = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_search = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_export = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_top = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu = New System.Windows.Forms.MenuStrip
        Me.s_menu_sp1 = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_sp2 = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_close = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_Top = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_Record = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_Search = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_Preview = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_Next = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_Last = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_Print = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_record_Export = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu_Help = New System.Windows.Forms.ToolStripMenuItem
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.m_guide_emprpt = New System.Windows.Forms.ToolStripMenuItem
        Me.m_guide_retire = New System.Windows.Forms.ToolStripMenuItem
        Me.m_guide_Pos = New System.Windows.Forms.ToolStripMenuItem
        Me.t_menu = New System.Windows.Forms.MenuStrip
        Me.t_menu_Guide = New System.Windows.Forms.ToolStripMenuItem
        Me.m_guide_dept = New System.Windows.Forms.ToolStripMenuItem
        Me.m_help_HelpTopic = New System.Windows.Forms.ToolStripMenuItem
        Me.m_help_AboutHr = New System.Windows.Forms.ToolStripMenuItem
        Me.m_help_OnlineHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.panFind.SuspendLayout()
        Me.panCustMsg.SuspendLayout()
        CType(Me.GV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSelCustView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.s_menu.SuspendLayout()
        Me.t_menu.SuspendLayout()
        Me.SuspendLayout()
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(44, 9)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(152, 20)
        Me.ComboBox1.TabIndex = 167
        '
        'panFind
        '
        Me.panFind.Controls.Add(Me.ComboBox1)
        Me.panFind.Controls.Add(Me.Label9)
        Me.panFind.Controls.Add(Me.txtFind)
        Me.panFind.Controls.Add(Me.Label3)
        Me.panFind.Controls.Add(Me.btnSave)
        Me.panFind.Controls.Add(Me.txtPerPage)
        Me.panFind.Controls.Add(Me.Label1)
        Me.panFind.Controls.Add(Me.Label4)
        Me.panFind.Location = New System.Drawing.Point(5, 56)
        Me.panFind.Name = "panFind"
        Me.panFind.Size = New System.Drawing.Size(967, 36)
        Me.panFind.TabIndex = 300
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 13)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 12)
        Me.Label9.TabIndex = 166
        Me.Label9.Text = "职位:"
        '
        'txtFind
        '
        Me.txtFind.FormattingEnabled = True
        Me.txtFind.Location = New System.Drawing.Point(260, 8)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(110, 20)
        Me.txtFind.TabIndex = 154
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(936, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 12)
        Me.Label3.TabIndex = 165
        Me.Label3.Text = "行"
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.btnSave.Location = New System.Drawing.Point(376, 8)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(60, 22)
        Me.btnSave.TabIndex = 158
        Me.btnSave.Text = "查找(&F)"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'txtPerPage
        '
        Me.txtPerPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPerPage.FormattingEnabled = True
        Me.txtPerPage.Location = New System.Drawing.Point(886, 8)
        Me.txtPerPage.Name = "txtPerPage"
        Me.txtPerPage.Size = New System.Drawing.Size(52, 20)
        Me.txtPerPage.TabIndex = 156
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(821, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 155
        Me.Label1.Text = "每页显示:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(218, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 12)
        Me.Label4.TabIndex = 153
        Me.Label4.Text = "关键字:"
        '
        'btnFindSwitch
        '
        Me.btnFindSwitch.Location = New System.Drawing.Point(312, 10)
        Me.btnFindSwitch.Name = "btnFindSwitch"
        Me.btnFindSwitch.Size = New System.Drawing.Size(99, 21)
        Me.btnFindSwitch.TabIndex = 288
        Me.btnFindSwitch.Text = "返回快速查询"
        Me.btnFindSwitch.UseVisualStyleBackColor = True
        '
        'panCustMsg
        '
        Me.panCustMsg.Controls.Add(Me.btnFindSwitch)
        Me.panCustMsg.Controls.Add(Me.Label11)
        Me.panCustMsg.Location = New System.Drawing.Point(4, 56)
        Me.panCustMsg.Name = "panCustMsg"
        Me.panCustMsg.Size = New System.Drawing.Size(458, 37)
        Me.panCustMsg.TabIndex = 299
        Me.panCustMsg.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label11.Location = New System.Drawing.Point(7, 14)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(293, 14)
        Me.Label11.TabIndex = 287
        Me.Label11.Text = "当前已使用[高级查询]的条件范围过滤记录"
        '
        't_menu_File
        '
        Me.t_menu_File.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.t_menu_File_add, Me.t_menu_File_Edit, Me.t_menu_File_Del, Me.t_menu_File_Close})
        Me.t_menu_File.Name = "t_menu_File"
        Me.t_menu_File.Size = New System.Drawing.Size(83, 20)
        Me.t_menu_File.Text = "档案操作(&O)"
        '
        't_menu_File_add
        '
        Me.t_menu_File_add.Name = "t_menu_File_add"
        Me.t_menu_File_add.Size = New System.Drawing.Size(152, 22)
        Me.t_menu_File_add.Text = "招聘登记(&A)"
        '
        't_menu_File_Edit
        '
        Me.t_menu_File_Edit.Name = "t_menu_File_Edit"
        Me.t_menu_File_Edit.Size = New System.Drawing.Size(152, 22)
        Me.t_menu_File_Edit.Text = "修改档案(&E)"
        '
        't_menu_File_Del
        '
        Me.t_menu_File_Del.Name = "t_menu_File_Del"
        Me.t_menu_File_Del.Size = New System.Drawing.Size(152, 22)
        Me.t_menu_File_Del.Text = "删除档案(&D)"
        '
        't_menu_File_Close
        '
        Me.t_menu_File_Close.Name = "t_menu_File_Close"
        Me.t_menu_File_Close.Size = New System.Drawing.Size(152, 22)
        Me.t_menu_File_Close.Text = "关闭(&C)"
        '
        'GV
        '
        Me.GV.AllowUserToOrderColumns = True
        Me.GV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GV.Location = New System.Drawing.Point(3, 99)
        Me.GV.Name = "GV"
        Me.GV.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GV.RowTemplate.Height = 23
        Me.GV.Size = New System.Drawing.Size(967, 496)
        Me.GV.TabIndex = 150
        '
        'txtCustView
        '
        Me.txtCustView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCustView.FormattingEnabled = True
        Me.txtCustView.Location = New System.Drawing.Point(811, 609)
        Me.txtCustView.Name = "txtCustView"
        Me.txtCustView.Size = New System.Drawing.Size(132, 20)
        Me.txtCustView.TabIndex = 166
        '
        'picProgress
        '
        Me.picProgress.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picProgress.Image = CType(resources.GetObject("picProgress.Image"), System.Drawing.Image)
        Me.picProgress.Location = New System.Drawing.Point(92, 119)
        Me.picProgress.Name = "picProgress"
        Me.picProgress.Size = New System.Drawing.Size(32, 32)
        Me.picProgress.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picProgress.TabIndex = 170
        Me.picProgress.TabStop = False
        Me.picProgress.Visible = False
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(778, 614)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 12)
        Me.Label6.TabIndex = 167
        Me.Label6.Text = "视图:"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(270, 612)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 12)
        Me.Label8.TabIndex = 163
        Me.Label8.Text = "当前人数:"
        '
        'lblTotRec
        '
        Me.lblTotRec.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotRec.AutoSize = True
        Me.lblTotRec.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblTotRec.ForeColor = System.Drawing.Color.Black
        Me.lblTotRec.Location = New System.Drawing.Point(330, 612)
        Me.lblTotRec.Name = "lblTotRec"
        Me.lblTotRec.Size = New System.Drawing.Size(12, 12)
        Me.lblTotRec.TabIndex = 164
        Me.lblTotRec.Text = "0"
        '
        'lblTotPage
        '
        Me.lblTotPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotPage.AutoSize = True
        Me.lblTotPage.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblTotPage.ForeColor = System.Drawing.Color.Black
        Me.lblTotPage.Location = New System.Drawing.Point(183, 612)
        Me.lblTotPage.Name = "lblTotPage"
        Me.lblTotPage.Size = New System.Drawing.Size(12, 12)
        Me.lblTotPage.TabIndex = 162
        Me.lblTotPage.Text = "0"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 612)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 159
        Me.Label2.Text = "当前页数:"
        '
        'picSelCustView
        '
        Me.picSelCustView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picSelCustView.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSelCustView.Image = CType(resources.GetObject("picSelCustView.Image"), System.Drawing.Image)
        Me.picSelCustView.Location = New System.Drawing.Point(945, 610)
        Me.picSelCustView.Name = "picSelCustView"
        Me.picSelCustView.Size = New System.Drawing.Size(19, 17)
        Me.picSelCustView.TabIndex = 168
        Me.picSelCustView.TabStop = False
        '
        'label5
        '
        Me.label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.label5.AutoSize = True
        Me.label5.Location = New System.Drawing.Point(132, 612)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(47, 12)
        Me.label5.TabIndex = 161
        Me.label5.Text = "总页数:"
        '
        'lblPage
        '
        Me.lblPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPage.AutoSize = True
        Me.lblPage.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblPage.ForeColor = System.Drawing.Color.Black
        Me.lblPage.Location = New System.Drawing.Point(72, 612)
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Size = New System.Drawing.Size(12, 12)
        Me.lblPage.TabIndex = 160
        Me.lblPage.Text = "0"
        '
        's_menu_print
        '
        Me.s_menu_print.Image = CType(resources.GetObject("s_menu_print.Image"), System.Drawing.Image)
        Me.s_menu_print.Name = "s_menu_print"
        Me.s_menu_print.Size = New System.Drawing.Size(75, 20)
        Me.s_menu_print.Text = "打印(&P)"
        '
        's_menu_last
        '
        Me.s_menu_last.Image = CType(resources.GetObject("s_menu_last.Image"), System.Drawing.Image)
        Me.s_menu_last.Name = "s_menu_last"
        Me.s_menu_last.Size = New System.Drawing.Size(57, 20)
        Me.s_menu_last.Text = "尾页"
        '
        's_menu_add
        '
        Me.s_menu_add.Image = CType(resources.GetObject("s_menu_add.Image"), System.Drawing.Image)
        Me.s_menu_add.Name = "s_menu_add"
        Me.s_menu_add.Size = New System.Drawing.Size(99, 20)
        Me.s_menu_add.Text = "招聘登记(&A)"
        '
        's_menu_next
        '
        Me.s_menu_next.Image = CType(resources.GetObject("s_menu_next.Image"), System.Drawing.Image)
        Me.s_menu_next.Name = "s_menu_next"
        Me.s_menu_next.Size = New System.Drawing.Size(69, 20)
        Me.s_menu_next.Text = "下一页"
        '
        's_menu_edit
        '
        Me.s_menu_edit.Image = CType(resources.GetObject("s_menu_edit.Image"), System.Drawing.Image)
        Me.s_menu_edit.Name = "s_menu_edit"
        Me.s_menu_edit.Size = New System.Drawing.Size(99, 20)
        Me.s_menu_edit.Text = "修改档案(&E)"
        '
        's_menu_del
        '
        Me.s_menu_del.Image = CType(resources.GetObject("s_menu_del.Image"), System.Drawing.Image)
        Me.s_menu_del.Name = "s_menu_del"
        Me.s_menu_del.Size = New System.Drawing.Size(99, 20)
        Me.s_menu_del.Text = "删除档案(&D)"
        '
        's_menu_preview
        '
        Me.s_menu_preview.Image = CType(resources.GetObject("s_menu_preview.Image"), System.Drawing.Image)
        Me.s_menu_preview.Name = "s_menu_preview"
        Me.s_menu_preview.Size = New System.Drawing.Size(69, 20)
        Me.s_menu_preview.Text = "上一页"
        '
        's_menu_search
        '
        Me.s_menu_search.Image = CType(resources.GetObject("s_menu_search.Image"), System.Drawing.Image)
        Me.s_menu_search.Name = "s_menu_search"
        Me.s_menu_search.Size = New System.Drawing.Size(81, 20)
        Me.s_menu_search.Text = "高级查询"
        '
        's_menu_export
        '
        Me.s_menu_export.Image = CType(resources.GetObject("s_menu_export.Image"), System.Drawing.Image)
        Me.s_menu_export.Name = "s_menu_export"
        Me.s_menu_export.Size = New System.Drawing.Size(75, 20)
        Me.s_menu_export.Text = "导出(&O)"
        '
        's_menu_top
        '
        Me.s_menu_top.Image = CType(resources.GetObject("s_menu_top.Image"), System.Drawing.Image)
        Me.s_menu_top.Name = "s_menu_top"
        Me.s_menu_top.Size = New System.Drawing.Size(57, 20)
        Me.s_menu_top.Text = "首页"
        '
        's_menu
        '
        Me.s_menu.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.s_menu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.s_menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.s_menu_add, Me.s_menu_edit, Me.s_menu_del, Me.s_menu_sp1, Me.s_menu_search, Me.s_menu_top, Me.s_menu_preview, Me.s_menu_next, Me.s_menu_last, Me.s_menu_sp2, Me.s_menu_print, Me.s_menu_export, Me.s_menu_close})
        Me.s_menu.Location = New System.Drawing.Point(0, 24)
        Me.s_menu.Name = "s_menu"
        Me.s_menu.Padding = New System.Windows.Forms.Padding(3)
        Me.s_menu.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.s_menu.Size = New System.Drawing.Size(972, 26)
        Me.s_menu.TabIndex = 297
        '
        's_menu_sp1
        '
        Me.s_menu_sp1.Enabled = False
        Me.s_menu_sp1.Name = "s_menu_sp1"
        Me.s_menu_sp1.Size = New System.Drawing.Size(23, 20)
        Me.s_menu_sp1.Text = "|"
        '
        's_menu_sp2
        '
        Me.s_menu_sp2.Enabled = False
        Me.s_menu_sp2.Name = "s_menu_sp2"
        Me.s_menu_sp2.Size = New System.Drawing.Size(23, 20)
        Me.s_menu_sp2.Text = "|"
        '
        's_menu_close
        '
        Me.s_menu_close.Image = CType(resources.GetObject("s_menu_close.Image"), System.Drawing.Image)
        Me.s_menu_close.Name = "s_menu_close"
        Me.s_menu_close.Size = New System.Drawing.Size(75, 20)
        Me.s_menu_close.Text = "关闭(&C)"
        '
        't_menu_record_Top
        '
        Me.t_menu_record_Top.Name = "t_menu_record_Top"
        Me.t_menu_record_Top.Size = New System.Drawing.Size(152, 22)
        Me.t_menu_record_Top.Text = "首页"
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
        Me.t_menu_record_Search.Size = New System.Drawing.Size(152, 22)
        Me.t_menu_record_Search.Text = "高级条件过滤"
        '
        't_menu_record_Preview
        '
        Me.t_menu_record_Preview.Name = "t_menu_record_Preview"
        Me.t_menu_record_Preview.Size = New System.Drawing.Size(152, 22)
        Me.t_menu_record_Preview.Text = "上一页"
        '
        't_menu_record_Next
        '
        Me.t_menu_record_Next.Name = "t_menu_record_Next"
        Me.t_menu_record_Next.Size = New System.Drawing.Size(152, 22)
        Me.t_menu_record_Next.Text = "下一页"
        '
        't_menu_record_Last
        '
        Me.t_menu_record_Last.Name = "t_menu_record_Last"
        Me.t_menu_record_Last.Size = New System.Drawing.Size(152, 22)
        Me.t_menu_record_Last.Text = "尾页"
        '
        't_menu_record_Print
        '
        Me.t_menu_record_Print.Name = "t_menu_record_Print"
        Me.t_menu_record_Print.Size = New System.Drawing.Size(152, 22)
        Me.t_menu_record_Print.Text = "打印"
        '
        't_menu_record_Export
        '
        Me.t_menu_record_Export.Name = "t_menu_record_Export"
        Me.t_menu_record_Export.Size = New System.Drawing.Size(152, 22)
        Me.t_menu_record_Export.Text = "导出"
        '
        't_menu_Help
        '
        Me.t_menu_Help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m_help_HelpTopic, Me.m_help_AboutHr, Me.m_help_OnlineHelp})
        Me.t_menu_Help.Name = "t_menu_Help"
        Me.t_menu_Help.Size = New System.Drawing.Size(59, 20)
        Me.t_menu_Help.Text = "帮助(&H)"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'm_guide_emprpt
        '
        Me.m_guide_emprpt.Name = "m_guide_emprpt"
        Me.m_guide_emprpt.Size = New System.Drawing.Size(152, 22)
        Me.m_guide_emprpt.Text = "人事综合报表"
        '
        'm_guide_retire
        '
        Me.m_guide_retire.Name = "m_guide_retire"
        Me.m_guide_retire.Size = New System.Drawing.Size(152, 22)
        Me.m_guide_retire.Text = "离职档案"
        '
        'm_guide_Pos
        '
        Me.m_guide_Pos.Name = "m_guide_Pos"
        Me.m_guide_Pos.Size = New System.Drawing.Size(152, 22)
        Me.m_guide_Pos.Text = "职位管理"
        '
        't_menu
        '
        Me.t_menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.t_menu_File, Me.t_menu_Record, Me.t_menu_Guide, Me.t_menu_Help})
        Me.t_menu.Location = New System.Drawing.Point(0, 0)
        Me.t_menu.Name = "t_menu"
        Me.t_menu.Size = New System.Drawing.Size(972, 24)
        Me.t_menu.TabIndex = 298
        Me.t_menu.Text = "MenuStrip1"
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
        Me.m_guide_dept.Size = New System.Drawing.Size(152, 22)
        Me.m_guide_dept.Text = "部门分组"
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
        Me.m_help_AboutHr.Text = "关于星桥考勤管理系统"
        '
        'm_help_OnlineHelp
        '
        Me.m_help_OnlineHelp.Name = "m_help_OnlineHelp"
        Me.m_help_OnlineHelp.Size = New System.Drawing.Size(202, 22)
        Me.m_help_OnlineHelp.Text = "在线帮助"
        '
        'frmEmpVacant
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(972, 653)
        Me.Controls.Add(Me.txtCustView)
        Me.Controls.Add(Me.panFind)
        Me.Controls.Add(Me.picProgress)
        Me.Controls.Add(Me.panCustMsg)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.s_menu)
        Me.Controls.Add(Me.lblTotRec)
        Me.Controls.Add(Me.t_menu)
        Me.Controls.Add(Me.lblTotPage)
        Me.Controls.Add(Me.GV)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblPage)
        Me.Controls.Add(Me.picSelCustView)
        Me.Controls.Add(Me.label5)
        Me.Name = "frmEmpVacant"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "招聘信息管理"
        Me.panFind.ResumeLayout(False)
        Me.panFind.PerformLayout()
        Me.panCustMsg.ResumeLayout(False)
        Me.panCustMsg.PerformLayout()
        CType(Me.GV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picProgress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSelCustView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.s_menu.ResumeLayout(False)
        Me.s_menu.PerformLayout()
        Me.t_menu.ResumeLayout(False)
        Me.t_menu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents panFind As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtFind As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents txtPerPage As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnFindSwitch As System.Windows.Forms.Button
    Friend WithEvents panCustMsg As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents t_menu_File As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_File_add As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_File_Edit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_File_Del As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_File_Close As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GV As System.Windows.Forms.DataGridView
    Friend WithEvents txtCustView As System.Windows.Forms.ComboBox
    Friend WithEvents picProgress As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblTotRec As System.Windows.Forms.Label
    Friend WithEvents lblTotPage As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents picSelCustView As System.Windows.Forms.PictureBox
    Friend WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents lblPage As System.Windows.Forms.Label
    Friend WithEvents s_menu_print As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_last As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_add As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_next As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_edit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_del As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_preview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_search As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_export As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_top As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu As System.Windows.Forms.MenuStrip
    Friend WithEvents s_menu_sp1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_sp2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_close As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Top As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_Record As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Search As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Preview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Next As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Last As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Print As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Export As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_Help As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents m_guide_emprpt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_guide_retire As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_guide_Pos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu As System.Windows.Forms.MenuStrip
    Friend WithEvents t_menu_Guide As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_guide_dept As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_help_HelpTopic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_help_AboutHr As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_help_OnlineHelp As System.Windows.Forms.ToolStripMenuItem
End Class
