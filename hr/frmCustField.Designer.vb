<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustField
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtLeave_h = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtLeave_i = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtLeave_g = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtLeave_e = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtLeave_f = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtLeave_d = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtLeave_b = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtLeave_c = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtLeave_a = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtSubAdd_h = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtSubAdd_i = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtSubAdd_g = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtSubAdd_e = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtSubAdd_f = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtSubAdd_d = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtSubAdd_b = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtSubAdd_c = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtSubAdd_a = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtIssue_h = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtIssue_i = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtIssue_g = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtIssue_e = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtIssue_f = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtIssue_d = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtIssue_b = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtIssue_c = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtIssue_a = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.txtCust_h = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtCust_i = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtCust_g = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtCust_e = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtCust_f = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtCust_d = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtCust_b = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtCust_c = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtCust_a = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.txtCard5Name = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtCard6Name = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.txtCard4Name = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.txtCard2Name = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.txtCard3Name = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.txtCard1Name = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.txtBasicSalary5Name = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.txtBasicSalary4Name = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtBasicSalary2Name = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtBasicSalary3Name = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.txtBasicSalary1Name = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnClose.Location = New System.Drawing.Point(728, 380)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(77, 28)
        Me.btnClose.TabIndex = 300
        Me.btnClose.Text = "关闭(&C)"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnOK.Location = New System.Drawing.Point(715, 312)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(102, 28)
        Me.btnOK.TabIndex = 200
        Me.btnOK.Text = "保存设置(&S)"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtLeave_h)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.txtLeave_i)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.txtLeave_g)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.txtLeave_e)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtLeave_f)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtLeave_d)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtLeave_b)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.txtLeave_c)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.txtLeave_a)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Location = New System.Drawing.Point(209, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(207, 263)
        Me.GroupBox1.TabIndex = 40
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "考勤自定义假期名称设置"
        '
        'txtLeave_h
        '
        Me.txtLeave_h.Location = New System.Drawing.Point(70, 207)
        Me.txtLeave_h.Name = "txtLeave_h"
        Me.txtLeave_h.Size = New System.Drawing.Size(120, 21)
        Me.txtLeave_h.TabIndex = 42
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 210)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 12)
        Me.Label12.TabIndex = 45
        Me.Label12.Text = "自定义假8:"
        '
        'txtLeave_i
        '
        Me.txtLeave_i.Location = New System.Drawing.Point(70, 234)
        Me.txtLeave_i.Name = "txtLeave_i"
        Me.txtLeave_i.Size = New System.Drawing.Size(120, 21)
        Me.txtLeave_i.TabIndex = 44
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 237)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 12)
        Me.Label13.TabIndex = 43
        Me.Label13.Text = "自定义假9:"
        '
        'txtLeave_g
        '
        Me.txtLeave_g.Location = New System.Drawing.Point(70, 180)
        Me.txtLeave_g.Name = "txtLeave_g"
        Me.txtLeave_g.Size = New System.Drawing.Size(120, 21)
        Me.txtLeave_g.TabIndex = 41
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 183)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(65, 12)
        Me.Label16.TabIndex = 40
        Me.Label16.Text = "自定义假7:"
        '
        'txtLeave_e
        '
        Me.txtLeave_e.Location = New System.Drawing.Point(70, 126)
        Me.txtLeave_e.Name = "txtLeave_e"
        Me.txtLeave_e.Size = New System.Drawing.Size(120, 21)
        Me.txtLeave_e.TabIndex = 36
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 129)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "自定义假5:"
        '
        'txtLeave_f
        '
        Me.txtLeave_f.Location = New System.Drawing.Point(70, 153)
        Me.txtLeave_f.Name = "txtLeave_f"
        Me.txtLeave_f.Size = New System.Drawing.Size(120, 21)
        Me.txtLeave_f.TabIndex = 38
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 156)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 12)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "自定义假6:"
        '
        'txtLeave_d
        '
        Me.txtLeave_d.Location = New System.Drawing.Point(70, 99)
        Me.txtLeave_d.Name = "txtLeave_d"
        Me.txtLeave_d.Size = New System.Drawing.Size(120, 21)
        Me.txtLeave_d.TabIndex = 35
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 102)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 12)
        Me.Label10.TabIndex = 34
        Me.Label10.Text = "自定义假4:"
        '
        'txtLeave_b
        '
        Me.txtLeave_b.Location = New System.Drawing.Point(70, 47)
        Me.txtLeave_b.Name = "txtLeave_b"
        Me.txtLeave_b.Size = New System.Drawing.Size(120, 21)
        Me.txtLeave_b.TabIndex = 12
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 50)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(65, 12)
        Me.Label14.TabIndex = 33
        Me.Label14.Text = "自定义假2:"
        '
        'txtLeave_c
        '
        Me.txtLeave_c.Location = New System.Drawing.Point(70, 74)
        Me.txtLeave_c.Name = "txtLeave_c"
        Me.txtLeave_c.Size = New System.Drawing.Size(120, 21)
        Me.txtLeave_c.TabIndex = 16
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 77)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(65, 12)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "自定义假3:"
        '
        'txtLeave_a
        '
        Me.txtLeave_a.Location = New System.Drawing.Point(70, 20)
        Me.txtLeave_a.Name = "txtLeave_a"
        Me.txtLeave_a.Size = New System.Drawing.Size(120, 21)
        Me.txtLeave_a.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 12)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "自定义假1:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtSubAdd_h)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtSubAdd_i)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtSubAdd_g)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtSubAdd_e)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtSubAdd_f)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtSubAdd_d)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtSubAdd_b)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.txtSubAdd_c)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.txtSubAdd_a)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Location = New System.Drawing.Point(415, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(207, 263)
        Me.GroupBox2.TabIndex = 44
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "工资另加自定义项设置"
        '
        'txtSubAdd_h
        '
        Me.txtSubAdd_h.Location = New System.Drawing.Point(78, 207)
        Me.txtSubAdd_h.Name = "txtSubAdd_h"
        Me.txtSubAdd_h.Size = New System.Drawing.Size(120, 21)
        Me.txtSubAdd_h.TabIndex = 42
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 210)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 12)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "自定义另加8:"
        '
        'txtSubAdd_i
        '
        Me.txtSubAdd_i.Location = New System.Drawing.Point(78, 234)
        Me.txtSubAdd_i.Name = "txtSubAdd_i"
        Me.txtSubAdd_i.Size = New System.Drawing.Size(120, 21)
        Me.txtSubAdd_i.TabIndex = 44
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 237)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 12)
        Me.Label3.TabIndex = 43
        Me.Label3.Text = "自定义另加9:"
        '
        'txtSubAdd_g
        '
        Me.txtSubAdd_g.Location = New System.Drawing.Point(78, 180)
        Me.txtSubAdd_g.Name = "txtSubAdd_g"
        Me.txtSubAdd_g.Size = New System.Drawing.Size(120, 21)
        Me.txtSubAdd_g.TabIndex = 41
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 183)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 12)
        Me.Label5.TabIndex = 40
        Me.Label5.Text = "自定义另加7:"
        '
        'txtSubAdd_e
        '
        Me.txtSubAdd_e.Location = New System.Drawing.Point(78, 126)
        Me.txtSubAdd_e.Name = "txtSubAdd_e"
        Me.txtSubAdd_e.Size = New System.Drawing.Size(120, 21)
        Me.txtSubAdd_e.TabIndex = 36
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 129)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 12)
        Me.Label6.TabIndex = 39
        Me.Label6.Text = "自定义另加5:"
        '
        'txtSubAdd_f
        '
        Me.txtSubAdd_f.Location = New System.Drawing.Point(78, 153)
        Me.txtSubAdd_f.Name = "txtSubAdd_f"
        Me.txtSubAdd_f.Size = New System.Drawing.Size(120, 21)
        Me.txtSubAdd_f.TabIndex = 38
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 156)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 12)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "自定义另加6:"
        '
        'txtSubAdd_d
        '
        Me.txtSubAdd_d.Location = New System.Drawing.Point(78, 99)
        Me.txtSubAdd_d.Name = "txtSubAdd_d"
        Me.txtSubAdd_d.Size = New System.Drawing.Size(120, 21)
        Me.txtSubAdd_d.TabIndex = 35
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 102)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 12)
        Me.Label8.TabIndex = 34
        Me.Label8.Text = "自定义另加4:"
        '
        'txtSubAdd_b
        '
        Me.txtSubAdd_b.Location = New System.Drawing.Point(78, 47)
        Me.txtSubAdd_b.Name = "txtSubAdd_b"
        Me.txtSubAdd_b.Size = New System.Drawing.Size(120, 21)
        Me.txtSubAdd_b.TabIndex = 12
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 50)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(77, 12)
        Me.Label15.TabIndex = 33
        Me.Label15.Text = "自定义另加2:"
        '
        'txtSubAdd_c
        '
        Me.txtSubAdd_c.Location = New System.Drawing.Point(78, 74)
        Me.txtSubAdd_c.Name = "txtSubAdd_c"
        Me.txtSubAdd_c.Size = New System.Drawing.Size(120, 21)
        Me.txtSubAdd_c.TabIndex = 16
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(6, 77)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(77, 12)
        Me.Label17.TabIndex = 15
        Me.Label17.Text = "自定义另加3:"
        '
        'txtSubAdd_a
        '
        Me.txtSubAdd_a.Location = New System.Drawing.Point(78, 20)
        Me.txtSubAdd_a.Name = "txtSubAdd_a"
        Me.txtSubAdd_a.Size = New System.Drawing.Size(120, 21)
        Me.txtSubAdd_a.TabIndex = 8
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 23)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(77, 12)
        Me.Label18.TabIndex = 7
        Me.Label18.Text = "自定义另加1:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtIssue_h)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.txtIssue_i)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.txtIssue_g)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.txtIssue_e)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.txtIssue_f)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.txtIssue_d)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.txtIssue_b)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.txtIssue_c)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.txtIssue_a)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Location = New System.Drawing.Point(621, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(207, 263)
        Me.GroupBox3.TabIndex = 45
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "工资另扣自定义项设置"
        '
        'txtIssue_h
        '
        Me.txtIssue_h.Location = New System.Drawing.Point(78, 207)
        Me.txtIssue_h.Name = "txtIssue_h"
        Me.txtIssue_h.Size = New System.Drawing.Size(120, 21)
        Me.txtIssue_h.TabIndex = 42
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 210)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(77, 12)
        Me.Label19.TabIndex = 45
        Me.Label19.Text = "自定义另扣8:"
        '
        'txtIssue_i
        '
        Me.txtIssue_i.Location = New System.Drawing.Point(78, 234)
        Me.txtIssue_i.Name = "txtIssue_i"
        Me.txtIssue_i.Size = New System.Drawing.Size(120, 21)
        Me.txtIssue_i.TabIndex = 44
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 237)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(77, 12)
        Me.Label20.TabIndex = 43
        Me.Label20.Text = "自定义另扣9:"
        '
        'txtIssue_g
        '
        Me.txtIssue_g.Location = New System.Drawing.Point(78, 180)
        Me.txtIssue_g.Name = "txtIssue_g"
        Me.txtIssue_g.Size = New System.Drawing.Size(120, 21)
        Me.txtIssue_g.TabIndex = 41
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 183)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(77, 12)
        Me.Label21.TabIndex = 40
        Me.Label21.Text = "自定义另扣7:"
        '
        'txtIssue_e
        '
        Me.txtIssue_e.Location = New System.Drawing.Point(78, 126)
        Me.txtIssue_e.Name = "txtIssue_e"
        Me.txtIssue_e.Size = New System.Drawing.Size(120, 21)
        Me.txtIssue_e.TabIndex = 36
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(6, 129)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(77, 12)
        Me.Label22.TabIndex = 39
        Me.Label22.Text = "自定义另扣5:"
        '
        'txtIssue_f
        '
        Me.txtIssue_f.Location = New System.Drawing.Point(78, 153)
        Me.txtIssue_f.Name = "txtIssue_f"
        Me.txtIssue_f.Size = New System.Drawing.Size(120, 21)
        Me.txtIssue_f.TabIndex = 38
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 156)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(77, 12)
        Me.Label23.TabIndex = 37
        Me.Label23.Text = "自定义另扣6:"
        '
        'txtIssue_d
        '
        Me.txtIssue_d.Location = New System.Drawing.Point(78, 99)
        Me.txtIssue_d.Name = "txtIssue_d"
        Me.txtIssue_d.Size = New System.Drawing.Size(120, 21)
        Me.txtIssue_d.TabIndex = 35
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(6, 102)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(77, 12)
        Me.Label24.TabIndex = 34
        Me.Label24.Text = "自定义另扣4:"
        '
        'txtIssue_b
        '
        Me.txtIssue_b.Location = New System.Drawing.Point(78, 47)
        Me.txtIssue_b.Name = "txtIssue_b"
        Me.txtIssue_b.Size = New System.Drawing.Size(120, 21)
        Me.txtIssue_b.TabIndex = 12
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(6, 50)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(77, 12)
        Me.Label25.TabIndex = 33
        Me.Label25.Text = "自定义另扣2:"
        '
        'txtIssue_c
        '
        Me.txtIssue_c.Location = New System.Drawing.Point(78, 74)
        Me.txtIssue_c.Name = "txtIssue_c"
        Me.txtIssue_c.Size = New System.Drawing.Size(120, 21)
        Me.txtIssue_c.TabIndex = 16
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(6, 77)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(77, 12)
        Me.Label26.TabIndex = 15
        Me.Label26.Text = "自定义另扣3:"
        '
        'txtIssue_a
        '
        Me.txtIssue_a.Location = New System.Drawing.Point(78, 20)
        Me.txtIssue_a.Name = "txtIssue_a"
        Me.txtIssue_a.Size = New System.Drawing.Size(120, 21)
        Me.txtIssue_a.TabIndex = 8
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(6, 23)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(77, 12)
        Me.Label27.TabIndex = 7
        Me.Label27.Text = "自定义另扣1:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtCust_h)
        Me.GroupBox4.Controls.Add(Me.Label28)
        Me.GroupBox4.Controls.Add(Me.txtCust_i)
        Me.GroupBox4.Controls.Add(Me.Label29)
        Me.GroupBox4.Controls.Add(Me.txtCust_g)
        Me.GroupBox4.Controls.Add(Me.Label30)
        Me.GroupBox4.Controls.Add(Me.txtCust_e)
        Me.GroupBox4.Controls.Add(Me.Label31)
        Me.GroupBox4.Controls.Add(Me.txtCust_f)
        Me.GroupBox4.Controls.Add(Me.Label32)
        Me.GroupBox4.Controls.Add(Me.txtCust_d)
        Me.GroupBox4.Controls.Add(Me.Label33)
        Me.GroupBox4.Controls.Add(Me.txtCust_b)
        Me.GroupBox4.Controls.Add(Me.Label34)
        Me.GroupBox4.Controls.Add(Me.txtCust_c)
        Me.GroupBox4.Controls.Add(Me.Label35)
        Me.GroupBox4.Controls.Add(Me.txtCust_a)
        Me.GroupBox4.Controls.Add(Me.Label36)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 12)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(207, 263)
        Me.GroupBox4.TabIndex = 46
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "人事档案自定义名称设置"
        '
        'txtCust_h
        '
        Me.txtCust_h.Location = New System.Drawing.Point(70, 207)
        Me.txtCust_h.Name = "txtCust_h"
        Me.txtCust_h.Size = New System.Drawing.Size(120, 21)
        Me.txtCust_h.TabIndex = 42
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(6, 210)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(65, 12)
        Me.Label28.TabIndex = 45
        Me.Label28.Text = "自定义名8:"
        '
        'txtCust_i
        '
        Me.txtCust_i.Location = New System.Drawing.Point(70, 234)
        Me.txtCust_i.Name = "txtCust_i"
        Me.txtCust_i.Size = New System.Drawing.Size(120, 21)
        Me.txtCust_i.TabIndex = 44
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(6, 237)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(65, 12)
        Me.Label29.TabIndex = 43
        Me.Label29.Text = "自定义名9:"
        '
        'txtCust_g
        '
        Me.txtCust_g.Location = New System.Drawing.Point(70, 180)
        Me.txtCust_g.Name = "txtCust_g"
        Me.txtCust_g.Size = New System.Drawing.Size(120, 21)
        Me.txtCust_g.TabIndex = 41
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(6, 183)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(65, 12)
        Me.Label30.TabIndex = 40
        Me.Label30.Text = "自定义名7:"
        '
        'txtCust_e
        '
        Me.txtCust_e.Location = New System.Drawing.Point(70, 126)
        Me.txtCust_e.Name = "txtCust_e"
        Me.txtCust_e.Size = New System.Drawing.Size(120, 21)
        Me.txtCust_e.TabIndex = 36
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(6, 129)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(65, 12)
        Me.Label31.TabIndex = 39
        Me.Label31.Text = "自定义名5:"
        '
        'txtCust_f
        '
        Me.txtCust_f.Location = New System.Drawing.Point(70, 153)
        Me.txtCust_f.Name = "txtCust_f"
        Me.txtCust_f.Size = New System.Drawing.Size(120, 21)
        Me.txtCust_f.TabIndex = 38
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(6, 156)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(65, 12)
        Me.Label32.TabIndex = 37
        Me.Label32.Text = "自定义名6:"
        '
        'txtCust_d
        '
        Me.txtCust_d.Location = New System.Drawing.Point(70, 99)
        Me.txtCust_d.Name = "txtCust_d"
        Me.txtCust_d.Size = New System.Drawing.Size(120, 21)
        Me.txtCust_d.TabIndex = 35
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(6, 102)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(65, 12)
        Me.Label33.TabIndex = 34
        Me.Label33.Text = "自定义名4:"
        '
        'txtCust_b
        '
        Me.txtCust_b.Location = New System.Drawing.Point(70, 47)
        Me.txtCust_b.Name = "txtCust_b"
        Me.txtCust_b.Size = New System.Drawing.Size(120, 21)
        Me.txtCust_b.TabIndex = 12
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(6, 50)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(65, 12)
        Me.Label34.TabIndex = 33
        Me.Label34.Text = "自定义名2:"
        '
        'txtCust_c
        '
        Me.txtCust_c.Location = New System.Drawing.Point(70, 74)
        Me.txtCust_c.Name = "txtCust_c"
        Me.txtCust_c.Size = New System.Drawing.Size(120, 21)
        Me.txtCust_c.TabIndex = 16
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(6, 77)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(65, 12)
        Me.Label35.TabIndex = 15
        Me.Label35.Text = "自定义名3:"
        '
        'txtCust_a
        '
        Me.txtCust_a.Location = New System.Drawing.Point(70, 20)
        Me.txtCust_a.Name = "txtCust_a"
        Me.txtCust_a.Size = New System.Drawing.Size(120, 21)
        Me.txtCust_a.TabIndex = 8
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(6, 23)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(65, 12)
        Me.Label36.TabIndex = 7
        Me.Label36.Text = "自定义名1:"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtCard5Name)
        Me.GroupBox5.Controls.Add(Me.Label40)
        Me.GroupBox5.Controls.Add(Me.txtCard6Name)
        Me.GroupBox5.Controls.Add(Me.Label41)
        Me.GroupBox5.Controls.Add(Me.txtCard4Name)
        Me.GroupBox5.Controls.Add(Me.Label42)
        Me.GroupBox5.Controls.Add(Me.txtCard2Name)
        Me.GroupBox5.Controls.Add(Me.Label43)
        Me.GroupBox5.Controls.Add(Me.txtCard3Name)
        Me.GroupBox5.Controls.Add(Me.Label44)
        Me.GroupBox5.Controls.Add(Me.txtCard1Name)
        Me.GroupBox5.Controls.Add(Me.Label45)
        Me.GroupBox5.Location = New System.Drawing.Point(3, 286)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(645, 65)
        Me.GroupBox5.TabIndex = 301
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "刷卡六个时间段名称"
        '
        'txtCard5Name
        '
        Me.txtCard5Name.Location = New System.Drawing.Point(468, 30)
        Me.txtCard5Name.Name = "txtCard5Name"
        Me.txtCard5Name.Size = New System.Drawing.Size(60, 21)
        Me.txtCard5Name.TabIndex = 36
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(430, 33)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(41, 12)
        Me.Label40.TabIndex = 39
        Me.Label40.Text = "刷卡5:"
        '
        'txtCard6Name
        '
        Me.txtCard6Name.Location = New System.Drawing.Point(575, 30)
        Me.txtCard6Name.Name = "txtCard6Name"
        Me.txtCard6Name.Size = New System.Drawing.Size(60, 21)
        Me.txtCard6Name.TabIndex = 38
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(533, 33)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(41, 12)
        Me.Label41.TabIndex = 37
        Me.Label41.Text = "刷卡6:"
        '
        'txtCard4Name
        '
        Me.txtCard4Name.Location = New System.Drawing.Point(362, 30)
        Me.txtCard4Name.Name = "txtCard4Name"
        Me.txtCard4Name.Size = New System.Drawing.Size(60, 21)
        Me.txtCard4Name.TabIndex = 35
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(321, 33)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(41, 12)
        Me.Label42.TabIndex = 34
        Me.Label42.Text = "刷卡4:"
        '
        'txtCard2Name
        '
        Me.txtCard2Name.Location = New System.Drawing.Point(150, 30)
        Me.txtCard2Name.Name = "txtCard2Name"
        Me.txtCard2Name.Size = New System.Drawing.Size(60, 21)
        Me.txtCard2Name.TabIndex = 12
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(116, 33)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(41, 12)
        Me.Label43.TabIndex = 33
        Me.Label43.Text = "刷卡2:"
        '
        'txtCard3Name
        '
        Me.txtCard3Name.Location = New System.Drawing.Point(253, 30)
        Me.txtCard3Name.Name = "txtCard3Name"
        Me.txtCard3Name.Size = New System.Drawing.Size(60, 21)
        Me.txtCard3Name.TabIndex = 16
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(216, 33)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(41, 12)
        Me.Label44.TabIndex = 15
        Me.Label44.Text = "刷卡3:"
        '
        'txtCard1Name
        '
        Me.txtCard1Name.Location = New System.Drawing.Point(50, 30)
        Me.txtCard1Name.Name = "txtCard1Name"
        Me.txtCard1Name.Size = New System.Drawing.Size(60, 21)
        Me.txtCard1Name.TabIndex = 8
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(9, 33)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(41, 12)
        Me.Label45.TabIndex = 7
        Me.Label45.Text = "刷卡1:"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtBasicSalary5Name)
        Me.GroupBox6.Controls.Add(Me.Label37)
        Me.GroupBox6.Controls.Add(Me.txtBasicSalary4Name)
        Me.GroupBox6.Controls.Add(Me.Label39)
        Me.GroupBox6.Controls.Add(Me.txtBasicSalary2Name)
        Me.GroupBox6.Controls.Add(Me.Label46)
        Me.GroupBox6.Controls.Add(Me.txtBasicSalary3Name)
        Me.GroupBox6.Controls.Add(Me.Label47)
        Me.GroupBox6.Controls.Add(Me.txtBasicSalary1Name)
        Me.GroupBox6.Controls.Add(Me.Label48)
        Me.GroupBox6.Location = New System.Drawing.Point(3, 357)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(645, 65)
        Me.GroupBox6.TabIndex = 302
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "自定义基本工资名称"
        '
        'txtBasicSalary5Name
        '
        Me.txtBasicSalary5Name.Location = New System.Drawing.Point(547, 30)
        Me.txtBasicSalary5Name.Name = "txtBasicSalary5Name"
        Me.txtBasicSalary5Name.Size = New System.Drawing.Size(60, 21)
        Me.txtBasicSalary5Name.TabIndex = 36
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(496, 33)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(53, 12)
        Me.Label37.TabIndex = 39
        Me.Label37.Text = "工资名5:"
        '
        'txtBasicSalary4Name
        '
        Me.txtBasicSalary4Name.Location = New System.Drawing.Point(420, 30)
        Me.txtBasicSalary4Name.Name = "txtBasicSalary4Name"
        Me.txtBasicSalary4Name.Size = New System.Drawing.Size(60, 21)
        Me.txtBasicSalary4Name.TabIndex = 35
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(369, 33)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(53, 12)
        Me.Label39.TabIndex = 34
        Me.Label39.Text = "工资名4:"
        '
        'txtBasicSalary2Name
        '
        Me.txtBasicSalary2Name.Location = New System.Drawing.Point(177, 30)
        Me.txtBasicSalary2Name.Name = "txtBasicSalary2Name"
        Me.txtBasicSalary2Name.Size = New System.Drawing.Size(60, 21)
        Me.txtBasicSalary2Name.TabIndex = 12
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(130, 33)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(53, 12)
        Me.Label46.TabIndex = 33
        Me.Label46.Text = "工资名2:"
        '
        'txtBasicSalary3Name
        '
        Me.txtBasicSalary3Name.Location = New System.Drawing.Point(297, 30)
        Me.txtBasicSalary3Name.Name = "txtBasicSalary3Name"
        Me.txtBasicSalary3Name.Size = New System.Drawing.Size(60, 21)
        Me.txtBasicSalary3Name.TabIndex = 16
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(248, 33)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(53, 12)
        Me.Label47.TabIndex = 15
        Me.Label47.Text = "工资名3:"
        '
        'txtBasicSalary1Name
        '
        Me.txtBasicSalary1Name.Location = New System.Drawing.Point(57, 30)
        Me.txtBasicSalary1Name.Name = "txtBasicSalary1Name"
        Me.txtBasicSalary1Name.Size = New System.Drawing.Size(60, 21)
        Me.txtBasicSalary1Name.TabIndex = 8
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(9, 33)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(53, 12)
        Me.Label48.TabIndex = 7
        Me.Label48.Text = "工资名1:"
        '
        'frmCustField
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(829, 434)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnOK)
        Me.MaximizeBox = False
        Me.Name = "frmCustField"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "自定义项目名称设置"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtLeave_b As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtLeave_c As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtLeave_a As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtLeave_h As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtLeave_i As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtLeave_g As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtLeave_e As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtLeave_f As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtLeave_d As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSubAdd_h As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSubAdd_i As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSubAdd_g As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSubAdd_e As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtSubAdd_f As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSubAdd_d As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtSubAdd_b As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtSubAdd_c As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtSubAdd_a As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtIssue_h As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtIssue_i As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtIssue_g As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtIssue_e As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtIssue_f As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtIssue_d As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtIssue_b As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtIssue_c As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtIssue_a As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCust_h As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtCust_i As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtCust_g As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtCust_e As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtCust_f As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtCust_d As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtCust_b As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtCust_c As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtCust_a As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCard5Name As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtCard6Name As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtCard4Name As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents txtCard2Name As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtCard3Name As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txtCard1Name As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBasicSalary5Name As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtBasicSalary4Name As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtBasicSalary2Name As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents txtBasicSalary3Name As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txtBasicSalary1Name As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
End Class
