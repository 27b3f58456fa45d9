<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEcardDevice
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
        Me.btnSetDeviceTime = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.deviceGV = New System.Windows.Forms.DataGridView
        Me.btnClose = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblSnNo = New System.Windows.Forms.Label
        Me.lblTotalRec = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtDeviceMsg = New System.Windows.Forms.TextBox
        Me.btnDeviceMsg = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblTime = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.btnSearch = New System.Windows.Forms.Button
        Me.txtSend = New System.Windows.Forms.TextBox
        Me.txtReceive = New System.Windows.Forms.TextBox
        Me.btnDeleteDevice = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label15 = New System.Windows.Forms.Label
        Me.btnMacEdit = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtMacWG1 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtMacZW1 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtIP1 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtPort1 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtMacSn1 = New System.Windows.Forms.TextBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtMacWG = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtMacZW = New System.Windows.Forms.TextBox
        Me.btnNetMacAdd = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtConnType = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtIP = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtPort = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtMacSn = New System.Windows.Forms.TextBox
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.btnSelectWorkNo = New System.Windows.Forms.Button
        Me.lst = New System.Windows.Forms.ListBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtRegMacSn = New System.Windows.Forms.TextBox
        Me.btnCancelRegCard = New System.Windows.Forms.Button
        Me.btnRegCard = New System.Windows.Forms.Button
        CType(Me.deviceGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSetDeviceTime
        '
        Me.btnSetDeviceTime.Location = New System.Drawing.Point(51, 39)
        Me.btnSetDeviceTime.Name = "btnSetDeviceTime"
        Me.btnSetDeviceTime.Size = New System.Drawing.Size(79, 33)
        Me.btnSetDeviceTime.TabIndex = 0
        Me.btnSetDeviceTime.Text = "同步时间"
        Me.btnSetDeviceTime.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(218, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 12)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "终端设备列表:"
        '
        'deviceGV
        '
        Me.deviceGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.deviceGV.Location = New System.Drawing.Point(218, 29)
        Me.deviceGV.Name = "deviceGV"
        Me.deviceGV.RowTemplate.Height = 23
        Me.deviceGV.Size = New System.Drawing.Size(350, 246)
        Me.deviceGV.TabIndex = 3
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(617, 281)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(64, 26)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "关闭(&C)"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label2.Location = New System.Drawing.Point(218, 284)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 12)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "设备序列号:"
        '
        'lblSnNo
        '
        Me.lblSnNo.AutoSize = True
        Me.lblSnNo.Font = New System.Drawing.Font("SimSun", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblSnNo.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblSnNo.Location = New System.Drawing.Point(285, 284)
        Me.lblSnNo.Name = "lblSnNo"
        Me.lblSnNo.Size = New System.Drawing.Size(12, 12)
        Me.lblSnNo.TabIndex = 7
        Me.lblSnNo.Text = "0"
        '
        'lblTotalRec
        '
        Me.lblTotalRec.AutoSize = True
        Me.lblTotalRec.Font = New System.Drawing.Font("SimSun", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblTotalRec.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblTotalRec.Location = New System.Drawing.Point(415, 284)
        Me.lblTotalRec.Name = "lblTotalRec"
        Me.lblTotalRec.Size = New System.Drawing.Size(12, 12)
        Me.lblTotalRec.TabIndex = 9
        Me.lblTotalRec.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label4.Location = New System.Drawing.Point(359, 284)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 12)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "考勤总数:"
        '
        'txtDeviceMsg
        '
        Me.txtDeviceMsg.Location = New System.Drawing.Point(2, 21)
        Me.txtDeviceMsg.Name = "txtDeviceMsg"
        Me.txtDeviceMsg.Size = New System.Drawing.Size(136, 21)
        Me.txtDeviceMsg.TabIndex = 10
        '
        'btnDeviceMsg
        '
        Me.btnDeviceMsg.Location = New System.Drawing.Point(55, 48)
        Me.btnDeviceMsg.Name = "btnDeviceMsg"
        Me.btnDeviceMsg.Size = New System.Drawing.Size(79, 33)
        Me.btnDeviceMsg.TabIndex = 11
        Me.btnDeviceMsg.Text = "设备信息"
        Me.btnDeviceMsg.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnDeviceMsg)
        Me.GroupBox1.Controls.Add(Me.txtDeviceMsg)
        Me.GroupBox1.Location = New System.Drawing.Point(1, 102)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(141, 89)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "终端设备信息"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblTime)
        Me.GroupBox2.Controls.Add(Me.btnSetDeviceTime)
        Me.GroupBox2.Location = New System.Drawing.Point(1, 18)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(140, 78)
        Me.GroupBox2.TabIndex = 14
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "时间更新"
        '
        'lblTime
        '
        Me.lblTime.AutoSize = True
        Me.lblTime.Font = New System.Drawing.Font("SimSun", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblTime.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblTime.Location = New System.Drawing.Point(6, 20)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(12, 12)
        Me.lblTime.TabIndex = 8
        Me.lblTime.Text = "0"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(6, 213)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(124, 26)
        Me.btnSearch.TabIndex = 15
        Me.btnSearch.Text = "搜索局域网TCP设备"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'txtSend
        '
        Me.txtSend.Location = New System.Drawing.Point(2, 19)
        Me.txtSend.Multiline = True
        Me.txtSend.Name = "txtSend"
        Me.txtSend.Size = New System.Drawing.Size(195, 71)
        Me.txtSend.TabIndex = 16
        '
        'txtReceive
        '
        Me.txtReceive.Location = New System.Drawing.Point(2, 100)
        Me.txtReceive.Multiline = True
        Me.txtReceive.Name = "txtReceive"
        Me.txtReceive.Size = New System.Drawing.Size(195, 103)
        Me.txtReceive.TabIndex = 17
        '
        'btnDeleteDevice
        '
        Me.btnDeleteDevice.Location = New System.Drawing.Point(504, 281)
        Me.btnDeleteDevice.Name = "btnDeleteDevice"
        Me.btnDeleteDevice.Size = New System.Drawing.Size(64, 26)
        Me.btnDeleteDevice.TabIndex = 18
        Me.btnDeleteDevice.Text = "删除设备"
        Me.btnDeleteDevice.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(1, 23)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(211, 271)
        Me.TabControl1.TabIndex = 20
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.txtSend)
        Me.TabPage1.Controls.Add(Me.btnSearch)
        Me.TabPage1.Controls.Add(Me.txtReceive)
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(203, 246)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "本地设备"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.btnMacEdit)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.txtMacWG1)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.txtMacZW1)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.txtIP1)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.txtPort1)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.txtMacSn1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 21)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(203, 246)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "修改设备IP"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AllowDrop = True
        Me.Label15.ForeColor = System.Drawing.Color.DimGray
        Me.Label15.Location = New System.Drawing.Point(8, 212)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(192, 33)
        Me.Label15.TabIndex = 42
        Me.Label15.Text = "提示:要修改设备信息，请从表格列      表选择对应设备进行操作。"
        '
        'btnMacEdit
        '
        Me.btnMacEdit.Location = New System.Drawing.Point(55, 181)
        Me.btnMacEdit.Name = "btnMacEdit"
        Me.btnMacEdit.Size = New System.Drawing.Size(101, 26)
        Me.btnMacEdit.TabIndex = 41
        Me.btnMacEdit.Text = "修改设备IP"
        Me.btnMacEdit.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(7, 87)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 12)
        Me.Label10.TabIndex = 35
        Me.Label10.Text = "默认网关:"
        '
        'txtMacWG1
        '
        Me.txtMacWG1.Location = New System.Drawing.Point(66, 84)
        Me.txtMacWG1.Name = "txtMacWG1"
        Me.txtMacWG1.Size = New System.Drawing.Size(113, 21)
        Me.txtMacWG1.TabIndex = 36
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(7, 120)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 12)
        Me.Label11.TabIndex = 37
        Me.Label11.Text = "子网掩码:"
        '
        'txtMacZW1
        '
        Me.txtMacZW1.Location = New System.Drawing.Point(66, 117)
        Me.txtMacZW1.Name = "txtMacZW1"
        Me.txtMacZW1.Size = New System.Drawing.Size(113, 21)
        Me.txtMacZW1.TabIndex = 38
        Me.txtMacZW1.Text = "255.255.255.0"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(7, 53)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(59, 12)
        Me.Label12.TabIndex = 33
        Me.Label12.Text = "广域网IP:"
        '
        'txtIP1
        '
        Me.txtIP1.Location = New System.Drawing.Point(66, 50)
        Me.txtIP1.Name = "txtIP1"
        Me.txtIP1.Size = New System.Drawing.Size(113, 21)
        Me.txtIP1.TabIndex = 34
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(7, 154)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(59, 12)
        Me.Label13.TabIndex = 39
        Me.Label13.Text = "设备端口:"
        '
        'txtPort1
        '
        Me.txtPort1.Location = New System.Drawing.Point(66, 151)
        Me.txtPort1.Name = "txtPort1"
        Me.txtPort1.Size = New System.Drawing.Size(113, 21)
        Me.txtPort1.TabIndex = 40
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(7, 20)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(47, 12)
        Me.Label14.TabIndex = 31
        Me.Label14.Text = "设备号:"
        '
        'txtMacSn1
        '
        Me.txtMacSn1.Location = New System.Drawing.Point(66, 17)
        Me.txtMacSn1.Name = "txtMacSn1"
        Me.txtMacSn1.Size = New System.Drawing.Size(113, 21)
        Me.txtMacSn1.TabIndex = 32
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.txtMacWG)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.txtMacZW)
        Me.TabPage3.Controls.Add(Me.btnNetMacAdd)
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Controls.Add(Me.txtConnType)
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Controls.Add(Me.txtIP)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.txtPort)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.txtMacSn)
        Me.TabPage3.Location = New System.Drawing.Point(4, 21)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(203, 246)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "广域网设备"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(7, 87)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 12)
        Me.Label9.TabIndex = 25
        Me.Label9.Text = "默认网关:"
        '
        'txtMacWG
        '
        Me.txtMacWG.Location = New System.Drawing.Point(66, 84)
        Me.txtMacWG.Name = "txtMacWG"
        Me.txtMacWG.Size = New System.Drawing.Size(113, 21)
        Me.txtMacWG.TabIndex = 26
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(7, 120)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 12)
        Me.Label8.TabIndex = 27
        Me.Label8.Text = "子网掩码:"
        '
        'txtMacZW
        '
        Me.txtMacZW.Location = New System.Drawing.Point(66, 117)
        Me.txtMacZW.Name = "txtMacZW"
        Me.txtMacZW.Size = New System.Drawing.Size(113, 21)
        Me.txtMacZW.TabIndex = 28
        Me.txtMacZW.Text = "255.255.255.0"
        '
        'btnNetMacAdd
        '
        Me.btnNetMacAdd.Location = New System.Drawing.Point(47, 213)
        Me.btnNetMacAdd.Name = "btnNetMacAdd"
        Me.btnNetMacAdd.Size = New System.Drawing.Size(124, 26)
        Me.btnNetMacAdd.TabIndex = 33
        Me.btnNetMacAdd.Text = "添加广域网TCP设备"
        Me.btnNetMacAdd.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 188)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 12)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "通讯协议:"
        '
        'txtConnType
        '
        Me.txtConnType.BackColor = System.Drawing.SystemColors.Info
        Me.txtConnType.Enabled = False
        Me.txtConnType.Location = New System.Drawing.Point(66, 185)
        Me.txtConnType.Name = "txtConnType"
        Me.txtConnType.Size = New System.Drawing.Size(113, 21)
        Me.txtConnType.TabIndex = 32
        Me.txtConnType.Text = "3-.Net通讯方式"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 53)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 12)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "广域网IP:"
        '
        'txtIP
        '
        Me.txtIP.Location = New System.Drawing.Point(66, 50)
        Me.txtIP.Name = "txtIP"
        Me.txtIP.Size = New System.Drawing.Size(113, 21)
        Me.txtIP.TabIndex = 24
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 154)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 12)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "设备端口:"
        '
        'txtPort
        '
        Me.txtPort.Location = New System.Drawing.Point(66, 151)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Size = New System.Drawing.Size(113, 21)
        Me.txtPort.TabIndex = 30
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 12)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "设备号:"
        '
        'txtMacSn
        '
        Me.txtMacSn.Location = New System.Drawing.Point(66, 17)
        Me.txtMacSn.Name = "txtMacSn"
        Me.txtMacSn.Size = New System.Drawing.Size(113, 21)
        Me.txtMacSn.TabIndex = 22
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Location = New System.Drawing.Point(570, 23)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(153, 252)
        Me.TabControl2.TabIndex = 21
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox2)
        Me.TabPage4.Controls.Add(Me.GroupBox1)
        Me.TabPage4.Location = New System.Drawing.Point(4, 21)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(145, 227)
        Me.TabPage4.TabIndex = 0
        Me.TabPage4.Text = "设备维护"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.btnSelectWorkNo)
        Me.TabPage5.Controls.Add(Me.lst)
        Me.TabPage5.Controls.Add(Me.Label16)
        Me.TabPage5.Controls.Add(Me.txtRegMacSn)
        Me.TabPage5.Controls.Add(Me.btnCancelRegCard)
        Me.TabPage5.Controls.Add(Me.btnRegCard)
        Me.TabPage5.Location = New System.Drawing.Point(4, 21)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(145, 227)
        Me.TabPage5.TabIndex = 1
        Me.TabPage5.Text = "员工注册"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'btnSelectWorkNo
        '
        Me.btnSelectWorkNo.Location = New System.Drawing.Point(122, 11)
        Me.btnSelectWorkNo.Name = "btnSelectWorkNo"
        Me.btnSelectWorkNo.Size = New System.Drawing.Size(19, 23)
        Me.btnSelectWorkNo.TabIndex = 26
        Me.btnSelectWorkNo.Text = "btnSelectWorkNo"
        Me.btnSelectWorkNo.UseVisualStyleBackColor = True
        '
        'lst
        '
        Me.lst.FormattingEnabled = True
        Me.lst.ItemHeight = 12
        Me.lst.Location = New System.Drawing.Point(5, 34)
        Me.lst.Name = "lst"
        Me.lst.Size = New System.Drawing.Size(137, 148)
        Me.lst.TabIndex = 25
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(2, 11)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(47, 12)
        Me.Label16.TabIndex = 23
        Me.Label16.Text = "设备号:"
        '
        'txtRegMacSn
        '
        Me.txtRegMacSn.Location = New System.Drawing.Point(49, 8)
        Me.txtRegMacSn.Name = "txtRegMacSn"
        Me.txtRegMacSn.Size = New System.Drawing.Size(65, 21)
        Me.txtRegMacSn.TabIndex = 24
        '
        'btnCancelRegCard
        '
        Me.btnCancelRegCard.Location = New System.Drawing.Point(75, 187)
        Me.btnCancelRegCard.Name = "btnCancelRegCard"
        Me.btnCancelRegCard.Size = New System.Drawing.Size(65, 26)
        Me.btnCancelRegCard.TabIndex = 20
        Me.btnCancelRegCard.Text = "取消注册"
        Me.btnCancelRegCard.UseVisualStyleBackColor = True
        '
        'btnRegCard
        '
        Me.btnRegCard.Location = New System.Drawing.Point(3, 187)
        Me.btnRegCard.Name = "btnRegCard"
        Me.btnRegCard.Size = New System.Drawing.Size(40, 26)
        Me.btnRegCard.TabIndex = 19
        Me.btnRegCard.Text = "注册"
        Me.btnRegCard.UseVisualStyleBackColor = True
        '
        'frmEcardDevice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(722, 326)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnDeleteDevice)
        Me.Controls.Add(Me.lblTotalRec)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblSnNo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.deviceGV)
        Me.Controls.Add(Me.Label1)
        Me.MaximumSize = New System.Drawing.Size(730, 353)
        Me.Name = "frmEcardDevice"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "考勤终端设备管理"
        CType(Me.deviceGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSetDeviceTime As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents deviceGV As System.Windows.Forms.DataGridView
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblSnNo As System.Windows.Forms.Label
    Friend WithEvents lblTotalRec As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDeviceMsg As System.Windows.Forms.TextBox
    Friend WithEvents btnDeviceMsg As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents txtSend As System.Windows.Forms.TextBox
    Friend WithEvents txtReceive As System.Windows.Forms.TextBox
    Friend WithEvents btnDeleteDevice As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents btnNetMacAdd As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtConnType As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtIP As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPort As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtMacSn As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtMacWG As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtMacZW As System.Windows.Forms.TextBox
    Friend WithEvents btnMacEdit As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtMacWG1 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtMacZW1 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtIP1 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtPort1 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtMacSn1 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtRegMacSn As System.Windows.Forms.TextBox
    Friend WithEvents btnCancelRegCard As System.Windows.Forms.Button
    Friend WithEvents btnRegCard As System.Windows.Forms.Button
    Friend WithEvents lst As System.Windows.Forms.ListBox
    Friend WithEvents btnSelectWorkNo As System.Windows.Forms.Button
End Class
