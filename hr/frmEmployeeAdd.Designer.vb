Partial Class frmEmployeeAdd
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEmployeeAdd))
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtPhone = New System.Windows.Forms.TextBox
        Me.txtLicenseCode = New System.Windows.Forms.ComboBox
        Me.txtLicense = New System.Windows.Forms.TextBox
        Me.txtIdValidity = New System.Windows.Forms.TextBox
        Me.txtBorn = New System.Windows.Forms.TextBox
        Me.txtPost = New System.Windows.Forms.TextBox
        Me.txtId = New System.Windows.Forms.TextBox
        Me.txtTel = New System.Windows.Forms.TextBox
        Me.txtSex = New System.Windows.Forms.ComboBox
        Me.txtClan = New System.Windows.Forms.ComboBox
        Me.txtCardNo2 = New System.Windows.Forms.TextBox
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.txtWed = New System.Windows.Forms.ComboBox
        Me.txtWedValidity = New System.Windows.Forms.TextBox
        Me.txtNative = New System.Windows.Forms.ComboBox
        Me.txtDegree = New System.Windows.Forms.ComboBox
        Me.txtNativeType = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblBasicSalary3Name2 = New System.Windows.Forms.Label
        Me.lblBasicSalary2Name2 = New System.Windows.Forms.Label
        Me._Lbl_62 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.chkAvoidRent = New System.Windows.Forms.CheckBox
        Me.lblBasicSalary1Name2 = New System.Windows.Forms.Label
        Me.txtRent = New System.Windows.Forms.TextBox
        Me._Lbl_45 = New System.Windows.Forms.Label
        Me.txtCardNo = New System.Windows.Forms.TextBox
        Me.txtBasicSalaryC2 = New System.Windows.Forms.TextBox
        Me.txtBasicSalaryB2 = New System.Windows.Forms.TextBox
        Me.txtBasicSalaryA2 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblBasicSalary5Name2 = New System.Windows.Forms.Label
        Me.lblBasicSalary4Name2 = New System.Windows.Forms.Label
        Me.txtInsure = New System.Windows.Forms.TextBox
        Me.txtBasicSalaryE = New System.Windows.Forms.TextBox
        Me._Lbl_29 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.lblBasicSalary5Name = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.txtBasicSalaryD = New System.Windows.Forms.TextBox
        Me.lblBasicSalary4Name = New System.Windows.Forms.Label
        Me.chkManager = New System.Windows.Forms.CheckBox
        Me._Lbl_4 = New System.Windows.Forms.Label
        Me._Lbl_5 = New System.Windows.Forms.Label
        Me._Lbl_6 = New System.Windows.Forms.Label
        Me._Lbl_37 = New System.Windows.Forms.Label
        Me._Lbl_7 = New System.Windows.Forms.Label
        Me._Lbl_8 = New System.Windows.Forms.Label
        Me._Lbl_9 = New System.Windows.Forms.Label
        Me._Lbl_10 = New System.Windows.Forms.Label
        Me._Lbl_11 = New System.Windows.Forms.Label
        Me._Lbl_12 = New System.Windows.Forms.Label
        Me.ChkIs10 = New System.Windows.Forms.Button
        Me.tvPanel = New System.Windows.Forms.Panel
        Me.lblClose = New System.Windows.Forms.Label
        Me.lblOk = New System.Windows.Forms.Label
        Me.tv = New System.Windows.Forms.TreeView
        Me.txtCust_i = New System.Windows.Forms.TextBox
        Me.lblCust9 = New System.Windows.Forms.Label
        Me.txtCust_g = New System.Windows.Forms.TextBox
        Me.lblPos = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtCust_h = New System.Windows.Forms.TextBox
        Me.btnCustField = New System.Windows.Forms.Button
        Me.txtEname = New System.Windows.Forms.TextBox
        Me.lblCust7 = New System.Windows.Forms.Label
        Me.txtPos = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblCust8 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblCust5 = New System.Windows.Forms.Label
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.txtCust_e = New System.Windows.Forms.TextBox
        Me.txtCust_f = New System.Windows.Forms.TextBox
        Me.lblCust6 = New System.Windows.Forms.Label
        Me.txtCust_d = New System.Windows.Forms.TextBox
        Me.lblCust4 = New System.Windows.Forms.Label
        Me.txtCust_b = New System.Windows.Forms.TextBox
        Me.lblCust2 = New System.Windows.Forms.Label
        Me.txtCust_c = New System.Windows.Forms.TextBox
        Me.lblCust3 = New System.Windows.Forms.Label
        Me.txtCust_a = New System.Windows.Forms.TextBox
        Me.lblCust1 = New System.Windows.Forms.Label
        Me._Lbl_53 = New System.Windows.Forms.Label
        Me._Lbl_52 = New System.Windows.Forms.Label
        Me._Lbl_20 = New System.Windows.Forms.Label
        Me.txtBankNo = New System.Windows.Forms.TextBox
        Me._Lbl_21 = New System.Windows.Forms.Label
        Me.txtIcId = New System.Windows.Forms.TextBox
        Me._Lbl_47 = New System.Windows.Forms.Label
        Me.txtBankNo2 = New System.Windows.Forms.TextBox
        Me.txtBasicSalaryC = New System.Windows.Forms.TextBox
        Me.txtBasicSalaryB = New System.Windows.Forms.TextBox
        Me.txtBasicSalaryA = New System.Windows.Forms.TextBox
        Me.lblBasicSalary1Name = New System.Windows.Forms.Label
        Me._Lbl_44 = New System.Windows.Forms.Label
        Me.lblBasicSalary3Name = New System.Windows.Forms.Label
        Me.lblBasicSalary2Name = New System.Windows.Forms.Label
        Me.txtDept = New System.Windows.Forms.ComboBox
        Me.txtSalType = New System.Windows.Forms.ComboBox
        Me.txtBasicSalaryD2 = New System.Windows.Forms.TextBox
        Me.chkUnionist = New System.Windows.Forms.CheckBox
        Me.txtAgedInsu = New System.Windows.Forms.TextBox
        Me.txtCureInsu = New System.Windows.Forms.TextBox
        Me.txtCardId = New System.Windows.Forms.TextBox
        Me._Lbl_43 = New System.Windows.Forms.Label
        Me.txtPartyDate = New System.Windows.Forms.TextBox
        Me.txtUnionistDate = New System.Windows.Forms.TextBox
        Me.txtInjuryInsu = New System.Windows.Forms.TextBox
        Me.txtLeagueDate = New System.Windows.Forms.TextBox
        Me._Lbl_46 = New System.Windows.Forms.Label
        Me._Lbl_50 = New System.Windows.Forms.Label
        Me._Lbl_40 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkDormKey = New System.Windows.Forms.CheckBox
        Me.txtSetNo = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtBedNo = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtLiveOut = New System.Windows.Forms.TextBox
        Me.txtDormNo = New System.Windows.Forms.TextBox
        Me.txtTakeNo = New System.Windows.Forms.TextBox
        Me.txtStoreNo = New System.Windows.Forms.TextBox
        Me.txtLiveIn = New System.Windows.Forms.TextBox
        Me._Lbl_36 = New System.Windows.Forms.Label
        Me._Lbl_35 = New System.Windows.Forms.Label
        Me._Lbl_25 = New System.Windows.Forms.Label
        Me._Lbl_24 = New System.Windows.Forms.Label
        Me._Lbl_23 = New System.Windows.Forms.Label
        Me._Lbl_22 = New System.Windows.Forms.Label
        Me.txtEnterDate = New System.Windows.Forms.TextBox
        Me.txtEnterDate2 = New System.Windows.Forms.TextBox
        Me.txtTestDate = New System.Windows.Forms.TextBox
        Me._Lbl_56 = New System.Windows.Forms.Label
        Me._Lbl_14 = New System.Windows.Forms.Label
        Me._Lbl_51 = New System.Windows.Forms.Label
        Me._Lbl_39 = New System.Windows.Forms.Label
        Me._Lbl_49 = New System.Windows.Forms.Label
        Me._Lbl_38 = New System.Windows.Forms.Label
        Me._Lbl_48 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me._Lbl_26 = New System.Windows.Forms.Label
        Me.txtPermitReqDate = New System.Windows.Forms.TextBox
        Me.txtPermit = New System.Windows.Forms.TextBox
        Me.txtShack = New System.Windows.Forms.TextBox
        Me._Lbl_58 = New System.Windows.Forms.Label
        Me.txtWorkNo = New System.Windows.Forms.TextBox
        Me._Lbl_34 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me._Lbl_33 = New System.Windows.Forms.Label
        Me.txtComLimit = New System.Windows.Forms.TextBox
        Me.txtComStop = New System.Windows.Forms.TextBox
        Me.txtComStart = New System.Windows.Forms.TextBox
        Me._Lbl_57 = New System.Windows.Forms.Label
        Me._Lbl_28 = New System.Windows.Forms.Label
        Me._Lbl_42 = New System.Windows.Forms.Label
        Me._Lbl_41 = New System.Windows.Forms.Label
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.pic1 = New System.Windows.Forms.PictureBox
        Me.txtFileName1 = New System.Windows.Forms.TextBox
        Me.btnOpen = New System.Windows.Forms.Button
        Me._Lbl_13 = New System.Windows.Forms.Label
        Me._Lbl_54 = New System.Windows.Forms.Label
        Me._Lbl_55 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.txtRemk = New System.Windows.Forms.TextBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.txtJobRemk = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtDegreeRemk = New System.Windows.Forms.TextBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.txtInsure2 = New System.Windows.Forms.TextBox
        Me.txtBasicSalaryE2 = New System.Windows.Forms.TextBox
        Me.lblMsg = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.picProgress = New System.Windows.Forms.PictureBox
        Me.tvPanel.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.pic1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.picProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(268, 262)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(11, 12)
        Me.Label5.TabIndex = 92
        Me.Label5.Text = "/"
        '
        'txtPhone
        '
        Me.txtPhone.AcceptsReturn = True
        Me.txtPhone.BackColor = System.Drawing.SystemColors.Window
        Me.txtPhone.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPhone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtPhone.Location = New System.Drawing.Point(284, 258)
        Me.txtPhone.MaxLength = 0
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPhone.Size = New System.Drawing.Size(150, 21)
        Me.txtPhone.TabIndex = 93
        '
        'txtLicenseCode
        '
        Me.txtLicenseCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtLicenseCode.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtLicenseCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtLicenseCode.Location = New System.Drawing.Point(247, 199)
        Me.txtLicenseCode.Name = "txtLicenseCode"
        Me.txtLicenseCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLicenseCode.Size = New System.Drawing.Size(80, 20)
        Me.txtLicenseCode.TabIndex = 86
        '
        'txtLicense
        '
        Me.txtLicense.AcceptsReturn = True
        Me.txtLicense.BackColor = System.Drawing.SystemColors.Window
        Me.txtLicense.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLicense.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtLicense.Location = New System.Drawing.Point(111, 199)
        Me.txtLicense.MaxLength = 0
        Me.txtLicense.Name = "txtLicense"
        Me.txtLicense.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLicense.Size = New System.Drawing.Size(120, 21)
        Me.txtLicense.TabIndex = 85
        '
        'txtIdValidity
        '
        Me.txtIdValidity.AcceptsReturn = True
        Me.txtIdValidity.BackColor = System.Drawing.SystemColors.Window
        Me.txtIdValidity.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIdValidity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtIdValidity.Location = New System.Drawing.Point(111, 172)
        Me.txtIdValidity.MaxLength = 0
        Me.txtIdValidity.Name = "txtIdValidity"
        Me.txtIdValidity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIdValidity.Size = New System.Drawing.Size(80, 21)
        Me.txtIdValidity.TabIndex = 83
        '
        'txtBorn
        '
        Me.txtBorn.AcceptsReturn = True
        Me.txtBorn.BackColor = System.Drawing.SystemColors.Window
        Me.txtBorn.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBorn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtBorn.Location = New System.Drawing.Point(111, 45)
        Me.txtBorn.MaxLength = 0
        Me.txtBorn.Name = "txtBorn"
        Me.txtBorn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBorn.Size = New System.Drawing.Size(81, 21)
        Me.txtBorn.TabIndex = 73
        '
        'txtPost
        '
        Me.txtPost.AcceptsReturn = True
        Me.txtPost.BackColor = System.Drawing.SystemColors.Window
        Me.txtPost.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPost.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtPost.Location = New System.Drawing.Point(112, 290)
        Me.txtPost.MaxLength = 0
        Me.txtPost.Name = "txtPost"
        Me.txtPost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPost.Size = New System.Drawing.Size(73, 21)
        Me.txtPost.TabIndex = 95
        '
        'txtId
        '
        Me.txtId.AcceptsReturn = True
        Me.txtId.BackColor = System.Drawing.SystemColors.Window
        Me.txtId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtId.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtId.Location = New System.Drawing.Point(112, 149)
        Me.txtId.MaxLength = 0
        Me.txtId.Name = "txtId"
        Me.txtId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtId.Size = New System.Drawing.Size(237, 21)
        Me.txtId.TabIndex = 81
        '
        'txtTel
        '
        Me.txtTel.AcceptsReturn = True
        Me.txtTel.BackColor = System.Drawing.SystemColors.Window
        Me.txtTel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtTel.Location = New System.Drawing.Point(112, 259)
        Me.txtTel.MaxLength = 0
        Me.txtTel.Name = "txtTel"
        Me.txtTel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTel.Size = New System.Drawing.Size(150, 21)
        Me.txtTel.TabIndex = 91
        '
        'txtSex
        '
        Me.txtSex.BackColor = System.Drawing.SystemColors.Window
        Me.txtSex.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtSex.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSex.Location = New System.Drawing.Point(112, 19)
        Me.txtSex.Name = "txtSex"
        Me.txtSex.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSex.Size = New System.Drawing.Size(65, 20)
        Me.txtSex.TabIndex = 71
        '
        'txtClan
        '
        Me.txtClan.BackColor = System.Drawing.SystemColors.Window
        Me.txtClan.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtClan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtClan.Location = New System.Drawing.Point(111, 230)
        Me.txtClan.Name = "txtClan"
        Me.txtClan.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtClan.Size = New System.Drawing.Size(86, 20)
        Me.txtClan.TabIndex = 88
        '
        'txtCardNo2
        '
        Me.txtCardNo2.AcceptsReturn = True
        Me.txtCardNo2.BackColor = System.Drawing.SystemColors.Window
        Me.txtCardNo2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCardNo2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtCardNo2.Location = New System.Drawing.Point(341, 294)
        Me.txtCardNo2.MaxLength = 0
        Me.txtCardNo2.Name = "txtCardNo2"
        Me.txtCardNo2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCardNo2.Size = New System.Drawing.Size(54, 21)
        Me.txtCardNo2.TabIndex = 134
        '
        'txtAddress
        '
        Me.txtAddress.AcceptsReturn = True
        Me.txtAddress.BackColor = System.Drawing.SystemColors.Window
        Me.txtAddress.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAddress.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtAddress.Location = New System.Drawing.Point(112, 319)
        Me.txtAddress.MaxLength = 0
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAddress.Size = New System.Drawing.Size(401, 21)
        Me.txtAddress.TabIndex = 97
        '
        'txtWed
        '
        Me.txtWed.BackColor = System.Drawing.SystemColors.Window
        Me.txtWed.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtWed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtWed.Location = New System.Drawing.Point(112, 96)
        Me.txtWed.Name = "txtWed"
        Me.txtWed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWed.Size = New System.Drawing.Size(73, 20)
        Me.txtWed.TabIndex = 77
        '
        'txtWedValidity
        '
        Me.txtWedValidity.AcceptsReturn = True
        Me.txtWedValidity.BackColor = System.Drawing.SystemColors.Window
        Me.txtWedValidity.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWedValidity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtWedValidity.Location = New System.Drawing.Point(111, 122)
        Me.txtWedValidity.MaxLength = 0
        Me.txtWedValidity.Name = "txtWedValidity"
        Me.txtWedValidity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWedValidity.Size = New System.Drawing.Size(81, 21)
        Me.txtWedValidity.TabIndex = 79
        '
        'txtNative
        '
        Me.txtNative.BackColor = System.Drawing.SystemColors.Window
        Me.txtNative.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtNative.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtNative.Location = New System.Drawing.Point(216, 230)
        Me.txtNative.Name = "txtNative"
        Me.txtNative.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNative.Size = New System.Drawing.Size(73, 20)
        Me.txtNative.TabIndex = 89
        '
        'txtDegree
        '
        Me.txtDegree.BackColor = System.Drawing.SystemColors.Window
        Me.txtDegree.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtDegree.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDegree.Location = New System.Drawing.Point(112, 346)
        Me.txtDegree.Name = "txtDegree"
        Me.txtDegree.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDegree.Size = New System.Drawing.Size(105, 20)
        Me.txtDegree.TabIndex = 99
        '
        'txtNativeType
        '
        Me.txtNativeType.BackColor = System.Drawing.SystemColors.Window
        Me.txtNativeType.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtNativeType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtNativeType.Location = New System.Drawing.Point(111, 70)
        Me.txtNativeType.Name = "txtNativeType"
        Me.txtNativeType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNativeType.Size = New System.Drawing.Size(105, 20)
        Me.txtNativeType.TabIndex = 75
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(262, 237)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(53, 12)
        Me.Label14.TabIndex = 125
        Me.Label14.Text = "住宿费："
        '
        'lblBasicSalary3Name2
        '
        Me.lblBasicSalary3Name2.AutoSize = True
        Me.lblBasicSalary3Name2.BackColor = System.Drawing.Color.Transparent
        Me.lblBasicSalary3Name2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBasicSalary3Name2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBasicSalary3Name2.Location = New System.Drawing.Point(262, 124)
        Me.lblBasicSalary3Name2.Name = "lblBasicSalary3Name2"
        Me.lblBasicSalary3Name2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBasicSalary3Name2.Size = New System.Drawing.Size(83, 12)
        Me.lblBasicSalary3Name2.TabIndex = 121
        Me.lblBasicSalary3Name2.Text = "B份基本底薪3:"
        '
        'lblBasicSalary2Name2
        '
        Me.lblBasicSalary2Name2.AutoSize = True
        Me.lblBasicSalary2Name2.BackColor = System.Drawing.Color.Transparent
        Me.lblBasicSalary2Name2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBasicSalary2Name2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBasicSalary2Name2.Location = New System.Drawing.Point(262, 97)
        Me.lblBasicSalary2Name2.Name = "lblBasicSalary2Name2"
        Me.lblBasicSalary2Name2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBasicSalary2Name2.Size = New System.Drawing.Size(83, 12)
        Me.lblBasicSalary2Name2.TabIndex = 117
        Me.lblBasicSalary2Name2.Text = "B份基本底薪2:"
        '
        '_Lbl_62
        '
        Me._Lbl_62.AutoSize = True
        Me._Lbl_62.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_62.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_62.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_62.Location = New System.Drawing.Point(234, 202)
        Me._Lbl_62.Name = "_Lbl_62"
        Me._Lbl_62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_62.Size = New System.Drawing.Size(11, 12)
        Me._Lbl_62.TabIndex = 265
        Me._Lbl_62.Text = "/"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(26, 48)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(83, 12)
        Me.Label15.TabIndex = 109
        Me.Label15.Text = "是否管理人员:"
        '
        'chkAvoidRent
        '
        Me.chkAvoidRent.AutoSize = True
        Me.chkAvoidRent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAvoidRent.Location = New System.Drawing.Point(109, 237)
        Me.chkAvoidRent.Name = "chkAvoidRent"
        Me.chkAvoidRent.Size = New System.Drawing.Size(15, 14)
        Me.chkAvoidRent.TabIndex = 124
        Me.chkAvoidRent.UseVisualStyleBackColor = True
        '
        'lblBasicSalary1Name2
        '
        Me.lblBasicSalary1Name2.AutoSize = True
        Me.lblBasicSalary1Name2.BackColor = System.Drawing.Color.Transparent
        Me.lblBasicSalary1Name2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBasicSalary1Name2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBasicSalary1Name2.Location = New System.Drawing.Point(262, 71)
        Me.lblBasicSalary1Name2.Name = "lblBasicSalary1Name2"
        Me.lblBasicSalary1Name2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBasicSalary1Name2.Size = New System.Drawing.Size(83, 12)
        Me.lblBasicSalary1Name2.TabIndex = 113
        Me.lblBasicSalary1Name2.Text = "B份基本底薪1:"
        '
        'txtRent
        '
        Me.txtRent.AcceptsReturn = True
        Me.txtRent.BackColor = System.Drawing.SystemColors.Window
        Me.txtRent.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtRent.Location = New System.Drawing.Point(338, 234)
        Me.txtRent.MaxLength = 0
        Me.txtRent.Name = "txtRent"
        Me.txtRent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRent.Size = New System.Drawing.Size(43, 21)
        Me.txtRent.TabIndex = 126
        '
        '_Lbl_45
        '
        Me._Lbl_45.AutoSize = True
        Me._Lbl_45.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_45.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_45.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_45.Location = New System.Drawing.Point(23, 202)
        Me._Lbl_45.Name = "_Lbl_45"
        Me._Lbl_45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_45.Size = New System.Drawing.Size(89, 12)
        Me._Lbl_45.TabIndex = 84
        Me._Lbl_45.Text = "发证机关/代码:"
        '
        'txtCardNo
        '
        Me.txtCardNo.AcceptsReturn = True
        Me.txtCardNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtCardNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCardNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtCardNo.Location = New System.Drawing.Point(341, 267)
        Me.txtCardNo.MaxLength = 0
        Me.txtCardNo.Name = "txtCardNo"
        Me.txtCardNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCardNo.Size = New System.Drawing.Size(54, 21)
        Me.txtCardNo.TabIndex = 130
        '
        'txtBasicSalaryC2
        '
        Me.txtBasicSalaryC2.AcceptsReturn = True
        Me.txtBasicSalaryC2.BackColor = System.Drawing.SystemColors.Window
        Me.txtBasicSalaryC2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBasicSalaryC2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtBasicSalaryC2.Location = New System.Drawing.Point(341, 121)
        Me.txtBasicSalaryC2.MaxLength = 0
        Me.txtBasicSalaryC2.Name = "txtBasicSalaryC2"
        Me.txtBasicSalaryC2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBasicSalaryC2.Size = New System.Drawing.Size(60, 21)
        Me.txtBasicSalaryC2.TabIndex = 122
        Me.txtBasicSalaryC2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBasicSalaryB2
        '
        Me.txtBasicSalaryB2.AcceptsReturn = True
        Me.txtBasicSalaryB2.BackColor = System.Drawing.SystemColors.Window
        Me.txtBasicSalaryB2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBasicSalaryB2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtBasicSalaryB2.Location = New System.Drawing.Point(341, 94)
        Me.txtBasicSalaryB2.MaxLength = 0
        Me.txtBasicSalaryB2.Name = "txtBasicSalaryB2"
        Me.txtBasicSalaryB2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBasicSalaryB2.Size = New System.Drawing.Size(60, 21)
        Me.txtBasicSalaryB2.TabIndex = 118
        Me.txtBasicSalaryB2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBasicSalaryA2
        '
        Me.txtBasicSalaryA2.AcceptsReturn = True
        Me.txtBasicSalaryA2.BackColor = System.Drawing.SystemColors.Window
        Me.txtBasicSalaryA2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBasicSalaryA2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtBasicSalaryA2.Location = New System.Drawing.Point(341, 67)
        Me.txtBasicSalaryA2.MaxLength = 0
        Me.txtBasicSalaryA2.Name = "txtBasicSalaryA2"
        Me.txtBasicSalaryA2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBasicSalaryA2.Size = New System.Drawing.Size(60, 21)
        Me.txtBasicSalaryA2.TabIndex = 114
        Me.txtBasicSalaryA2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(262, 206)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 247
        Me.Label6.Text = "B份保险:"
        '
        'lblBasicSalary5Name2
        '
        Me.lblBasicSalary5Name2.AutoSize = True
        Me.lblBasicSalary5Name2.BackColor = System.Drawing.Color.Transparent
        Me.lblBasicSalary5Name2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBasicSalary5Name2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBasicSalary5Name2.Location = New System.Drawing.Point(262, 179)
        Me.lblBasicSalary5Name2.Name = "lblBasicSalary5Name2"
        Me.lblBasicSalary5Name2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBasicSalary5Name2.Size = New System.Drawing.Size(83, 12)
        Me.lblBasicSalary5Name2.TabIndex = 243
        Me.lblBasicSalary5Name2.Text = "B份基本底薪5:"
        '
        'lblBasicSalary4Name2
        '
        Me.lblBasicSalary4Name2.AutoSize = True
        Me.lblBasicSalary4Name2.BackColor = System.Drawing.Color.Transparent
        Me.lblBasicSalary4Name2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBasicSalary4Name2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBasicSalary4Name2.Location = New System.Drawing.Point(262, 153)
        Me.lblBasicSalary4Name2.Name = "lblBasicSalary4Name2"
        Me.lblBasicSalary4Name2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBasicSalary4Name2.Size = New System.Drawing.Size(83, 12)
        Me.lblBasicSalary4Name2.TabIndex = 239
        Me.lblBasicSalary4Name2.Text = "B份基本底薪4:"
        '
        'txtInsure
        '
        Me.txtInsure.AcceptsReturn = True
        Me.txtInsure.BackColor = System.Drawing.SystemColors.Window
        Me.txtInsure.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInsure.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtInsure.Location = New System.Drawing.Point(108, 203)
        Me.txtInsure.MaxLength = 0
        Me.txtInsure.Name = "txtInsure"
        Me.txtInsure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInsure.Size = New System.Drawing.Size(60, 21)
        Me.txtInsure.TabIndex = 246
        Me.txtInsure.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBasicSalaryE
        '
        Me.txtBasicSalaryE.AcceptsReturn = True
        Me.txtBasicSalaryE.BackColor = System.Drawing.SystemColors.Window
        Me.txtBasicSalaryE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBasicSalaryE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtBasicSalaryE.Location = New System.Drawing.Point(108, 176)
        Me.txtBasicSalaryE.MaxLength = 0
        Me.txtBasicSalaryE.Name = "txtBasicSalaryE"
        Me.txtBasicSalaryE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBasicSalaryE.Size = New System.Drawing.Size(60, 21)
        Me.txtBasicSalaryE.TabIndex = 242
        Me.txtBasicSalaryE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_Lbl_29
        '
        Me._Lbl_29.AutoSize = True
        Me._Lbl_29.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_29.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_29.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_29.Location = New System.Drawing.Point(22, 175)
        Me._Lbl_29.Name = "_Lbl_29"
        Me._Lbl_29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_29.Size = New System.Drawing.Size(95, 12)
        Me._Lbl_29.TabIndex = 82
        Me._Lbl_29.Text = "身份证有效期至:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(25, 208)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(35, 12)
        Me.Label16.TabIndex = 245
        Me.Label16.Text = "保险:"
        '
        'lblBasicSalary5Name
        '
        Me.lblBasicSalary5Name.AutoSize = True
        Me.lblBasicSalary5Name.BackColor = System.Drawing.Color.Transparent
        Me.lblBasicSalary5Name.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBasicSalary5Name.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBasicSalary5Name.Location = New System.Drawing.Point(25, 181)
        Me.lblBasicSalary5Name.Name = "lblBasicSalary5Name"
        Me.lblBasicSalary5Name.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBasicSalary5Name.Size = New System.Drawing.Size(65, 12)
        Me.lblBasicSalary5Name.TabIndex = 241
        Me.lblBasicSalary5Name.Text = "基本底薪5:"
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.btnSave.Location = New System.Drawing.Point(584, 503)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(60, 22)
        Me.btnSave.TabIndex = 207
        Me.btnSave.Text = "保存(&S)"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'txtBasicSalaryD
        '
        Me.txtBasicSalaryD.AcceptsReturn = True
        Me.txtBasicSalaryD.BackColor = System.Drawing.SystemColors.Window
        Me.txtBasicSalaryD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBasicSalaryD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtBasicSalaryD.Location = New System.Drawing.Point(109, 149)
        Me.txtBasicSalaryD.MaxLength = 0
        Me.txtBasicSalaryD.Name = "txtBasicSalaryD"
        Me.txtBasicSalaryD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBasicSalaryD.Size = New System.Drawing.Size(60, 21)
        Me.txtBasicSalaryD.TabIndex = 238
        Me.txtBasicSalaryD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblBasicSalary4Name
        '
        Me.lblBasicSalary4Name.AutoSize = True
        Me.lblBasicSalary4Name.BackColor = System.Drawing.Color.Transparent
        Me.lblBasicSalary4Name.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBasicSalary4Name.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBasicSalary4Name.Location = New System.Drawing.Point(25, 155)
        Me.lblBasicSalary4Name.Name = "lblBasicSalary4Name"
        Me.lblBasicSalary4Name.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBasicSalary4Name.Size = New System.Drawing.Size(65, 12)
        Me.lblBasicSalary4Name.TabIndex = 237
        Me.lblBasicSalary4Name.Text = "基本底薪4:"
        '
        'chkManager
        '
        Me.chkManager.AutoSize = True
        Me.chkManager.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkManager.Location = New System.Drawing.Point(109, 47)
        Me.chkManager.Name = "chkManager"
        Me.chkManager.Size = New System.Drawing.Size(15, 14)
        Me.chkManager.TabIndex = 110
        Me.chkManager.UseVisualStyleBackColor = True
        '
        '_Lbl_4
        '
        Me._Lbl_4.AutoSize = True
        Me._Lbl_4.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_4.Location = New System.Drawing.Point(22, 48)
        Me._Lbl_4.Name = "_Lbl_4"
        Me._Lbl_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_4.Size = New System.Drawing.Size(65, 12)
        Me._Lbl_4.TabIndex = 72
        Me._Lbl_4.Text = "出生日期："
        '
        '_Lbl_5
        '
        Me._Lbl_5.AutoSize = True
        Me._Lbl_5.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_5.Location = New System.Drawing.Point(23, 24)
        Me._Lbl_5.Name = "_Lbl_5"
        Me._Lbl_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_5.Size = New System.Drawing.Size(41, 12)
        Me._Lbl_5.TabIndex = 70
        Me._Lbl_5.Text = "性别："
        '
        '_Lbl_6
        '
        Me._Lbl_6.AutoSize = True
        Me._Lbl_6.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_6.Location = New System.Drawing.Point(23, 96)
        Me._Lbl_6.Name = "_Lbl_6"
        Me._Lbl_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_6.Size = New System.Drawing.Size(65, 12)
        Me._Lbl_6.TabIndex = 76
        Me._Lbl_6.Text = "婚姻状况："
        '
        '_Lbl_37
        '
        Me._Lbl_37.AutoSize = True
        Me._Lbl_37.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_37.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_37.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_37.Location = New System.Drawing.Point(25, 239)
        Me._Lbl_37.Name = "_Lbl_37"
        Me._Lbl_37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_37.Size = New System.Drawing.Size(71, 12)
        Me._Lbl_37.TabIndex = 123
        Me._Lbl_37.Text = "是否免住宿:"
        '
        '_Lbl_7
        '
        Me._Lbl_7.AutoSize = True
        Me._Lbl_7.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_7.Location = New System.Drawing.Point(22, 125)
        Me._Lbl_7.Name = "_Lbl_7"
        Me._Lbl_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_7.Size = New System.Drawing.Size(89, 12)
        Me._Lbl_7.TabIndex = 78
        Me._Lbl_7.Text = "婚育证有效期："
        '
        '_Lbl_8
        '
        Me._Lbl_8.AutoSize = True
        Me._Lbl_8.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_8.Location = New System.Drawing.Point(23, 233)
        Me._Lbl_8.Name = "_Lbl_8"
        Me._Lbl_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_8.Size = New System.Drawing.Size(65, 12)
        Me._Lbl_8.TabIndex = 87
        Me._Lbl_8.Text = "民族/籍贯:"
        '
        '_Lbl_9
        '
        Me._Lbl_9.AutoSize = True
        Me._Lbl_9.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_9.Location = New System.Drawing.Point(203, 233)
        Me._Lbl_9.Name = "_Lbl_9"
        Me._Lbl_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_9.Size = New System.Drawing.Size(11, 12)
        Me._Lbl_9.TabIndex = 241
        Me._Lbl_9.Text = "/"
        '
        '_Lbl_10
        '
        Me._Lbl_10.AutoSize = True
        Me._Lbl_10.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_10.Location = New System.Drawing.Point(23, 295)
        Me._Lbl_10.Name = "_Lbl_10"
        Me._Lbl_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_10.Size = New System.Drawing.Size(65, 12)
        Me._Lbl_10.TabIndex = 94
        Me._Lbl_10.Text = "邮政编码："
        '
        '_Lbl_11
        '
        Me._Lbl_11.AutoSize = True
        Me._Lbl_11.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_11.Location = New System.Drawing.Point(23, 349)
        Me._Lbl_11.Name = "_Lbl_11"
        Me._Lbl_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_11.Size = New System.Drawing.Size(65, 12)
        Me._Lbl_11.TabIndex = 98
        Me._Lbl_11.Text = "最高学历："
        '
        '_Lbl_12
        '
        Me._Lbl_12.AutoSize = True
        Me._Lbl_12.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_12.Location = New System.Drawing.Point(23, 152)
        Me._Lbl_12.Name = "_Lbl_12"
        Me._Lbl_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_12.Size = New System.Drawing.Size(71, 12)
        Me._Lbl_12.TabIndex = 80
        Me._Lbl_12.Text = "身份证编号:"
        '
        'ChkIs10
        '
        Me.ChkIs10.BackColor = System.Drawing.SystemColors.Control
        Me.ChkIs10.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkIs10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkIs10.Location = New System.Drawing.Point(270, 345)
        Me.ChkIs10.Name = "ChkIs10"
        Me.ChkIs10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkIs10.Size = New System.Drawing.Size(74, 20)
        Me.ChkIs10.TabIndex = 236
        Me.ChkIs10.Text = "转为十进制"
        Me.ChkIs10.UseVisualStyleBackColor = False
        Me.ChkIs10.Visible = False
        '
        'tvPanel
        '
        Me.tvPanel.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.tvPanel.Controls.Add(Me.lblClose)
        Me.tvPanel.Controls.Add(Me.lblOk)
        Me.tvPanel.Controls.Add(Me.tv)
        Me.tvPanel.Location = New System.Drawing.Point(626, 9)
        Me.tvPanel.Name = "tvPanel"
        Me.tvPanel.Size = New System.Drawing.Size(47, 67)
        Me.tvPanel.TabIndex = 210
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
        'txtCust_i
        '
        Me.txtCust_i.Location = New System.Drawing.Point(87, 302)
        Me.txtCust_i.Name = "txtCust_i"
        Me.txtCust_i.Size = New System.Drawing.Size(320, 21)
        Me.txtCust_i.TabIndex = 62
        '
        'lblCust9
        '
        Me.lblCust9.AutoSize = True
        Me.lblCust9.Location = New System.Drawing.Point(23, 305)
        Me.lblCust9.Name = "lblCust9"
        Me.lblCust9.Size = New System.Drawing.Size(65, 12)
        Me.lblCust9.TabIndex = 61
        Me.lblCust9.Text = "自定义名9:"
        '
        'txtCust_g
        '
        Me.txtCust_g.Location = New System.Drawing.Point(87, 230)
        Me.txtCust_g.Name = "txtCust_g"
        Me.txtCust_g.Size = New System.Drawing.Size(320, 21)
        Me.txtCust_g.TabIndex = 59
        '
        'lblPos
        '
        Me.lblPos.BackColor = System.Drawing.Color.Transparent
        Me.lblPos.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPos.Location = New System.Drawing.Point(538, 41)
        Me.lblPos.Name = "lblPos"
        Me.lblPos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPos.Size = New System.Drawing.Size(89, 17)
        Me.lblPos.TabIndex = 205
        Me.lblPos.Text = "Positions"
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label18.Location = New System.Drawing.Point(308, 378)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(191, 12)
        Me.Label18.TabIndex = 141
        Me.Label18.Text = "注:修改后的名称需重新登陆才生效"
        '
        'txtCust_h
        '
        Me.txtCust_h.Location = New System.Drawing.Point(87, 266)
        Me.txtCust_h.Name = "txtCust_h"
        Me.txtCust_h.Size = New System.Drawing.Size(320, 21)
        Me.txtCust_h.TabIndex = 60
        '
        'btnCustField
        '
        Me.btnCustField.Location = New System.Drawing.Point(308, 348)
        Me.btnCustField.Name = "btnCustField"
        Me.btnCustField.Size = New System.Drawing.Size(101, 24)
        Me.btnCustField.TabIndex = 64
        Me.btnCustField.Text = "修改自定义名称"
        Me.btnCustField.UseVisualStyleBackColor = True
        '
        'txtEname
        '
        Me.txtEname.AcceptsReturn = True
        Me.txtEname.BackColor = System.Drawing.SystemColors.Window
        Me.txtEname.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEname.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtEname.Location = New System.Drawing.Point(426, 42)
        Me.txtEname.MaxLength = 0
        Me.txtEname.Name = "txtEname"
        Me.txtEname.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEname.Size = New System.Drawing.Size(90, 21)
        Me.txtEname.TabIndex = 209
        '
        'lblCust7
        '
        Me.lblCust7.AutoSize = True
        Me.lblCust7.Location = New System.Drawing.Point(23, 233)
        Me.lblCust7.Name = "lblCust7"
        Me.lblCust7.Size = New System.Drawing.Size(65, 12)
        Me.lblCust7.TabIndex = 58
        Me.lblCust7.Text = "自定义名7:"
        '
        'txtPos
        '
        Me.txtPos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtPos.FormattingEnabled = True
        Me.txtPos.Location = New System.Drawing.Point(540, 18)
        Me.txtPos.Name = "txtPos"
        Me.txtPos.Size = New System.Drawing.Size(168, 20)
        Me.txtPos.TabIndex = 204
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(506, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 12)
        Me.Label4.TabIndex = 203
        Me.Label4.Text = "职位:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(351, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 12)
        Me.Label3.TabIndex = 201
        Me.Label3.Text = "姓名:"
        '
        'txtName
        '
        Me.txtName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtName.Location = New System.Drawing.Point(392, 15)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(86, 21)
        Me.txtName.TabIndex = 202
        '
        'lblCust8
        '
        Me.lblCust8.AutoSize = True
        Me.lblCust8.Location = New System.Drawing.Point(23, 269)
        Me.lblCust8.Name = "lblCust8"
        Me.lblCust8.Size = New System.Drawing.Size(65, 12)
        Me.lblCust8.TabIndex = 63
        Me.lblCust8.Text = "自定义名8:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(233, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 12)
        Me.Label2.TabIndex = 199
        Me.Label2.Text = "工号:"
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(676, 503)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(60, 22)
        Me.btnClose.TabIndex = 208
        Me.btnClose.Text = "关闭(&C)"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(10, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 197
        Me.Label1.Text = "部门名称:"
        '
        'lblCust5
        '
        Me.lblCust5.AutoSize = True
        Me.lblCust5.Location = New System.Drawing.Point(23, 161)
        Me.lblCust5.Name = "lblCust5"
        Me.lblCust5.Size = New System.Drawing.Size(65, 12)
        Me.lblCust5.TabIndex = 57
        Me.lblCust5.Text = "自定义名5:"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label18)
        Me.TabPage5.Controls.Add(Me.btnCustField)
        Me.TabPage5.Controls.Add(Me.txtCust_h)
        Me.TabPage5.Controls.Add(Me.lblCust8)
        Me.TabPage5.Controls.Add(Me.txtCust_i)
        Me.TabPage5.Controls.Add(Me.lblCust9)
        Me.TabPage5.Controls.Add(Me.txtCust_g)
        Me.TabPage5.Controls.Add(Me.lblCust7)
        Me.TabPage5.Controls.Add(Me.txtCust_e)
        Me.TabPage5.Controls.Add(Me.lblCust5)
        Me.TabPage5.Controls.Add(Me.txtCust_f)
        Me.TabPage5.Controls.Add(Me.lblCust6)
        Me.TabPage5.Controls.Add(Me.txtCust_d)
        Me.TabPage5.Controls.Add(Me.lblCust4)
        Me.TabPage5.Controls.Add(Me.txtCust_b)
        Me.TabPage5.Controls.Add(Me.lblCust2)
        Me.TabPage5.Controls.Add(Me.txtCust_c)
        Me.TabPage5.Controls.Add(Me.lblCust3)
        Me.TabPage5.Controls.Add(Me.txtCust_a)
        Me.TabPage5.Controls.Add(Me.lblCust1)
        Me.TabPage5.Location = New System.Drawing.Point(4, 21)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(746, 420)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "自定义信息"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'txtCust_e
        '
        Me.txtCust_e.Location = New System.Drawing.Point(87, 158)
        Me.txtCust_e.Name = "txtCust_e"
        Me.txtCust_e.Size = New System.Drawing.Size(320, 21)
        Me.txtCust_e.TabIndex = 54
        '
        'txtCust_f
        '
        Me.txtCust_f.Location = New System.Drawing.Point(87, 194)
        Me.txtCust_f.Name = "txtCust_f"
        Me.txtCust_f.Size = New System.Drawing.Size(320, 21)
        Me.txtCust_f.TabIndex = 56
        '
        'lblCust6
        '
        Me.lblCust6.AutoSize = True
        Me.lblCust6.Location = New System.Drawing.Point(23, 197)
        Me.lblCust6.Name = "lblCust6"
        Me.lblCust6.Size = New System.Drawing.Size(65, 12)
        Me.lblCust6.TabIndex = 55
        Me.lblCust6.Text = "自定义名6:"
        '
        'txtCust_d
        '
        Me.txtCust_d.Location = New System.Drawing.Point(87, 122)
        Me.txtCust_d.Name = "txtCust_d"
        Me.txtCust_d.Size = New System.Drawing.Size(320, 21)
        Me.txtCust_d.TabIndex = 53
        '
        'lblCust4
        '
        Me.lblCust4.AutoSize = True
        Me.lblCust4.Location = New System.Drawing.Point(23, 125)
        Me.lblCust4.Name = "lblCust4"
        Me.lblCust4.Size = New System.Drawing.Size(65, 12)
        Me.lblCust4.TabIndex = 52
        Me.lblCust4.Text = "自定义名4:"
        '
        'txtCust_b
        '
        Me.txtCust_b.Location = New System.Drawing.Point(87, 52)
        Me.txtCust_b.Name = "txtCust_b"
        Me.txtCust_b.Size = New System.Drawing.Size(320, 21)
        Me.txtCust_b.TabIndex = 48
        '
        'lblCust2
        '
        Me.lblCust2.AutoSize = True
        Me.lblCust2.Location = New System.Drawing.Point(23, 55)
        Me.lblCust2.Name = "lblCust2"
        Me.lblCust2.Size = New System.Drawing.Size(65, 12)
        Me.lblCust2.TabIndex = 51
        Me.lblCust2.Text = "自定义名2:"
        '
        'txtCust_c
        '
        Me.txtCust_c.Location = New System.Drawing.Point(87, 88)
        Me.txtCust_c.Name = "txtCust_c"
        Me.txtCust_c.Size = New System.Drawing.Size(320, 21)
        Me.txtCust_c.TabIndex = 50
        '
        'lblCust3
        '
        Me.lblCust3.AutoSize = True
        Me.lblCust3.Location = New System.Drawing.Point(23, 91)
        Me.lblCust3.Name = "lblCust3"
        Me.lblCust3.Size = New System.Drawing.Size(65, 12)
        Me.lblCust3.TabIndex = 49
        Me.lblCust3.Text = "自定义名3:"
        '
        'txtCust_a
        '
        Me.txtCust_a.Location = New System.Drawing.Point(87, 16)
        Me.txtCust_a.Name = "txtCust_a"
        Me.txtCust_a.Size = New System.Drawing.Size(320, 21)
        Me.txtCust_a.TabIndex = 47
        '
        'lblCust1
        '
        Me.lblCust1.AutoSize = True
        Me.lblCust1.Location = New System.Drawing.Point(23, 19)
        Me.lblCust1.Name = "lblCust1"
        Me.lblCust1.Size = New System.Drawing.Size(65, 12)
        Me.lblCust1.TabIndex = 46
        Me.lblCust1.Text = "自定义名1:"
        '
        '_Lbl_53
        '
        Me._Lbl_53.AutoSize = True
        Me._Lbl_53.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_53.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_53.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_53.Location = New System.Drawing.Point(262, 298)
        Me._Lbl_53.Name = "_Lbl_53"
        Me._Lbl_53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_53.Size = New System.Drawing.Size(65, 12)
        Me._Lbl_53.TabIndex = 133
        Me._Lbl_53.Text = "银行卡号："
        '
        '_Lbl_52
        '
        Me._Lbl_52.AutoSize = True
        Me._Lbl_52.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_52.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_52.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_52.Location = New System.Drawing.Point(26, 303)
        Me._Lbl_52.Name = "_Lbl_52"
        Me._Lbl_52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_52.Size = New System.Drawing.Size(59, 12)
        Me._Lbl_52.TabIndex = 131
        Me._Lbl_52.Text = "备用账号:"
        '
        '_Lbl_20
        '
        Me._Lbl_20.AutoSize = True
        Me._Lbl_20.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_20.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_20.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_20.Location = New System.Drawing.Point(26, 276)
        Me._Lbl_20.Name = "_Lbl_20"
        Me._Lbl_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_20.Size = New System.Drawing.Size(65, 12)
        Me._Lbl_20.TabIndex = 127
        Me._Lbl_20.Text = "银行账号："
        '
        'txtBankNo
        '
        Me.txtBankNo.AcceptsReturn = True
        Me.txtBankNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtBankNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBankNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtBankNo.Location = New System.Drawing.Point(109, 267)
        Me.txtBankNo.MaxLength = 0
        Me.txtBankNo.Name = "txtBankNo"
        Me.txtBankNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBankNo.Size = New System.Drawing.Size(134, 21)
        Me.txtBankNo.TabIndex = 128
        '
        '_Lbl_21
        '
        Me._Lbl_21.AutoSize = True
        Me._Lbl_21.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_21.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_21.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_21.Location = New System.Drawing.Point(262, 271)
        Me._Lbl_21.Name = "_Lbl_21"
        Me._Lbl_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_21.Size = New System.Drawing.Size(65, 12)
        Me._Lbl_21.TabIndex = 129
        Me._Lbl_21.Text = "银行卡号："
        '
        'txtIcId
        '
        Me.txtIcId.AcceptsReturn = True
        Me.txtIcId.BackColor = System.Drawing.SystemColors.Window
        Me.txtIcId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIcId.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtIcId.Location = New System.Drawing.Point(109, 344)
        Me.txtIcId.MaxLength = 0
        Me.txtIcId.Name = "txtIcId"
        Me.txtIcId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIcId.Size = New System.Drawing.Size(142, 21)
        Me.txtIcId.TabIndex = 136
        '
        '_Lbl_47
        '
        Me._Lbl_47.AutoSize = True
        Me._Lbl_47.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_47.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_47.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_47.Location = New System.Drawing.Point(25, 349)
        Me._Lbl_47.Name = "_Lbl_47"
        Me._Lbl_47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_47.Size = New System.Drawing.Size(53, 12)
        Me._Lbl_47.TabIndex = 135
        Me._Lbl_47.Text = "IC卡号："
        '
        'txtBankNo2
        '
        Me.txtBankNo2.AcceptsReturn = True
        Me.txtBankNo2.BackColor = System.Drawing.SystemColors.Window
        Me.txtBankNo2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBankNo2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtBankNo2.Location = New System.Drawing.Point(109, 294)
        Me.txtBankNo2.MaxLength = 0
        Me.txtBankNo2.Name = "txtBankNo2"
        Me.txtBankNo2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBankNo2.Size = New System.Drawing.Size(134, 21)
        Me.txtBankNo2.TabIndex = 132
        '
        'txtBasicSalaryC
        '
        Me.txtBasicSalaryC.AcceptsReturn = True
        Me.txtBasicSalaryC.BackColor = System.Drawing.SystemColors.Window
        Me.txtBasicSalaryC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBasicSalaryC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtBasicSalaryC.Location = New System.Drawing.Point(108, 121)
        Me.txtBasicSalaryC.MaxLength = 0
        Me.txtBasicSalaryC.Name = "txtBasicSalaryC"
        Me.txtBasicSalaryC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBasicSalaryC.Size = New System.Drawing.Size(60, 21)
        Me.txtBasicSalaryC.TabIndex = 120
        Me.txtBasicSalaryC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBasicSalaryB
        '
        Me.txtBasicSalaryB.AcceptsReturn = True
        Me.txtBasicSalaryB.BackColor = System.Drawing.SystemColors.Window
        Me.txtBasicSalaryB.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBasicSalaryB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtBasicSalaryB.Location = New System.Drawing.Point(108, 94)
        Me.txtBasicSalaryB.MaxLength = 0
        Me.txtBasicSalaryB.Name = "txtBasicSalaryB"
        Me.txtBasicSalaryB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBasicSalaryB.Size = New System.Drawing.Size(60, 21)
        Me.txtBasicSalaryB.TabIndex = 116
        Me.txtBasicSalaryB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBasicSalaryA
        '
        Me.txtBasicSalaryA.AcceptsReturn = True
        Me.txtBasicSalaryA.BackColor = System.Drawing.SystemColors.Window
        Me.txtBasicSalaryA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBasicSalaryA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtBasicSalaryA.Location = New System.Drawing.Point(109, 67)
        Me.txtBasicSalaryA.MaxLength = 0
        Me.txtBasicSalaryA.Name = "txtBasicSalaryA"
        Me.txtBasicSalaryA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBasicSalaryA.Size = New System.Drawing.Size(60, 21)
        Me.txtBasicSalaryA.TabIndex = 112
        Me.txtBasicSalaryA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblBasicSalary1Name
        '
        Me.lblBasicSalary1Name.AutoSize = True
        Me.lblBasicSalary1Name.BackColor = System.Drawing.Color.Transparent
        Me.lblBasicSalary1Name.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBasicSalary1Name.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBasicSalary1Name.Location = New System.Drawing.Point(25, 73)
        Me.lblBasicSalary1Name.Name = "lblBasicSalary1Name"
        Me.lblBasicSalary1Name.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBasicSalary1Name.Size = New System.Drawing.Size(65, 12)
        Me.lblBasicSalary1Name.TabIndex = 111
        Me.lblBasicSalary1Name.Text = "基本底薪1:"
        '
        '_Lbl_44
        '
        Me._Lbl_44.AutoSize = True
        Me._Lbl_44.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_44.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_44.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_44.Location = New System.Drawing.Point(25, 22)
        Me._Lbl_44.Name = "_Lbl_44"
        Me._Lbl_44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_44.Size = New System.Drawing.Size(59, 12)
        Me._Lbl_44.TabIndex = 107
        Me._Lbl_44.Text = "计薪类型:"
        '
        'lblBasicSalary3Name
        '
        Me.lblBasicSalary3Name.AutoSize = True
        Me.lblBasicSalary3Name.BackColor = System.Drawing.Color.Transparent
        Me.lblBasicSalary3Name.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBasicSalary3Name.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBasicSalary3Name.Location = New System.Drawing.Point(25, 126)
        Me.lblBasicSalary3Name.Name = "lblBasicSalary3Name"
        Me.lblBasicSalary3Name.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBasicSalary3Name.Size = New System.Drawing.Size(65, 12)
        Me.lblBasicSalary3Name.TabIndex = 119
        Me.lblBasicSalary3Name.Text = "基本底薪3:"
        '
        'lblBasicSalary2Name
        '
        Me.lblBasicSalary2Name.AutoSize = True
        Me.lblBasicSalary2Name.BackColor = System.Drawing.Color.Transparent
        Me.lblBasicSalary2Name.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBasicSalary2Name.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBasicSalary2Name.Location = New System.Drawing.Point(25, 99)
        Me.lblBasicSalary2Name.Name = "lblBasicSalary2Name"
        Me.lblBasicSalary2Name.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBasicSalary2Name.Size = New System.Drawing.Size(65, 12)
        Me.lblBasicSalary2Name.TabIndex = 115
        Me.lblBasicSalary2Name.Text = "基本底薪2:"
        '
        'txtDept
        '
        Me.txtDept.BackColor = System.Drawing.SystemColors.Window
        Me.txtDept.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtDept.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDept.Location = New System.Drawing.Point(75, 18)
        Me.txtDept.Name = "txtDept"
        Me.txtDept.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDept.Size = New System.Drawing.Size(152, 20)
        Me.txtDept.TabIndex = 198
        '
        'txtSalType
        '
        Me.txtSalType.BackColor = System.Drawing.SystemColors.Window
        Me.txtSalType.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtSalType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSalType.Location = New System.Drawing.Point(109, 14)
        Me.txtSalType.Name = "txtSalType"
        Me.txtSalType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSalType.Size = New System.Drawing.Size(74, 20)
        Me.txtSalType.TabIndex = 108
        '
        'txtBasicSalaryD2
        '
        Me.txtBasicSalaryD2.AcceptsReturn = True
        Me.txtBasicSalaryD2.BackColor = System.Drawing.SystemColors.Window
        Me.txtBasicSalaryD2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBasicSalaryD2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtBasicSalaryD2.Location = New System.Drawing.Point(341, 149)
        Me.txtBasicSalaryD2.MaxLength = 0
        Me.txtBasicSalaryD2.Name = "txtBasicSalaryD2"
        Me.txtBasicSalaryD2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBasicSalaryD2.Size = New System.Drawing.Size(60, 21)
        Me.txtBasicSalaryD2.TabIndex = 240
        Me.txtBasicSalaryD2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkUnionist
        '
        Me.chkUnionist.AutoSize = True
        Me.chkUnionist.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUnionist.Location = New System.Drawing.Point(115, 117)
        Me.chkUnionist.Name = "chkUnionist"
        Me.chkUnionist.Size = New System.Drawing.Size(15, 14)
        Me.chkUnionist.TabIndex = 53
        Me.chkUnionist.UseVisualStyleBackColor = True
        '
        'txtAgedInsu
        '
        Me.txtAgedInsu.AcceptsReturn = True
        Me.txtAgedInsu.BackColor = System.Drawing.SystemColors.Window
        Me.txtAgedInsu.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAgedInsu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtAgedInsu.Location = New System.Drawing.Point(316, 22)
        Me.txtAgedInsu.MaxLength = 0
        Me.txtAgedInsu.Name = "txtAgedInsu"
        Me.txtAgedInsu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAgedInsu.Size = New System.Drawing.Size(81, 21)
        Me.txtAgedInsu.TabIndex = 64
        '
        'txtCureInsu
        '
        Me.txtCureInsu.AcceptsReturn = True
        Me.txtCureInsu.BackColor = System.Drawing.SystemColors.Window
        Me.txtCureInsu.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCureInsu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtCureInsu.Location = New System.Drawing.Point(505, 18)
        Me.txtCureInsu.MaxLength = 0
        Me.txtCureInsu.Name = "txtCureInsu"
        Me.txtCureInsu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCureInsu.Size = New System.Drawing.Size(81, 21)
        Me.txtCureInsu.TabIndex = 66
        '
        'txtCardId
        '
        Me.txtCardId.AcceptsReturn = True
        Me.txtCardId.BackColor = System.Drawing.SystemColors.Window
        Me.txtCardId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCardId.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtCardId.Location = New System.Drawing.Point(115, 51)
        Me.txtCardId.MaxLength = 0
        Me.txtCardId.Name = "txtCardId"
        Me.txtCardId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCardId.Size = New System.Drawing.Size(158, 21)
        Me.txtCardId.TabIndex = 68
        '
        '_Lbl_43
        '
        Me._Lbl_43.AutoSize = True
        Me._Lbl_43.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_43.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_43.Font = New System.Drawing.Font("宋体", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me._Lbl_43.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_43.Location = New System.Drawing.Point(510, 25)
        Me._Lbl_43.Name = "_Lbl_43"
        Me._Lbl_43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_43.Size = New System.Drawing.Size(20, 13)
        Me._Lbl_43.TabIndex = 44
        Me._Lbl_43.Text = "年"
        '
        'txtPartyDate
        '
        Me.txtPartyDate.AcceptsReturn = True
        Me.txtPartyDate.BackColor = System.Drawing.SystemColors.Window
        Me.txtPartyDate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPartyDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtPartyDate.Location = New System.Drawing.Point(316, 143)
        Me.txtPartyDate.MaxLength = 0
        Me.txtPartyDate.Name = "txtPartyDate"
        Me.txtPartyDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPartyDate.Size = New System.Drawing.Size(81, 21)
        Me.txtPartyDate.TabIndex = 59
        '
        'txtUnionistDate
        '
        Me.txtUnionistDate.AcceptsReturn = True
        Me.txtUnionistDate.BackColor = System.Drawing.SystemColors.Window
        Me.txtUnionistDate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUnionistDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtUnionistDate.Location = New System.Drawing.Point(316, 113)
        Me.txtUnionistDate.MaxLength = 0
        Me.txtUnionistDate.Name = "txtUnionistDate"
        Me.txtUnionistDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUnionistDate.Size = New System.Drawing.Size(81, 21)
        Me.txtUnionistDate.TabIndex = 55
        '
        'txtInjuryInsu
        '
        Me.txtInjuryInsu.AcceptsReturn = True
        Me.txtInjuryInsu.BackColor = System.Drawing.SystemColors.Window
        Me.txtInjuryInsu.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInjuryInsu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtInjuryInsu.Location = New System.Drawing.Point(115, 22)
        Me.txtInjuryInsu.MaxLength = 0
        Me.txtInjuryInsu.Name = "txtInjuryInsu"
        Me.txtInjuryInsu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInjuryInsu.Size = New System.Drawing.Size(81, 21)
        Me.txtInjuryInsu.TabIndex = 62
        '
        'txtLeagueDate
        '
        Me.txtLeagueDate.AcceptsReturn = True
        Me.txtLeagueDate.BackColor = System.Drawing.SystemColors.Window
        Me.txtLeagueDate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLeagueDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtLeagueDate.Location = New System.Drawing.Point(115, 143)
        Me.txtLeagueDate.MaxLength = 0
        Me.txtLeagueDate.Name = "txtLeagueDate"
        Me.txtLeagueDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLeagueDate.Size = New System.Drawing.Size(81, 21)
        Me.txtLeagueDate.TabIndex = 57
        '
        '_Lbl_46
        '
        Me._Lbl_46.AutoSize = True
        Me._Lbl_46.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_46.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_46.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_46.Location = New System.Drawing.Point(20, 54)
        Me._Lbl_46.Name = "_Lbl_46"
        Me._Lbl_46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_46.Size = New System.Drawing.Size(77, 12)
        Me._Lbl_46.TabIndex = 67
        Me._Lbl_46.Text = "社补IC卡号："
        '
        '_Lbl_50
        '
        Me._Lbl_50.AutoSize = True
        Me._Lbl_50.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_50.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_50.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_50.Location = New System.Drawing.Point(225, 147)
        Me._Lbl_50.Name = "_Lbl_50"
        Me._Lbl_50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_50.Size = New System.Drawing.Size(65, 12)
        Me._Lbl_50.TabIndex = 58
        Me._Lbl_50.Text = "入党日期："
        '
        '_Lbl_40
        '
        Me._Lbl_40.AutoSize = True
        Me._Lbl_40.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_40.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_40.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_40.Location = New System.Drawing.Point(425, 25)
        Me._Lbl_40.Name = "_Lbl_40"
        Me._Lbl_40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_40.Size = New System.Drawing.Size(77, 12)
        Me._Lbl_40.TabIndex = 65
        Me._Lbl_40.Text = "医疗保险期："
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkDormKey)
        Me.GroupBox2.Controls.Add(Me.txtSetNo)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtBedNo)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtLiveOut)
        Me.GroupBox2.Controls.Add(Me.txtDormNo)
        Me.GroupBox2.Controls.Add(Me.txtTakeNo)
        Me.GroupBox2.Controls.Add(Me.txtStoreNo)
        Me.GroupBox2.Controls.Add(Me.txtLiveIn)
        Me.GroupBox2.Controls.Add(Me._Lbl_36)
        Me.GroupBox2.Controls.Add(Me._Lbl_35)
        Me.GroupBox2.Controls.Add(Me._Lbl_25)
        Me.GroupBox2.Controls.Add(Me._Lbl_24)
        Me.GroupBox2.Controls.Add(Me._Lbl_23)
        Me.GroupBox2.Controls.Add(Me._Lbl_22)
        Me.GroupBox2.Controls.Add(Me.txtEnterDate)
        Me.GroupBox2.Controls.Add(Me.txtEnterDate2)
        Me.GroupBox2.Controls.Add(Me.txtTestDate)
        Me.GroupBox2.Controls.Add(Me._Lbl_56)
        Me.GroupBox2.Controls.Add(Me._Lbl_14)
        Me.GroupBox2.Controls.Add(Me._Lbl_51)
        Me.GroupBox2.Location = New System.Drawing.Point(10, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(672, 138)
        Me.GroupBox2.TabIndex = 14
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "入职情况表"
        '
        'chkDormKey
        '
        Me.chkDormKey.AutoSize = True
        Me.chkDormKey.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDormKey.Location = New System.Drawing.Point(117, 83)
        Me.chkDormKey.Name = "chkDormKey"
        Me.chkDormKey.Size = New System.Drawing.Size(15, 14)
        Me.chkDormKey.TabIndex = 26
        Me.chkDormKey.UseVisualStyleBackColor = True
        '
        'txtSetNo
        '
        Me.txtSetNo.AcceptsReturn = True
        Me.txtSetNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtSetNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSetNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSetNo.Location = New System.Drawing.Point(506, 108)
        Me.txtSetNo.MaxLength = 0
        Me.txtSetNo.Name = "txtSetNo"
        Me.txtSetNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSetNo.Size = New System.Drawing.Size(80, 21)
        Me.txtSetNo.TabIndex = 36
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(425, 111)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(83, 12)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = "其他储柜编号:"
        '
        'txtBedNo
        '
        Me.txtBedNo.AcceptsReturn = True
        Me.txtBedNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtBedNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBedNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtBedNo.Location = New System.Drawing.Point(506, 78)
        Me.txtBedNo.MaxLength = 0
        Me.txtBedNo.Name = "txtBedNo"
        Me.txtBedNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBedNo.Size = New System.Drawing.Size(80, 21)
        Me.txtBedNo.TabIndex = 30
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(425, 81)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(53, 12)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "床位号："
        '
        'txtLiveOut
        '
        Me.txtLiveOut.AcceptsReturn = True
        Me.txtLiveOut.BackColor = System.Drawing.SystemColors.Window
        Me.txtLiveOut.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLiveOut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtLiveOut.Location = New System.Drawing.Point(316, 50)
        Me.txtLiveOut.MaxLength = 0
        Me.txtLiveOut.Name = "txtLiveOut"
        Me.txtLiveOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLiveOut.Size = New System.Drawing.Size(81, 21)
        Me.txtLiveOut.TabIndex = 24
        '
        'txtDormNo
        '
        Me.txtDormNo.AcceptsReturn = True
        Me.txtDormNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtDormNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDormNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDormNo.Location = New System.Drawing.Point(316, 78)
        Me.txtDormNo.MaxLength = 0
        Me.txtDormNo.Name = "txtDormNo"
        Me.txtDormNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDormNo.Size = New System.Drawing.Size(80, 21)
        Me.txtDormNo.TabIndex = 28
        '
        'txtTakeNo
        '
        Me.txtTakeNo.AcceptsReturn = True
        Me.txtTakeNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtTakeNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTakeNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtTakeNo.Location = New System.Drawing.Point(316, 108)
        Me.txtTakeNo.MaxLength = 0
        Me.txtTakeNo.Name = "txtTakeNo"
        Me.txtTakeNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTakeNo.Size = New System.Drawing.Size(80, 21)
        Me.txtTakeNo.TabIndex = 34
        '
        'txtStoreNo
        '
        Me.txtStoreNo.AcceptsReturn = True
        Me.txtStoreNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtStoreNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStoreNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtStoreNo.Location = New System.Drawing.Point(115, 108)
        Me.txtStoreNo.MaxLength = 0
        Me.txtStoreNo.Name = "txtStoreNo"
        Me.txtStoreNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStoreNo.Size = New System.Drawing.Size(80, 21)
        Me.txtStoreNo.TabIndex = 32
        '
        'txtLiveIn
        '
        Me.txtLiveIn.AcceptsReturn = True
        Me.txtLiveIn.BackColor = System.Drawing.SystemColors.Window
        Me.txtLiveIn.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLiveIn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtLiveIn.Location = New System.Drawing.Point(115, 50)
        Me.txtLiveIn.MaxLength = 0
        Me.txtLiveIn.Name = "txtLiveIn"
        Me.txtLiveIn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLiveIn.Size = New System.Drawing.Size(81, 21)
        Me.txtLiveIn.TabIndex = 22
        '
        '_Lbl_36
        '
        Me._Lbl_36.AutoSize = True
        Me._Lbl_36.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_36.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_36.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_36.Location = New System.Drawing.Point(17, 111)
        Me._Lbl_36.Name = "_Lbl_36"
        Me._Lbl_36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_36.Size = New System.Drawing.Size(95, 12)
        Me._Lbl_36.TabIndex = 31
        Me._Lbl_36.Text = "车间储物柜编号:"
        '
        '_Lbl_35
        '
        Me._Lbl_35.AutoSize = True
        Me._Lbl_35.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_35.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_35.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_35.Location = New System.Drawing.Point(225, 111)
        Me._Lbl_35.Name = "_Lbl_35"
        Me._Lbl_35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_35.Size = New System.Drawing.Size(95, 12)
        Me._Lbl_35.TabIndex = 33
        Me._Lbl_35.Text = "外宿储物柜编号:"
        '
        '_Lbl_25
        '
        Me._Lbl_25.AutoSize = True
        Me._Lbl_25.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_25.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_25.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_25.Location = New System.Drawing.Point(17, 55)
        Me._Lbl_25.Name = "_Lbl_25"
        Me._Lbl_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_25.Size = New System.Drawing.Size(65, 12)
        Me._Lbl_25.TabIndex = 21
        Me._Lbl_25.Text = "入宿日期："
        '
        '_Lbl_24
        '
        Me._Lbl_24.AutoSize = True
        Me._Lbl_24.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_24.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_24.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_24.Location = New System.Drawing.Point(17, 81)
        Me._Lbl_24.Name = "_Lbl_24"
        Me._Lbl_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_24.Size = New System.Drawing.Size(77, 12)
        Me._Lbl_24.TabIndex = 25
        Me._Lbl_24.Text = "有宿舍锁匙："
        '
        '_Lbl_23
        '
        Me._Lbl_23.AutoSize = True
        Me._Lbl_23.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_23.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_23.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_23.Location = New System.Drawing.Point(225, 81)
        Me._Lbl_23.Name = "_Lbl_23"
        Me._Lbl_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_23.Size = New System.Drawing.Size(65, 12)
        Me._Lbl_23.TabIndex = 27
        Me._Lbl_23.Text = "宿舍编号："
        '
        '_Lbl_22
        '
        Me._Lbl_22.AutoSize = True
        Me._Lbl_22.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_22.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_22.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_22.Location = New System.Drawing.Point(225, 55)
        Me._Lbl_22.Name = "_Lbl_22"
        Me._Lbl_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_22.Size = New System.Drawing.Size(65, 12)
        Me._Lbl_22.TabIndex = 23
        Me._Lbl_22.Text = "退宿日期："
        '
        'txtEnterDate
        '
        Me.txtEnterDate.AcceptsReturn = True
        Me.txtEnterDate.BackColor = System.Drawing.SystemColors.Window
        Me.txtEnterDate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEnterDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtEnterDate.Location = New System.Drawing.Point(115, 19)
        Me.txtEnterDate.MaxLength = 0
        Me.txtEnterDate.Name = "txtEnterDate"
        Me.txtEnterDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEnterDate.Size = New System.Drawing.Size(81, 21)
        Me.txtEnterDate.TabIndex = 16
        '
        'txtEnterDate2
        '
        Me.txtEnterDate2.AcceptsReturn = True
        Me.txtEnterDate2.BackColor = System.Drawing.SystemColors.Window
        Me.txtEnterDate2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEnterDate2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtEnterDate2.Location = New System.Drawing.Point(506, 19)
        Me.txtEnterDate2.MaxLength = 0
        Me.txtEnterDate2.Name = "txtEnterDate2"
        Me.txtEnterDate2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEnterDate2.Size = New System.Drawing.Size(88, 21)
        Me.txtEnterDate2.TabIndex = 20
        '
        'txtTestDate
        '
        Me.txtTestDate.AcceptsReturn = True
        Me.txtTestDate.BackColor = System.Drawing.SystemColors.Window
        Me.txtTestDate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTestDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtTestDate.Location = New System.Drawing.Point(316, 19)
        Me.txtTestDate.MaxLength = 0
        Me.txtTestDate.Name = "txtTestDate"
        Me.txtTestDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTestDate.Size = New System.Drawing.Size(81, 21)
        Me.txtTestDate.TabIndex = 18
        '
        '_Lbl_56
        '
        Me._Lbl_56.AutoSize = True
        Me._Lbl_56.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_56.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_56.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_56.Location = New System.Drawing.Point(425, 24)
        Me._Lbl_56.Name = "_Lbl_56"
        Me._Lbl_56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_56.Size = New System.Drawing.Size(71, 12)
        Me._Lbl_56.TabIndex = 19
        Me._Lbl_56.Text = "入职日期B："
        '
        '_Lbl_14
        '
        Me._Lbl_14.AutoSize = True
        Me._Lbl_14.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_14.Location = New System.Drawing.Point(17, 24)
        Me._Lbl_14.Name = "_Lbl_14"
        Me._Lbl_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_14.Size = New System.Drawing.Size(65, 12)
        Me._Lbl_14.TabIndex = 15
        Me._Lbl_14.Text = "入职日期："
        '
        '_Lbl_51
        '
        Me._Lbl_51.AutoSize = True
        Me._Lbl_51.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_51.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_51.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_51.Location = New System.Drawing.Point(225, 24)
        Me._Lbl_51.Name = "_Lbl_51"
        Me._Lbl_51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_51.Size = New System.Drawing.Size(95, 12)
        Me._Lbl_51.TabIndex = 17
        Me._Lbl_51.Text = "试用期到期日期:"
        '
        '_Lbl_39
        '
        Me._Lbl_39.AutoSize = True
        Me._Lbl_39.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_39.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_39.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_39.Location = New System.Drawing.Point(225, 27)
        Me._Lbl_39.Name = "_Lbl_39"
        Me._Lbl_39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_39.Size = New System.Drawing.Size(77, 12)
        Me._Lbl_39.TabIndex = 63
        Me._Lbl_39.Text = "养老保险期："
        '
        '_Lbl_49
        '
        Me._Lbl_49.AutoSize = True
        Me._Lbl_49.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_49.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_49.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_49.Location = New System.Drawing.Point(20, 147)
        Me._Lbl_49.Name = "_Lbl_49"
        Me._Lbl_49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_49.Size = New System.Drawing.Size(65, 12)
        Me._Lbl_49.TabIndex = 56
        Me._Lbl_49.Text = "入团日期："
        '
        '_Lbl_38
        '
        Me._Lbl_38.AutoSize = True
        Me._Lbl_38.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_38.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_38.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_38.Location = New System.Drawing.Point(17, 27)
        Me._Lbl_38.Name = "_Lbl_38"
        Me._Lbl_38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_38.Size = New System.Drawing.Size(77, 12)
        Me._Lbl_38.TabIndex = 61
        Me._Lbl_38.Text = "工伤保险期："
        '
        '_Lbl_48
        '
        Me._Lbl_48.AutoSize = True
        Me._Lbl_48.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_48.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_48.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_48.Location = New System.Drawing.Point(225, 116)
        Me._Lbl_48.Name = "_Lbl_48"
        Me._Lbl_48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_48.Size = New System.Drawing.Size(65, 12)
        Me._Lbl_48.TabIndex = 54
        Me._Lbl_48.Text = "入会日期："
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtInjuryInsu)
        Me.GroupBox4.Controls.Add(Me.txtCardId)
        Me.GroupBox4.Controls.Add(Me.txtCureInsu)
        Me.GroupBox4.Controls.Add(Me.txtAgedInsu)
        Me.GroupBox4.Controls.Add(Me._Lbl_46)
        Me.GroupBox4.Controls.Add(Me._Lbl_40)
        Me.GroupBox4.Controls.Add(Me._Lbl_39)
        Me.GroupBox4.Controls.Add(Me._Lbl_38)
        Me.GroupBox4.Location = New System.Drawing.Point(10, 330)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(672, 83)
        Me.GroupBox4.TabIndex = 60
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "参保信息"
        '
        '_Lbl_26
        '
        Me._Lbl_26.AutoSize = True
        Me._Lbl_26.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_26.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_26.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_26.Location = New System.Drawing.Point(20, 119)
        Me._Lbl_26.Name = "_Lbl_26"
        Me._Lbl_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_26.Size = New System.Drawing.Size(83, 12)
        Me._Lbl_26.TabIndex = 52
        Me._Lbl_26.Text = "是否工会成员:"
        '
        'txtPermitReqDate
        '
        Me.txtPermitReqDate.AcceptsReturn = True
        Me.txtPermitReqDate.BackColor = System.Drawing.SystemColors.Window
        Me.txtPermitReqDate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPermitReqDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtPermitReqDate.Location = New System.Drawing.Point(115, 86)
        Me.txtPermitReqDate.MaxLength = 0
        Me.txtPermitReqDate.Name = "txtPermitReqDate"
        Me.txtPermitReqDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPermitReqDate.Size = New System.Drawing.Size(81, 21)
        Me.txtPermitReqDate.TabIndex = 49
        '
        'txtPermit
        '
        Me.txtPermit.AcceptsReturn = True
        Me.txtPermit.BackColor = System.Drawing.SystemColors.Window
        Me.txtPermit.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPermit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtPermit.Location = New System.Drawing.Point(316, 86)
        Me.txtPermit.MaxLength = 0
        Me.txtPermit.Name = "txtPermit"
        Me.txtPermit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPermit.Size = New System.Drawing.Size(81, 21)
        Me.txtPermit.TabIndex = 51
        '
        'txtShack
        '
        Me.txtShack.AcceptsReturn = True
        Me.txtShack.BackColor = System.Drawing.SystemColors.Window
        Me.txtShack.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtShack.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtShack.Location = New System.Drawing.Point(115, 53)
        Me.txtShack.MaxLength = 0
        Me.txtShack.Name = "txtShack"
        Me.txtShack.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtShack.Size = New System.Drawing.Size(81, 21)
        Me.txtShack.TabIndex = 47
        '
        '_Lbl_58
        '
        Me._Lbl_58.AutoSize = True
        Me._Lbl_58.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_58.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_58.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_58.Location = New System.Drawing.Point(20, 90)
        Me._Lbl_58.Name = "_Lbl_58"
        Me._Lbl_58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_58.Size = New System.Drawing.Size(89, 12)
        Me._Lbl_58.TabIndex = 48
        Me._Lbl_58.Text = "就业证申请期："
        '
        'txtWorkNo
        '
        Me.txtWorkNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtWorkNo.Location = New System.Drawing.Point(274, 16)
        Me.txtWorkNo.Name = "txtWorkNo"
        Me.txtWorkNo.Size = New System.Drawing.Size(64, 21)
        Me.txtWorkNo.TabIndex = 200
        '
        '_Lbl_34
        '
        Me._Lbl_34.AutoSize = True
        Me._Lbl_34.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_34.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_34.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_34.Location = New System.Drawing.Point(20, 57)
        Me._Lbl_34.Name = "_Lbl_34"
        Me._Lbl_34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_34.Size = New System.Drawing.Size(89, 12)
        Me._Lbl_34.TabIndex = 46
        Me._Lbl_34.Text = "居住证有效期："
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.chkUnionist)
        Me.GroupBox5.Controls.Add(Me._Lbl_43)
        Me.GroupBox5.Controls.Add(Me.txtPartyDate)
        Me.GroupBox5.Controls.Add(Me.txtUnionistDate)
        Me.GroupBox5.Controls.Add(Me.txtLeagueDate)
        Me.GroupBox5.Controls.Add(Me._Lbl_50)
        Me.GroupBox5.Controls.Add(Me._Lbl_49)
        Me.GroupBox5.Controls.Add(Me._Lbl_48)
        Me.GroupBox5.Controls.Add(Me._Lbl_26)
        Me.GroupBox5.Controls.Add(Me.txtPermitReqDate)
        Me.GroupBox5.Controls.Add(Me.txtPermit)
        Me.GroupBox5.Controls.Add(Me.txtShack)
        Me.GroupBox5.Controls.Add(Me._Lbl_58)
        Me.GroupBox5.Controls.Add(Me._Lbl_34)
        Me.GroupBox5.Controls.Add(Me._Lbl_33)
        Me.GroupBox5.Controls.Add(Me.txtComLimit)
        Me.GroupBox5.Controls.Add(Me.txtComStop)
        Me.GroupBox5.Controls.Add(Me.txtComStart)
        Me.GroupBox5.Controls.Add(Me._Lbl_57)
        Me.GroupBox5.Controls.Add(Me._Lbl_28)
        Me.GroupBox5.Controls.Add(Me._Lbl_42)
        Me.GroupBox5.Controls.Add(Me._Lbl_41)
        Me.GroupBox5.Location = New System.Drawing.Point(10, 149)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(672, 177)
        Me.GroupBox5.TabIndex = 37
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "合同相关信息"
        '
        '_Lbl_33
        '
        Me._Lbl_33.AutoSize = True
        Me._Lbl_33.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_33.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_33.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_33.Location = New System.Drawing.Point(225, 90)
        Me._Lbl_33.Name = "_Lbl_33"
        Me._Lbl_33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_33.Size = New System.Drawing.Size(89, 12)
        Me._Lbl_33.TabIndex = 50
        Me._Lbl_33.Text = "就业证有效期："
        '
        'txtComLimit
        '
        Me.txtComLimit.AcceptsReturn = True
        Me.txtComLimit.BackColor = System.Drawing.SystemColors.Window
        Me.txtComLimit.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtComLimit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtComLimit.Location = New System.Drawing.Point(474, 22)
        Me.txtComLimit.MaxLength = 0
        Me.txtComLimit.Name = "txtComLimit"
        Me.txtComLimit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtComLimit.Size = New System.Drawing.Size(30, 21)
        Me.txtComLimit.TabIndex = 43
        Me.txtComLimit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtComStop
        '
        Me.txtComStop.AcceptsReturn = True
        Me.txtComStop.BackColor = System.Drawing.SystemColors.Window
        Me.txtComStop.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtComStop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtComStop.Location = New System.Drawing.Point(316, 22)
        Me.txtComStop.MaxLength = 0
        Me.txtComStop.Name = "txtComStop"
        Me.txtComStop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtComStop.Size = New System.Drawing.Size(81, 21)
        Me.txtComStop.TabIndex = 41
        '
        'txtComStart
        '
        Me.txtComStart.AcceptsReturn = True
        Me.txtComStart.BackColor = System.Drawing.SystemColors.Window
        Me.txtComStart.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtComStart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtComStart.Location = New System.Drawing.Point(115, 22)
        Me.txtComStart.MaxLength = 0
        Me.txtComStart.Name = "txtComStart"
        Me.txtComStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtComStart.Size = New System.Drawing.Size(81, 21)
        Me.txtComStart.TabIndex = 39
        '
        '_Lbl_57
        '
        Me._Lbl_57.AutoSize = True
        Me._Lbl_57.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_57.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_57.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_57.Location = New System.Drawing.Point(536, 25)
        Me._Lbl_57.Name = "_Lbl_57"
        Me._Lbl_57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_57.Size = New System.Drawing.Size(65, 12)
        Me._Lbl_57.TabIndex = 45
        Me._Lbl_57.Text = "签约次数："
        '
        '_Lbl_28
        '
        Me._Lbl_28.AutoSize = True
        Me._Lbl_28.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_28.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_28.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_28.Location = New System.Drawing.Point(425, 25)
        Me._Lbl_28.Name = "_Lbl_28"
        Me._Lbl_28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_28.Size = New System.Drawing.Size(53, 12)
        Me._Lbl_28.TabIndex = 42
        Me._Lbl_28.Text = "合同期："
        '
        '_Lbl_42
        '
        Me._Lbl_42.AutoSize = True
        Me._Lbl_42.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_42.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_42.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_42.Location = New System.Drawing.Point(225, 28)
        Me._Lbl_42.Name = "_Lbl_42"
        Me._Lbl_42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_42.Size = New System.Drawing.Size(77, 12)
        Me._Lbl_42.TabIndex = 40
        Me._Lbl_42.Text = "合同结束期："
        '
        '_Lbl_41
        '
        Me._Lbl_41.AutoSize = True
        Me._Lbl_41.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_41.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_41.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_41.Location = New System.Drawing.Point(17, 26)
        Me._Lbl_41.Name = "_Lbl_41"
        Me._Lbl_41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_41.Size = New System.Drawing.Size(77, 12)
        Me._Lbl_41.TabIndex = 38
        Me._Lbl_41.Text = "合同起始期："
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(746, 420)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "员工基本信息"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(9, 50)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(754, 445)
        Me.TabControl1.TabIndex = 206
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 21)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(746, 420)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "员工个人信息"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox9)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtPhone)
        Me.GroupBox1.Controls.Add(Me.txtLicenseCode)
        Me.GroupBox1.Controls.Add(Me.txtLicense)
        Me.GroupBox1.Controls.Add(Me.txtIdValidity)
        Me.GroupBox1.Controls.Add(Me.txtBorn)
        Me.GroupBox1.Controls.Add(Me.txtPost)
        Me.GroupBox1.Controls.Add(Me.txtId)
        Me.GroupBox1.Controls.Add(Me.txtTel)
        Me.GroupBox1.Controls.Add(Me.txtAddress)
        Me.GroupBox1.Controls.Add(Me.txtSex)
        Me.GroupBox1.Controls.Add(Me.txtWed)
        Me.GroupBox1.Controls.Add(Me.txtWedValidity)
        Me.GroupBox1.Controls.Add(Me.txtClan)
        Me.GroupBox1.Controls.Add(Me.txtNative)
        Me.GroupBox1.Controls.Add(Me.txtDegree)
        Me.GroupBox1.Controls.Add(Me.txtNativeType)
        Me.GroupBox1.Controls.Add(Me._Lbl_62)
        Me.GroupBox1.Controls.Add(Me._Lbl_45)
        Me.GroupBox1.Controls.Add(Me._Lbl_29)
        Me.GroupBox1.Controls.Add(Me._Lbl_4)
        Me.GroupBox1.Controls.Add(Me._Lbl_5)
        Me.GroupBox1.Controls.Add(Me._Lbl_6)
        Me.GroupBox1.Controls.Add(Me._Lbl_7)
        Me.GroupBox1.Controls.Add(Me._Lbl_8)
        Me.GroupBox1.Controls.Add(Me._Lbl_9)
        Me.GroupBox1.Controls.Add(Me._Lbl_10)
        Me.GroupBox1.Controls.Add(Me._Lbl_11)
        Me.GroupBox1.Controls.Add(Me._Lbl_12)
        Me.GroupBox1.Controls.Add(Me._Lbl_13)
        Me.GroupBox1.Controls.Add(Me._Lbl_54)
        Me.GroupBox1.Controls.Add(Me._Lbl_55)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(672, 408)
        Me.GroupBox1.TabIndex = 69
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "个人信息"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.picProgress)
        Me.GroupBox9.Controls.Add(Me.pic1)
        Me.GroupBox9.Controls.Add(Me.txtFileName1)
        Me.GroupBox9.Controls.Add(Me.btnOpen)
        Me.GroupBox9.Location = New System.Drawing.Point(533, 15)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(133, 220)
        Me.GroupBox9.TabIndex = 266
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "员工相片"
        '
        'pic1
        '
        Me.pic1.ImageLocation = ""
        Me.pic1.Location = New System.Drawing.Point(10, 48)
        Me.pic1.Name = "pic1"
        Me.pic1.Size = New System.Drawing.Size(117, 166)
        Me.pic1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic1.TabIndex = 155
        Me.pic1.TabStop = False
        '
        'txtFileName1
        '
        Me.txtFileName1.Location = New System.Drawing.Point(9, 21)
        Me.txtFileName1.Name = "txtFileName1"
        Me.txtFileName1.Size = New System.Drawing.Size(73, 21)
        Me.txtFileName1.TabIndex = 152
        '
        'btnOpen
        '
        Me.btnOpen.BackColor = System.Drawing.Color.Transparent
        Me.btnOpen.Image = My.Resources.Resources.openfolder
        Me.btnOpen.Location = New System.Drawing.Point(88, 23)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(35, 19)
        Me.btnOpen.TabIndex = 151
        Me.btnOpen.UseVisualStyleBackColor = False
        '
        '_Lbl_13
        '
        Me._Lbl_13.AutoSize = True
        Me._Lbl_13.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_13.Location = New System.Drawing.Point(24, 262)
        Me._Lbl_13.Name = "_Lbl_13"
        Me._Lbl_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_13.Size = New System.Drawing.Size(95, 12)
        Me._Lbl_13.TabIndex = 90
        Me._Lbl_13.Text = "联系电话/手机："
        '
        '_Lbl_54
        '
        Me._Lbl_54.AutoSize = True
        Me._Lbl_54.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_54.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_54.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_54.Location = New System.Drawing.Point(22, 322)
        Me._Lbl_54.Name = "_Lbl_54"
        Me._Lbl_54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_54.Size = New System.Drawing.Size(65, 12)
        Me._Lbl_54.TabIndex = 96
        Me._Lbl_54.Text = "常住地址："
        '
        '_Lbl_55
        '
        Me._Lbl_55.AutoSize = True
        Me._Lbl_55.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_55.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_55.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_55.Location = New System.Drawing.Point(23, 73)
        Me._Lbl_55.Name = "_Lbl_55"
        Me._Lbl_55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_55.Size = New System.Drawing.Size(59, 12)
        Me._Lbl_55.TabIndex = 74
        Me._Lbl_55.Text = "户口性质:"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox7)
        Me.TabPage3.Controls.Add(Me.GroupBox6)
        Me.TabPage3.Controls.Add(Me.GroupBox3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 21)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(746, 420)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "员工简历信息"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.txtRemk)
        Me.GroupBox7.Location = New System.Drawing.Point(11, 285)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(672, 130)
        Me.GroupBox7.TabIndex = 104
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "个人说明"
        '
        'txtRemk
        '
        Me.txtRemk.Location = New System.Drawing.Point(9, 15)
        Me.txtRemk.Multiline = True
        Me.txtRemk.Name = "txtRemk"
        Me.txtRemk.Size = New System.Drawing.Size(660, 112)
        Me.txtRemk.TabIndex = 105
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtJobRemk)
        Me.GroupBox6.Location = New System.Drawing.Point(10, 144)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(672, 130)
        Me.GroupBox6.TabIndex = 102
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "工作简历说明"
        '
        'txtJobRemk
        '
        Me.txtJobRemk.Location = New System.Drawing.Point(9, 15)
        Me.txtJobRemk.Multiline = True
        Me.txtJobRemk.Name = "txtJobRemk"
        Me.txtJobRemk.Size = New System.Drawing.Size(661, 112)
        Me.txtJobRemk.TabIndex = 103
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtDegreeRemk)
        Me.GroupBox3.Location = New System.Drawing.Point(10, 7)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(672, 130)
        Me.GroupBox3.TabIndex = 100
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "学历说明"
        '
        'txtDegreeRemk
        '
        Me.txtDegreeRemk.Location = New System.Drawing.Point(9, 14)
        Me.txtDegreeRemk.Multiline = True
        Me.txtDegreeRemk.Name = "txtDegreeRemk"
        Me.txtDegreeRemk.Size = New System.Drawing.Size(661, 112)
        Me.txtDegreeRemk.TabIndex = 101
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox8)
        Me.TabPage4.Location = New System.Drawing.Point(4, 21)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(746, 420)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "工资待遇信息"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.txtInsure2)
        Me.GroupBox8.Controls.Add(Me.txtBasicSalaryE2)
        Me.GroupBox8.Controls.Add(Me.txtBasicSalaryD2)
        Me.GroupBox8.Controls.Add(Me.txtCardNo2)
        Me.GroupBox8.Controls.Add(Me.txtCardNo)
        Me.GroupBox8.Controls.Add(Me.txtBasicSalaryC2)
        Me.GroupBox8.Controls.Add(Me.txtBasicSalaryB2)
        Me.GroupBox8.Controls.Add(Me.txtBasicSalaryA2)
        Me.GroupBox8.Controls.Add(Me.Label6)
        Me.GroupBox8.Controls.Add(Me.lblBasicSalary5Name2)
        Me.GroupBox8.Controls.Add(Me.lblBasicSalary4Name2)
        Me.GroupBox8.Controls.Add(Me.txtInsure)
        Me.GroupBox8.Controls.Add(Me.txtBasicSalaryE)
        Me.GroupBox8.Controls.Add(Me.Label16)
        Me.GroupBox8.Controls.Add(Me.lblBasicSalary5Name)
        Me.GroupBox8.Controls.Add(Me.txtBasicSalaryD)
        Me.GroupBox8.Controls.Add(Me.lblBasicSalary4Name)
        Me.GroupBox8.Controls.Add(Me.chkManager)
        Me.GroupBox8.Controls.Add(Me.Label15)
        Me.GroupBox8.Controls.Add(Me.chkAvoidRent)
        Me.GroupBox8.Controls.Add(Me.Label14)
        Me.GroupBox8.Controls.Add(Me.lblBasicSalary3Name2)
        Me.GroupBox8.Controls.Add(Me.lblBasicSalary2Name2)
        Me.GroupBox8.Controls.Add(Me.lblBasicSalary1Name2)
        Me.GroupBox8.Controls.Add(Me.txtRent)
        Me.GroupBox8.Controls.Add(Me._Lbl_37)
        Me.GroupBox8.Controls.Add(Me.ChkIs10)
        Me.GroupBox8.Controls.Add(Me.txtIcId)
        Me.GroupBox8.Controls.Add(Me._Lbl_47)
        Me.GroupBox8.Controls.Add(Me.txtBankNo2)
        Me.GroupBox8.Controls.Add(Me.txtBankNo)
        Me.GroupBox8.Controls.Add(Me._Lbl_53)
        Me.GroupBox8.Controls.Add(Me._Lbl_52)
        Me.GroupBox8.Controls.Add(Me._Lbl_21)
        Me.GroupBox8.Controls.Add(Me._Lbl_20)
        Me.GroupBox8.Controls.Add(Me.txtBasicSalaryC)
        Me.GroupBox8.Controls.Add(Me.txtBasicSalaryB)
        Me.GroupBox8.Controls.Add(Me.lblBasicSalary3Name)
        Me.GroupBox8.Controls.Add(Me.lblBasicSalary2Name)
        Me.GroupBox8.Controls.Add(Me.txtSalType)
        Me.GroupBox8.Controls.Add(Me.txtBasicSalaryA)
        Me.GroupBox8.Controls.Add(Me._Lbl_44)
        Me.GroupBox8.Controls.Add(Me.lblBasicSalary1Name)
        Me.GroupBox8.Location = New System.Drawing.Point(10, 7)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(672, 392)
        Me.GroupBox8.TabIndex = 106
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "工资信息"
        '
        'txtInsure2
        '
        Me.txtInsure2.AcceptsReturn = True
        Me.txtInsure2.BackColor = System.Drawing.SystemColors.Window
        Me.txtInsure2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInsure2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtInsure2.Location = New System.Drawing.Point(341, 203)
        Me.txtInsure2.MaxLength = 0
        Me.txtInsure2.Name = "txtInsure2"
        Me.txtInsure2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInsure2.Size = New System.Drawing.Size(60, 21)
        Me.txtInsure2.TabIndex = 248
        Me.txtInsure2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBasicSalaryE2
        '
        Me.txtBasicSalaryE2.AcceptsReturn = True
        Me.txtBasicSalaryE2.BackColor = System.Drawing.SystemColors.Window
        Me.txtBasicSalaryE2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBasicSalaryE2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtBasicSalaryE2.Location = New System.Drawing.Point(341, 176)
        Me.txtBasicSalaryE2.MaxLength = 0
        Me.txtBasicSalaryE2.Name = "txtBasicSalaryE2"
        Me.txtBasicSalaryE2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBasicSalaryE2.Size = New System.Drawing.Size(60, 21)
        Me.txtBasicSalaryE2.TabIndex = 244
        Me.txtBasicSalaryE2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMsg
        '
        Me.lblMsg.AutoSize = True
        Me.lblMsg.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.DimGray
        Me.lblMsg.Location = New System.Drawing.Point(17, 508)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(57, 12)
        Me.lblMsg.TabIndex = 211
        Me.lblMsg.Text = "内容提示"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog"
        '
        'picProgress
        '
        Me.picProgress.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picProgress.Image = CType(resources.GetObject("picProgress.Image"), System.Drawing.Image)
        Me.picProgress.Location = New System.Drawing.Point(56, 110)
        Me.picProgress.Name = "picProgress"
        Me.picProgress.Size = New System.Drawing.Size(32, 32)
        Me.picProgress.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picProgress.TabIndex = 305
        Me.picProgress.TabStop = False
        Me.picProgress.Visible = False
        '
        'frmEmployeeAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(764, 533)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.tvPanel)
        Me.Controls.Add(Me.lblPos)
        Me.Controls.Add(Me.txtEname)
        Me.Controls.Add(Me.txtPos)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDept)
        Me.Controls.Add(Me.txtWorkNo)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.lblMsg)
        Me.MaximumSize = New System.Drawing.Size(772, 560)
        Me.Name = "frmEmployeeAdd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "编辑员工档案"
        Me.tvPanel.ResumeLayout(False)
        Me.tvPanel.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        CType(Me.pic1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.picProgress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
