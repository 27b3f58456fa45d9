Imports System.Data.SqlClient
Partial Public Class frmMainMenu
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMainMenu))
        '
        'picEmp_Employee
        '
        Me.picEmp_Employee.Location = New System.Drawing.Point(27, 18)
        Me.picEmp_Employee.Name = "picEmp_Employee"
        Me.picEmp_Employee.Size = New System.Drawing.Size(41, 35)
        Me.picEmp_Employee.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picEmp_Employee.TabIndex = 14
        Me.picEmp_Employee.TabStop = False
        '
        'panEmp_Vacant
        '
        Me.panEmp_Vacant.BackgroundImage = CType(My.Resources.frame_bg1, System.Drawing.Image)
        Me.panEmp_Vacant.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panEmp_Vacant.Controls.Add(Me.Label7)
        Me.panEmp_Vacant.Controls.Add(Me.picEmp_vacant)
        Me.panEmp_Vacant.Location = New System.Drawing.Point(50, 122)
        Me.panEmp_Vacant.Name = "panEmp_Vacant"
        Me.panEmp_Vacant.Size = New System.Drawing.Size(95, 85)
        Me.panEmp_Vacant.TabIndex = 69
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(24, 61)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 12)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "招聘管理"
        '
        'picEmp_vacant
        '
        Me.picEmp_vacant.BackColor = System.Drawing.SystemColors.Window
        Me.picEmp_vacant.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picEmp_vacant.Image = CType(My.Resources.B07, System.Drawing.Image)
        Me.picEmp_vacant.Location = New System.Drawing.Point(27, 18)
        Me.picEmp_vacant.Name = "picEmp_vacant"
        Me.picEmp_vacant.Size = New System.Drawing.Size(41, 35)
        Me.picEmp_vacant.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picEmp_vacant.TabIndex = 14
        Me.picEmp_vacant.TabStop = False
        '
        'PictureBox17
        '
        Me.PictureBox17.Image = CType(My.Resources.guide_print, System.Drawing.Image)
        Me.PictureBox17.Location = New System.Drawing.Point(538, 198)
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.Size = New System.Drawing.Size(167, 43)
        Me.PictureBox17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox17.TabIndex = 68
        Me.PictureBox17.TabStop = False
        '
        'lbl_menu_EmpRpt
        '
        Me.lbl_menu_EmpRpt.AutoSize = True
        Me.lbl_menu_EmpRpt.BackColor = System.Drawing.Color.Transparent
        Me.lbl_menu_EmpRpt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_menu_EmpRpt.Font = New System.Drawing.Font("新宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_menu_EmpRpt.ForeColor = System.Drawing.Color.Black
        Me.lbl_menu_EmpRpt.Location = New System.Drawing.Point(550, 250)
        Me.lbl_menu_EmpRpt.Name = "lbl_menu_EmpRpt"
        Me.lbl_menu_EmpRpt.Size = New System.Drawing.Size(77, 12)
        Me.lbl_menu_EmpRpt.TabIndex = 118
        Me.lbl_menu_EmpRpt.Text = "员工档案报表"
        '
        'PictureBox56
        '
        Me.PictureBox56.Image = CType(My.Resources.guide_sum, System.Drawing.Image)
        Me.PictureBox56.Location = New System.Drawing.Point(538, 322)
        Me.PictureBox56.Name = "PictureBox56"
        Me.PictureBox56.Size = New System.Drawing.Size(167, 43)
        Me.PictureBox56.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox56.TabIndex = 67
        Me.PictureBox56.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(My.Resources.guide_search, System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(538, 60)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(167, 43)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 65
        Me.PictureBox1.TabStop = False
        '
        'lbl_menu_EmpSummary
        '
        Me.lbl_menu_EmpSummary.AutoSize = True
        Me.lbl_menu_EmpSummary.BackColor = System.Drawing.Color.Transparent
        Me.lbl_menu_EmpSummary.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_menu_EmpSummary.Font = New System.Drawing.Font("新宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_menu_EmpSummary.ForeColor = System.Drawing.Color.Black
        Me.lbl_menu_EmpSummary.Location = New System.Drawing.Point(550, 379)
        Me.lbl_menu_EmpSummary.Name = "lbl_menu_EmpSummary"
        Me.lbl_menu_EmpSummary.Size = New System.Drawing.Size(125, 12)
        Me.lbl_menu_EmpSummary.TabIndex = 63
        Me.lbl_menu_EmpSummary.Text = "在职员工档案统计分析"
        '
        'tbCard
        '
        Me.tbCard.BackColor = System.Drawing.Color.White
        Me.tbCard.Controls.Add(Me.Panel1)
        Me.tbCard.Controls.Add(Me.Label26)
        Me.tbCard.Controls.Add(Me.Label83)
        Me.tbCard.Controls.Add(Me.lbl_menu_CardCntRpt)
        Me.tbCard.Controls.Add(Me.lbl_menu_CardData)
        Me.tbCard.Controls.Add(Me.lbl_menu_UnNormalCard)
        Me.tbCard.Controls.Add(Me.PictureBox8)
        Me.tbCard.Controls.Add(Me.PictureBox7)
        Me.tbCard.Controls.Add(Me.PictureBox93)
        Me.tbCard.Controls.Add(Me.PictureBox94)
        Me.tbCard.Controls.Add(Me.PictureBox95)
        Me.tbCard.Controls.Add(Me.panCard_IcID)
        Me.tbCard.Controls.Add(Me.panCard_ArrangeTime)
        Me.tbCard.Controls.Add(Me.panCard_DftTime)
        Me.tbCard.Controls.Add(Me.panCard_Collect)
        Me.tbCard.Controls.Add(Me.panCard_CardData)
        Me.tbCard.Controls.Add(Me.PictureBox99)
        Me.tbCard.Location = New System.Drawing.Point(4, 24)
        Me.tbCard.Name = "tbCard"
        Me.tbCard.Size = New System.Drawing.Size(740, 584)
        Me.tbCard.TabIndex = 8
        Me.tbCard.Text = "刷卡管理"
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = CType(My.Resources.menu_bar, System.Drawing.Image)
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.picCard_Approve)
        Me.Panel1.Controls.Add(Me.Label29)
        Me.Panel1.Controls.Add(Me.picCard_Count)
        Me.Panel1.Controls.Add(Me.Label33)
        Me.Panel1.Controls.Add(Me.picCard_AddHoliday)
        Me.Panel1.Controls.Add(Me.Label34)
        Me.Panel1.Controls.Add(Me.picCard_AddCard)
        Me.Panel1.Location = New System.Drawing.Point(22, 458)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(433, 85)
        Me.Panel1.TabIndex = 134
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(276, 61)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "审批刷卡"
        '
        'picCard_Approve
        '
        Me.picCard_Approve.BackColor = System.Drawing.SystemColors.Window
        Me.picCard_Approve.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picCard_Approve.Image = CType(My.Resources.K53, System.Drawing.Image)
        Me.picCard_Approve.Location = New System.Drawing.Point(280, 18)
        Me.picCard_Approve.Name = "picCard_Approve"
        Me.picCard_Approve.Size = New System.Drawing.Size(41, 35)
        Me.picCard_Approve.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picCard_Approve.TabIndex = 20
        Me.picCard_Approve.TabStop = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(189, 61)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(53, 12)
        Me.Label29.TabIndex = 19
        Me.Label29.Text = "分析刷卡"
        '
        'picCard_Count
        '
        Me.picCard_Count.BackColor = System.Drawing.SystemColors.Window
        Me.picCard_Count.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picCard_Count.Image = CType(My.Resources.menu_dfttime, System.Drawing.Image)
        Me.picCard_Count.Location = New System.Drawing.Point(194, 18)
        Me.picCard_Count.Name = "picCard_Count"
        Me.picCard_Count.Size = New System.Drawing.Size(41, 35)
        Me.picCard_Count.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picCard_Count.TabIndex = 18
        Me.picCard_Count.TabStop = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(107, 61)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(41, 12)
        Me.Label33.TabIndex = 17
        Me.Label33.Text = "补假期"
        '
        'picCard_AddHoliday
        '
        Me.picCard_AddHoliday.BackColor = System.Drawing.SystemColors.Window
        Me.picCard_AddHoliday.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picCard_AddHoliday.Image = CType(My.Resources.p07, System.Drawing.Image)
        Me.picCard_AddHoliday.Location = New System.Drawing.Point(108, 18)
        Me.picCard_AddHoliday.Name = "picCard_AddHoliday"
        Me.picCard_AddHoliday.Size = New System.Drawing.Size(41, 35)
        Me.picCard_AddHoliday.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picCard_AddHoliday.TabIndex = 16
        Me.picCard_AddHoliday.TabStop = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(22, 61)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(41, 12)
        Me.Label34.TabIndex = 15
        Me.Label34.Text = "补刷卡"
        '
        'picCard_AddCard
        '
        Me.picCard_AddCard.BackColor = System.Drawing.SystemColors.Window
        Me.picCard_AddCard.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picCard_AddCard.Image = CType(My.Resources.menu_dept, System.Drawing.Image)
        Me.picCard_AddCard.Location = New System.Drawing.Point(22, 18)
        Me.picCard_AddCard.Name = "picCard_AddCard"
        Me.picCard_AddCard.Size = New System.Drawing.Size(41, 35)
        Me.picCard_AddCard.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picCard_AddCard.TabIndex = 14
        Me.picCard_AddCard.TabStop = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label26.Font = New System.Drawing.Font("新宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(550, 261)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(101, 12)
        Me.Label26.TabIndex = 133
        Me.Label26.Text = "刷卡原始记录报表"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.BackColor = System.Drawing.Color.Transparent
        Me.Label83.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label83.Font = New System.Drawing.Font("新宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label83.ForeColor = System.Drawing.Color.Black
        Me.Label83.Location = New System.Drawing.Point(550, 401)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(101, 12)
        Me.Label83.TabIndex = 109
        Me.Label83.Text = "考勤假期统计查询"
        '
        'lbl_menu_CardCntRpt
        '
        Me.lbl_menu_CardCntRpt.AutoSize = True
        Me.lbl_menu_CardCntRpt.BackColor = System.Drawing.Color.Transparent
        Me.lbl_menu_CardCntRpt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_menu_CardCntRpt.Font = New System.Drawing.Font("新宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_menu_CardCntRpt.ForeColor = System.Drawing.Color.Black
        Me.lbl_menu_CardCntRpt.Location = New System.Drawing.Point(550, 290)
        Me.lbl_menu_CardCntRpt.Name = "lbl_menu_CardCntRpt"
        Me.lbl_menu_CardCntRpt.Size = New System.Drawing.Size(101, 12)
        Me.lbl_menu_CardCntRpt.TabIndex = 107
        Me.lbl_menu_CardCntRpt.Text = "刷卡记录综合报表"
        '
        'lbl_menu_CardData
        '
        Me.lbl_menu_CardData.AutoSize = True
        Me.lbl_menu_CardData.BackColor = System.Drawing.Color.Transparent
        Me.lbl_menu_CardData.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_menu_CardData.Font = New System.Drawing.Font("新宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_menu_CardData.ForeColor = System.Drawing.Color.Black
        Me.lbl_menu_CardData.Location = New System.Drawing.Point(550, 124)
        Me.lbl_menu_CardData.Name = "lbl_menu_CardData"
        Me.lbl_menu_CardData.Size = New System.Drawing.Size(101, 12)
        Me.lbl_menu_CardData.TabIndex = 105
        Me.lbl_menu_CardData.Text = "刷卡原始记录查询"
        '
        'lbl_menu_UnNormalCard
        '
        Me.lbl_menu_UnNormalCard.AutoSize = True
        Me.lbl_menu_UnNormalCard.BackColor = System.Drawing.Color.Transparent
        Me.lbl_menu_UnNormalCard.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_menu_UnNormalCard.Font = New System.Drawing.Font("新宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_menu_UnNormalCard.ForeColor = System.Drawing.Color.Black
        Me.lbl_menu_UnNormalCard.Location = New System.Drawing.Point(550, 152)
        Me.lbl_menu_UnNormalCard.Name = "lbl_menu_UnNormalCard"
        Me.lbl_menu_UnNormalCard.Size = New System.Drawing.Size(77, 12)
        Me.lbl_menu_UnNormalCard.TabIndex = 106
        Me.lbl_menu_UnNormalCard.Text = "异常刷卡查询"
        '
        'PictureBox8
        '
        Me.PictureBox8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(267, 202)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(19, 11)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox8.TabIndex = 132
        Me.PictureBox8.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(128, 202)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(19, 11)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox7.TabIndex = 131
        Me.PictureBox7.TabStop = False
        '
        'PictureBox93
        '
        Me.PictureBox93.Image = CType(My.Resources.guide_print, System.Drawing.Image)
        Me.PictureBox93.Location = New System.Drawing.Point(538, 202)
        Me.PictureBox93.Name = "PictureBox93"
        Me.PictureBox93.Size = New System.Drawing.Size(167, 43)
        Me.PictureBox93.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox93.TabIndex = 113
        Me.PictureBox93.TabStop = False
        '
        'PictureBox94
        '
        Me.PictureBox94.Image = CType(My.Resources.guide_sum, System.Drawing.Image)
        Me.PictureBox94.Location = New System.Drawing.Point(538, 344)
        Me.PictureBox94.Name = "PictureBox94"
        Me.PictureBox94.Size = New System.Drawing.Size(167, 43)
        Me.PictureBox94.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox94.TabIndex = 112
        Me.PictureBox94.TabStop = False
        '
        'PictureBox95
        '
        Me.PictureBox95.Image = CType(My.Resources.guide_search, System.Drawing.Image)
        Me.PictureBox95.Location = New System.Drawing.Point(538, 60)
        Me.PictureBox95.Name = "PictureBox95"
        Me.PictureBox95.Size = New System.Drawing.Size(167, 43)
        Me.PictureBox95.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox95.TabIndex = 111
        Me.PictureBox95.TabStop = False
        '
        'panCard_IcID
        '
        Me.panCard_IcID.BackgroundImage = CType(My.Resources.frame_bg1, System.Drawing.Image)
        Me.panCard_IcID.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panCard_IcID.Controls.Add(Me.Label95)
        Me.panCard_IcID.Controls.Add(Me.picCard_IcID)
        Me.panCard_IcID.Location = New System.Drawing.Point(18, 162)
        Me.panCard_IcID.Name = "panCard_IcID"
        Me.panCard_IcID.Size = New System.Drawing.Size(95, 85)
        Me.panCard_IcID.TabIndex = 96
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(24, 61)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(53, 12)
        Me.Label95.TabIndex = 15
        Me.Label95.Text = "终端设置"
        '
        'picCard_IcID
        '
        Me.picCard_IcID.BackColor = System.Drawing.SystemColors.Window
        Me.picCard_IcID.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picCard_IcID.Image = CType(My.Resources.menu_icid, System.Drawing.Image)
        Me.picCard_IcID.Location = New System.Drawing.Point(27, 18)
        Me.picCard_IcID.Name = "picCard_IcID"
        Me.picCard_IcID.Size = New System.Drawing.Size(41, 35)
        Me.picCard_IcID.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picCard_IcID.TabIndex = 14
        Me.picCard_IcID.TabStop = False
        '
        'panCard_ArrangeTime
        '
        Me.panCard_ArrangeTime.BackgroundImage = CType(My.Resources.frame_bg1, System.Drawing.Image)
        Me.panCard_ArrangeTime.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panCard_ArrangeTime.Controls.Add(Me.Label93)
        Me.panCard_ArrangeTime.Controls.Add(Me.picCard_ArrangeTime)
        Me.panCard_ArrangeTime.Location = New System.Drawing.Point(157, 225)
        Me.panCard_ArrangeTime.Name = "panCard_ArrangeTime"
        Me.panCard_ArrangeTime.Size = New System.Drawing.Size(95, 85)
        Me.panCard_ArrangeTime.TabIndex = 98
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(31, 61)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(29, 12)
        Me.Label93.TabIndex = 15
        Me.Label93.Text = "排班"
        '
        'picCard_ArrangeTime
        '
        Me.picCard_ArrangeTime.BackColor = System.Drawing.SystemColors.Window
        Me.picCard_ArrangeTime.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picCard_ArrangeTime.Image = CType(My.Resources.menu_settime, System.Drawing.Image)
        Me.picCard_ArrangeTime.Location = New System.Drawing.Point(27, 18)
        Me.picCard_ArrangeTime.Name = "picCard_ArrangeTime"
        Me.picCard_ArrangeTime.Size = New System.Drawing.Size(41, 35)
        Me.picCard_ArrangeTime.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picCard_ArrangeTime.TabIndex = 14
        Me.picCard_ArrangeTime.TabStop = False
        '
        'panCard_DftTime
        '
        Me.panCard_DftTime.BackgroundImage = CType(My.Resources.frame_bg1, System.Drawing.Image)
        Me.panCard_DftTime.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panCard_DftTime.Controls.Add(Me.Label97)
        Me.panCard_DftTime.Controls.Add(Me.picCard_DftTime)
        Me.panCard_DftTime.Location = New System.Drawing.Point(157, 105)
        Me.panCard_DftTime.Name = "panCard_DftTime"
        Me.panCard_DftTime.Size = New System.Drawing.Size(95, 85)
        Me.panCard_DftTime.TabIndex = 93
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(20, 61)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(53, 12)
        Me.Label97.TabIndex = 15
        Me.Label97.Text = "上班规则"
        '
        'picCard_DftTime
        '
        Me.picCard_DftTime.BackColor = System.Drawing.SystemColors.Window
        Me.picCard_DftTime.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picCard_DftTime.Image = CType(My.Resources.menu_dfttime, System.Drawing.Image)
        Me.picCard_DftTime.Location = New System.Drawing.Point(27, 18)
        Me.picCard_DftTime.Name = "picCard_DftTime"
        Me.picCard_DftTime.Size = New System.Drawing.Size(41, 35)
        Me.picCard_DftTime.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picCard_DftTime.TabIndex = 14
        Me.picCard_DftTime.TabStop = False
        '
        'panCard_Collect
        '
        Me.panCard_Collect.BackgroundImage = CType(My.Resources.frame_bg1, System.Drawing.Image)
        Me.panCard_Collect.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panCard_Collect.Controls.Add(Me.Label96)
        Me.panCard_Collect.Controls.Add(Me.picCard_Collect)
        Me.panCard_Collect.Location = New System.Drawing.Point(292, 162)
        Me.panCard_Collect.Name = "panCard_Collect"
        Me.panCard_Collect.Size = New System.Drawing.Size(95, 85)
        Me.panCard_Collect.TabIndex = 95
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(22, 61)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(53, 12)
        Me.Label96.TabIndex = 15
        Me.Label96.Text = "采集数据"
        '
        'picCard_Collect
        '
        Me.picCard_Collect.BackColor = System.Drawing.SystemColors.Window
        Me.picCard_Collect.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picCard_Collect.Image = CType(My.Resources.menu_collect, System.Drawing.Image)
        Me.picCard_Collect.Location = New System.Drawing.Point(27, 18)
        Me.picCard_Collect.Name = "picCard_Collect"
        Me.picCard_Collect.Size = New System.Drawing.Size(41, 35)
        Me.picCard_Collect.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picCard_Collect.TabIndex = 14
        Me.picCard_Collect.TabStop = False
        '
        'panCard_CardData
        '
        Me.panCard_CardData.BackgroundImage = CType(My.Resources.frame_bg1, System.Drawing.Image)
        Me.panCard_CardData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panCard_CardData.Controls.Add(Me.Label94)
        Me.panCard_CardData.Controls.Add(Me.picCard_CardData)
        Me.panCard_CardData.Location = New System.Drawing.Point(415, 162)
        Me.panCard_CardData.Name = "panCard_CardData"
        Me.panCard_CardData.Size = New System.Drawing.Size(95, 85)
        Me.panCard_CardData.TabIndex = 97
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(24, 61)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(53, 12)
        Me.Label94.TabIndex = 15
        Me.Label94.Text = "刷卡处理"
        '
        'picCard_CardData
        '
        Me.picCard_CardData.BackColor = System.Drawing.SystemColors.Window
        Me.picCard_CardData.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picCard_CardData.Image = CType(My.Resources.menu_cardcnt, System.Drawing.Image)
        Me.picCard_CardData.Location = New System.Drawing.Point(27, 18)
        Me.picCard_CardData.Name = "picCard_CardData"
        Me.picCard_CardData.Size = New System.Drawing.Size(41, 35)
        Me.picCard_CardData.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picCard_CardData.TabIndex = 14
        Me.picCard_CardData.TabStop = False
        '
        'PictureBox99
        '
        Me.PictureBox99.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox99.Image = CType(resources.GetObject("PictureBox99.Image"), System.Drawing.Image)
        Me.PictureBox99.Location = New System.Drawing.Point(393, 199)
        Me.PictureBox99.Name = "PictureBox99"
        Me.PictureBox99.Size = New System.Drawing.Size(19, 11)
        Me.PictureBox99.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox99.TabIndex = 130
        Me.PictureBox99.TabStop = False
        '
        'tbCheckin
        '
        Me.tbCheckin.BackColor = System.Drawing.Color.White
        Me.tbCheckin.Controls.Add(Me.lbl_menu_CheckinRptC)
        Me.tbCheckin.Controls.Add(Me.Panel4)
        Me.tbCheckin.Controls.Add(Me.PictureBox77)
        Me.tbCheckin.Controls.Add(Me.lbl_menu_ChkByMonth)
        Me.tbCheckin.Controls.Add(Me.lbl_menu_CheckinRpt)
        Me.tbCheckin.Controls.Add(Me.PictureBox64)
        Me.tbCheckin.Controls.Add(Me.PictureBox65)
        Me.tbCheckin.Controls.Add(Me.panChk_CreateChk)
        Me.tbCheckin.Controls.Add(Me.panChk_CheckIn)
        Me.tbCheckin.Controls.Add(Me.PictureBox66)
        Me.tbCheckin.Controls.Add(Me.PictureBox36)
        Me.tbCheckin.Location = New System.Drawing.Point(4, 24)
        Me.tbCheckin.Name = "tbCheckin"
        Me.tbCheckin.Padding = New System.Windows.Forms.Padding(3)
        Me.tbCheckin.Size = New System.Drawing.Size(740, 584)
        Me.tbCheckin.TabIndex = 3
        Me.tbCheckin.Text = "考勤管理"
        '
        'lbl_menu_CheckinRptC
        '
        Me.lbl_menu_CheckinRptC.AutoSize = True
        Me.lbl_menu_CheckinRptC.BackColor = System.Drawing.Color.Transparent
        Me.lbl_menu_CheckinRptC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_menu_CheckinRptC.Font = New System.Drawing.Font("新宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_menu_CheckinRptC.ForeColor = System.Drawing.Color.Black
        Me.lbl_menu_CheckinRptC.Location = New System.Drawing.Point(550, 260)
        Me.lbl_menu_CheckinRptC.Name = "lbl_menu_CheckinRptC"
        Me.lbl_menu_CheckinRptC.Size = New System.Drawing.Size(77, 12)
        Me.lbl_menu_CheckinRptC.TabIndex = 141
        Me.lbl_menu_CheckinRptC.Text = "考勤统计报表"
        '
        'Panel4
        '
        Me.Panel4.BackgroundImage = CType(My.Resources.menu_bar, System.Drawing.Image)
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.Label38)
        Me.Panel4.Controls.Add(Me.picChk_DailyHoliday)
        Me.Panel4.Controls.Add(Me.picChk_Approve)
        Me.Panel4.Location = New System.Drawing.Point(22, 458)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(433, 85)
        Me.Panel4.TabIndex = 140
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 61)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 142
        Me.Label1.Text = "全年假期"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(114, 61)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(53, 12)
        Me.Label38.TabIndex = 15
        Me.Label38.Text = "审批考勤"
        '
        'picChk_DailyHoliday
        '
        Me.picChk_DailyHoliday.BackColor = System.Drawing.SystemColors.Window
        Me.picChk_DailyHoliday.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picChk_DailyHoliday.Image = CType(My.Resources.J05, System.Drawing.Image)
        Me.picChk_DailyHoliday.Location = New System.Drawing.Point(23, 18)
        Me.picChk_DailyHoliday.Name = "picChk_DailyHoliday"
        Me.picChk_DailyHoliday.Size = New System.Drawing.Size(41, 35)
        Me.picChk_DailyHoliday.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picChk_DailyHoliday.TabIndex = 141
        Me.picChk_DailyHoliday.TabStop = False
        '
        'picChk_Approve
        '
        Me.picChk_Approve.BackColor = System.Drawing.SystemColors.Window
        Me.picChk_Approve.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picChk_Approve.Image = CType(My.Resources.menu_dept, System.Drawing.Image)
        Me.picChk_Approve.Location = New System.Drawing.Point(120, 18)
        Me.picChk_Approve.Name = "picChk_Approve"
        Me.picChk_Approve.Size = New System.Drawing.Size(41, 35)
        Me.picChk_Approve.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picChk_Approve.TabIndex = 14
        Me.picChk_Approve.TabStop = False
        '
        'PictureBox77
        '
        Me.PictureBox77.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox77.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox77.Image = CType(resources.GetObject("PictureBox77.Image"), System.Drawing.Image)
        Me.PictureBox77.Location = New System.Drawing.Point(170, 220)
        Me.PictureBox77.Name = "PictureBox77"
        Me.PictureBox77.Size = New System.Drawing.Size(46, 10)
        Me.PictureBox77.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox77.TabIndex = 91
        Me.PictureBox77.TabStop = False
        '
        'lbl_menu_ChkByMonth
        '
        Me.lbl_menu_ChkByMonth.AutoSize = True
        Me.lbl_menu_ChkByMonth.BackColor = System.Drawing.Color.Transparent
        Me.lbl_menu_ChkByMonth.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_menu_ChkByMonth.Font = New System.Drawing.Font("新宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_menu_ChkByMonth.ForeColor = System.Drawing.Color.Black
        Me.lbl_menu_ChkByMonth.Location = New System.Drawing.Point(550, 119)
        Me.lbl_menu_ChkByMonth.Name = "lbl_menu_ChkByMonth"
        Me.lbl_menu_ChkByMonth.Size = New System.Drawing.Size(125, 12)
        Me.lbl_menu_ChkByMonth.TabIndex = 137
        Me.lbl_menu_ChkByMonth.Text = "员工每月考勤记录查询"
        '
        'lbl_menu_CheckinRpt
        '
        Me.lbl_menu_CheckinRpt.AutoSize = True
        Me.lbl_menu_CheckinRpt.BackColor = System.Drawing.Color.Transparent
        Me.lbl_menu_CheckinRpt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_menu_CheckinRpt.Font = New System.Drawing.Font("新宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_menu_CheckinRpt.ForeColor = System.Drawing.Color.Black
        Me.lbl_menu_CheckinRpt.Location = New System.Drawing.Point(550, 231)
        Me.lbl_menu_CheckinRpt.Name = "lbl_menu_CheckinRpt"
        Me.lbl_menu_CheckinRpt.Size = New System.Drawing.Size(77, 12)
        Me.lbl_menu_CheckinRpt.TabIndex = 108
        Me.lbl_menu_CheckinRpt.Text = "考勤综合报表"
        '
        'PictureBox64
        '
        Me.PictureBox64.Image = CType(My.Resources.guide_print, System.Drawing.Image)
        Me.PictureBox64.Location = New System.Drawing.Point(538, 171)
        Me.PictureBox64.Name = "PictureBox64"
        Me.PictureBox64.Size = New System.Drawing.Size(167, 43)
        Me.PictureBox64.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox64.TabIndex = 81
        Me.PictureBox64.TabStop = False
        '
        'PictureBox65
        '
        Me.PictureBox65.Image = CType(My.Resources.guide_sum, System.Drawing.Image)
        Me.PictureBox65.Location = New System.Drawing.Point(538, 300)
        Me.PictureBox65.Name = "PictureBox65"
        Me.PictureBox65.Size = New System.Drawing.Size(167, 43)
        Me.PictureBox65.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox65.TabIndex = 80
        Me.PictureBox65.TabStop = False
        '
        'panChk_CreateChk
        '
        Me.panChk_CreateChk.BackgroundImage = CType(My.Resources.frame_bg1, System.Drawing.Image)
        Me.panChk_CreateChk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panChk_CreateChk.Controls.Add(Me.Label98)
        Me.panChk_CreateChk.Controls.Add(Me.picChk_CreateChk)
        Me.panChk_CreateChk.Location = New System.Drawing.Point(49, 182)
        Me.panChk_CreateChk.Name = "panChk_CreateChk"
        Me.panChk_CreateChk.Size = New System.Drawing.Size(95, 85)
        Me.panChk_CreateChk.TabIndex = 119
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(8, 61)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(77, 12)
        Me.Label98.TabIndex = 15
        Me.Label98.Text = "建立当月考勤"
        '
        'picChk_CreateChk
        '
        Me.picChk_CreateChk.BackColor = System.Drawing.SystemColors.Window
        Me.picChk_CreateChk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picChk_CreateChk.Image = CType(My.Resources.p17, System.Drawing.Image)
        Me.picChk_CreateChk.Location = New System.Drawing.Point(27, 18)
        Me.picChk_CreateChk.Name = "picChk_CreateChk"
        Me.picChk_CreateChk.Size = New System.Drawing.Size(41, 35)
        Me.picChk_CreateChk.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picChk_CreateChk.TabIndex = 14
        Me.picChk_CreateChk.TabStop = False
        '
        'panChk_CheckIn
        '
        Me.panChk_CheckIn.BackgroundImage = CType(My.Resources.frame_bg1, System.Drawing.Image)
        Me.panChk_CheckIn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panChk_CheckIn.Controls.Add(Me.Label99)
        Me.panChk_CheckIn.Controls.Add(Me.picChk_CheckIn)
        Me.panChk_CheckIn.Location = New System.Drawing.Point(248, 182)
        Me.panChk_CheckIn.Name = "panChk_CheckIn"
        Me.panChk_CheckIn.Size = New System.Drawing.Size(95, 85)
        Me.panChk_CheckIn.TabIndex = 120
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(10, 61)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(77, 12)
        Me.Label99.TabIndex = 15
        Me.Label99.Text = "考勤数据处理"
        '
        'picChk_CheckIn
        '
        Me.picChk_CheckIn.BackColor = System.Drawing.SystemColors.Window
        Me.picChk_CheckIn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picChk_CheckIn.Image = CType(My.Resources.p11, System.Drawing.Image)
        Me.picChk_CheckIn.Location = New System.Drawing.Point(27, 18)
        Me.picChk_CheckIn.Name = "picChk_CheckIn"
        Me.picChk_CheckIn.Size = New System.Drawing.Size(41, 35)
        Me.picChk_CheckIn.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picChk_CheckIn.TabIndex = 14
        Me.picChk_CheckIn.TabStop = False
        '
        'PictureBox66
        '
        Me.PictureBox66.Image = CType(My.Resources.guide_search, System.Drawing.Image)
        Me.PictureBox66.Location = New System.Drawing.Point(538, 60)
        Me.PictureBox66.Name = "PictureBox66"
        Me.PictureBox66.Size = New System.Drawing.Size(167, 43)
        Me.PictureBox66.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox66.TabIndex = 79
        Me.PictureBox66.TabStop = False
        '
        'PictureBox36
        '
        Me.PictureBox36.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox36.Image = CType(My.Resources.arrow_r, System.Drawing.Image)
        Me.PictureBox36.Location = New System.Drawing.Point(215, 219)
        Me.PictureBox36.Name = "PictureBox36"
        Me.PictureBox36.Size = New System.Drawing.Size(19, 11)
        Me.PictureBox36.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox36.TabIndex = 60
        Me.PictureBox36.TabStop = False
        '
        'tbSalary
        '
        Me.tbSalary.BackColor = System.Drawing.SystemColors.HighlightText
        Me.tbSalary.Controls.Add(Me.lbl_menu_SalaryMonthlySummary)
        Me.tbSalary.Controls.Add(Me.lbl_menu_InsureBw)
        Me.tbSalary.Controls.Add(Me.lbl_menu_SalBw)
        Me.tbSalary.Controls.Add(Me.lbl_menu_SalaryRptc)
        Me.tbSalary.Controls.Add(Me.lbl_menu_SalByMonth)
        Me.tbSalary.Controls.Add(Me.lbl_menu_SalaryRpt)
        Me.tbSalary.Controls.Add(Me.lbl_menu_SalarySummary)
        Me.tbSalary.Controls.Add(Me.PictureBox26)
        Me.tbSalary.Controls.Add(Me.PictureBox28)
        Me.tbSalary.Controls.Add(Me.Panel5)
        Me.tbSalary.Controls.Add(Me.panSal_Insure)
        Me.tbSalary.Controls.Add(Me.panSal_SalToBank)
        Me.tbSalary.Controls.Add(Me.panSal_Salary)
        Me.tbSalary.Controls.Add(Me.PictureBox72)
        Me.tbSalary.Controls.Add(Me.PictureBox73)
        Me.tbSalary.Controls.Add(Me.PictureBox75)
        Me.tbSalary.Location = New System.Drawing.Point(4, 24)
        Me.tbSalary.Name = "tbSalary"
        Me.tbSalary.Padding = New System.Windows.Forms.Padding(3)
        Me.tbSalary.Size = New System.Drawing.Size(740, 584)
        Me.tbSalary.TabIndex = 6
        Me.tbSalary.Text = "工资管理"
        '
        'lbl_menu_SalaryMonthlySummary
        '
        Me.lbl_menu_SalaryMonthlySummary.AutoSize = True
        Me.lbl_menu_SalaryMonthlySummary.BackColor = System.Drawing.Color.Transparent
        Me.lbl_menu_SalaryMonthlySummary.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_menu_SalaryMonthlySummary.Font = New System.Drawing.Font("新宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_menu_SalaryMonthlySummary.ForeColor = System.Drawing.Color.Black
        Me.lbl_menu_SalaryMonthlySummary.Location = New System.Drawing.Point(552, 457)
        Me.lbl_menu_SalaryMonthlySummary.Name = "lbl_menu_SalaryMonthlySummary"
        Me.lbl_menu_SalaryMonthlySummary.Size = New System.Drawing.Size(125, 12)
        Me.lbl_menu_SalaryMonthlySummary.TabIndex = 148
        Me.lbl_menu_SalaryMonthlySummary.Text = "每月工资统计记录查询"
        '
        'lbl_menu_InsureBw
        '
        Me.lbl_menu_InsureBw.AutoSize = True
        Me.lbl_menu_InsureBw.BackColor = System.Drawing.Color.Transparent
        Me.lbl_menu_InsureBw.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_menu_InsureBw.Font = New System.Drawing.Font("新宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_menu_InsureBw.ForeColor = System.Drawing.Color.Black
        Me.lbl_menu_InsureBw.Location = New System.Drawing.Point(552, 174)
        Me.lbl_menu_InsureBw.Name = "lbl_menu_InsureBw"
        Me.lbl_menu_InsureBw.Size = New System.Drawing.Size(125, 12)
        Me.lbl_menu_InsureBw.TabIndex = 147
        Me.lbl_menu_InsureBw.Text = "保险购买历史记录查询"
        '
        'lbl_menu_SalBw
        '
        Me.lbl_menu_SalBw.AutoSize = True
        Me.lbl_menu_SalBw.BackColor = System.Drawing.Color.Transparent
        Me.lbl_menu_SalBw.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_menu_SalBw.Font = New System.Drawing.Font("新宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_menu_SalBw.ForeColor = System.Drawing.Color.Black
        Me.lbl_menu_SalBw.Location = New System.Drawing.Point(550, 117)
        Me.lbl_menu_SalBw.Name = "lbl_menu_SalBw"
        Me.lbl_menu_SalBw.Size = New System.Drawing.Size(101, 12)
        Me.lbl_menu_SalBw.TabIndex = 146
        Me.lbl_menu_SalBw.Text = "工资明细记录查询"
        '
        'lbl_menu_SalaryRptc
        '
        Me.lbl_menu_SalaryRptc.AutoSize = True
        Me.lbl_menu_SalaryRptc.BackColor = System.Drawing.Color.Transparent
        Me.lbl_menu_SalaryRptc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_menu_SalaryRptc.Font = New System.Drawing.Font("新宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_menu_SalaryRptc.ForeColor = System.Drawing.Color.Black
        Me.lbl_menu_SalaryRptc.Location = New System.Drawing.Point(550, 327)
        Me.lbl_menu_SalaryRptc.Name = "lbl_menu_SalaryRptc"
        Me.lbl_menu_SalaryRptc.Size = New System.Drawing.Size(77, 12)
        Me.lbl_menu_SalaryRptc.TabIndex = 139
        Me.lbl_menu_SalaryRptc.Text = "工资统计报表"
        '
        'lbl_menu_SalByMonth
        '
        Me.lbl_menu_SalByMonth.AutoSize = True
        Me.lbl_menu_SalByMonth.BackColor = System.Drawing.Color.Transparent
        Me.lbl_menu_SalByMonth.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_menu_SalByMonth.Font = New System.Drawing.Font("新宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_menu_SalByMonth.ForeColor = System.Drawing.Color.Black
        Me.lbl_menu_SalByMonth.Location = New System.Drawing.Point(550, 144)
        Me.lbl_menu_SalByMonth.Name = "lbl_menu_SalByMonth"
        Me.lbl_menu_SalByMonth.Size = New System.Drawing.Size(125, 12)
        Me.lbl_menu_SalByMonth.TabIndex = 138
        Me.lbl_menu_SalByMonth.Text = "每月工资明细记录查询"
        '
        'lbl_menu_SalaryRpt
        '
        Me.lbl_menu_SalaryRpt.AutoSize = True
        Me.lbl_menu_SalaryRpt.BackColor = System.Drawing.Color.Transparent
        Me.lbl_menu_SalaryRpt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_menu_SalaryRpt.Font = New System.Drawing.Font("新宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_menu_SalaryRpt.ForeColor = System.Drawing.Color.Black
        Me.lbl_menu_SalaryRpt.Location = New System.Drawing.Point(550, 294)
        Me.lbl_menu_SalaryRpt.Name = "lbl_menu_SalaryRpt"
        Me.lbl_menu_SalaryRpt.Size = New System.Drawing.Size(53, 12)
        Me.lbl_menu_SalaryRpt.TabIndex = 117
        Me.lbl_menu_SalaryRpt.Text = "工资报表"
        '
        'lbl_menu_SalarySummary
        '
        Me.lbl_menu_SalarySummary.AutoSize = True
        Me.lbl_menu_SalarySummary.BackColor = System.Drawing.Color.Transparent
        Me.lbl_menu_SalarySummary.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_menu_SalarySummary.Font = New System.Drawing.Font("新宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_menu_SalarySummary.ForeColor = System.Drawing.Color.Black
        Me.lbl_menu_SalarySummary.Location = New System.Drawing.Point(550, 428)
        Me.lbl_menu_SalarySummary.Name = "lbl_menu_SalarySummary"
        Me.lbl_menu_SalarySummary.Size = New System.Drawing.Size(77, 12)
        Me.lbl_menu_SalarySummary.TabIndex = 114
        Me.lbl_menu_SalarySummary.Text = "工资统计查询"
        '
        'PictureBox26
        '
        Me.PictureBox26.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox26.Image = CType(My.Resources.arrow_r, System.Drawing.Image)
        Me.PictureBox26.Location = New System.Drawing.Point(246, 224)
        Me.PictureBox26.Name = "PictureBox26"
        Me.PictureBox26.Size = New System.Drawing.Size(19, 11)
        Me.PictureBox26.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox26.TabIndex = 145
        Me.PictureBox26.TabStop = False
        '
        'PictureBox28
        '
        Me.PictureBox28.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox28.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox28.Image = CType(resources.GetObject("PictureBox28.Image"), System.Drawing.Image)
        Me.PictureBox28.Location = New System.Drawing.Point(159, 224)
        Me.PictureBox28.Name = "PictureBox28"
        Me.PictureBox28.Size = New System.Drawing.Size(90, 11)
        Me.PictureBox28.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox28.TabIndex = 144
        Me.PictureBox28.TabStop = False
        '
        'Panel5
        '
        Me.Panel5.BackgroundImage = CType(My.Resources.menu_bar, System.Drawing.Image)
        Me.Panel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel5.Controls.Add(Me.Label41)
        Me.Panel5.Controls.Add(Me.picSal_Approve)
        Me.Panel5.Controls.Add(Me.Label42)
        Me.Panel5.Controls.Add(Me.picSal_CountProcess)
        Me.Panel5.Controls.Add(Me.Label43)
        Me.Panel5.Controls.Add(Me.picSal_BankAccount)
        Me.Panel5.Controls.Add(Me.Label45)
        Me.Panel5.Controls.Add(Me.picSal_Para)
        Me.Panel5.Controls.Add(Me.Label46)
        Me.Panel5.Controls.Add(Me.picSal_BasicSalary)
        Me.Panel5.Location = New System.Drawing.Point(22, 458)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(433, 85)
        Me.Panel5.TabIndex = 143
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(362, 61)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(53, 12)
        Me.Label41.TabIndex = 23
        Me.Label41.Text = "审批工资"
        '
        'picSal_Approve
        '
        Me.picSal_Approve.BackColor = System.Drawing.SystemColors.Window
        Me.picSal_Approve.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSal_Approve.Image = CType(My.Resources.J12, System.Drawing.Image)
        Me.picSal_Approve.Location = New System.Drawing.Point(366, 18)
        Me.picSal_Approve.Name = "picSal_Approve"
        Me.picSal_Approve.Size = New System.Drawing.Size(41, 35)
        Me.picSal_Approve.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSal_Approve.TabIndex = 22
        Me.picSal_Approve.TabStop = False
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(276, 61)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(53, 12)
        Me.Label42.TabIndex = 21
        Me.Label42.Text = "计算工资"
        '
        'picSal_CountProcess
        '
        Me.picSal_CountProcess.BackColor = System.Drawing.SystemColors.Window
        Me.picSal_CountProcess.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSal_CountProcess.Image = CType(My.Resources.K53, System.Drawing.Image)
        Me.picSal_CountProcess.Location = New System.Drawing.Point(280, 18)
        Me.picSal_CountProcess.Name = "picSal_CountProcess"
        Me.picSal_CountProcess.Size = New System.Drawing.Size(41, 35)
        Me.picSal_CountProcess.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSal_CountProcess.TabIndex = 20
        Me.picSal_CountProcess.TabStop = False
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(189, 61)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(53, 12)
        Me.Label43.TabIndex = 19
        Me.Label43.Text = "银行账号"
        '
        'picSal_BankAccount
        '
        Me.picSal_BankAccount.BackColor = System.Drawing.SystemColors.Window
        Me.picSal_BankAccount.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSal_BankAccount.Image = CType(My.Resources.menu_dfttime, System.Drawing.Image)
        Me.picSal_BankAccount.Location = New System.Drawing.Point(194, 18)
        Me.picSal_BankAccount.Name = "picSal_BankAccount"
        Me.picSal_BankAccount.Size = New System.Drawing.Size(41, 35)
        Me.picSal_BankAccount.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSal_BankAccount.TabIndex = 18
        Me.picSal_BankAccount.TabStop = False
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(101, 61)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(53, 12)
        Me.Label45.TabIndex = 17
        Me.Label45.Text = "工资参数"
        '
        'picSal_Para
        '
        Me.picSal_Para.BackColor = System.Drawing.SystemColors.Window
        Me.picSal_Para.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSal_Para.Image = CType(My.Resources.p07, System.Drawing.Image)
        Me.picSal_Para.Location = New System.Drawing.Point(108, 18)
        Me.picSal_Para.Name = "picSal_Para"
        Me.picSal_Para.Size = New System.Drawing.Size(41, 35)
        Me.picSal_Para.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSal_Para.TabIndex = 16
        Me.picSal_Para.TabStop = False
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(17, 61)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(53, 12)
        Me.Label46.TabIndex = 15
        Me.Label46.Text = "基本工资"
        '
        'picSal_BasicSalary
        '
        Me.picSal_BasicSalary.BackColor = System.Drawing.SystemColors.Window
        Me.picSal_BasicSalary.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSal_BasicSalary.Image = CType(My.Resources.menu_dept, System.Drawing.Image)
        Me.picSal_BasicSalary.Location = New System.Drawing.Point(22, 18)
        Me.picSal_BasicSalary.Name = "picSal_BasicSalary"
        Me.picSal_BasicSalary.Size = New System.Drawing.Size(41, 35)
        Me.picSal_BasicSalary.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSal_BasicSalary.TabIndex = 14
        Me.picSal_BasicSalary.TabStop = False
        '
        'panSal_Insure
        '
        Me.panSal_Insure.BackgroundImage = CType(My.Resources.frame_bg1, System.Drawing.Image)
        Me.panSal_Insure.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panSal_Insure.Controls.Add(Me.Label21)
        Me.panSal_Insure.Controls.Add(Me.picSal_Insure)
        Me.panSal_Insure.Location = New System.Drawing.Point(284, 126)
        Me.panSal_Insure.Name = "panSal_Insure"
        Me.panSal_Insure.Size = New System.Drawing.Size(95, 85)
        Me.panSal_Insure.TabIndex = 141
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(24, 61)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(53, 12)
        Me.Label21.TabIndex = 15
        Me.Label21.Text = "保险管理"
        '
        'picSal_Insure
        '
        Me.picSal_Insure.BackColor = System.Drawing.SystemColors.Window
        Me.picSal_Insure.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSal_Insure.Image = CType(My.Resources.p12, System.Drawing.Image)
        Me.picSal_Insure.Location = New System.Drawing.Point(27, 18)
        Me.picSal_Insure.Name = "picSal_Insure"
        Me.picSal_Insure.Size = New System.Drawing.Size(41, 35)
    End Sub
#End Region
End Class
