Partial Class frmCardCntDt
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCardCntDt))
        Me.btnClose = New System.Windows.Forms.Button
        Me.plNormal = New System.Windows.Forms.Panel
        Me.rdSample = New System.Windows.Forms.RadioButton
        Me.rdNormal = New System.Windows.Forms.RadioButton
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.txtDateTo = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtDateFm = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.picProgress = New System.Windows.Forms.PictureBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.rdDel = New System.Windows.Forms.RadioButton
        Me.btnDel = New System.Windows.Forms.Button
        Me.rdDelSubAdd = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtFind = New System.Windows.Forms.TextBox
        Me.GV2 = New System.Windows.Forms.DataGridView
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.chkIsAll = New System.Windows.Forms.CheckBox
        Me.txtTimeName = New System.Windows.Forms.ComboBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.lblCardDate = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.lblWorkNo = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Lst = New System.Windows.Forms.ListBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.txtTue = New System.Windows.Forms.ComboBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.txtThu = New System.Windows.Forms.ComboBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.txtWed = New System.Windows.Forms.ComboBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.txtMon = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtFri = New System.Windows.Forms.ComboBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.txtSun = New System.Windows.Forms.ComboBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.txtSat = New System.Windows.Forms.ComboBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtIssueWorkDay = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtIssueOt = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtStartOt = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtStartEarly = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtStartAbsent = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtSpaceTime = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtCard6Name = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtCard5Name = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtCard4Name = New System.Windows.Forms.TextBox
        Me.txtMaxWorkDay1 = New System.Windows.Forms.TextBox
        Me.txtCard3Name = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.txtMaxWorkDay2 = New System.Windows.Forms.TextBox
        Me.txtCard2Name = New System.Windows.Forms.TextBox
        Me.txtCard1Name = New System.Windows.Forms.TextBox
        Me.txtTime6 = New System.Windows.Forms.ComboBox
        Me.txtTime5 = New System.Windows.Forms.ComboBox
        Me.txtTime4 = New System.Windows.Forms.ComboBox
        Me.txtTime3 = New System.Windows.Forms.ComboBox
        Me.txtTime2 = New System.Windows.Forms.ComboBox
        Me.txtTime1 = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtTime4s = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtTime2s = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtTimeTo = New System.Windows.Forms.ComboBox
        Me.txtTimeFm = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.plNormal.SuspendLayout()
        CType(Me.picProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.GV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnClose.Location = New System.Drawing.Point(692, 633)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(60, 23)
        Me.btnClose.TabIndex = 175
        Me.btnClose.Text = "关闭(&C)"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'plNormal
        '
        Me.plNormal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.plNormal.Controls.Add(Me.rdSample)
        Me.plNormal.Controls.Add(Me.rdNormal)
        Me.plNormal.Location = New System.Drawing.Point(653, 11)
        Me.plNormal.Name = "plNormal"
        Me.plNormal.Size = New System.Drawing.Size(98, 26)
        Me.plNormal.TabIndex = 177
        '
        'rdSample
        '
        Me.rdSample.AutoSize = True
        Me.rdSample.Location = New System.Drawing.Point(50, 9)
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
        Me.rdNormal.Location = New System.Drawing.Point(3, 9)
        Me.rdNormal.Name = "rdNormal"
        Me.rdNormal.Size = New System.Drawing.Size(47, 16)
        Me.rdNormal.TabIndex = 12
        Me.rdNormal.TabStop = True
        Me.rdNormal.Text = "正常"
        Me.rdNormal.UseVisualStyleBackColor = True
        '
        'btnRefresh
        '
        Me.btnRefresh.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnRefresh.Location = New System.Drawing.Point(409, 6)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(60, 23)
        Me.btnRefresh.TabIndex = 176
        Me.btnRefresh.Text = "刷新(&R)"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'txtDateTo
        '
        Me.txtDateTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDateTo.Location = New System.Drawing.Point(170, 7)
        Me.txtDateTo.Name = "txtDateTo"
        Me.txtDateTo.Size = New System.Drawing.Size(85, 21)
        Me.txtDateTo.TabIndex = 174
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(152, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 12)
        Me.Label4.TabIndex = 173
        Me.Label4.Text = "至"
        '
        'txtDateFm
        '
        Me.txtDateFm.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDateFm.Location = New System.Drawing.Point(63, 6)
        Me.txtDateFm.Name = "txtDateFm"
        Me.txtDateFm.Size = New System.Drawing.Size(85, 21)
        Me.txtDateFm.TabIndex = 171
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 172
        Me.Label3.Text = "日期范围:"
        '
        'picProgress
        '
        Me.picProgress.Image = CType(resources.GetObject("picProgress.Image"), System.Drawing.Image)
        Me.picProgress.Location = New System.Drawing.Point(315, 256)
        Me.picProgress.Name = "picProgress"
        Me.picProgress.Size = New System.Drawing.Size(32, 32)
        Me.picProgress.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picProgress.TabIndex = 179
        Me.picProgress.TabStop = False
        Me.picProgress.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(-1, 23)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(757, 591)
        Me.TabControl1.TabIndex = 180
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.txtFind)
        Me.TabPage1.Controls.Add(Me.GV2)
        Me.TabPage1.Controls.Add(Me.btnRefresh)
        Me.TabPage1.Controls.Add(Me.txtDateFm)
        Me.TabPage1.Controls.Add(Me.txtDateTo)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(749, 566)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "刷卡原始记录"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.rdDel)
        Me.Panel1.Controls.Add(Me.btnDel)
        Me.Panel1.Controls.Add(Me.rdDelSubAdd)
        Me.Panel1.Location = New System.Drawing.Point(6, 531)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(305, 32)
        Me.Panel1.TabIndex = 188
        '
        'rdDel
        '
        Me.rdDel.AutoSize = True
        Me.rdDel.Location = New System.Drawing.Point(3, 7)
        Me.rdDel.Name = "rdDel"
        Me.rdDel.Size = New System.Drawing.Size(83, 16)
        Me.rdDel.TabIndex = 186
        Me.rdDel.TabStop = True
        Me.rdDel.Text = "当前行记录"
        Me.rdDel.UseVisualStyleBackColor = True
        '
        'btnDel
        '
        Me.btnDel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnDel.Location = New System.Drawing.Point(222, 3)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(60, 23)
        Me.btnDel.TabIndex = 185
        Me.btnDel.Text = "删除(&D)"
        Me.btnDel.UseVisualStyleBackColor = True
        '
        'rdDelSubAdd
        '
        Me.rdDelSubAdd.AutoSize = True
        Me.rdDelSubAdd.Location = New System.Drawing.Point(85, 7)
        Me.rdDelSubAdd.Name = "rdDelSubAdd"
        Me.rdDelSubAdd.Size = New System.Drawing.Size(131, 16)
        Me.rdDelSubAdd.TabIndex = 187
        Me.rdDelSubAdd.TabStop = True
        Me.rdDelSubAdd.Text = "当前所有补刷卡记录"
        Me.rdDelSubAdd.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(263, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 12)
        Me.Label2.TabIndex = 184
        Me.Label2.Tag = ""
        Me.Label2.Text = "关键字:"
        '
        'txtFind
        '
        Me.txtFind.Location = New System.Drawing.Point(311, 8)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(92, 21)
        Me.txtFind.TabIndex = 183
        '
        'GV2
        '
        Me.GV2.AllowUserToAddRows = False
        Me.GV2.AllowUserToOrderColumns = True
        Me.GV2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GV2.Location = New System.Drawing.Point(2, 34)
        Me.GV2.Name = "GV2"
        Me.GV2.RowTemplate.Height = 23
        Me.GV2.Size = New System.Drawing.Size(745, 491)
        Me.GV2.TabIndex = 182
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.chkIsAll)
        Me.TabPage2.Controls.Add(Me.txtTimeName)
        Me.TabPage2.Controls.Add(Me.Label54)
        Me.TabPage2.Controls.Add(Me.btnSave)
        Me.TabPage2.Controls.Add(Me.lblCardDate)
        Me.TabPage2.Controls.Add(Me.Label55)
        Me.TabPage2.Controls.Add(Me.lblName)
        Me.TabPage2.Controls.Add(Me.lblWorkNo)
        Me.TabPage2.Controls.Add(Me.Label53)
        Me.TabPage2.Controls.Add(Me.Label52)
        Me.TabPage2.Controls.Add(Me.Lst)
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 21)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(749, 587)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "排班情况"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'chkIsAll
        '
        Me.chkIsAll.AutoSize = True
        Me.chkIsAll.Location = New System.Drawing.Point(519, 9)
        Me.chkIsAll.Name = "chkIsAll"
        Me.chkIsAll.Size = New System.Drawing.Size(120, 16)
        Me.chkIsAll.TabIndex = 191
        Me.chkIsAll.Text = "更新当前所有日期"
        Me.chkIsAll.UseVisualStyleBackColor = True
        '
        'txtTimeName
        '
        Me.txtTimeName.FormattingEnabled = True
        Me.txtTimeName.Location = New System.Drawing.Point(383, 5)
        Me.txtTimeName.Name = "txtTimeName"
        Me.txtTimeName.Size = New System.Drawing.Size(117, 20)
        Me.txtTimeName.TabIndex = 190
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label54.Location = New System.Drawing.Point(348, 10)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(38, 12)
        Me.Label54.TabIndex = 189
        Me.Label54.Text = "班次:"
        '
        'btnSave
        '
        Me.btnSave.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnSave.Location = New System.Drawing.Point(642, 5)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(93, 23)
        Me.btnSave.TabIndex = 188
        Me.btnSave.Text = "更新排班内容"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'lblCardDate
        '
        Me.lblCardDate.AutoSize = True
        Me.lblCardDate.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblCardDate.Location = New System.Drawing.Point(258, 6)
        Me.lblCardDate.Name = "lblCardDate"
        Me.lblCardDate.Size = New System.Drawing.Size(87, 14)
        Me.lblCardDate.TabIndex = 187
        Me.lblCardDate.Text = "0000-00-00"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label55.Location = New System.Drawing.Point(154, 6)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(112, 14)
        Me.Label55.TabIndex = 186
        Me.Label55.Text = "当前排班日期："
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblName.Location = New System.Drawing.Point(53, 35)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(31, 12)
        Me.lblName.TabIndex = 185
        Me.lblName.Text = "姓名"
        '
        'lblWorkNo
        '
        Me.lblWorkNo.AutoSize = True
        Me.lblWorkNo.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblWorkNo.Location = New System.Drawing.Point(53, 12)
        Me.lblWorkNo.Name = "lblWorkNo"
        Me.lblWorkNo.Size = New System.Drawing.Size(33, 12)
        Me.lblWorkNo.TabIndex = 184
        Me.lblWorkNo.Text = "0000"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label53.Location = New System.Drawing.Point(9, 35)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(38, 12)
        Me.Label53.TabIndex = 183
        Me.Label53.Text = "姓名:"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label52.Location = New System.Drawing.Point(9, 12)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(38, 12)
        Me.Label52.TabIndex = 182
        Me.Label52.Text = "工号:"
        '
        'Lst
        '
        Me.Lst.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lst.FormattingEnabled = True
        Me.Lst.Location = New System.Drawing.Point(7, 57)
        Me.Lst.Name = "Lst"
        Me.Lst.Size = New System.Drawing.Size(133, 472)
        Me.Lst.TabIndex = 181
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label51)
        Me.GroupBox5.Controls.Add(Me.txtTue)
        Me.GroupBox5.Controls.Add(Me.Label50)
        Me.GroupBox5.Controls.Add(Me.txtThu)
        Me.GroupBox5.Controls.Add(Me.Label48)
        Me.GroupBox5.Controls.Add(Me.txtWed)
        Me.GroupBox5.Controls.Add(Me.Label49)
        Me.GroupBox5.Controls.Add(Me.txtMon)
        Me.GroupBox5.Controls.Add(Me.Label23)
        Me.GroupBox5.Controls.Add(Me.txtFri)
        Me.GroupBox5.Controls.Add(Me.Label47)
        Me.GroupBox5.Controls.Add(Me.txtSun)
        Me.GroupBox5.Controls.Add(Me.Label43)
        Me.GroupBox5.Controls.Add(Me.txtSat)
        Me.GroupBox5.Controls.Add(Me.Label44)
        Me.GroupBox5.Location = New System.Drawing.Point(148, 427)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(593, 122)
        Me.GroupBox5.TabIndex = 69
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "班次辅助功能"
        '
        'Label51
        '
        Me.Label51.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label51.Location = New System.Drawing.Point(384, 22)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(170, 41)
        Me.Label51.TabIndex = 80
        Me.Label51.Text = "   此功能更适合员工放假时间不在星期六，日时使用或错峰用电时使用"
        '
        'txtTue
        '
        Me.txtTue.FormattingEnabled = True
        Me.txtTue.Location = New System.Drawing.Point(86, 43)
        Me.txtTue.Name = "txtTue"
        Me.txtTue.Size = New System.Drawing.Size(98, 20)
        Me.txtTue.TabIndex = 79
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(201, 75)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(71, 12)
        Me.Label50.TabIndex = 78
        Me.Label50.Text = "星期日作为:"
        '
        'txtThu
        '
        Me.txtThu.FormattingEnabled = True
        Me.txtThu.Location = New System.Drawing.Point(86, 98)
        Me.txtThu.Name = "txtThu"
        Me.txtThu.Size = New System.Drawing.Size(98, 20)
        Me.txtThu.TabIndex = 77
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(13, 101)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(71, 12)
        Me.Label48.TabIndex = 76
        Me.Label48.Text = "星期四作为:"
        '
        'txtWed
        '
        Me.txtWed.FormattingEnabled = True
        Me.txtWed.Location = New System.Drawing.Point(86, 72)
        Me.txtWed.Name = "txtWed"
        Me.txtWed.Size = New System.Drawing.Size(98, 20)
        Me.txtWed.TabIndex = 75
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(12, 75)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(71, 12)
        Me.Label49.TabIndex = 74
        Me.Label49.Text = "星期三作为:"
        '
        'txtMon
        '
        Me.txtMon.FormattingEnabled = True
        Me.txtMon.Location = New System.Drawing.Point(86, 14)
        Me.txtMon.Name = "txtMon"
        Me.txtMon.Size = New System.Drawing.Size(98, 20)
        Me.txtMon.TabIndex = 73
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(202, 46)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(71, 12)
        Me.Label23.TabIndex = 72
        Me.Label23.Text = "星期六作为:"
        '
        'txtFri
        '
        Me.txtFri.FormattingEnabled = True
        Me.txtFri.Location = New System.Drawing.Point(275, 14)
        Me.txtFri.Name = "txtFri"
        Me.txtFri.Size = New System.Drawing.Size(98, 20)
        Me.txtFri.TabIndex = 71
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(201, 17)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(71, 12)
        Me.Label47.TabIndex = 70
        Me.Label47.Text = "星期五作为:"
        '
        'txtSun
        '
        Me.txtSun.FormattingEnabled = True
        Me.txtSun.Location = New System.Drawing.Point(275, 72)
        Me.txtSun.Name = "txtSun"
        Me.txtSun.Size = New System.Drawing.Size(98, 20)
        Me.txtSun.TabIndex = 69
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(13, 46)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(71, 12)
        Me.Label43.TabIndex = 68
        Me.Label43.Text = "星期二作为:"
        '
        'txtSat
        '
        Me.txtSat.FormattingEnabled = True
        Me.txtSat.Location = New System.Drawing.Point(275, 43)
        Me.txtSat.Name = "txtSat"
        Me.txtSat.Size = New System.Drawing.Size(98, 20)
        Me.txtSat.TabIndex = 67
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(12, 17)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(71, 12)
        Me.Label44.TabIndex = 66
        Me.Label44.Text = "星期一作为:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label42)
        Me.GroupBox4.Controls.Add(Me.Label41)
        Me.GroupBox4.Controls.Add(Me.Label40)
        Me.GroupBox4.Controls.Add(Me.Label39)
        Me.GroupBox4.Controls.Add(Me.Label33)
        Me.GroupBox4.Controls.Add(Me.Label34)
        Me.GroupBox4.Controls.Add(Me.txtIssueWorkDay)
        Me.GroupBox4.Controls.Add(Me.Label35)
        Me.GroupBox4.Controls.Add(Me.Label36)
        Me.GroupBox4.Controls.Add(Me.txtIssueOt)
        Me.GroupBox4.Controls.Add(Me.Label37)
        Me.GroupBox4.Controls.Add(Me.Label38)
        Me.GroupBox4.Controls.Add(Me.txtStartOt)
        Me.GroupBox4.Controls.Add(Me.Label31)
        Me.GroupBox4.Controls.Add(Me.Label32)
        Me.GroupBox4.Controls.Add(Me.txtStartEarly)
        Me.GroupBox4.Controls.Add(Me.Label29)
        Me.GroupBox4.Controls.Add(Me.Label30)
        Me.GroupBox4.Controls.Add(Me.txtStartAbsent)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.txtSpaceTime)
        Me.GroupBox4.Location = New System.Drawing.Point(148, 293)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(593, 130)
        Me.GroupBox4.TabIndex = 68
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "班次功能设置"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label42.Location = New System.Drawing.Point(379, 110)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(209, 12)
        Me.Label42.TabIndex = 64
        Me.Label42.Text = "当产生加班时数时，达到设置值才计算"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label41.Location = New System.Drawing.Point(379, 80)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(197, 12)
        Me.Label41.TabIndex = 57
        Me.Label41.Text = "当有迟到早退时，达到设置值才计算"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label40.Location = New System.Drawing.Point(210, 52)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(245, 12)
        Me.Label40.TabIndex = 50
        Me.Label40.Text = "适用于中途休息而不用打卡但不算上班的班次"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label39.Location = New System.Drawing.Point(210, 23)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(161, 12)
        Me.Label39.TabIndex = 46
        Me.Label39.Text = "两次刷卡之间的有效间隔范围"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(174, 52)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(29, 12)
        Me.Label33.TabIndex = 49
        Me.Label33.Text = "小时"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(43, 52)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(59, 12)
        Me.Label34.TabIndex = 47
        Me.Label34.Text = "出勤另扣:"
        '
        'txtIssueWorkDay
        '
        Me.txtIssueWorkDay.Location = New System.Drawing.Point(108, 49)
        Me.txtIssueWorkDay.Name = "txtIssueWorkDay"
        Me.txtIssueWorkDay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIssueWorkDay.Size = New System.Drawing.Size(60, 21)
        Me.txtIssueWorkDay.TabIndex = 48
        Me.txtIssueWorkDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(344, 109)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(29, 12)
        Me.Label35.TabIndex = 63
        Me.Label35.Text = "小时"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(213, 109)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(59, 12)
        Me.Label36.TabIndex = 61
        Me.Label36.Text = "加班另扣:"
        '
        'txtIssueOt
        '
        Me.txtIssueOt.Location = New System.Drawing.Point(278, 106)
        Me.txtIssueOt.Name = "txtIssueOt"
        Me.txtIssueOt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIssueOt.Size = New System.Drawing.Size(60, 21)
        Me.txtIssueOt.TabIndex = 62
        Me.txtIssueOt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(174, 109)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(29, 12)
        Me.Label37.TabIndex = 60
        Me.Label37.Text = "小时"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(43, 109)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(59, 12)
        Me.Label38.TabIndex = 58
        Me.Label38.Text = "加班起计:"
        '
        'txtStartOt
        '
        Me.txtStartOt.Location = New System.Drawing.Point(108, 106)
        Me.txtStartOt.Name = "txtStartOt"
        Me.txtStartOt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStartOt.Size = New System.Drawing.Size(60, 21)
        Me.txtStartOt.TabIndex = 59
        Me.txtStartOt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(344, 80)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(29, 12)
        Me.Label31.TabIndex = 56
        Me.Label31.Text = "分钟"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(213, 80)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(59, 12)
        Me.Label32.TabIndex = 54
        Me.Label32.Text = "早退起计:"
        '
        'txtStartEarly
        '
        Me.txtStartEarly.Location = New System.Drawing.Point(278, 77)
        Me.txtStartEarly.Name = "txtStartEarly"
        Me.txtStartEarly.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStartEarly.Size = New System.Drawing.Size(60, 21)
        Me.txtStartEarly.TabIndex = 55
        Me.txtStartEarly.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(173, 80)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(29, 12)
        Me.Label29.TabIndex = 53
        Me.Label29.Text = "分钟"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(42, 80)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(59, 12)
        Me.Label30.TabIndex = 51
        Me.Label30.Text = "迟到起计:"
        '
        'txtStartAbsent
        '
        Me.txtStartAbsent.Location = New System.Drawing.Point(107, 77)
        Me.txtStartAbsent.Name = "txtStartAbsent"
        Me.txtStartAbsent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStartAbsent.Size = New System.Drawing.Size(60, 21)
        Me.txtStartAbsent.TabIndex = 52
        Me.txtStartAbsent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(175, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 12)
        Me.Label8.TabIndex = 45
        Me.Label8.Text = "分钟"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(44, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 12)
        Me.Label9.TabIndex = 43
        Me.Label9.Text = "刷卡间隔:"
        '
        'txtSpaceTime
        '
        Me.txtSpaceTime.Location = New System.Drawing.Point(109, 20)
        Me.txtSpaceTime.Name = "txtSpaceTime"
        Me.txtSpaceTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSpaceTime.Size = New System.Drawing.Size(60, 21)
        Me.txtSpaceTime.TabIndex = 44
        Me.txtSpaceTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.txtCard6Name)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.txtCard5Name)
        Me.GroupBox3.Controls.Add(Me.Label46)
        Me.GroupBox3.Controls.Add(Me.txtCard4Name)
        Me.GroupBox3.Controls.Add(Me.txtMaxWorkDay1)
        Me.GroupBox3.Controls.Add(Me.txtCard3Name)
        Me.GroupBox3.Controls.Add(Me.Label45)
        Me.GroupBox3.Controls.Add(Me.txtMaxWorkDay2)
        Me.GroupBox3.Controls.Add(Me.txtCard2Name)
        Me.GroupBox3.Controls.Add(Me.txtCard1Name)
        Me.GroupBox3.Controls.Add(Me.txtTime6)
        Me.GroupBox3.Controls.Add(Me.txtTime5)
        Me.GroupBox3.Controls.Add(Me.txtTime4)
        Me.GroupBox3.Controls.Add(Me.txtTime3)
        Me.GroupBox3.Controls.Add(Me.txtTime2)
        Me.GroupBox3.Controls.Add(Me.txtTime1)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.txtTime4s)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.txtTime2s)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Location = New System.Drawing.Point(148, 112)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(593, 177)
        Me.GroupBox3.TabIndex = 67
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "上班时段设置"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(429, 154)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(101, 12)
        Me.Label10.TabIndex = 75
        Me.Label10.Text = "小时，剩余作加班"
        '
        'txtCard6Name
        '
        Me.txtCard6Name.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtCard6Name.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCard6Name.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtCard6Name.Location = New System.Drawing.Point(241, 84)
        Me.txtCard6Name.Name = "txtCard6Name"
        Me.txtCard6Name.Size = New System.Drawing.Size(50, 14)
        Me.txtCard6Name.TabIndex = 50
        Me.txtCard6Name.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(20, 154)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 12)
        Me.Label11.TabIndex = 70
        Me.Label11.Text = "第一时段超:"
        '
        'txtCard5Name
        '
        Me.txtCard5Name.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtCard5Name.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCard5Name.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtCard5Name.Location = New System.Drawing.Point(109, 84)
        Me.txtCard5Name.Name = "txtCard5Name"
        Me.txtCard5Name.Size = New System.Drawing.Size(50, 14)
        Me.txtCard5Name.TabIndex = 49
        Me.txtCard5Name.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(292, 155)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(71, 12)
        Me.Label46.TabIndex = 73
        Me.Label46.Text = "第二时段超:"
        '
        'txtCard4Name
        '
        Me.txtCard4Name.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtCard4Name.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCard4Name.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtCard4Name.Location = New System.Drawing.Point(241, 56)
        Me.txtCard4Name.Name = "txtCard4Name"
        Me.txtCard4Name.Size = New System.Drawing.Size(50, 14)
        Me.txtCard4Name.TabIndex = 48
        Me.txtCard4Name.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMaxWorkDay1
        '
        Me.txtMaxWorkDay1.Location = New System.Drawing.Point(94, 150)
        Me.txtMaxWorkDay1.Name = "txtMaxWorkDay1"
        Me.txtMaxWorkDay1.Size = New System.Drawing.Size(60, 21)
        Me.txtMaxWorkDay1.TabIndex = 71
        Me.txtMaxWorkDay1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCard3Name
        '
        Me.txtCard3Name.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtCard3Name.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCard3Name.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtCard3Name.Location = New System.Drawing.Point(109, 56)
        Me.txtCard3Name.Name = "txtCard3Name"
        Me.txtCard3Name.Size = New System.Drawing.Size(50, 14)
        Me.txtCard3Name.TabIndex = 47
        Me.txtCard3Name.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(160, 154)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(101, 12)
        Me.Label45.TabIndex = 72
        Me.Label45.Text = "小时，剩余作加班"
        '
        'txtMaxWorkDay2
        '
        Me.txtMaxWorkDay2.Location = New System.Drawing.Point(365, 151)
        Me.txtMaxWorkDay2.Name = "txtMaxWorkDay2"
        Me.txtMaxWorkDay2.Size = New System.Drawing.Size(60, 21)
        Me.txtMaxWorkDay2.TabIndex = 74
        Me.txtMaxWorkDay2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCard2Name
        '
        Me.txtCard2Name.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtCard2Name.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCard2Name.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtCard2Name.Location = New System.Drawing.Point(241, 28)
        Me.txtCard2Name.Name = "txtCard2Name"
        Me.txtCard2Name.Size = New System.Drawing.Size(50, 14)
        Me.txtCard2Name.TabIndex = 46
        Me.txtCard2Name.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCard1Name
        '
        Me.txtCard1Name.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtCard1Name.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtCard1Name.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtCard1Name.Location = New System.Drawing.Point(109, 28)
        Me.txtCard1Name.Name = "txtCard1Name"
        Me.txtCard1Name.Size = New System.Drawing.Size(50, 14)
        Me.txtCard1Name.TabIndex = 45
        Me.txtCard1Name.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTime6
        '
        Me.txtTime6.FormattingEnabled = True
        Me.txtTime6.Location = New System.Drawing.Point(304, 81)
        Me.txtTime6.Name = "txtTime6"
        Me.txtTime6.Size = New System.Drawing.Size(65, 20)
        Me.txtTime6.TabIndex = 38
        '
        'txtTime5
        '
        Me.txtTime5.FormattingEnabled = True
        Me.txtTime5.Location = New System.Drawing.Point(168, 81)
        Me.txtTime5.Name = "txtTime5"
        Me.txtTime5.Size = New System.Drawing.Size(65, 20)
        Me.txtTime5.TabIndex = 36
        '
        'txtTime4
        '
        Me.txtTime4.FormattingEnabled = True
        Me.txtTime4.Location = New System.Drawing.Point(304, 52)
        Me.txtTime4.Name = "txtTime4"
        Me.txtTime4.Size = New System.Drawing.Size(65, 20)
        Me.txtTime4.TabIndex = 30
        '
        'txtTime3
        '
        Me.txtTime3.FormattingEnabled = True
        Me.txtTime3.Location = New System.Drawing.Point(168, 52)
        Me.txtTime3.Name = "txtTime3"
        Me.txtTime3.Size = New System.Drawing.Size(65, 20)
        Me.txtTime3.TabIndex = 28
        '
        'txtTime2
        '
        Me.txtTime2.FormattingEnabled = True
        Me.txtTime2.Location = New System.Drawing.Point(304, 23)
        Me.txtTime2.Name = "txtTime2"
        Me.txtTime2.Size = New System.Drawing.Size(65, 20)
        Me.txtTime2.TabIndex = 22
        '
        'txtTime1
        '
        Me.txtTime1.FormattingEnabled = True
        Me.txtTime1.Location = New System.Drawing.Point(168, 23)
        Me.txtTime1.Name = "txtTime1"
        Me.txtTime1.Size = New System.Drawing.Size(65, 20)
        Me.txtTime1.TabIndex = 20
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label22.Location = New System.Drawing.Point(375, 84)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(185, 12)
        Me.Label22.TabIndex = 39
        Me.Label22.Text = "不输入时间，以实际下班时间计算"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label28.Location = New System.Drawing.Point(117, 127)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(437, 12)
        Me.Label28.TabIndex = 41
        Me.Label28.Text = "如果班次分早上，中午，加班时，请将三个时间段作为早上，中午和加班形式设置"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label27.Location = New System.Drawing.Point(116, 108)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(329, 12)
        Me.Label27.TabIndex = 40
        Me.Label27.Text = "如果班次只有上班和下班两个时间，请直接使用第一时段即可"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label24.Location = New System.Drawing.Point(293, 84)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(12, 12)
        Me.Label24.TabIndex = 37
        Me.Label24.Text = ":"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label25.Location = New System.Drawing.Point(160, 84)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(12, 12)
        Me.Label25.TabIndex = 35
        Me.Label25.Text = ":"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label26.Location = New System.Drawing.Point(34, 84)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(57, 12)
        Me.Label26.TabIndex = 34
        Me.Label26.Text = "第三时段"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(526, 55)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(53, 12)
        Me.Label17.TabIndex = 33
        Me.Label17.Text = "直落计算"
        '
        'txtTime4s
        '
        Me.txtTime4s.FormattingEnabled = True
        Me.txtTime4s.Location = New System.Drawing.Point(455, 52)
        Me.txtTime4s.Name = "txtTime4s"
        Me.txtTime4s.Size = New System.Drawing.Size(65, 20)
        Me.txtTime4s.TabIndex = 32
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(378, 55)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(83, 12)
        Me.Label18.TabIndex = 31
        Me.Label18.Text = "下班时间超过:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label19.Location = New System.Drawing.Point(293, 55)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(12, 12)
        Me.Label19.TabIndex = 29
        Me.Label19.Text = ":"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label20.Location = New System.Drawing.Point(160, 55)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(12, 12)
        Me.Label20.TabIndex = 27
        Me.Label20.Text = ":"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label21.Location = New System.Drawing.Point(34, 55)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(57, 12)
        Me.Label21.TabIndex = 26
        Me.Label21.Text = "第二时段"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(526, 26)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(53, 12)
        Me.Label16.TabIndex = 25
        Me.Label16.Text = "直落计算"
        '
        'txtTime2s
        '
        Me.txtTime2s.FormattingEnabled = True
        Me.txtTime2s.Location = New System.Drawing.Point(455, 23)
        Me.txtTime2s.Name = "txtTime2s"
        Me.txtTime2s.Size = New System.Drawing.Size(65, 20)
        Me.txtTime2s.TabIndex = 24
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(378, 26)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(83, 12)
        Me.Label15.TabIndex = 23
        Me.Label15.Text = "下班时间超过:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label14.Location = New System.Drawing.Point(293, 26)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(12, 12)
        Me.Label14.TabIndex = 21
        Me.Label14.Text = ":"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.Location = New System.Drawing.Point(160, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(12, 12)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = ":"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.Location = New System.Drawing.Point(34, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 12)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "第一时段"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtTimeTo)
        Me.GroupBox2.Controls.Add(Me.txtTimeFm)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(148, 26)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(593, 83)
        Me.GroupBox2.TabIndex = 66
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "班次时段有效期"
        '
        'txtTimeTo
        '
        Me.txtTimeTo.FormattingEnabled = True
        Me.txtTimeTo.Location = New System.Drawing.Point(240, 21)
        Me.txtTimeTo.Name = "txtTimeTo"
        Me.txtTimeTo.Size = New System.Drawing.Size(65, 20)
        Me.txtTimeTo.TabIndex = 14
        '
        'txtTimeFm
        '
        Me.txtTimeFm.FormattingEnabled = True
        Me.txtTimeFm.Location = New System.Drawing.Point(141, 21)
        Me.txtTimeFm.Name = "txtTimeFm"
        Me.txtTimeFm.Size = New System.Drawing.Size(65, 20)
        Me.txtTimeFm.TabIndex = 12
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label13.Location = New System.Drawing.Point(139, 67)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(281, 12)
        Me.Label13.TabIndex = 16
        Me.Label13.Text = "后面时间设置的值比前面小，表示此班次可跨日计算"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label12.Location = New System.Drawing.Point(137, 47)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(353, 12)
        Me.Label12.TabIndex = 15
        Me.Label12.Text = "有效时间是指班次允许的最早一次刷卡与最后一次刷卡的时间范围"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(218, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 12)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "至"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(34, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(107, 12)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "班次有效时间范围:"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'frmCardCntDt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(756, 662)
        Me.Controls.Add(Me.plNormal)
        Me.Controls.Add(Me.picProgress)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "frmCardCntDt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "刷卡明细记录查询"
        Me.plNormal.ResumeLayout(False)
        Me.plNormal.PerformLayout()
        CType(Me.picProgress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.GV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
