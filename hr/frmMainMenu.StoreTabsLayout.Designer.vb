Partial Class frmMainMenu
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMainMenu))
        picSal_Insure.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSal_Insure.TabIndex = 14
        Me.picSal_Insure.TabStop = False
        Me.panSal_SalToBank.BackgroundImage = My.Resources.Resources.frame_bg1
        Me.panSal_SalToBank.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panSal_SalToBank.Controls.Add(Me.Label101)
        Me.panSal_SalToBank.Controls.Add(Me.picSal_SalToBank)
        Me.panSal_SalToBank.Location = New System.Drawing.Point(284, 244)
        Me.panSal_SalToBank.Name = "panSal_SalToBank"
        Me.panSal_SalToBank.Size = New System.Drawing.Size(95, 85)
        Me.panSal_SalToBank.TabIndex = 122
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(24, 61)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(53, 12)
        Me.Label101.TabIndex = 15
        Me.Label101.Text = "银行代发"
        '
        'picSal_SalToBank
        '
        Me.picSal_SalToBank.BackColor = System.Drawing.SystemColors.Window
        Me.picSal_SalToBank.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSal_SalToBank.Image = My.Resources.Resources.p12
        Me.picSal_SalToBank.Location = New System.Drawing.Point(27, 18)
        Me.picSal_SalToBank.Name = "picSal_SalToBank"
        Me.picSal_SalToBank.Size = New System.Drawing.Size(41, 35)
        Me.picSal_SalToBank.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSal_SalToBank.TabIndex = 14
        Me.picSal_SalToBank.TabStop = False
        '
        'panSal_Salary
        '
        Me.panSal_Salary.BackgroundImage = My.Resources.Resources.frame_bg1
        Me.panSal_Salary.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panSal_Salary.Controls.Add(Me.Label100)
        Me.panSal_Salary.Controls.Add(Me.picSal_Salary)
        Me.panSal_Salary.Location = New System.Drawing.Point(49, 182)
        Me.panSal_Salary.Name = "panSal_Salary"
        Me.panSal_Salary.Size = New System.Drawing.Size(95, 85)
        Me.panSal_Salary.TabIndex = 121
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(9, 61)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(77, 12)
        Me.Label100.TabIndex = 15
        Me.Label100.Text = "工资数据处理"
        '
        'picSal_Salary
        '
        Me.picSal_Salary.BackColor = System.Drawing.SystemColors.Window
        Me.picSal_Salary.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSal_Salary.Image = My.Resources.Resources.p10
        Me.picSal_Salary.Location = New System.Drawing.Point(27, 18)
        Me.picSal_Salary.Name = "picSal_Salary"
        Me.picSal_Salary.Size = New System.Drawing.Size(41, 35)
        Me.picSal_Salary.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSal_Salary.TabIndex = 14
        Me.picSal_Salary.TabStop = False
        '
        'PictureBox72
        '
        Me.PictureBox72.Image = My.Resources.Resources.guide_print
        Me.PictureBox72.Location = New System.Drawing.Point(538, 230)
        Me.PictureBox72.Name = "PictureBox72"
        Me.PictureBox72.Size = New System.Drawing.Size(167, 43)
        Me.PictureBox72.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox72.TabIndex = 113
        Me.PictureBox72.TabStop = False
        '
        'PictureBox73
        '
        Me.PictureBox73.Image = My.Resources.Resources.guide_sum
        Me.PictureBox73.Location = New System.Drawing.Point(538, 362)
        Me.PictureBox73.Name = "PictureBox73"
        Me.PictureBox73.Size = New System.Drawing.Size(167, 43)
        Me.PictureBox73.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox73.TabIndex = 112
        Me.PictureBox73.TabStop = False
        '
        'PictureBox75
        '
        Me.PictureBox75.Image = My.Resources.Resources.guide_search
        Me.PictureBox75.Location = New System.Drawing.Point(538, 60)
        Me.PictureBox75.Name = "PictureBox75"
        Me.PictureBox75.Size = New System.Drawing.Size(167, 43)
        Me.PictureBox75.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox75.TabIndex = 111
        Me.PictureBox75.TabStop = False
        '
        'tbStore
        '
        Me.tbStore.BackColor = System.Drawing.Color.White
        Me.tbStore.Controls.Add(Me.Label22)
        Me.tbStore.Controls.Add(Me.Label15)
        Me.tbStore.Controls.Add(Me.lbl_menu_inoutlist)
        Me.tbStore.Controls.Add(Me.lbl_menu_monthlyonhand)
        Me.tbStore.Controls.Add(Me.lbl_menu_strchgrpt)
        Me.tbStore.Controls.Add(Me.lbl_menu_prdsptrpt)
        Me.tbStore.Controls.Add(Me.lbl_menu_mrrpt)
        Me.tbStore.Controls.Add(Me.lbl_menu_prdinrpt)
        Me.tbStore.Controls.Add(Me.lbl_menu_strchgbyitem)
        Me.tbStore.Controls.Add(Me.lbl_menu_recrpt)
        Me.tbStore.Controls.Add(Me.lbl_menu_prdspt)
        Me.tbStore.Controls.Add(Me.lbl_menu_mrbyitem)
        Me.tbStore.Controls.Add(Me.lbl_menu_recbyitem)
        Me.tbStore.Controls.Add(Me.lbl_menu_prdinbyitem)
        Me.tbStore.Controls.Add(Me.PicStore_Onhand)
        Me.tbStore.Controls.Add(Me.Panel3)
        Me.tbStore.Controls.Add(Me.panStore_Rec)
        Me.tbStore.Controls.Add(Me.PictureBox59)
        Me.tbStore.Controls.Add(Me.PictureBox62)
        Me.tbStore.Controls.Add(Me.PictureBox63)
        Me.tbStore.Controls.Add(Me.panstore_mr)
        Me.tbStore.Controls.Add(Me.panstore_prdspt)
        Me.tbStore.Controls.Add(Me.panstore_strchg)
        Me.tbStore.Controls.Add(Me.panstore_Prdin)
        Me.tbStore.Location = New System.Drawing.Point(4, 24)
        Me.tbStore.Name = "tbStore"
        Me.tbStore.Padding = New System.Windows.Forms.Padding(3)
        Me.tbStore.Size = New System.Drawing.Size(740, 584)
        Me.tbStore.TabIndex = 2
        Me.tbStore.Text = "库存管理"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(214, 287)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(53, 12)
        Me.Label22.TabIndex = 97
        Me.Label22.Text = "库存查询"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label15.Font = New System.Drawing.Font("新宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(633, 415)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(89, 12)
        Me.Label15.TabIndex = 95
        Me.Label15.Text = "入出库综合报表"
        '
        'lbl_menu_inoutlist
        '
        Me.lbl_menu_inoutlist.AutoSize = True
        Me.lbl_menu_inoutlist.BackColor = System.Drawing.Color.Transparent
        Me.lbl_menu_inoutlist.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_menu_inoutlist.Font = New System.Drawing.Font("新宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_menu_inoutlist.ForeColor = System.Drawing.Color.Black
        Me.lbl_menu_inoutlist.Location = New System.Drawing.Point(550, 267)
        Me.lbl_menu_inoutlist.Name = "lbl_menu_inoutlist"
        Me.lbl_menu_inoutlist.Size = New System.Drawing.Size(113, 12)
        Me.lbl_menu_inoutlist.TabIndex = 83
        Me.lbl_menu_inoutlist.Text = "入出库历史记录查询"
        '
        'lbl_menu_monthlyonhand
        '
        Me.lbl_menu_monthlyonhand.AutoSize = True
        Me.lbl_menu_monthlyonhand.BackColor = System.Drawing.Color.Transparent
        Me.lbl_menu_monthlyonhand.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_menu_monthlyonhand.Font = New System.Drawing.Font("新宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_menu_monthlyonhand.ForeColor = System.Drawing.Color.Black
        Me.lbl_menu_monthlyonhand.Location = New System.Drawing.Point(550, 501)
        Me.lbl_menu_monthlyonhand.Name = "lbl_menu_monthlyonhand"
        Me.lbl_menu_monthlyonhand.Size = New System.Drawing.Size(101, 12)
        Me.lbl_menu_monthlyonhand.TabIndex = 77
        Me.lbl_menu_monthlyonhand.Text = "月度结存统计查询"
        '
        'lbl_menu_strchgrpt
        '
        Me.lbl_menu_strchgrpt.AutoSize = True
        Me.lbl_menu_strchgrpt.BackColor = System.Drawing.Color.Transparent
        Me.lbl_menu_strchgrpt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_menu_strchgrpt.Font = New System.Drawing.Font("新宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_menu_strchgrpt.ForeColor = System.Drawing.Color.Black
        Me.lbl_menu_strchgrpt.Location = New System.Drawing.Point(538, 415)
        Me.lbl_menu_strchgrpt.Name = "lbl_menu_strchgrpt"
        Me.lbl_menu_strchgrpt.Size = New System.Drawing.Size(77, 12)
        Me.lbl_menu_strchgrpt.TabIndex = 76
        Me.lbl_menu_strchgrpt.Text = "调拨综合报表"
        '
        'lbl_menu_prdsptrpt
        '
        Me.lbl_menu_prdsptrpt.AutoSize = True
        Me.lbl_menu_prdsptrpt.BackColor = System.Drawing.Color.Transparent
        Me.lbl_menu_prdsptrpt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_menu_prdsptrpt.Font = New System.Drawing.Font("新宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_menu_prdsptrpt.ForeColor = System.Drawing.Color.Black
        Me.lbl_menu_prdsptrpt.Location = New System.Drawing.Point(633, 381)
        Me.lbl_menu_prdsptrpt.Name = "lbl_menu_prdsptrpt"
        Me.lbl_menu_prdsptrpt.Size = New System.Drawing.Size(77, 12)
        Me.lbl_menu_prdsptrpt.TabIndex = 75
        Me.lbl_menu_prdsptrpt.Text = "拆分综合报表"
        '
        'lbl_menu_mrrpt
        '
        Me.lbl_menu_mrrpt.AutoSize = True
        Me.lbl_menu_mrrpt.BackColor = System.Drawing.Color.Transparent
        Me.lbl_menu_mrrpt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_menu_mrrpt.Font = New System.Drawing.Font("新宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_menu_mrrpt.ForeColor = System.Drawing.Color.Black
        Me.lbl_menu_mrrpt.Location = New System.Drawing.Point(538, 381)
        Me.lbl_menu_mrrpt.Name = "lbl_menu_mrrpt"
        Me.lbl_menu_mrrpt.Size = New System.Drawing.Size(77, 12)
        Me.lbl_menu_mrrpt.TabIndex = 74
        Me.lbl_menu_mrrpt.Text = "出库综合报表"
        '
        'lbl_menu_prdinrpt
        '
        Me.lbl_menu_prdinrpt.AutoSize = True
        Me.lbl_menu_prdinrpt.BackColor = System.Drawing.Color.Transparent
        Me.lbl_menu_prdinrpt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_menu_prdinrpt.Font = New System.Drawing.Font("新宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_menu_prdinrpt.ForeColor = System.Drawing.Color.Black
        Me.lbl_menu_prdinrpt.Location = New System.Drawing.Point(633, 348)
        Me.lbl_menu_prdinrpt.Name = "lbl_menu_prdinrpt"
        Me.lbl_menu_prdinrpt.Size = New System.Drawing.Size(77, 12)
        Me.lbl_menu_prdinrpt.TabIndex = 73
        Me.lbl_menu_prdinrpt.Text = "入库综合报表"
        '
        'lbl_menu_strchgbyitem
        '
        Me.lbl_menu_strchgbyitem.AutoSize = True
        Me.lbl_menu_strchgbyitem.BackColor = System.Drawing.Color.Transparent
        Me.lbl_menu_strchgbyitem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_menu_strchgbyitem.Font = New System.Drawing.Font("新宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_menu_strchgbyitem.ForeColor = System.Drawing.Color.Black
        Me.lbl_menu_strchgbyitem.Location = New System.Drawing.Point(550, 238)
        Me.lbl_menu_strchgbyitem.Name = "lbl_menu_strchgbyitem"
        Me.lbl_menu_strchgbyitem.Size = New System.Drawing.Size(101, 12)
        Me.lbl_menu_strchgbyitem.TabIndex = 72
        Me.lbl_menu_strchgbyitem.Text = "调拨历史记录查询"
        '
        'lbl_menu_recrpt
        '
        Me.lbl_menu_recrpt.AutoSize = True
        Me.lbl_menu_recrpt.BackColor = System.Drawing.Color.Transparent
        Me.lbl_menu_recrpt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_menu_recrpt.Font = New System.Drawing.Font("新宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_menu_recrpt.ForeColor = System.Drawing.Color.Black
        Me.lbl_menu_recrpt.Location = New System.Drawing.Point(538, 351)
        Me.lbl_menu_recrpt.Name = "lbl_menu_recrpt"
        Me.lbl_menu_recrpt.Size = New System.Drawing.Size(77, 12)
        Me.lbl_menu_recrpt.TabIndex = 61
        Me.lbl_menu_recrpt.Text = "采购综合报表"
        '
        'lbl_menu_prdspt
        '
        Me.lbl_menu_prdspt.AutoSize = True
        Me.lbl_menu_prdspt.BackColor = System.Drawing.Color.Transparent
        Me.lbl_menu_prdspt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_menu_prdspt.Font = New System.Drawing.Font("新宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_menu_prdspt.ForeColor = System.Drawing.Color.Black
        Me.lbl_menu_prdspt.Location = New System.Drawing.Point(550, 206)
        Me.lbl_menu_prdspt.Name = "lbl_menu_prdspt"
        Me.lbl_menu_prdspt.Size = New System.Drawing.Size(101, 12)
        Me.lbl_menu_prdspt.TabIndex = 71
        Me.lbl_menu_prdspt.Text = "拆分历史记录查询"
        '
        'lbl_menu_mrbyitem
        '
        Me.lbl_menu_mrbyitem.AutoSize = True
        Me.lbl_menu_mrbyitem.BackColor = System.Drawing.Color.Transparent
        Me.lbl_menu_mrbyitem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_menu_mrbyitem.Font = New System.Drawing.Font("新宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_menu_mrbyitem.ForeColor = System.Drawing.Color.Black
        Me.lbl_menu_mrbyitem.Location = New System.Drawing.Point(550, 175)
        Me.lbl_menu_mrbyitem.Name = "lbl_menu_mrbyitem"
        Me.lbl_menu_mrbyitem.Size = New System.Drawing.Size(101, 12)
        Me.lbl_menu_mrbyitem.TabIndex = 70
        Me.lbl_menu_mrbyitem.Text = "出库历史记录查询"
        '
        'lbl_menu_recbyitem
        '
        Me.lbl_menu_recbyitem.AutoSize = True
        Me.lbl_menu_recbyitem.BackColor = System.Drawing.Color.Transparent
        Me.lbl_menu_recbyitem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_menu_recbyitem.Font = New System.Drawing.Font("新宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_menu_recbyitem.ForeColor = System.Drawing.Color.Black
        Me.lbl_menu_recbyitem.Location = New System.Drawing.Point(550, 115)
        Me.lbl_menu_recbyitem.Name = "lbl_menu_recbyitem"
        Me.lbl_menu_recbyitem.Size = New System.Drawing.Size(101, 12)
        Me.lbl_menu_recbyitem.TabIndex = 53
        Me.lbl_menu_recbyitem.Text = "采购历史记录查询"
        '
        'lbl_menu_prdinbyitem
        '
        Me.lbl_menu_prdinbyitem.AutoSize = True
        Me.lbl_menu_prdinbyitem.BackColor = System.Drawing.Color.Transparent
        Me.lbl_menu_prdinbyitem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_menu_prdinbyitem.Font = New System.Drawing.Font("新宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_menu_prdinbyitem.ForeColor = System.Drawing.Color.Black
        Me.lbl_menu_prdinbyitem.Location = New System.Drawing.Point(550, 145)
        Me.lbl_menu_prdinbyitem.Name = "lbl_menu_prdinbyitem"
        Me.lbl_menu_prdinbyitem.Size = New System.Drawing.Size(101, 12)
        Me.lbl_menu_prdinbyitem.TabIndex = 69
        Me.lbl_menu_prdinbyitem.Text = "入库历史记录查询"
        '
        'PicStore_Onhand
        '
        Me.PicStore_Onhand.BackColor = System.Drawing.SystemColors.Window
        Me.PicStore_Onhand.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicStore_Onhand.Image = My.Resources.Resources.p14
        Me.PicStore_Onhand.Location = New System.Drawing.Point(221, 244)
        Me.PicStore_Onhand.Name = "PicStore_Onhand"
        Me.PicStore_Onhand.Size = New System.Drawing.Size(41, 35)
        Me.PicStore_Onhand.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicStore_Onhand.TabIndex = 96
        Me.PicStore_Onhand.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.BackgroundImage = My.Resources.Resources.menu_bar
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel3.Controls.Add(Me.Label27)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.picStore_MonthlyCount)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.picStore_Wrh)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.picStore_Client)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.picStore_Inventory)
        Me.Panel3.Controls.Add(Me.Label28)
        Me.Panel3.Controls.Add(Me.picSTore_ClientPrice)
        Me.Panel3.Controls.Add(Me.picStore_InvType)
        Me.Panel3.Location = New System.Drawing.Point(22, 458)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(481, 85)
        Me.Panel3.TabIndex = 94
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(422, 61)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(53, 12)
        Me.Label27.TabIndex = 99
        Me.Label27.Text = "结存统计"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(269, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "供货报表"
        '
        'picStore_MonthlyCount
        '
        Me.picStore_MonthlyCount.BackColor = System.Drawing.SystemColors.Window
        Me.picStore_MonthlyCount.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picStore_MonthlyCount.Image = My.Resources.Resources.K53
        Me.picStore_MonthlyCount.Location = New System.Drawing.Point(426, 18)
        Me.picStore_MonthlyCount.Name = "picStore_MonthlyCount"
        Me.picStore_MonthlyCount.Size = New System.Drawing.Size(41, 35)
        Me.picStore_MonthlyCount.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picStore_MonthlyCount.TabIndex = 98
        Me.picStore_MonthlyCount.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(346, 61)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "仓库设置"
        '
        'picStore_Wrh
        '
        Me.picStore_Wrh.BackColor = System.Drawing.SystemColors.Window
        Me.picStore_Wrh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picStore_Wrh.Image = My.Resources.Resources.K53
        Me.picStore_Wrh.Location = New System.Drawing.Point(350, 18)
        Me.picStore_Wrh.Name = "picStore_Wrh"
        Me.picStore_Wrh.Size = New System.Drawing.Size(41, 35)
        Me.picStore_Wrh.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picStore_Wrh.TabIndex = 20
        Me.picStore_Wrh.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(187, 61)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(53, 12)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "往来客户"
        '
        'picStore_Client
        '
        Me.picStore_Client.BackColor = System.Drawing.SystemColors.Window
        Me.picStore_Client.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picStore_Client.Image = My.Resources.Resources.menu_dfttime
        Me.picStore_Client.Location = New System.Drawing.Point(192, 18)
        Me.picStore_Client.Name = "picStore_Client"
        Me.picStore_Client.Size = New System.Drawing.Size(41, 35)
        Me.picStore_Client.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picStore_Client.TabIndex = 18
        Me.picStore_Client.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(99, 61)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(53, 12)
        Me.Label13.TabIndex = 17
        Me.Label13.Text = "产品结构"
        '
        'picStore_Inventory
        '
        Me.picStore_Inventory.BackColor = System.Drawing.SystemColors.Window
        Me.picStore_Inventory.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picStore_Inventory.Image = My.Resources.Resources.p07
        Me.picStore_Inventory.Location = New System.Drawing.Point(106, 18)
        Me.picStore_Inventory.Name = "picStore_Inventory"
        Me.picStore_Inventory.Size = New System.Drawing.Size(41, 35)
        Me.picStore_Inventory.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picStore_Inventory.TabIndex = 16
        Me.picStore_Inventory.TabStop = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(16, 61)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(53, 12)
        Me.Label28.TabIndex = 15
        Me.Label28.Text = "产品分类"
        '
        'picSTore_ClientPrice
        '
        Me.picSTore_ClientPrice.BackColor = System.Drawing.SystemColors.Window
        Me.picSTore_ClientPrice.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSTore_ClientPrice.Image = My.Resources.Resources.p14
        Me.picSTore_ClientPrice.Location = New System.Drawing.Point(271, 18)
        Me.picSTore_ClientPrice.Name = "picSTore_ClientPrice"
        Me.picSTore_ClientPrice.Size = New System.Drawing.Size(41, 35)
        Me.picSTore_ClientPrice.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSTore_ClientPrice.TabIndex = 14
        Me.picSTore_ClientPrice.TabStop = False
        '
        'picStore_InvType
        '
        Me.picStore_InvType.BackColor = System.Drawing.SystemColors.Window
        Me.picStore_InvType.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picStore_InvType.Image = My.Resources.Resources.menu_dept
        Me.picStore_InvType.Location = New System.Drawing.Point(22, 18)
        Me.picStore_InvType.Name = "picStore_InvType"
        Me.picStore_InvType.Size = New System.Drawing.Size(41, 35)
        Me.picStore_InvType.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picStore_InvType.TabIndex = 14
        Me.picStore_InvType.TabStop = False
        '
        'panStore_Rec
        '
        Me.panStore_Rec.BackgroundImage = My.Resources.Resources.frame_bg1
        Me.panStore_Rec.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panStore_Rec.Controls.Add(Me.Label44)
        Me.panStore_Rec.Controls.Add(Me.picStore_Rec)
        Me.panStore_Rec.Location = New System.Drawing.Point(66, 168)
        Me.panStore_Rec.Name = "panStore_Rec"
        Me.panStore_Rec.Size = New System.Drawing.Size(95, 85)
        Me.panStore_Rec.TabIndex = 34
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(19, 61)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(53, 12)
        Me.Label44.TabIndex = 15
        Me.Label44.Text = "采购管理"
        '
        'picStore_Rec
        '
        Me.picStore_Rec.BackColor = System.Drawing.SystemColors.Window
        Me.picStore_Rec.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picStore_Rec.Image = My.Resources.Resources.p11
        Me.picStore_Rec.Location = New System.Drawing.Point(27, 18)
        Me.picStore_Rec.Name = "picStore_Rec"
        Me.picStore_Rec.Size = New System.Drawing.Size(41, 35)
        Me.picStore_Rec.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picStore_Rec.TabIndex = 14
        Me.picStore_Rec.TabStop = False
        '
        'PictureBox59
        '
        Me.PictureBox59.Image = My.Resources.Resources.guide_print
        Me.PictureBox59.Location = New System.Drawing.Point(538, 294)
        Me.PictureBox59.Name = "PictureBox59"
        Me.PictureBox59.Size = New System.Drawing.Size(167, 43)
        Me.PictureBox59.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox59.TabIndex = 81
        Me.PictureBox59.TabStop = False
        '
        'PictureBox62
        '
        Me.PictureBox62.Image = My.Resources.Resources.guide_sum
        Me.PictureBox62.Location = New System.Drawing.Point(538, 444)
        Me.PictureBox62.Name = "PictureBox62"
        Me.PictureBox62.Size = New System.Drawing.Size(167, 43)
        Me.PictureBox62.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox62.TabIndex = 80
        Me.PictureBox62.TabStop = False
        '
        'PictureBox63
        '
        Me.PictureBox63.Image = My.Resources.Resources.guide_search
        Me.PictureBox63.Location = New System.Drawing.Point(538, 60)
        Me.PictureBox63.Name = "PictureBox63"
        Me.PictureBox63.Size = New System.Drawing.Size(167, 43)
        Me.PictureBox63.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox63.TabIndex = 79
        Me.PictureBox63.TabStop = False
        '
        'panstore_mr
        '
        Me.panstore_mr.BackgroundImage = My.Resources.Resources.frame_bg1
        Me.panstore_mr.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panstore_mr.Controls.Add(Me.Label14)
        Me.panstore_mr.Controls.Add(Me.picstore_mr)
        Me.panstore_mr.Location = New System.Drawing.Point(93, 320)
        Me.panstore_mr.Name = "panstore_mr"
        Me.panstore_mr.Size = New System.Drawing.Size(95, 85)
        Me.panstore_mr.TabIndex = 53
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(22, 61)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(53, 12)
        Me.Label14.TabIndex = 15
        Me.Label14.Text = "出库管理"
        '
        'picstore_mr
        '
        Me.picstore_mr.BackColor = System.Drawing.SystemColors.Window
        Me.picstore_mr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picstore_mr.Image = My.Resources.Resources.S03
        Me.picstore_mr.Location = New System.Drawing.Point(27, 18)
        Me.picstore_mr.Name = "picstore_mr"
        Me.picstore_mr.Size = New System.Drawing.Size(41, 35)
        Me.picstore_mr.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picstore_mr.TabIndex = 14
        Me.picstore_mr.TabStop = False
        '
        'panstore_prdspt
        '
        Me.panstore_prdspt.BackgroundImage = My.Resources.Resources.frame_bg1
        Me.panstore_prdspt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panstore_prdspt.Controls.Add(Me.Label40)
        Me.panstore_prdspt.Controls.Add(Me.picstore_prdspt)
        Me.panstore_prdspt.Location = New System.Drawing.Point(317, 168)
        Me.panstore_prdspt.Name = "panstore_prdspt"
        Me.panstore_prdspt.Size = New System.Drawing.Size(95, 85)
        Me.panstore_prdspt.TabIndex = 50
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(22, 61)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(53, 12)
        Me.Label40.TabIndex = 15
        Me.Label40.Text = "拆分管理"
        '
        'picstore_prdspt
        '
        Me.picstore_prdspt.BackColor = System.Drawing.SystemColors.Window
        Me.picstore_prdspt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picstore_prdspt.Image = My.Resources.Resources.p07
        Me.picstore_prdspt.Location = New System.Drawing.Point(27, 18)
        Me.picstore_prdspt.Name = "picstore_prdspt"
        Me.picstore_prdspt.Size = New System.Drawing.Size(41, 35)
        Me.picstore_prdspt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picstore_prdspt.TabIndex = 14
        Me.picstore_prdspt.TabStop = False
        '
        'panstore_strchg
        '
        Me.panstore_strchg.BackgroundImage = My.Resources.Resources.frame_bg1
        Me.panstore_strchg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panstore_strchg.Controls.Add(Me.Label47)
        Me.panstore_strchg.Controls.Add(Me.picstore_strchg)
        Me.panstore_strchg.Location = New System.Drawing.Point(277, 320)
        Me.panstore_strchg.Name = "panstore_strchg"
        Me.panstore_strchg.Size = New System.Drawing.Size(95, 85)
        Me.panstore_strchg.TabIndex = 49
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(24, 61)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(53, 12)
        Me.Label47.TabIndex = 15
        Me.Label47.Text = "调拨管理"
        '
        'picstore_strchg
        '
        Me.picstore_strchg.BackColor = System.Drawing.SystemColors.Window
        Me.picstore_strchg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picstore_strchg.Image = My.Resources.Resources.J60
        Me.picstore_strchg.Location = New System.Drawing.Point(27, 18)
        Me.picstore_strchg.Name = "picstore_strchg"
        Me.picstore_strchg.Size = New System.Drawing.Size(41, 35)
        Me.picstore_strchg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picstore_strchg.TabIndex = 14
        Me.picstore_strchg.TabStop = False
        '
        'panstore_Prdin
        '
        Me.panstore_Prdin.BackgroundImage = My.Resources.Resources.frame_bg1
        Me.panstore_Prdin.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panstore_Prdin.Controls.Add(Me.Label48)
        Me.panstore_Prdin.Controls.Add(Me.picstore_Prdin)
        Me.panstore_Prdin.Location = New System.Drawing.Point(194, 59)
        Me.panstore_Prdin.Name = "panstore_Prdin"
        Me.panstore_Prdin.Size = New System.Drawing.Size(95, 85)
        Me.panstore_Prdin.TabIndex = 47
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(17, 61)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(53, 12)
        Me.Label48.TabIndex = 15
        Me.Label48.Text = "入库管理"
        '
        'picstore_Prdin
        '
        Me.picstore_Prdin.BackColor = System.Drawing.SystemColors.Window
        Me.picstore_Prdin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picstore_Prdin.Image = My.Resources.Resources.S05
        Me.picstore_Prdin.Location = New System.Drawing.Point(27, 18)
        Me.picstore_Prdin.Name = "picstore_Prdin"
        Me.picstore_Prdin.Size = New System.Drawing.Size(41, 35)
        Me.picstore_Prdin.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picstore_Prdin.TabIndex = 14
        Me.picstore_Prdin.TabStop = False
        '
        'tabSub
        '
        Me.tabSub.BackColor = System.Drawing.Color.White
        Me.tabSub.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabSub.Controls.Add(Me.PanSys_PasswordChg)
        Me.tabSub.Controls.Add(Me.panSys_Role)
        Me.tabSub.Controls.Add(Me.panSys_Config)
        Me.tabSub.Controls.Add(Me.panSys_OtherData)
        Me.tabSub.Controls.Add(Me.PanSys_Ini)
        Me.tabSub.Controls.Add(Me.panSys_CustField)
        Me.tabSub.Controls.Add(Me.PictureBox12)
        Me.tabSub.Location = New System.Drawing.Point(4, 24)
        Me.tabSub.Name = "tabSub"
        Me.tabSub.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSub.Size = New System.Drawing.Size(740, 584)
        Me.tabSub.TabIndex = 0
        Me.tabSub.Text = "辅助功能"
        '
        'PanSys_PasswordChg
        '
        Me.PanSys_PasswordChg.BackgroundImage = My.Resources.Resources.frame_bg1
        Me.PanSys_PasswordChg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PanSys_PasswordChg.Controls.Add(Me.Label32)
        Me.PanSys_PasswordChg.Controls.Add(Me.PicSys_PasswordChg)
        Me.PanSys_PasswordChg.Location = New System.Drawing.Point(252, 267)
        Me.PanSys_PasswordChg.Name = "PanSys_PasswordChg"
        Me.PanSys_PasswordChg.Size = New System.Drawing.Size(95, 85)
        Me.PanSys_PasswordChg.TabIndex = 27
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(24, 61)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(53, 12)
        Me.Label32.TabIndex = 15
        Me.Label32.Text = "修改密码"
        '
        'PicSys_PasswordChg
        '
        Me.PicSys_PasswordChg.BackColor = System.Drawing.SystemColors.Window
        Me.PicSys_PasswordChg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicSys_PasswordChg.Image = My.Resources.Resources.p11
        Me.PicSys_PasswordChg.Location = New System.Drawing.Point(27, 18)
        Me.PicSys_PasswordChg.Name = "PicSys_PasswordChg"
        Me.PicSys_PasswordChg.Size = New System.Drawing.Size(41, 35)
        Me.PicSys_PasswordChg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSys_PasswordChg.TabIndex = 14
        Me.PicSys_PasswordChg.TabStop = False
        '
        'panSys_Role
        '
        Me.panSys_Role.BackgroundImage = My.Resources.Resources.frame_bg1
        Me.panSys_Role.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panSys_Role.Controls.Add(Me.Label31)
        Me.panSys_Role.Controls.Add(Me.picSys_Role)
        Me.panSys_Role.Location = New System.Drawing.Point(62, 267)
        Me.panSys_Role.Name = "panSys_Role"
        Me.panSys_Role.Size = New System.Drawing.Size(95, 85)
        Me.panSys_Role.TabIndex = 26
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(24, 61)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(53, 12)
        Me.Label31.TabIndex = 15
        Me.Label31.Text = "角色权限"
        '
        'picSys_Role
        '
        Me.picSys_Role.BackColor = System.Drawing.SystemColors.Window
        Me.picSys_Role.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSys_Role.Image = My.Resources.Resources.J12
        Me.picSys_Role.Location = New System.Drawing.Point(27, 18)
        Me.picSys_Role.Name = "picSys_Role"
        Me.picSys_Role.Size = New System.Drawing.Size(41, 35)
        Me.picSys_Role.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSys_Role.TabIndex = 14
        Me.picSys_Role.TabStop = False
        '
        'panSys_Config
        '
        Me.panSys_Config.BackgroundImage = My.Resources.Resources.frame_bg1
        Me.panSys_Config.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panSys_Config.Controls.Add(Me.Label30)
        Me.panSys_Config.Controls.Add(Me.picSys_Config)
        Me.panSys_Config.Location = New System.Drawing.Point(62, 128)
        Me.panSys_Config.Name = "panSys_Config"
        Me.panSys_Config.Size = New System.Drawing.Size(95, 85)
        Me.panSys_Config.TabIndex = 25
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(10, 61)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(77, 12)
        Me.Label30.TabIndex = 15
        Me.Label30.Text = "系统环境设置"
        '
        'picSys_Config
        '
        Me.picSys_Config.BackColor = System.Drawing.SystemColors.Window
        Me.picSys_Config.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSys_Config.Image = My.Resources.Resources.J18
        Me.picSys_Config.Location = New System.Drawing.Point(27, 18)
        Me.picSys_Config.Name = "picSys_Config"
        Me.picSys_Config.Size = New System.Drawing.Size(41, 35)
        Me.picSys_Config.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSys_Config.TabIndex = 14
        Me.picSys_Config.TabStop = False
        '
        'panSys_OtherData
        '
        Me.panSys_OtherData.BackgroundImage = My.Resources.Resources.frame_bg1
        Me.panSys_OtherData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panSys_OtherData.Controls.Add(Me.Label8)
        Me.panSys_OtherData.Controls.Add(Me.picSys_OtherData)
        Me.panSys_OtherData.Location = New System.Drawing.Point(252, 128)
        Me.panSys_OtherData.Name = "panSys_OtherData"
        Me.panSys_OtherData.Size = New System.Drawing.Size(95, 85)
        Me.panSys_OtherData.TabIndex = 24
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(11, 61)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 12)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "常用数据设置"
        '
        'picSys_OtherData
        '
        Me.picSys_OtherData.BackColor = System.Drawing.SystemColors.Window
        Me.picSys_OtherData.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSys_OtherData.Image = My.Resources.Resources.B08
        Me.picSys_OtherData.Location = New System.Drawing.Point(27, 18)
        Me.picSys_OtherData.Name = "picSys_OtherData"
        Me.picSys_OtherData.Size = New System.Drawing.Size(41, 35)
        Me.picSys_OtherData.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSys_OtherData.TabIndex = 14
        Me.picSys_OtherData.TabStop = False
        '
        'PanSys_Ini
        '
        Me.PanSys_Ini.BackgroundImage = My.Resources.Resources.frame_bg1
        Me.PanSys_Ini.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PanSys_Ini.Controls.Add(Me.Label5)
        Me.PanSys_Ini.Controls.Add(Me.PicSys_Ini)
        Me.PanSys_Ini.Location = New System.Drawing.Point(427, 267)
        Me.PanSys_Ini.Name = "PanSys_Ini"
        Me.PanSys_Ini.Size = New System.Drawing.Size(95, 85)
        Me.PanSys_Ini.TabIndex = 23
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(24, 61)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "初始数据"
        '
        'PicSys_Ini
        '
        Me.PicSys_Ini.BackColor = System.Drawing.SystemColors.Window
        Me.PicSys_Ini.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicSys_Ini.Image = My.Resources.Resources.B06
        Me.PicSys_Ini.Location = New System.Drawing.Point(27, 18)
        Me.PicSys_Ini.Name = "PicSys_Ini"
        Me.PicSys_Ini.Size = New System.Drawing.Size(41, 35)
        Me.PicSys_Ini.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSys_Ini.TabIndex = 14
        Me.PicSys_Ini.TabStop = False
        '
        'panSys_CustField
        '
        Me.panSys_CustField.BackgroundImage = My.Resources.Resources.frame_bg1
        Me.panSys_CustField.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panSys_CustField.Controls.Add(Me.Label3)
        Me.panSys_CustField.Controls.Add(Me.picSys_CustField)
        Me.panSys_CustField.Location = New System.Drawing.Point(427, 128)
        Me.panSys_CustField.Name = "panSys_CustField"
        Me.panSys_CustField.Size = New System.Drawing.Size(95, 85)
        Me.panSys_CustField.TabIndex = 21
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(17, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "自定义项目"
        '
        'picSys_CustField
        '
        Me.picSys_CustField.BackColor = System.Drawing.SystemColors.Window
        Me.picSys_CustField.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSys_CustField.Image = My.Resources.Resources.dxman
        Me.picSys_CustField.Location = New System.Drawing.Point(27, 18)
        Me.picSys_CustField.Name = "picSys_CustField"
        Me.picSys_CustField.Size = New System.Drawing.Size(41, 35)
        Me.picSys_CustField.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSys_CustField.TabIndex = 14
        Me.picSys_CustField.TabStop = False
        '
        'PictureBox12
        '
        Me.PictureBox12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox12.Image = CType(resources.GetObject("PictureBox12.Image"), System.Drawing.Image)
        Me.PictureBox12.Location = New System.Drawing.Point(591, 181)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox12.TabIndex = 20
        Me.PictureBox12.TabStop = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AutoSize = False
        Me.StatusStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.StatusStrip1.GripMargin = New System.Windows.Forms.Padding(2, 0, 2, 2)
        Me.StatusStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.StatusStrip1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tool_status_l1, Me.tool_status_l2, Me.tool_status_l3, Me.tool_status_l4, Me.tool_status_l5, Me.tool_status_p1, Me.tool_status_l6, Me.tool_status_l7})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 665)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusStrip1.Size = New System.Drawing.Size(973, 32)
        Me.StatusStrip1.TabIndex = 83
        Me.StatusStrip1.Text = "statusBar"
        '
        'tool_status_l1
        '
        Me.tool_status_l1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.tool_status_l1.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.tool_status_l1.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.tool_status_l1.Name = "tool_status_l1"
        Me.tool_status_l1.Size = New System.Drawing.Size(4, 27)
        '
        'tool_status_l2
        '
        Me.tool_status_l2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.tool_status_l2.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.tool_status_l2.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.tool_status_l2.Name = "tool_status_l2"
        Me.tool_status_l2.Size = New System.Drawing.Size(4, 27)
        '
        'tool_status_l3
        '
        Me.tool_status_l3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.tool_status_l3.Name = "tool_status_l3"
        Me.tool_status_l3.Size = New System.Drawing.Size(0, 27)
        '
        'tool_status_l4
        '
        Me.tool_status_l4.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.tool_status_l4.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.tool_status_l4.Name = "tool_status_l4"
        Me.tool_status_l4.Size = New System.Drawing.Size(4, 27)
        '
        'tool_status_l5
        '
        Me.tool_status_l5.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.tool_status_l5.Name = "tool_status_l5"
        Me.tool_status_l5.Size = New System.Drawing.Size(0, 27)
        '
        'tool_status_p1
        '
        Me.tool_status_p1.Name = "tool_status_p1"
        Me.tool_status_p1.Size = New System.Drawing.Size(100, 26)
        Me.tool_status_p1.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.tool_status_p1.Visible = False
        '
        'tool_status_l6
        '
        Me.tool_status_l6.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.tool_status_l6.ForeColor = System.Drawing.Color.SteelBlue
        Me.tool_status_l6.Name = "tool_status_l6"
        Me.tool_status_l6.Size = New System.Drawing.Size(0, 27)
        '
        'tool_status_l7
        '
        Me.tool_status_l7.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.tool_status_l7.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.tool_status_l7.Name = "tool_status_l7"
        Me.tool_status_l7.Size = New System.Drawing.Size(0, 27)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(237, Byte), Integer))
        Me.ToolStrip1.GripMargin = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.task_create, Me.task_excute, Me.task_process})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 25)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(973, 58)
        Me.ToolStrip1.Stretch = True
        Me.ToolStrip1.TabIndex = 84
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'task_create
        '
        Me.task_create.AutoToolTip = False
        Me.task_create.Image = My.Resources.Resources.task_1
        Me.task_create.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.task_create.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.task_create.Name = "task_create"
        Me.task_create.Size = New System.Drawing.Size(57, 55)
        Me.task_create.Text = "创建任务"
        Me.task_create.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'task_excute
        '
        Me.task_excute.Image = My.Resources.Resources.task_2
        Me.task_excute.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.task_excute.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.task_excute.Name = "task_excute"
        Me.task_excute.Size = New System.Drawing.Size(57, 55)
        Me.task_excute.Text = "任务执行"
        Me.task_excute.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'task_process
        '
        Me.task_process.Image = My.Resources.Resources.task_3
        Me.task_process.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.task_process.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.task_process.Name = "task_process"
        Me.task_process.Size = New System.Drawing.Size(57, 55)
        Me.task_process.Text = "任务进度"
        Me.task_process.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Panel6
        '
        Me.Panel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel6.BackgroundImage = CType(resources.GetObject("Panel6.BackgroundImage"), System.Drawing.Image)
        Me.Panel6.Location = New System.Drawing.Point(920, 82)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(55, 34)
        Me.Panel6.TabIndex = 80
        Me.Panel6.Visible = False
        '
        'PictureBox54
        '
        Me.PictureBox54.BackgroundImage = CType(resources.GetObject("PictureBox54.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox54.Location = New System.Drawing.Point(-4, 82)
        Me.PictureBox54.Name = "PictureBox54"
        Me.PictureBox54.Size = New System.Drawing.Size(250, 21)
        Me.PictureBox54.TabIndex = 81
        Me.PictureBox54.TabStop = False
        '
        'm_menu
        '
        Me.m_menu.AutoSize = False
        Me.m_menu.BackColor = System.Drawing.SystemColors.Control
        Me.m_menu.BackgroundImage = CType(resources.GetObject("m_menu.BackgroundImage"), System.Drawing.Image)
        Me.m_menu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.m_menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m_system, Me.m_emp, Me.m_card, Me.m_chk, Me.m_salary, Me.m_store, Me.m_acc, Me.m_help})
        Me.m_menu.Location = New System.Drawing.Point(0, 0)
        Me.m_menu.Name = "m_menu"
        Me.m_menu.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.m_menu.Size = New System.Drawing.Size(973, 25)
        Me.m_menu.TabIndex = 66
        Me.m_menu.Text = "MenuStrip1"
        '
        'm_system
        '
        Me.m_system.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m_system_sys, Me.m_system_iniData, Me.m_system_custfield, Me.m_system_otherdata, Me.m_system_sp1, Me.m_system_role, Me.m_system_passwordchg, Me.m_system_sp2, Me.m_system_Exit})
        Me.m_system.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.m_system.Name = "m_system"
        Me.m_system.Size = New System.Drawing.Size(59, 21)
        Me.m_system.Text = "系统(S)"
        '
    End Sub
End Class
