Partial Class frmMainMenu
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMainMenu))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel18 = New System.Windows.Forms.Panel
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.Label79 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Ls1 = New System.Windows.Forms.Panel
        Me.PictureBox48 = New System.Windows.Forms.PictureBox
        Me.lCard = New System.Windows.Forms.Label
        Me.Ls3 = New System.Windows.Forms.Panel
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.LSalary = New System.Windows.Forms.Label
        Me.Ls5 = New System.Windows.Forms.Panel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.lBasic = New System.Windows.Forms.Label
        Me.Ls0 = New System.Windows.Forms.Panel
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.lEmp = New System.Windows.Forms.Label
        Me.Ls2 = New System.Windows.Forms.Panel
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.lCheckin = New System.Windows.Forms.Label
        Me.Ls4 = New System.Windows.Forms.Panel
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.lStore = New System.Windows.Forms.Label
        Me.Panel15 = New System.Windows.Forms.Panel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tbEmp = New System.Windows.Forms.TabPage
        Me.lbl_menu_RetireRpt = New System.Windows.Forms.Label
        Me.lbl_menu_EmpExpire = New System.Windows.Forms.Label
        Me.lbl_menu_EmpBrow = New System.Windows.Forms.Label
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.Label25 = New System.Windows.Forms.Label
        Me.picEmp_Train = New System.Windows.Forms.PictureBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.picEmp_Dorm = New System.Windows.Forms.PictureBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.picEmp_Compact = New System.Windows.Forms.PictureBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.picEmp_Pos = New System.Windows.Forms.PictureBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.picEmp_Dept = New System.Windows.Forms.PictureBox
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.PictureBox16 = New System.Windows.Forms.PictureBox
        Me.panEmp_Retire = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.picEmp_Retire = New System.Windows.Forms.PictureBox
        Me.panEmp_Employee = New System.Windows.Forms.Panel
        Me.Label10 = New System.Windows.Forms.Label
        Me.picEmp_Employee = New System.Windows.Forms.PictureBox
        Me.panEmp_Vacant = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.picEmp_vacant = New System.Windows.Forms.PictureBox
        Me.PictureBox17 = New System.Windows.Forms.PictureBox
        Me.lbl_menu_EmpRpt = New System.Windows.Forms.Label
        Me.PictureBox56 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lbl_menu_EmpSummary = New System.Windows.Forms.Label
        Me.tbCard = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.picCard_Approve = New System.Windows.Forms.PictureBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.picCard_Count = New System.Windows.Forms.PictureBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.picCard_AddHoliday = New System.Windows.Forms.PictureBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.picCard_AddCard = New System.Windows.Forms.PictureBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.lbl_menu_CardCntRpt = New System.Windows.Forms.Label
        Me.lbl_menu_CardData = New System.Windows.Forms.Label
        Me.lbl_menu_UnNormalCard = New System.Windows.Forms.Label
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.PictureBox93 = New System.Windows.Forms.PictureBox
        Me.PictureBox94 = New System.Windows.Forms.PictureBox
        Me.PictureBox95 = New System.Windows.Forms.PictureBox
        Me.panCard_IcID = New System.Windows.Forms.Panel
        Me.Label95 = New System.Windows.Forms.Label
        Me.picCard_IcID = New System.Windows.Forms.PictureBox
        Me.panCard_ArrangeTime = New System.Windows.Forms.Panel
        Me.Label93 = New System.Windows.Forms.Label
        Me.picCard_ArrangeTime = New System.Windows.Forms.PictureBox
        Me.panCard_DftTime = New System.Windows.Forms.Panel
        Me.Label97 = New System.Windows.Forms.Label
        Me.picCard_DftTime = New System.Windows.Forms.PictureBox
        Me.panCard_Collect = New System.Windows.Forms.Panel
        Me.Label96 = New System.Windows.Forms.Label
        Me.picCard_Collect = New System.Windows.Forms.PictureBox
        Me.panCard_CardData = New System.Windows.Forms.Panel
        Me.Label94 = New System.Windows.Forms.Label
        Me.picCard_CardData = New System.Windows.Forms.PictureBox
        Me.PictureBox99 = New System.Windows.Forms.PictureBox
        Me.tbCheckin = New System.Windows.Forms.TabPage
        Me.lbl_menu_CheckinRptC = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.picChk_DailyHoliday = New System.Windows.Forms.PictureBox
        Me.picChk_Approve = New System.Windows.Forms.PictureBox
        Me.PictureBox77 = New System.Windows.Forms.PictureBox
        Me.lbl_menu_ChkByMonth = New System.Windows.Forms.Label
        Me.lbl_menu_CheckinRpt = New System.Windows.Forms.Label
        Me.PictureBox64 = New System.Windows.Forms.PictureBox
        Me.PictureBox65 = New System.Windows.Forms.PictureBox
        Me.panChk_CreateChk = New System.Windows.Forms.Panel
        Me.Label98 = New System.Windows.Forms.Label
        Me.picChk_CreateChk = New System.Windows.Forms.PictureBox
        Me.panChk_CheckIn = New System.Windows.Forms.Panel
        Me.Label99 = New System.Windows.Forms.Label
        Me.picChk_CheckIn = New System.Windows.Forms.PictureBox
        Me.PictureBox66 = New System.Windows.Forms.PictureBox
        Me.PictureBox36 = New System.Windows.Forms.PictureBox
        Me.tbSalary = New System.Windows.Forms.TabPage
        Me.lbl_menu_SalaryMonthlySummary = New System.Windows.Forms.Label
        Me.lbl_menu_InsureBw = New System.Windows.Forms.Label
        Me.lbl_menu_SalBw = New System.Windows.Forms.Label
        Me.lbl_menu_SalaryRptc = New System.Windows.Forms.Label
        Me.lbl_menu_SalByMonth = New System.Windows.Forms.Label
        Me.lbl_menu_SalaryRpt = New System.Windows.Forms.Label
        Me.lbl_menu_SalarySummary = New System.Windows.Forms.Label
        Me.PictureBox26 = New System.Windows.Forms.PictureBox
        Me.PictureBox28 = New System.Windows.Forms.PictureBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label41 = New System.Windows.Forms.Label
        Me.picSal_Approve = New System.Windows.Forms.PictureBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.picSal_CountProcess = New System.Windows.Forms.PictureBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.picSal_BankAccount = New System.Windows.Forms.PictureBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.picSal_Para = New System.Windows.Forms.PictureBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.picSal_BasicSalary = New System.Windows.Forms.PictureBox
        Me.panSal_Insure = New System.Windows.Forms.Panel
        Me.Label21 = New System.Windows.Forms.Label
        Me.picSal_Insure = New System.Windows.Forms.PictureBox
        Me.panSal_SalToBank = New System.Windows.Forms.Panel
        Me.Label101 = New System.Windows.Forms.Label
        Me.picSal_SalToBank = New System.Windows.Forms.PictureBox
        Me.panSal_Salary = New System.Windows.Forms.Panel
        Me.Label100 = New System.Windows.Forms.Label
        Me.picSal_Salary = New System.Windows.Forms.PictureBox
        Me.PictureBox72 = New System.Windows.Forms.PictureBox
        Me.PictureBox73 = New System.Windows.Forms.PictureBox
        Me.PictureBox75 = New System.Windows.Forms.PictureBox
        Me.tbStore = New System.Windows.Forms.TabPage
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.lbl_menu_inoutlist = New System.Windows.Forms.Label
        Me.lbl_menu_monthlyonhand = New System.Windows.Forms.Label
        Me.lbl_menu_strchgrpt = New System.Windows.Forms.Label
        Me.lbl_menu_prdsptrpt = New System.Windows.Forms.Label
        Me.lbl_menu_mrrpt = New System.Windows.Forms.Label
        Me.lbl_menu_prdinrpt = New System.Windows.Forms.Label
        Me.lbl_menu_strchgbyitem = New System.Windows.Forms.Label
        Me.lbl_menu_recrpt = New System.Windows.Forms.Label
        Me.lbl_menu_prdspt = New System.Windows.Forms.Label
        Me.lbl_menu_mrbyitem = New System.Windows.Forms.Label
        Me.lbl_menu_recbyitem = New System.Windows.Forms.Label
        Me.lbl_menu_prdinbyitem = New System.Windows.Forms.Label
        Me.PicStore_Onhand = New System.Windows.Forms.PictureBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.picStore_MonthlyCount = New System.Windows.Forms.PictureBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.picStore_Wrh = New System.Windows.Forms.PictureBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.picStore_Client = New System.Windows.Forms.PictureBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.picStore_Inventory = New System.Windows.Forms.PictureBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.picSTore_ClientPrice = New System.Windows.Forms.PictureBox
        Me.picStore_InvType = New System.Windows.Forms.PictureBox
        Me.panStore_Rec = New System.Windows.Forms.Panel
        Me.Label44 = New System.Windows.Forms.Label
        Me.picStore_Rec = New System.Windows.Forms.PictureBox
        Me.PictureBox59 = New System.Windows.Forms.PictureBox
        Me.PictureBox62 = New System.Windows.Forms.PictureBox
        Me.PictureBox63 = New System.Windows.Forms.PictureBox
        Me.panstore_mr = New System.Windows.Forms.Panel
        Me.Label14 = New System.Windows.Forms.Label
        Me.picstore_mr = New System.Windows.Forms.PictureBox
        Me.panstore_prdspt = New System.Windows.Forms.Panel
        Me.Label40 = New System.Windows.Forms.Label
        Me.picstore_prdspt = New System.Windows.Forms.PictureBox
        Me.panstore_strchg = New System.Windows.Forms.Panel
        Me.Label47 = New System.Windows.Forms.Label
        Me.picstore_strchg = New System.Windows.Forms.PictureBox
        Me.panstore_Prdin = New System.Windows.Forms.Panel
        Me.Label48 = New System.Windows.Forms.Label
        Me.picstore_Prdin = New System.Windows.Forms.PictureBox
        Me.tabSub = New System.Windows.Forms.TabPage
        Me.PanSys_PasswordChg = New System.Windows.Forms.Panel
        Me.Label32 = New System.Windows.Forms.Label
        Me.PicSys_PasswordChg = New System.Windows.Forms.PictureBox
        Me.panSys_Role = New System.Windows.Forms.Panel
        Me.Label31 = New System.Windows.Forms.Label
        Me.picSys_Role = New System.Windows.Forms.PictureBox
        Me.panSys_Config = New System.Windows.Forms.Panel
        Me.Label30 = New System.Windows.Forms.Label
        Me.picSys_Config = New System.Windows.Forms.PictureBox
        Me.panSys_OtherData = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.picSys_OtherData = New System.Windows.Forms.PictureBox
        Me.PanSys_Ini = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.PicSys_Ini = New System.Windows.Forms.PictureBox
        Me.panSys_CustField = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.picSys_CustField = New System.Windows.Forms.PictureBox
        Me.PictureBox12 = New System.Windows.Forms.PictureBox
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.tool_status_l1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.tool_status_l2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.tool_status_l3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.tool_status_l4 = New System.Windows.Forms.ToolStripStatusLabel
        Me.tool_status_l5 = New System.Windows.Forms.ToolStripStatusLabel
        Me.tool_status_p1 = New System.Windows.Forms.ToolStripProgressBar
        Me.tool_status_l6 = New System.Windows.Forms.ToolStripStatusLabel
        Me.tool_status_l7 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.task_create = New System.Windows.Forms.ToolStripButton
        Me.task_excute = New System.Windows.Forms.ToolStripButton
        Me.task_process = New System.Windows.Forms.ToolStripButton
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.PictureBox54 = New System.Windows.Forms.PictureBox
        Me.m_menu = New System.Windows.Forms.MenuStrip
        Me.m_system = New System.Windows.Forms.ToolStripMenuItem
        Me.m_system_sys = New System.Windows.Forms.ToolStripMenuItem
        Me.m_system_iniData = New System.Windows.Forms.ToolStripMenuItem
        Me.m_system_custfield = New System.Windows.Forms.ToolStripMenuItem
        Me.m_system_otherdata = New System.Windows.Forms.ToolStripMenuItem
        Me.m_system_sp1 = New System.Windows.Forms.ToolStripSeparator
        Me.m_system_role = New System.Windows.Forms.ToolStripMenuItem
        Me.m_system_passwordchg = New System.Windows.Forms.ToolStripMenuItem
        Me.m_system_sp2 = New System.Windows.Forms.ToolStripSeparator
        Me.m_system_Exit = New System.Windows.Forms.ToolStripMenuItem
        Me.m_emp = New System.Windows.Forms.ToolStripMenuItem
        Me.m_emp_vacant = New System.Windows.Forms.ToolStripMenuItem
        Me.m_emp_employee = New System.Windows.Forms.ToolStripMenuItem
        Me.m_emp_retire = New System.Windows.Forms.ToolStripMenuItem
        Me.m_emp_sp1 = New System.Windows.Forms.ToolStripSeparator
        Me.m_emp_dept = New System.Windows.Forms.ToolStripMenuItem
        Me.m_emp_pos = New System.Windows.Forms.ToolStripMenuItem
        Me.m_emp_compact = New System.Windows.Forms.ToolStripMenuItem
        Me.m_emp_dorm = New System.Windows.Forms.ToolStripMenuItem
        Me.m_emp_bonus = New System.Windows.Forms.ToolStripMenuItem
        Me.m_emp_sp2 = New System.Windows.Forms.ToolStripSeparator
        Me.m_emp_empbrow = New System.Windows.Forms.ToolStripMenuItem
        Me.m_emp_expriedate = New System.Windows.Forms.ToolStripMenuItem
        Me.m_emp_sp3 = New System.Windows.Forms.ToolStripSeparator
        Me.m_emp_emprpt = New System.Windows.Forms.ToolStripMenuItem
        Me.m_emp_retirerpt = New System.Windows.Forms.ToolStripMenuItem
        Me.m_emp_sp4 = New System.Windows.Forms.ToolStripSeparator
        Me.m_emp_empsummary = New System.Windows.Forms.ToolStripMenuItem
        Me.m_emp_empgroup = New System.Windows.Forms.ToolStripMenuItem
        Me.m_card = New System.Windows.Forms.ToolStripMenuItem
        Me.m_card_IcId = New System.Windows.Forms.ToolStripMenuItem
        Me.m_card_sp1 = New System.Windows.Forms.ToolStripSeparator
        Me.m_card_DefaultTime = New System.Windows.Forms.ToolStripMenuItem
        Me.m_card_ArrangeTime = New System.Windows.Forms.ToolStripMenuItem
        Me.m_card_Collect = New System.Windows.Forms.ToolStripMenuItem
        Me.m_card_sp2 = New System.Windows.Forms.ToolStripSeparator
        Me.m_card_CardData = New System.Windows.Forms.ToolStripMenuItem
        Me.m_card_sp3 = New System.Windows.Forms.ToolStripSeparator
        Me.m_card_OriginCard = New System.Windows.Forms.ToolStripMenuItem
        Me.m_card_UnNormalCard = New System.Windows.Forms.ToolStripMenuItem
        Me.m_card_sp4 = New System.Windows.Forms.ToolStripSeparator
        Me.m_card_addcard = New System.Windows.Forms.ToolStripMenuItem
        Me.m_card_addholiday = New System.Windows.Forms.ToolStripMenuItem
        Me.m_card_count = New System.Windows.Forms.ToolStripMenuItem
        Me.m_card_approve = New System.Windows.Forms.ToolStripMenuItem
        Me.m_card_sp5 = New System.Windows.Forms.ToolStripSeparator
        Me.m_card_OriginCardRpt = New System.Windows.Forms.ToolStripMenuItem
        Me.m_card_CardCntRpt = New System.Windows.Forms.ToolStripMenuItem
        Me.m_chk = New System.Windows.Forms.ToolStripMenuItem
        Me.m_chk_dailyHoliday = New System.Windows.Forms.ToolStripMenuItem
        Me.m_chk_createchk = New System.Windows.Forms.ToolStripMenuItem
        Me.m_chk_sp1 = New System.Windows.Forms.ToolStripSeparator
        Me.m_chk_checkin = New System.Windows.Forms.ToolStripMenuItem
        Me.m_chk_Approve = New System.Windows.Forms.ToolStripMenuItem
        Me.m_chk_sp2 = New System.Windows.Forms.ToolStripSeparator
        Me.m_chk_checkinbrow = New System.Windows.Forms.ToolStripMenuItem
        Me.m_chk_sp3 = New System.Windows.Forms.ToolStripSeparator
        Me.m_chk_chkrpt = New System.Windows.Forms.ToolStripMenuItem
        Me.m_chk_sp4 = New System.Windows.Forms.ToolStripSeparator
        Me.m_chk_checkinsummary = New System.Windows.Forms.ToolStripMenuItem
        Me.m_salary = New System.Windows.Forms.ToolStripMenuItem
        Me.m_sal_basicSalary = New System.Windows.Forms.ToolStripMenuItem
        Me.m_sal_para = New System.Windows.Forms.ToolStripMenuItem
        Me.m_sal_SetInsure = New System.Windows.Forms.ToolStripMenuItem
        Me.m_sal_bankAccount = New System.Windows.Forms.ToolStripMenuItem
        Me.m_sal_sp1 = New System.Windows.Forms.ToolStripSeparator
        Me.m_sal_salaryedit = New System.Windows.Forms.ToolStripMenuItem
        Me.m_sal_SalCount = New System.Windows.Forms.ToolStripMenuItem
        Me.m_sal_sp2 = New System.Windows.Forms.ToolStripSeparator
        Me.m_sal_Approve = New System.Windows.Forms.ToolStripMenuItem
        Me.m_sal_SalToBank = New System.Windows.Forms.ToolStripMenuItem
        Me.m_sal_sp3 = New System.Windows.Forms.ToolStripSeparator
        Me.m_sal_SalaryBrow = New System.Windows.Forms.ToolStripMenuItem
        Me.m_sal_MonthSalaryBrow = New System.Windows.Forms.ToolStripMenuItem
        Me.m_sal_InsureBrow = New System.Windows.Forms.ToolStripMenuItem
        Me.m_sal_sp4 = New System.Windows.Forms.ToolStripSeparator
        Me.m_sal_salarysummary = New System.Windows.Forms.ToolStripMenuItem
        Me.m_sal_salarymonthlysummary = New System.Windows.Forms.ToolStripMenuItem
        Me.m_sal_sp5 = New System.Windows.Forms.ToolStripSeparator
        Me.m_sal_SalRpt = New System.Windows.Forms.ToolStripMenuItem
        Me.m_sal_SalRptC = New System.Windows.Forms.ToolStripMenuItem
        Me.m_store = New System.Windows.Forms.ToolStripMenuItem
        Me.m_store_rec = New System.Windows.Forms.ToolStripMenuItem
        Me.m_store_prdin = New System.Windows.Forms.ToolStripMenuItem
        Me.m_store_mr = New System.Windows.Forms.ToolStripMenuItem
        Me.m_store_strchg = New System.Windows.Forms.ToolStripMenuItem
        Me.m_store_prdspt = New System.Windows.Forms.ToolStripMenuItem
        Me.m_store_sp1 = New System.Windows.Forms.ToolStripSeparator
        Me.m_store_recbw = New System.Windows.Forms.ToolStripMenuItem
        Me.m_store_prdinbw = New System.Windows.Forms.ToolStripMenuItem
        Me.m_store_mrbw = New System.Windows.Forms.ToolStripMenuItem
        Me.m_store_strchgbw = New System.Windows.Forms.ToolStripMenuItem
        Me.m_store_prdsptbw = New System.Windows.Forms.ToolStripMenuItem
        Me.m_store_sp2 = New System.Windows.Forms.ToolStripSeparator
        Me.m_store_onhand = New System.Windows.Forms.ToolStripMenuItem
        Me.m_store_inouthis = New System.Windows.Forms.ToolStripMenuItem
        Me.m_store_monthlyonhand = New System.Windows.Forms.ToolStripMenuItem
        Me.m_store_sp3 = New System.Windows.Forms.ToolStripSeparator
        Me.m_store_recrpt = New System.Windows.Forms.ToolStripMenuItem
        Me.m_store_prdinrpt = New System.Windows.Forms.ToolStripMenuItem
        Me.m_store_mrrpt = New System.Windows.Forms.ToolStripMenuItem
        Me.m_store_strchgrpt = New System.Windows.Forms.ToolStripMenuItem
        Me.m_store_prdsptrpt = New System.Windows.Forms.ToolStripMenuItem
        Me.m_store_sp4 = New System.Windows.Forms.ToolStripSeparator
        Me.m_store_ProcessCount = New System.Windows.Forms.ToolStripMenuItem
        Me.m_store_sp5 = New System.Windows.Forms.ToolStripSeparator
        Me.m_store_invproperty = New System.Windows.Forms.ToolStripMenuItem
        Me.m_store_invtypetransfer = New System.Windows.Forms.ToolStripMenuItem
        Me.m_store_brandprice = New System.Windows.Forms.ToolStripMenuItem
        Me.m_store_matchitem = New System.Windows.Forms.ToolStripMenuItem
        Me.m_store_invcost = New System.Windows.Forms.ToolStripMenuItem
        Me.m_store_sp6 = New System.Windows.Forms.ToolStripSeparator
        Me.m_store_monthlyjxc = New System.Windows.Forms.ToolStripMenuItem
        Me.m_store_shiptopsale = New System.Windows.Forms.ToolStripMenuItem
        Me.m_acc = New System.Windows.Forms.ToolStripMenuItem
        Me.m_acc_pay = New System.Windows.Forms.ToolStripMenuItem
        Me.m_acc_rec = New System.Windows.Forms.ToolStripMenuItem
        Me.m_acc_payment = New System.Windows.Forms.ToolStripMenuItem
        Me.m_acc_paymentsummary = New System.Windows.Forms.ToolStripMenuItem
        Me.m_acc_sp1 = New System.Windows.Forms.ToolStripSeparator
        Me.m_acc_bank = New System.Windows.Forms.ToolStripMenuItem
        Me.m_acc_bankinout = New System.Windows.Forms.ToolStripMenuItem
        Me.m_acc_sp2 = New System.Windows.Forms.ToolStripSeparator
        Me.m_acc_summary = New System.Windows.Forms.ToolStripMenuItem
        Me.m_acc_acctype = New System.Windows.Forms.ToolStripMenuItem
        Me.m_help = New System.Windows.Forms.ToolStripMenuItem
        Me.m_help_about = New System.Windows.Forms.ToolStripMenuItem
        Me.m_help_topic = New System.Windows.Forms.ToolStripMenuItem
        Me.m_help_onlinehelp = New System.Windows.Forms.ToolStripMenuItem
        Me.m_help_reg = New System.Windows.Forms.ToolStripMenuItem
        Me.PictureBox19 = New System.Windows.Forms.PictureBox
        Me.Panel18.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Ls1.SuspendLayout()
        CType(Me.PictureBox48, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Ls3.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Ls5.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Ls0.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Ls2.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Ls4.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.tbEmp.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel10.SuspendLayout()
        CType(Me.picEmp_Train, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEmp_Dorm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEmp_Compact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEmp_Pos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picEmp_Dept, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panEmp_Retire.SuspendLayout()
        CType(Me.picEmp_Retire, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panEmp_Employee.SuspendLayout()
        CType(Me.picEmp_Employee, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panEmp_Vacant.SuspendLayout()
        CType(Me.picEmp_vacant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbCard.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.picCard_Approve, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCard_Count, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCard_AddHoliday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCard_AddCard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox93, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox94, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox95, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panCard_IcID.SuspendLayout()
        CType(Me.picCard_IcID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panCard_ArrangeTime.SuspendLayout()
        CType(Me.picCard_ArrangeTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panCard_DftTime.SuspendLayout()
        CType(Me.picCard_DftTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panCard_Collect.SuspendLayout()
        CType(Me.picCard_Collect, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panCard_CardData.SuspendLayout()
        CType(Me.picCard_CardData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox99, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbCheckin.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.picChk_DailyHoliday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picChk_Approve, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox77, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox64, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox65, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panChk_CreateChk.SuspendLayout()
        CType(Me.picChk_CreateChk, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panChk_CheckIn.SuspendLayout()
        CType(Me.picChk_CheckIn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox66, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox36, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbSalary.SuspendLayout()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox28, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.picSal_Approve, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSal_CountProcess, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSal_BankAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSal_Para, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSal_BasicSalary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panSal_Insure.SuspendLayout()
        CType(Me.picSal_Insure, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panSal_SalToBank.SuspendLayout()
        CType(Me.picSal_SalToBank, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panSal_Salary.SuspendLayout()
        CType(Me.picSal_Salary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox72, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox73, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox75, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbStore.SuspendLayout()
        CType(Me.PicStore_Onhand, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.picStore_MonthlyCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStore_Wrh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStore_Client, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStore_Inventory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSTore_ClientPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStore_InvType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panStore_Rec.SuspendLayout()
        CType(Me.picStore_Rec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox59, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox62, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox63, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panstore_mr.SuspendLayout()
        CType(Me.picstore_mr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panstore_prdspt.SuspendLayout()
        CType(Me.picstore_prdspt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panstore_strchg.SuspendLayout()
        CType(Me.picstore_strchg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panstore_Prdin.SuspendLayout()
        CType(Me.picstore_Prdin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSub.SuspendLayout()
        Me.PanSys_PasswordChg.SuspendLayout()
        CType(Me.PicSys_PasswordChg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panSys_Role.SuspendLayout()
        CType(Me.picSys_Role, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panSys_Config.SuspendLayout()
        CType(Me.picSys_Config, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panSys_OtherData.SuspendLayout()
        CType(Me.picSys_OtherData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanSys_Ini.SuspendLayout()
        CType(Me.PicSys_Ini, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panSys_CustField.SuspendLayout()
        CType(Me.picSys_CustField, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.PictureBox54, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.m_menu.SuspendLayout()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Panel18
        '
        Me.Panel18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel18.BackColor = System.Drawing.Color.White
        Me.Panel18.Controls.Add(Me.Panel14)
        Me.Panel18.Location = New System.Drawing.Point(-4, 71)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(241, 665)
        Me.Panel18.TabIndex = 79
        '
        'Panel14
        '
        Me.Panel14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel14.BackgroundImage = CType(resources.GetObject("Panel14.BackgroundImage"), System.Drawing.Image)
        Me.Panel14.Controls.Add(Me.Label79)
        Me.Panel14.Controls.Add(Me.Panel2)
        Me.Panel14.Controls.Add(Me.Panel15)
        Me.Panel14.Location = New System.Drawing.Point(0, 0)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(226, 662)
        Me.Panel14.TabIndex = 54
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(35, 47)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(125, 12)
        Me.Label79.TabIndex = 31
        Me.Label79.Text = "测试最小化工具栏图标"
        Me.Label79.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.Controls.Add(Me.Ls1)
        Me.Panel2.Controls.Add(Me.Ls3)
        Me.Panel2.Controls.Add(Me.Ls5)
        Me.Panel2.Controls.Add(Me.Ls0)
        Me.Panel2.Controls.Add(Me.Ls2)
        Me.Panel2.Controls.Add(Me.Ls4)
        Me.Panel2.Location = New System.Drawing.Point(5, 129)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(216, 277)
        Me.Panel2.TabIndex = 1
        '
        'Ls1
        '
        Me.Ls1.BackColor = System.Drawing.Color.Azure
        Me.Ls1.Controls.Add(Me.PictureBox48)
        Me.Ls1.Controls.Add(Me.lCard)
        Me.Ls1.Location = New System.Drawing.Point(4, 49)
        Me.Ls1.Name = "Ls1"
        Me.Ls1.Size = New System.Drawing.Size(209, 41)
        Me.Ls1.TabIndex = 51
        '
        'PictureBox48
        '
        Me.PictureBox48.Image = My.Resources.Resources.CRM18
        Me.PictureBox48.Location = New System.Drawing.Point(28, 5)
        Me.PictureBox48.Name = "PictureBox48"
        Me.PictureBox48.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox48.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox48.TabIndex = 4
        Me.PictureBox48.TabStop = False
        '
        'lCard
        '
        Me.lCard.AutoSize = True
        Me.lCard.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lCard.Font = New System.Drawing.Font("新宋体", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lCard.ForeColor = System.Drawing.Color.DimGray
        Me.lCard.Location = New System.Drawing.Point(66, 14)
        Me.lCard.Name = "lCard"
        Me.lCard.Size = New System.Drawing.Size(102, 15)
        Me.lCard.TabIndex = 3
        Me.lCard.Text = "刷 卡 管 理"
        '
        'Ls3
        '
        Me.Ls3.BackColor = System.Drawing.Color.Azure
        Me.Ls3.Controls.Add(Me.PictureBox9)
        Me.Ls3.Controls.Add(Me.LSalary)
        Me.Ls3.Location = New System.Drawing.Point(4, 133)
        Me.Ls3.Name = "Ls3"
        Me.Ls3.Size = New System.Drawing.Size(209, 41)
        Me.Ls3.TabIndex = 49
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = My.Resources.Resources.supplyproductquery
        Me.PictureBox9.Location = New System.Drawing.Point(28, 6)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox9.TabIndex = 6
        Me.PictureBox9.TabStop = False
        '
        'LSalary
        '
        Me.LSalary.AutoSize = True
        Me.LSalary.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LSalary.Font = New System.Drawing.Font("新宋体", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LSalary.ForeColor = System.Drawing.Color.DimGray
        Me.LSalary.Location = New System.Drawing.Point(66, 15)
        Me.LSalary.Name = "LSalary"
        Me.LSalary.Size = New System.Drawing.Size(102, 15)
        Me.LSalary.TabIndex = 5
        Me.LSalary.Text = "工 资 管 理"
        '
        'Ls5
        '
        Me.Ls5.BackColor = System.Drawing.Color.Azure
        Me.Ls5.Controls.Add(Me.PictureBox2)
        Me.Ls5.Controls.Add(Me.lBasic)
        Me.Ls5.Location = New System.Drawing.Point(4, 217)
        Me.Ls5.Name = "Ls5"
        Me.Ls5.Size = New System.Drawing.Size(209, 41)
        Me.Ls5.TabIndex = 43
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.sys
        Me.PictureBox2.Location = New System.Drawing.Point(27, 8)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'lBasic
        '
        Me.lBasic.AutoSize = True
        Me.lBasic.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lBasic.Font = New System.Drawing.Font("新宋体", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lBasic.ForeColor = System.Drawing.Color.DimGray
        Me.lBasic.Location = New System.Drawing.Point(66, 14)
        Me.lBasic.Name = "lBasic"
        Me.lBasic.Size = New System.Drawing.Size(102, 15)
        Me.lBasic.TabIndex = 0
        Me.lBasic.Text = "辅 助 功 能"
        '
        'Ls0
        '
        Me.Ls0.BackColor = System.Drawing.Color.PowderBlue
        Me.Ls0.Controls.Add(Me.PictureBox3)
        Me.Ls0.Controls.Add(Me.lEmp)
        Me.Ls0.Location = New System.Drawing.Point(4, 7)
        Me.Ls0.Name = "Ls0"
        Me.Ls0.Size = New System.Drawing.Size(209, 41)
        Me.Ls0.TabIndex = 44
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.CRM09
        Me.PictureBox3.Location = New System.Drawing.Point(28, 7)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 57
        Me.PictureBox3.TabStop = False
        '
        'lEmp
        '
        Me.lEmp.AutoSize = True
        Me.lEmp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lEmp.Font = New System.Drawing.Font("新宋体", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lEmp.ForeColor = System.Drawing.Color.DimGray
        Me.lEmp.Location = New System.Drawing.Point(66, 16)
        Me.lEmp.Name = "lEmp"
        Me.lEmp.Size = New System.Drawing.Size(102, 15)
        Me.lEmp.TabIndex = 1
        Me.lEmp.Text = "人 事 管 理"
        '
        'Ls2
        '
        Me.Ls2.BackColor = System.Drawing.Color.Azure
        Me.Ls2.Controls.Add(Me.PictureBox5)
        Me.Ls2.Controls.Add(Me.lCheckin)
        Me.Ls2.Location = New System.Drawing.Point(4, 91)
        Me.Ls2.Name = "Ls2"
        Me.Ls2.Size = New System.Drawing.Size(209, 41)
        Me.Ls2.TabIndex = 46
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = My.Resources.Resources.task_3
        Me.PictureBox5.Location = New System.Drawing.Point(28, 5)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 4
        Me.PictureBox5.TabStop = False
        '
        'lCheckin
        '
        Me.lCheckin.AutoSize = True
        Me.lCheckin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lCheckin.Font = New System.Drawing.Font("新宋体", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lCheckin.ForeColor = System.Drawing.Color.DimGray
        Me.lCheckin.Location = New System.Drawing.Point(66, 14)
        Me.lCheckin.Name = "lCheckin"
        Me.lCheckin.Size = New System.Drawing.Size(102, 15)
        Me.lCheckin.TabIndex = 3
        Me.lCheckin.Text = "考 勤 管 理"
        '
        'Ls4
        '
        Me.Ls4.BackColor = System.Drawing.Color.Azure
        Me.Ls4.Controls.Add(Me.PictureBox4)
        Me.Ls4.Controls.Add(Me.lStore)
        Me.Ls4.Location = New System.Drawing.Point(4, 175)
        Me.Ls4.Name = "Ls4"
        Me.Ls4.Size = New System.Drawing.Size(209, 41)
        Me.Ls4.TabIndex = 45
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.p18
        Me.PictureBox4.Location = New System.Drawing.Point(28, 5)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 3
        Me.PictureBox4.TabStop = False
        '
        'lStore
        '
        Me.lStore.AutoSize = True
        Me.lStore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lStore.Font = New System.Drawing.Font("新宋体", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lStore.ForeColor = System.Drawing.Color.DimGray
        Me.lStore.Location = New System.Drawing.Point(66, 13)
        Me.lStore.Name = "lStore"
        Me.lStore.Size = New System.Drawing.Size(102, 15)
        Me.lStore.TabIndex = 2
        Me.lStore.Text = "库 存 管 理"
        '
        'Panel15
        '
        Me.Panel15.BackgroundImage = My.Resources.Resources.d1
        Me.Panel15.Location = New System.Drawing.Point(4, 62)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(218, 69)
        Me.Panel15.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl1.Controls.Add(Me.tbEmp)
        Me.TabControl1.Controls.Add(Me.tbCard)
        Me.TabControl1.Controls.Add(Me.tbCheckin)
        Me.TabControl1.Controls.Add(Me.tbSalary)
        Me.TabControl1.Controls.Add(Me.tbStore)
        Me.TabControl1.Controls.Add(Me.tabSub)
        Me.TabControl1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TabControl1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TabControl1.Location = New System.Drawing.Point(225, 73)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(748, 612)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.TabControl1.TabIndex = 82
        '
        'tbEmp
        '
        Me.tbEmp.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.tbEmp.BackColor = System.Drawing.Color.White
        Me.tbEmp.Controls.Add(Me.lbl_menu_RetireRpt)
        Me.tbEmp.Controls.Add(Me.lbl_menu_EmpExpire)
        Me.tbEmp.Controls.Add(Me.lbl_menu_EmpBrow)
        Me.tbEmp.Controls.Add(Me.PictureBox6)
        Me.tbEmp.Controls.Add(Me.Panel10)
        Me.tbEmp.Controls.Add(Me.PictureBox10)
        Me.tbEmp.Controls.Add(Me.PictureBox16)
        Me.tbEmp.Controls.Add(Me.panEmp_Retire)
        Me.tbEmp.Controls.Add(Me.panEmp_Employee)
        Me.tbEmp.Controls.Add(Me.panEmp_Vacant)
        Me.tbEmp.Controls.Add(Me.PictureBox17)
        Me.tbEmp.Controls.Add(Me.lbl_menu_EmpRpt)
        Me.tbEmp.Controls.Add(Me.PictureBox56)
        Me.tbEmp.Controls.Add(Me.PictureBox1)
        Me.tbEmp.Controls.Add(Me.lbl_menu_EmpSummary)
        Me.tbEmp.Location = New System.Drawing.Point(4, 24)
        Me.tbEmp.Name = "tbEmp"
        Me.tbEmp.Padding = New System.Windows.Forms.Padding(3)
        Me.tbEmp.Size = New System.Drawing.Size(740, 584)
        Me.tbEmp.TabIndex = 1
        Me.tbEmp.Text = "人事管理"
        '
        'lbl_menu_RetireRpt
        '
        Me.lbl_menu_RetireRpt.AutoSize = True
        Me.lbl_menu_RetireRpt.BackColor = System.Drawing.Color.Transparent
        Me.lbl_menu_RetireRpt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_menu_RetireRpt.Font = New System.Drawing.Font("新宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_menu_RetireRpt.ForeColor = System.Drawing.Color.Black
        Me.lbl_menu_RetireRpt.Location = New System.Drawing.Point(550, 275)
        Me.lbl_menu_RetireRpt.Name = "lbl_menu_RetireRpt"
        Me.lbl_menu_RetireRpt.Size = New System.Drawing.Size(77, 12)
        Me.lbl_menu_RetireRpt.TabIndex = 138
        Me.lbl_menu_RetireRpt.Text = "离职档案报表"
        '
        'lbl_menu_EmpExpire
        '
        Me.lbl_menu_EmpExpire.AutoSize = True
        Me.lbl_menu_EmpExpire.BackColor = System.Drawing.Color.Transparent
        Me.lbl_menu_EmpExpire.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_menu_EmpExpire.Font = New System.Drawing.Font("新宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_menu_EmpExpire.ForeColor = System.Drawing.Color.Black
        Me.lbl_menu_EmpExpire.Location = New System.Drawing.Point(550, 145)
        Me.lbl_menu_EmpExpire.Name = "lbl_menu_EmpExpire"
        Me.lbl_menu_EmpExpire.Size = New System.Drawing.Size(101, 12)
        Me.lbl_menu_EmpExpire.TabIndex = 137
        Me.lbl_menu_EmpExpire.Text = "员工到期信息查询"
        '
        'lbl_menu_EmpBrow
        '
        Me.lbl_menu_EmpBrow.AutoSize = True
        Me.lbl_menu_EmpBrow.BackColor = System.Drawing.Color.Transparent
        Me.lbl_menu_EmpBrow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbl_menu_EmpBrow.Font = New System.Drawing.Font("新宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbl_menu_EmpBrow.ForeColor = System.Drawing.Color.Black
        Me.lbl_menu_EmpBrow.Location = New System.Drawing.Point(550, 116)
        Me.lbl_menu_EmpBrow.Name = "lbl_menu_EmpBrow"
        Me.lbl_menu_EmpBrow.Size = New System.Drawing.Size(101, 12)
        Me.lbl_menu_EmpBrow.TabIndex = 136
        Me.lbl_menu_EmpBrow.Text = "员工档案综合查询"
        '
        'PictureBox6
        '
        Me.PictureBox6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox6.Image = My.Resources.Resources.arrow_b
        Me.PictureBox6.Location = New System.Drawing.Point(306, 219)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(11, 19)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox6.TabIndex = 135
        Me.PictureBox6.TabStop = False
        '
        'Panel10
        '
        Me.Panel10.BackgroundImage = My.Resources.Resources.menu_bar
        Me.Panel10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel10.Controls.Add(Me.Label25)
        Me.Panel10.Controls.Add(Me.picEmp_Train)
        Me.Panel10.Controls.Add(Me.Label12)
        Me.Panel10.Controls.Add(Me.picEmp_Dorm)
        Me.Panel10.Controls.Add(Me.Label16)
        Me.Panel10.Controls.Add(Me.picEmp_Compact)
        Me.Panel10.Controls.Add(Me.Label17)
        Me.Panel10.Controls.Add(Me.picEmp_Pos)
        Me.Panel10.Controls.Add(Me.Label18)
        Me.Panel10.Controls.Add(Me.picEmp_Dept)
        Me.Panel10.Location = New System.Drawing.Point(22, 458)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(433, 85)
        Me.Panel10.TabIndex = 93
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(362, 61)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(53, 12)
        Me.Label25.TabIndex = 23
        Me.Label25.Text = "培训管理"
        '
        'picEmp_Train
        '
        Me.picEmp_Train.BackColor = System.Drawing.SystemColors.Window
        Me.picEmp_Train.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picEmp_Train.Image = My.Resources.Resources.J12
        Me.picEmp_Train.Location = New System.Drawing.Point(366, 18)
        Me.picEmp_Train.Name = "picEmp_Train"
        Me.picEmp_Train.Size = New System.Drawing.Size(41, 35)
        Me.picEmp_Train.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picEmp_Train.TabIndex = 22
        Me.picEmp_Train.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(276, 61)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(53, 12)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "宿舍管理"
        '
        'picEmp_Dorm
        '
        Me.picEmp_Dorm.BackColor = System.Drawing.SystemColors.Window
        Me.picEmp_Dorm.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picEmp_Dorm.Image = My.Resources.Resources.K53
        Me.picEmp_Dorm.Location = New System.Drawing.Point(280, 18)
        Me.picEmp_Dorm.Name = "picEmp_Dorm"
        Me.picEmp_Dorm.Size = New System.Drawing.Size(41, 35)
        Me.picEmp_Dorm.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picEmp_Dorm.TabIndex = 20
        Me.picEmp_Dorm.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(189, 61)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(53, 12)
        Me.Label16.TabIndex = 19
        Me.Label16.Text = "合同管理"
        '
        'picEmp_Compact
        '
        Me.picEmp_Compact.BackColor = System.Drawing.SystemColors.Window
        Me.picEmp_Compact.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picEmp_Compact.Image = My.Resources.Resources.menu_dfttime
        Me.picEmp_Compact.Location = New System.Drawing.Point(194, 18)
        Me.picEmp_Compact.Name = "picEmp_Compact"
        Me.picEmp_Compact.Size = New System.Drawing.Size(41, 35)
        Me.picEmp_Compact.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picEmp_Compact.TabIndex = 18
        Me.picEmp_Compact.TabStop = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(101, 61)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(53, 12)
        Me.Label17.TabIndex = 17
        Me.Label17.Text = "职位职级"
        '
        'picEmp_Pos
        '
        Me.picEmp_Pos.BackColor = System.Drawing.SystemColors.Window
        Me.picEmp_Pos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picEmp_Pos.Image = My.Resources.Resources.p07
        Me.picEmp_Pos.Location = New System.Drawing.Point(108, 18)
        Me.picEmp_Pos.Name = "picEmp_Pos"
        Me.picEmp_Pos.Size = New System.Drawing.Size(41, 35)
        Me.picEmp_Pos.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picEmp_Pos.TabIndex = 16
        Me.picEmp_Pos.TabStop = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(16, 61)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(53, 12)
        Me.Label18.TabIndex = 15
        Me.Label18.Text = "部门分组"
        '
        'picEmp_Dept
        '
        Me.picEmp_Dept.BackColor = System.Drawing.SystemColors.Window
        Me.picEmp_Dept.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picEmp_Dept.Image = My.Resources.Resources.menu_dept
        Me.picEmp_Dept.Location = New System.Drawing.Point(22, 18)
        Me.picEmp_Dept.Name = "picEmp_Dept"
        Me.picEmp_Dept.Size = New System.Drawing.Size(41, 35)
        Me.picEmp_Dept.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picEmp_Dept.TabIndex = 14
        Me.picEmp_Dept.TabStop = False
        '
        'PictureBox10
        '
        Me.PictureBox10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox10.Image = My.Resources.Resources.arrow_r
        Me.PictureBox10.Location = New System.Drawing.Point(238, 164)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(19, 11)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox10.TabIndex = 92
        Me.PictureBox10.TabStop = False
        '
        'PictureBox16
        '
        Me.PictureBox16.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox16.Image = CType(resources.GetObject("PictureBox16.Image"), System.Drawing.Image)
        Me.PictureBox16.Location = New System.Drawing.Point(151, 164)
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New System.Drawing.Size(90, 11)
        Me.PictureBox16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox16.TabIndex = 91
        Me.PictureBox16.TabStop = False
        '
        'panEmp_Retire
        '
        Me.panEmp_Retire.BackgroundImage = My.Resources.Resources.frame_bg1
        Me.panEmp_Retire.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panEmp_Retire.Controls.Add(Me.Label11)
        Me.panEmp_Retire.Controls.Add(Me.picEmp_Retire)
        Me.panEmp_Retire.Location = New System.Drawing.Point(262, 246)
        Me.panEmp_Retire.Name = "panEmp_Retire"
        Me.panEmp_Retire.Size = New System.Drawing.Size(95, 85)
        Me.panEmp_Retire.TabIndex = 71
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(24, 61)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 12)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "离职档案"
        '
        'picEmp_Retire
        '
        Me.picEmp_Retire.BackColor = System.Drawing.SystemColors.Window
        Me.picEmp_Retire.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picEmp_Retire.Image = My.Resources.Resources.p09
        Me.picEmp_Retire.Location = New System.Drawing.Point(27, 18)
        Me.picEmp_Retire.Name = "picEmp_Retire"
        Me.picEmp_Retire.Size = New System.Drawing.Size(41, 35)
        Me.picEmp_Retire.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picEmp_Retire.TabIndex = 14
        Me.picEmp_Retire.TabStop = False
        '
        'panEmp_Employee
        '
        Me.panEmp_Employee.BackgroundImage = My.Resources.Resources.frame_bg1
        Me.panEmp_Employee.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panEmp_Employee.Controls.Add(Me.Label10)
        Me.panEmp_Employee.Controls.Add(Me.picEmp_Employee)
        Me.panEmp_Employee.Location = New System.Drawing.Point(262, 122)
        Me.panEmp_Employee.Name = "panEmp_Employee"
        Me.panEmp_Employee.Size = New System.Drawing.Size(95, 85)
        Me.panEmp_Employee.TabIndex = 70
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(24, 61)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 12)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "员工档案"
        '
        'picEmp_Employee
        '
        Me.picEmp_Employee.BackColor = System.Drawing.SystemColors.Window
        Me.picEmp_Employee.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picEmp_Employee.Image = My.Resources.Resources.J18
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub
End Class
