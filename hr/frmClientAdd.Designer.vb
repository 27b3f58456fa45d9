<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClientAdd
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
        Me.tvPanel = New System.Windows.Forms.Panel
        Me.lblClose = New System.Windows.Forms.Label
        Me.lblOk = New System.Windows.Forms.Label
        Me.tv = New System.Windows.Forms.TreeView
        Me.txtSex = New System.Windows.Forms.ComboBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtTel = New System.Windows.Forms.TextBox
        Me.txtPos = New System.Windows.Forms.TextBox
        Me.lblBasicSalary3Name = New System.Windows.Forms.Label
        Me.lblBasicSalary2Name = New System.Windows.Forms.Label
        Me.txtContact = New System.Windows.Forms.TextBox
        Me.lblBasicSalary1Name = New System.Windows.Forms.Label
        Me.txtBank = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtBillNo = New System.Windows.Forms.TextBox
        Me.txtMsn = New System.Windows.Forms.TextBox
        Me.txtQQ = New System.Windows.Forms.TextBox
        Me.txtFaxNo = New System.Windows.Forms.TextBox
        Me.lblBasicSalary4Name2 = New System.Windows.Forms.Label
        Me.lblBasicSalary3Name2 = New System.Windows.Forms.Label
        Me.lblBasicSalary2Name2 = New System.Windows.Forms.Label
        Me.lblBasicSalary1Name2 = New System.Windows.Forms.Label
        Me.txtPhone = New System.Windows.Forms.TextBox
        Me.lblBasicSalary5Name = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.lblBasicSalary4Name = New System.Windows.Forms.Label
        Me._Lbl_46 = New System.Windows.Forms.Label
        Me.txtConame = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.lblMsg = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtShortName = New System.Windows.Forms.TextBox
        Me.txtClientType = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtCode = New System.Windows.Forms.TextBox
        Me.txtInternet = New System.Windows.Forms.TextBox
        Me._Lbl_23 = New System.Windows.Forms.Label
        Me.txtMaxAmount = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtMaxAge = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtRemk = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.tvPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'tvPanel
        '
        Me.tvPanel.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.tvPanel.Controls.Add(Me.lblClose)
        Me.tvPanel.Controls.Add(Me.lblOk)
        Me.tvPanel.Controls.Add(Me.tv)
        Me.tvPanel.Location = New System.Drawing.Point(551, 12)
        Me.tvPanel.Name = "tvPanel"
        Me.tvPanel.Size = New System.Drawing.Size(47, 67)
        Me.tvPanel.TabIndex = 321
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
        'txtSex
        '
        Me.txtSex.BackColor = System.Drawing.SystemColors.Window
        Me.txtSex.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtSex.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSex.Location = New System.Drawing.Point(263, 146)
        Me.txtSex.Name = "txtSex"
        Me.txtSex.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSex.Size = New System.Drawing.Size(73, 20)
        Me.txtSex.TabIndex = 15
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel5.Location = New System.Drawing.Point(0, 405)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(700, 2)
        Me.Panel5.TabIndex = 326
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel3.Location = New System.Drawing.Point(-4, 306)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(700, 2)
        Me.Panel3.TabIndex = 324
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel2.Location = New System.Drawing.Point(-5, 137)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(700, 2)
        Me.Panel2.TabIndex = 323
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(216, 150)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(41, 12)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "性别："
        '
        'txtTel
        '
        Me.txtTel.AcceptsReturn = True
        Me.txtTel.BackColor = System.Drawing.SystemColors.Window
        Me.txtTel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtTel.Location = New System.Drawing.Point(71, 177)
        Me.txtTel.MaxLength = 0
        Me.txtTel.Name = "txtTel"
        Me.txtTel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTel.Size = New System.Drawing.Size(133, 21)
        Me.txtTel.TabIndex = 19
        '
        'txtPos
        '
        Me.txtPos.AcceptsReturn = True
        Me.txtPos.BackColor = System.Drawing.SystemColors.Window
        Me.txtPos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtPos.Location = New System.Drawing.Point(462, 147)
        Me.txtPos.MaxLength = 0
        Me.txtPos.Name = "txtPos"
        Me.txtPos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPos.Size = New System.Drawing.Size(135, 21)
        Me.txtPos.TabIndex = 17
        '
        'lblBasicSalary3Name
        '
        Me.lblBasicSalary3Name.AutoSize = True
        Me.lblBasicSalary3Name.BackColor = System.Drawing.Color.Transparent
        Me.lblBasicSalary3Name.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBasicSalary3Name.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBasicSalary3Name.Location = New System.Drawing.Point(12, 180)
        Me.lblBasicSalary3Name.Name = "lblBasicSalary3Name"
        Me.lblBasicSalary3Name.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBasicSalary3Name.Size = New System.Drawing.Size(59, 12)
        Me.lblBasicSalary3Name.TabIndex = 18
        Me.lblBasicSalary3Name.Text = "办公电话:"
        '
        'lblBasicSalary2Name
        '
        Me.lblBasicSalary2Name.AutoSize = True
        Me.lblBasicSalary2Name.BackColor = System.Drawing.Color.Transparent
        Me.lblBasicSalary2Name.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBasicSalary2Name.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBasicSalary2Name.Location = New System.Drawing.Point(425, 150)
        Me.lblBasicSalary2Name.Name = "lblBasicSalary2Name"
        Me.lblBasicSalary2Name.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBasicSalary2Name.Size = New System.Drawing.Size(35, 12)
        Me.lblBasicSalary2Name.TabIndex = 16
        Me.lblBasicSalary2Name.Text = "职位:"
        '
        'txtContact
        '
        Me.txtContact.AcceptsReturn = True
        Me.txtContact.BackColor = System.Drawing.SystemColors.Window
        Me.txtContact.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtContact.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtContact.Location = New System.Drawing.Point(71, 145)
        Me.txtContact.MaxLength = 0
        Me.txtContact.Name = "txtContact"
        Me.txtContact.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtContact.Size = New System.Drawing.Size(93, 21)
        Me.txtContact.TabIndex = 13
        '
        'lblBasicSalary1Name
        '
        Me.lblBasicSalary1Name.AutoSize = True
        Me.lblBasicSalary1Name.BackColor = System.Drawing.Color.Transparent
        Me.lblBasicSalary1Name.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBasicSalary1Name.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBasicSalary1Name.Location = New System.Drawing.Point(13, 148)
        Me.lblBasicSalary1Name.Name = "lblBasicSalary1Name"
        Me.lblBasicSalary1Name.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBasicSalary1Name.Size = New System.Drawing.Size(47, 12)
        Me.lblBasicSalary1Name.TabIndex = 12
        Me.lblBasicSalary1Name.Text = "联系人:"
        '
        'txtBank
        '
        Me.txtBank.AcceptsReturn = True
        Me.txtBank.BackColor = System.Drawing.SystemColors.Window
        Me.txtBank.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBank.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtBank.Location = New System.Drawing.Point(71, 274)
        Me.txtBank.MaxLength = 0
        Me.txtBank.Name = "txtBank"
        Me.txtBank.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBank.Size = New System.Drawing.Size(133, 21)
        Me.txtBank.TabIndex = 33
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(9, 277)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(59, 12)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "开户银行:"
        '
        'txtBillNo
        '
        Me.txtBillNo.AcceptsReturn = True
        Me.txtBillNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtBillNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBillNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtBillNo.Location = New System.Drawing.Point(263, 277)
        Me.txtBillNo.MaxLength = 0
        Me.txtBillNo.Name = "txtBillNo"
        Me.txtBillNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBillNo.Size = New System.Drawing.Size(334, 21)
        Me.txtBillNo.TabIndex = 35
        '
        'txtMsn
        '
        Me.txtMsn.AcceptsReturn = True
        Me.txtMsn.BackColor = System.Drawing.SystemColors.Window
        Me.txtMsn.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMsn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtMsn.Location = New System.Drawing.Point(462, 213)
        Me.txtMsn.MaxLength = 0
        Me.txtMsn.Name = "txtMsn"
        Me.txtMsn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMsn.Size = New System.Drawing.Size(135, 21)
        Me.txtMsn.TabIndex = 29
        '
        'txtQQ
        '
        Me.txtQQ.AcceptsReturn = True
        Me.txtQQ.BackColor = System.Drawing.SystemColors.Window
        Me.txtQQ.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtQQ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtQQ.Location = New System.Drawing.Point(263, 212)
        Me.txtQQ.MaxLength = 0
        Me.txtQQ.Name = "txtQQ"
        Me.txtQQ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtQQ.Size = New System.Drawing.Size(95, 21)
        Me.txtQQ.TabIndex = 27
        '
        'txtFaxNo
        '
        Me.txtFaxNo.AcceptsReturn = True
        Me.txtFaxNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtFaxNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFaxNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtFaxNo.Location = New System.Drawing.Point(462, 177)
        Me.txtFaxNo.MaxLength = 0
        Me.txtFaxNo.Name = "txtFaxNo"
        Me.txtFaxNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFaxNo.Size = New System.Drawing.Size(135, 21)
        Me.txtFaxNo.TabIndex = 23
        '
        'lblBasicSalary4Name2
        '
        Me.lblBasicSalary4Name2.AutoSize = True
        Me.lblBasicSalary4Name2.BackColor = System.Drawing.Color.Transparent
        Me.lblBasicSalary4Name2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBasicSalary4Name2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBasicSalary4Name2.Location = New System.Drawing.Point(209, 280)
        Me.lblBasicSalary4Name2.Name = "lblBasicSalary4Name2"
        Me.lblBasicSalary4Name2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBasicSalary4Name2.Size = New System.Drawing.Size(59, 12)
        Me.lblBasicSalary4Name2.TabIndex = 34
        Me.lblBasicSalary4Name2.Text = "银行账号:"
        '
        'lblBasicSalary3Name2
        '
        Me.lblBasicSalary3Name2.AutoSize = True
        Me.lblBasicSalary3Name2.BackColor = System.Drawing.Color.Transparent
        Me.lblBasicSalary3Name2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBasicSalary3Name2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBasicSalary3Name2.Location = New System.Drawing.Point(427, 218)
        Me.lblBasicSalary3Name2.Name = "lblBasicSalary3Name2"
        Me.lblBasicSalary3Name2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBasicSalary3Name2.Size = New System.Drawing.Size(29, 12)
        Me.lblBasicSalary3Name2.TabIndex = 28
        Me.lblBasicSalary3Name2.Text = "MSN:"
        '
        'lblBasicSalary2Name2
        '
        Me.lblBasicSalary2Name2.AutoSize = True
        Me.lblBasicSalary2Name2.BackColor = System.Drawing.Color.Transparent
        Me.lblBasicSalary2Name2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBasicSalary2Name2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBasicSalary2Name2.Location = New System.Drawing.Point(220, 216)
        Me.lblBasicSalary2Name2.Name = "lblBasicSalary2Name2"
        Me.lblBasicSalary2Name2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBasicSalary2Name2.Size = New System.Drawing.Size(23, 12)
        Me.lblBasicSalary2Name2.TabIndex = 26
        Me.lblBasicSalary2Name2.Text = "QQ:"
        '
        'lblBasicSalary1Name2
        '
        Me.lblBasicSalary1Name2.AutoSize = True
        Me.lblBasicSalary1Name2.BackColor = System.Drawing.Color.Transparent
        Me.lblBasicSalary1Name2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBasicSalary1Name2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBasicSalary1Name2.Location = New System.Drawing.Point(425, 180)
        Me.lblBasicSalary1Name2.Name = "lblBasicSalary1Name2"
        Me.lblBasicSalary1Name2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBasicSalary1Name2.Size = New System.Drawing.Size(35, 12)
        Me.lblBasicSalary1Name2.TabIndex = 22
        Me.lblBasicSalary1Name2.Text = "传真:"
        '
        'txtPhone
        '
        Me.txtPhone.AcceptsReturn = True
        Me.txtPhone.BackColor = System.Drawing.SystemColors.Window
        Me.txtPhone.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPhone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtPhone.Location = New System.Drawing.Point(263, 177)
        Me.txtPhone.MaxLength = 0
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPhone.Size = New System.Drawing.Size(135, 21)
        Me.txtPhone.TabIndex = 21
        '
        'lblBasicSalary5Name
        '
        Me.lblBasicSalary5Name.AutoSize = True
        Me.lblBasicSalary5Name.BackColor = System.Drawing.Color.Transparent
        Me.lblBasicSalary5Name.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBasicSalary5Name.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBasicSalary5Name.Location = New System.Drawing.Point(219, 180)
        Me.lblBasicSalary5Name.Name = "lblBasicSalary5Name"
        Me.lblBasicSalary5Name.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBasicSalary5Name.Size = New System.Drawing.Size(35, 12)
        Me.lblBasicSalary5Name.TabIndex = 20
        Me.lblBasicSalary5Name.Text = "手机:"
        '
        'txtEmail
        '
        Me.txtEmail.AcceptsReturn = True
        Me.txtEmail.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEmail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtEmail.Location = New System.Drawing.Point(71, 212)
        Me.txtEmail.MaxLength = 0
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEmail.Size = New System.Drawing.Size(133, 21)
        Me.txtEmail.TabIndex = 25
        '
        'txtAddress
        '
        Me.txtAddress.AcceptsReturn = True
        Me.txtAddress.BackColor = System.Drawing.SystemColors.Window
        Me.txtAddress.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAddress.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtAddress.Location = New System.Drawing.Point(71, 107)
        Me.txtAddress.MaxLength = 0
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAddress.Size = New System.Drawing.Size(562, 21)
        Me.txtAddress.TabIndex = 11
        '
        'lblBasicSalary4Name
        '
        Me.lblBasicSalary4Name.AutoSize = True
        Me.lblBasicSalary4Name.BackColor = System.Drawing.Color.Transparent
        Me.lblBasicSalary4Name.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBasicSalary4Name.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBasicSalary4Name.Location = New System.Drawing.Point(12, 215)
        Me.lblBasicSalary4Name.Name = "lblBasicSalary4Name"
        Me.lblBasicSalary4Name.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBasicSalary4Name.Size = New System.Drawing.Size(59, 12)
        Me.lblBasicSalary4Name.TabIndex = 24
        Me.lblBasicSalary4Name.Text = "电子邮箱:"
        '
        '_Lbl_46
        '
        Me._Lbl_46.AutoSize = True
        Me._Lbl_46.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_46.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_46.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_46.Location = New System.Drawing.Point(9, 111)
        Me._Lbl_46.Name = "_Lbl_46"
        Me._Lbl_46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_46.Size = New System.Drawing.Size(65, 12)
        Me._Lbl_46.TabIndex = 10
        Me._Lbl_46.Text = "公司地址："
        '
        'txtConame
        '
        Me.txtConame.AcceptsReturn = True
        Me.txtConame.BackColor = System.Drawing.SystemColors.Window
        Me.txtConame.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtConame.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtConame.Location = New System.Drawing.Point(71, 76)
        Me.txtConame.MaxLength = 0
        Me.txtConame.Name = "txtConame"
        Me.txtConame.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtConame.Size = New System.Drawing.Size(562, 21)
        Me.txtConame.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(7, 82)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(59, 12)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "公司名称:"
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(630, 467)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(60, 22)
        Me.btnClose.TabIndex = 48
        Me.btnClose.Text = "关闭(&C)"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'lblMsg
        '
        Me.lblMsg.AutoSize = True
        Me.lblMsg.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.DimGray
        Me.lblMsg.Location = New System.Drawing.Point(7, 480)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(57, 12)
        Me.lblMsg.TabIndex = 46
        Me.lblMsg.Text = "内容提示"
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.btnSave.Location = New System.Drawing.Point(538, 467)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(60, 22)
        Me.btnSave.TabIndex = 47
        Me.btnSave.Text = "保存(&S)"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(6, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "客户编号:"
        '
        'txtShortName
        '
        Me.txtShortName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtShortName.Location = New System.Drawing.Point(348, 48)
        Me.txtShortName.Name = "txtShortName"
        Me.txtShortName.Size = New System.Drawing.Size(140, 21)
        Me.txtShortName.TabIndex = 7
        '
        'txtClientType
        '
        Me.txtClientType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtClientType.FormattingEnabled = True
        Me.txtClientType.Location = New System.Drawing.Point(71, 16)
        Me.txtClientType.Name = "txtClientType"
        Me.txtClientType.Size = New System.Drawing.Size(152, 20)
        Me.txtClientType.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(6, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 12)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "客户类型:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(283, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "客户简称:"
        '
        'txtCode
        '
        Me.txtCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtCode.Location = New System.Drawing.Point(71, 45)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(141, 21)
        Me.txtCode.TabIndex = 5
        '
        'txtInternet
        '
        Me.txtInternet.AcceptsReturn = True
        Me.txtInternet.BackColor = System.Drawing.SystemColors.Window
        Me.txtInternet.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInternet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtInternet.Location = New System.Drawing.Point(71, 244)
        Me.txtInternet.MaxLength = 0
        Me.txtInternet.Name = "txtInternet"
        Me.txtInternet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInternet.Size = New System.Drawing.Size(526, 21)
        Me.txtInternet.TabIndex = 31
        '
        '_Lbl_23
        '
        Me._Lbl_23.AutoSize = True
        Me._Lbl_23.BackColor = System.Drawing.Color.Transparent
        Me._Lbl_23.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_23.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Lbl_23.Location = New System.Drawing.Point(12, 247)
        Me._Lbl_23.Name = "_Lbl_23"
        Me._Lbl_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_23.Size = New System.Drawing.Size(65, 12)
        Me._Lbl_23.TabIndex = 30
        Me._Lbl_23.Text = "公司网址："
        '
        'txtMaxAmount
        '
        Me.txtMaxAmount.AcceptsReturn = True
        Me.txtMaxAmount.BackColor = System.Drawing.SystemColors.Window
        Me.txtMaxAmount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMaxAmount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtMaxAmount.Location = New System.Drawing.Point(97, 337)
        Me.txtMaxAmount.MaxLength = 0
        Me.txtMaxAmount.Name = "txtMaxAmount"
        Me.txtMaxAmount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMaxAmount.Size = New System.Drawing.Size(85, 21)
        Me.txtMaxAmount.TabIndex = 41
        Me.txtMaxAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(12, 340)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(59, 12)
        Me.Label9.TabIndex = 40
        Me.Label9.Text = "授信额度:"
        '
        'txtMaxAge
        '
        Me.txtMaxAge.AcceptsReturn = True
        Me.txtMaxAge.BackColor = System.Drawing.SystemColors.Window
        Me.txtMaxAge.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMaxAge.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtMaxAge.Location = New System.Drawing.Point(97, 371)
        Me.txtMaxAge.MaxLength = 0
        Me.txtMaxAge.Name = "txtMaxAge"
        Me.txtMaxAge.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMaxAge.Size = New System.Drawing.Size(85, 21)
        Me.txtMaxAge.TabIndex = 44
        Me.txtMaxAge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(14, 374)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(83, 12)
        Me.Label10.TabIndex = 43
        Me.Label10.Text = "欠款最大账龄:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.DimGray
        Me.Label11.Location = New System.Drawing.Point(204, 374)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(251, 12)
        Me.Label11.TabIndex = 45
        Me.Label11.Text = "超过此账龄天数将不能开销售送货单,０不限制"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.DimGray
        Me.Label12.Location = New System.Drawing.Point(187, 340)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(347, 12)
        Me.Label12.TabIndex = 42
        Me.Label12.Text = "授信额度是客户月结支付情况下的最大提货金额(0时没有限制)．"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(181, 374)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(17, 12)
        Me.Label13.TabIndex = 337
        Me.Label13.Text = "天"
        '
        'txtRemk
        '
        Me.txtRemk.AcceptsReturn = True
        Me.txtRemk.BackColor = System.Drawing.SystemColors.Window
        Me.txtRemk.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRemk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtRemk.Location = New System.Drawing.Point(71, 416)
        Me.txtRemk.MaxLength = 0
        Me.txtRemk.Multiline = True
        Me.txtRemk.Name = "txtRemk"
        Me.txtRemk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRemk.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemk.Size = New System.Drawing.Size(397, 58)
        Me.txtRemk.TabIndex = 339
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(13, 416)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(59, 12)
        Me.Label14.TabIndex = 338
        Me.Label14.Text = "备注说明:"
        '
        'frmClientAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(702, 522)
        Me.Controls.Add(Me.tvPanel)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtMaxAmount)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtMaxAge)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtInternet)
        Me.Controls.Add(Me._Lbl_23)
        Me.Controls.Add(Me.txtSex)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtTel)
        Me.Controls.Add(Me.txtPos)
        Me.Controls.Add(Me.lblBasicSalary3Name)
        Me.Controls.Add(Me.lblBasicSalary2Name)
        Me.Controls.Add(Me.txtContact)
        Me.Controls.Add(Me.lblBasicSalary1Name)
        Me.Controls.Add(Me.txtBank)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtBillNo)
        Me.Controls.Add(Me.txtMsn)
        Me.Controls.Add(Me.txtQQ)
        Me.Controls.Add(Me.txtFaxNo)
        Me.Controls.Add(Me.lblBasicSalary4Name2)
        Me.Controls.Add(Me.lblBasicSalary3Name2)
        Me.Controls.Add(Me.lblBasicSalary2Name2)
        Me.Controls.Add(Me.lblBasicSalary1Name2)
        Me.Controls.Add(Me.txtPhone)
        Me.Controls.Add(Me.lblBasicSalary5Name)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.lblBasicSalary4Name)
        Me.Controls.Add(Me._Lbl_46)
        Me.Controls.Add(Me.txtConame)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtShortName)
        Me.Controls.Add(Me.txtClientType)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtRemk)
        Me.Controls.Add(Me.lblMsg)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(710, 580)
        Me.Name = "frmClientAdd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "编辑客户"
        Me.tvPanel.ResumeLayout(False)
        Me.tvPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tvPanel As System.Windows.Forms.Panel
    Friend WithEvents lblClose As System.Windows.Forms.Label
    Friend WithEvents lblOk As System.Windows.Forms.Label
    Friend WithEvents tv As System.Windows.Forms.TreeView
    Public WithEvents txtSex As System.Windows.Forms.ComboBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents txtTel As System.Windows.Forms.TextBox
    Public WithEvents txtPos As System.Windows.Forms.TextBox
    Public WithEvents lblBasicSalary3Name As System.Windows.Forms.Label
    Public WithEvents lblBasicSalary2Name As System.Windows.Forms.Label
    Public WithEvents txtContact As System.Windows.Forms.TextBox
    Public WithEvents lblBasicSalary1Name As System.Windows.Forms.Label
    Public WithEvents txtBank As System.Windows.Forms.TextBox
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents txtBillNo As System.Windows.Forms.TextBox
    Public WithEvents txtMsn As System.Windows.Forms.TextBox
    Public WithEvents txtQQ As System.Windows.Forms.TextBox
    Public WithEvents txtFaxNo As System.Windows.Forms.TextBox
    Public WithEvents lblBasicSalary4Name2 As System.Windows.Forms.Label
    Public WithEvents lblBasicSalary3Name2 As System.Windows.Forms.Label
    Public WithEvents lblBasicSalary2Name2 As System.Windows.Forms.Label
    Public WithEvents lblBasicSalary1Name2 As System.Windows.Forms.Label
    Public WithEvents txtPhone As System.Windows.Forms.TextBox
    Public WithEvents lblBasicSalary5Name As System.Windows.Forms.Label
    Public WithEvents txtEmail As System.Windows.Forms.TextBox
    Public WithEvents txtAddress As System.Windows.Forms.TextBox
    Public WithEvents lblBasicSalary4Name As System.Windows.Forms.Label
    Public WithEvents _Lbl_46 As System.Windows.Forms.Label
    Public WithEvents txtConame As System.Windows.Forms.TextBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtShortName As System.Windows.Forms.TextBox
    Friend WithEvents txtClientType As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Public WithEvents txtInternet As System.Windows.Forms.TextBox
    Public WithEvents _Lbl_23 As System.Windows.Forms.Label
    Public WithEvents txtMaxAmount As System.Windows.Forms.TextBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents txtMaxAge As System.Windows.Forms.TextBox
    Public WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents txtRemk As System.Windows.Forms.TextBox
    Public WithEvents Label14 As System.Windows.Forms.Label
End Class
