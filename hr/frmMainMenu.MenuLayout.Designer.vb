Partial Class frmMainMenu
    Inherits System.Windows.Forms.Form

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'm_system_sys
        '
        Me.m_system_sys.Name = "m_system_sys"
        Me.m_system_sys.Size = New System.Drawing.Size(154, 22)
        Me.m_system_sys.Text = "系统环境设置"
        '
        'm_system_iniData
        '
        Me.m_system_iniData.Name = "m_system_iniData"
        Me.m_system_iniData.Size = New System.Drawing.Size(154, 22)
        Me.m_system_iniData.Text = "初始系统数据"
        '
        'm_system_custfield
        '
        Me.m_system_custfield.Name = "m_system_custfield"
        Me.m_system_custfield.Size = New System.Drawing.Size(154, 22)
        Me.m_system_custfield.Text = "自定义项目名称"
        '
        'm_system_otherdata
        '
        Me.m_system_otherdata.Name = "m_system_otherdata"
        Me.m_system_otherdata.Size = New System.Drawing.Size(154, 22)
        Me.m_system_otherdata.Text = "常用数据管理"
        '
        'm_system_sp1
        '
        Me.m_system_sp1.Name = "m_system_sp1"
        Me.m_system_sp1.Size = New System.Drawing.Size(151, 6)
        '
        'm_system_role
        '
        Me.m_system_role.Name = "m_system_role"
        Me.m_system_role.Size = New System.Drawing.Size(154, 22)
        Me.m_system_role.Text = "角色权限管理"
        '
        'm_system_passwordchg
        '
        Me.m_system_passwordchg.Name = "m_system_passwordchg"
        Me.m_system_passwordchg.Size = New System.Drawing.Size(154, 22)
        Me.m_system_passwordchg.Text = "修改密码"
        '
        'm_system_sp2
        '
        Me.m_system_sp2.Name = "m_system_sp2"
        Me.m_system_sp2.Size = New System.Drawing.Size(151, 6)
        '
        'm_system_Exit
        '
        Me.m_system_Exit.Name = "m_system_Exit"
        Me.m_system_Exit.Size = New System.Drawing.Size(154, 22)
        Me.m_system_Exit.Text = "退出系统(&X)"
        '
        'm_emp
        '
        Me.m_emp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m_emp_vacant, Me.m_emp_employee, Me.m_emp_retire, Me.m_emp_sp1, Me.m_emp_dept, Me.m_emp_pos, Me.m_emp_compact, Me.m_emp_dorm, Me.m_emp_bonus, Me.m_emp_empgroup, Me.m_emp_sp2, Me.m_emp_empbrow, Me.m_emp_expriedate, Me.m_emp_sp3, Me.m_emp_emprpt, Me.m_emp_retirerpt, Me.m_emp_sp4, Me.m_emp_empsummary})
        Me.m_emp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.m_emp.Name = "m_emp"
        Me.m_emp.Size = New System.Drawing.Size(65, 21)
        Me.m_emp.Text = "人事管理"
        '
        'm_emp_vacant
        '
        Me.m_emp_vacant.Name = "m_emp_vacant"
        Me.m_emp_vacant.Size = New System.Drawing.Size(190, 22)
        Me.m_emp_vacant.Text = "招聘管理"
        '
        'm_emp_employee
        '
        Me.m_emp_employee.Name = "m_emp_employee"
        Me.m_emp_employee.Size = New System.Drawing.Size(190, 22)
        Me.m_emp_employee.Text = "员工档案管理"
        '
        'm_emp_retire
        '
        Me.m_emp_retire.Name = "m_emp_retire"
        Me.m_emp_retire.Size = New System.Drawing.Size(190, 22)
        Me.m_emp_retire.Text = "离职管理"
        '
        'm_emp_sp1
        '
        Me.m_emp_sp1.Name = "m_emp_sp1"
        Me.m_emp_sp1.Size = New System.Drawing.Size(187, 6)
        '
        'm_emp_dept
        '
        Me.m_emp_dept.Name = "m_emp_dept"
        Me.m_emp_dept.Size = New System.Drawing.Size(190, 22)
        Me.m_emp_dept.Text = "部门分组"
        '
        'm_emp_pos
        '
        Me.m_emp_pos.Name = "m_emp_pos"
        Me.m_emp_pos.Size = New System.Drawing.Size(190, 22)
        Me.m_emp_pos.Text = "职位职级"
        '
        'm_emp_compact
        '
        Me.m_emp_compact.Name = "m_emp_compact"
        Me.m_emp_compact.Size = New System.Drawing.Size(190, 22)
        Me.m_emp_compact.Text = "合同管理"
        '
        'm_emp_dorm
        '
        Me.m_emp_dorm.Name = "m_emp_dorm"
        Me.m_emp_dorm.Size = New System.Drawing.Size(190, 22)
        Me.m_emp_dorm.Text = "宿舍管理"
        '
        'm_emp_bonus
        '
        Me.m_emp_bonus.Name = "m_emp_bonus"
        Me.m_emp_bonus.Size = New System.Drawing.Size(190, 22)
        Me.m_emp_bonus.Text = "奖惩管理"
        '
        'm_emp_sp2
        '
        Me.m_emp_sp2.Name = "m_emp_sp2"
        Me.m_emp_sp2.Size = New System.Drawing.Size(187, 6)
        '
        'm_emp_empbrow
        '
        Me.m_emp_empbrow.Name = "m_emp_empbrow"
        Me.m_emp_empbrow.Size = New System.Drawing.Size(190, 22)
        Me.m_emp_empbrow.Text = "员工档案综合查询"
        '
        'm_emp_expriedate
        '
        Me.m_emp_expriedate.Name = "m_emp_expriedate"
        Me.m_emp_expriedate.Size = New System.Drawing.Size(190, 22)
        Me.m_emp_expriedate.Text = "员工到期信息查询"
        '
        'm_emp_sp3
        '
        Me.m_emp_sp3.Name = "m_emp_sp3"
        Me.m_emp_sp3.Size = New System.Drawing.Size(187, 6)
        '
        'm_emp_emprpt
        '
        Me.m_emp_emprpt.Name = "m_emp_emprpt"
        Me.m_emp_emprpt.Size = New System.Drawing.Size(190, 22)
        Me.m_emp_emprpt.Text = "员工档案报表"
        '
        'm_emp_retirerpt
        '
        Me.m_emp_retirerpt.Name = "m_emp_retirerpt"
        Me.m_emp_retirerpt.Size = New System.Drawing.Size(190, 22)
        Me.m_emp_retirerpt.Text = "离职档案报表"
        '
        'm_emp_sp4
        '
        Me.m_emp_sp4.Name = "m_emp_sp4"
        Me.m_emp_sp4.Size = New System.Drawing.Size(187, 6)
        '
        'm_emp_empsummary
        '
        Me.m_emp_empsummary.Name = "m_emp_empsummary"
        Me.m_emp_empsummary.Size = New System.Drawing.Size(190, 22)
        Me.m_emp_empsummary.Text = "在职员工综合统计查询"
        '
        'm_emp_empgroup
        '
        Me.m_emp_empgroup.Name = "m_emp_empgroup"
        Me.m_emp_empgroup.Size = New System.Drawing.Size(190, 22)
        Me.m_emp_empgroup.Text = "自定义成员组设置"
        '
        'm_card
        '
        Me.m_card.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m_card_IcId, Me.m_card_sp1, Me.m_card_DefaultTime, Me.m_card_ArrangeTime, Me.m_card_Collect, Me.m_card_sp2, Me.m_card_CardData, Me.m_card_sp3, Me.m_card_OriginCard, Me.m_card_UnNormalCard, Me.m_card_sp4, Me.m_card_addcard, Me.m_card_addholiday, Me.m_card_count, Me.m_card_approve, Me.m_card_sp5, Me.m_card_OriginCardRpt, Me.m_card_CardCntRpt})
        Me.m_card.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.m_card.Name = "m_card"
        Me.m_card.Size = New System.Drawing.Size(65, 21)
        Me.m_card.Text = "刷卡管理"
        '
        'm_card_IcId
        '
        Me.m_card_IcId.Name = "m_card_IcId"
        Me.m_card_IcId.Size = New System.Drawing.Size(166, 22)
        Me.m_card_IcId.Text = "终端设备"
        '
        'm_card_sp1
        '
        Me.m_card_sp1.Name = "m_card_sp1"
        Me.m_card_sp1.Size = New System.Drawing.Size(163, 6)
        '
        'm_card_DefaultTime
        '
        Me.m_card_DefaultTime.Name = "m_card_DefaultTime"
        Me.m_card_DefaultTime.Size = New System.Drawing.Size(166, 22)
        Me.m_card_DefaultTime.Text = "上班规则"
        '
        'm_card_ArrangeTime
        '
        Me.m_card_ArrangeTime.Name = "m_card_ArrangeTime"
        Me.m_card_ArrangeTime.Size = New System.Drawing.Size(166, 22)
        Me.m_card_ArrangeTime.Text = "排班管理"
        '
        'm_card_Collect
        '
        Me.m_card_Collect.Name = "m_card_Collect"
        Me.m_card_Collect.Size = New System.Drawing.Size(166, 22)
        Me.m_card_Collect.Text = "采集数据"
        '
        'm_card_sp2
        '
        Me.m_card_sp2.Name = "m_card_sp2"
        Me.m_card_sp2.Size = New System.Drawing.Size(163, 6)
        '
        'm_card_CardData
        '
        Me.m_card_CardData.Name = "m_card_CardData"
        Me.m_card_CardData.Size = New System.Drawing.Size(166, 22)
        Me.m_card_CardData.Text = "刷卡数据管理"
        '
        'm_card_sp3
        '
        Me.m_card_sp3.Name = "m_card_sp3"
        Me.m_card_sp3.Size = New System.Drawing.Size(163, 6)
        '
        'm_card_OriginCard
        '
        Me.m_card_OriginCard.Name = "m_card_OriginCard"
        Me.m_card_OriginCard.Size = New System.Drawing.Size(166, 22)
        Me.m_card_OriginCard.Text = "刷卡原始记录"
        '
        'm_card_UnNormalCard
        '
        Me.m_card_UnNormalCard.Name = "m_card_UnNormalCard"
        Me.m_card_UnNormalCard.Size = New System.Drawing.Size(166, 22)
        Me.m_card_UnNormalCard.Text = "异常刷卡管理"
        '
        'm_card_sp4
        '
        Me.m_card_sp4.Name = "m_card_sp4"
        Me.m_card_sp4.Size = New System.Drawing.Size(163, 6)
        '
        'm_card_addcard
        '
        Me.m_card_addcard.Name = "m_card_addcard"
        Me.m_card_addcard.Size = New System.Drawing.Size(166, 22)
        Me.m_card_addcard.Text = "补刷卡"
        '
        'm_card_addholiday
        '
        Me.m_card_addholiday.Name = "m_card_addholiday"
        Me.m_card_addholiday.Size = New System.Drawing.Size(166, 22)
        Me.m_card_addholiday.Text = "补假期"
        '
        'm_card_count
        '
        Me.m_card_count.Name = "m_card_count"
        Me.m_card_count.Size = New System.Drawing.Size(166, 22)
        Me.m_card_count.Text = "分析刷卡数据"
        '
        'm_card_approve
        '
        Me.m_card_approve.Name = "m_card_approve"
        Me.m_card_approve.Size = New System.Drawing.Size(166, 22)
        Me.m_card_approve.Text = "批核刷卡数据"
        '
        'm_card_sp5
        '
        Me.m_card_sp5.Name = "m_card_sp5"
        Me.m_card_sp5.Size = New System.Drawing.Size(163, 6)
        '
        'm_card_OriginCardRpt
        '
        Me.m_card_OriginCardRpt.Name = "m_card_OriginCardRpt"
        Me.m_card_OriginCardRpt.Size = New System.Drawing.Size(166, 22)
        Me.m_card_OriginCardRpt.Text = "原始刷卡记录报表"
        '
        'm_card_CardCntRpt
        '
        Me.m_card_CardCntRpt.Name = "m_card_CardCntRpt"
        Me.m_card_CardCntRpt.Size = New System.Drawing.Size(166, 22)
        Me.m_card_CardCntRpt.Text = "刷卡综合报表"
        '
        'm_chk
        '
        Me.m_chk.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m_chk_dailyHoliday, Me.m_chk_createchk, Me.m_chk_sp1, Me.m_chk_checkin, Me.m_chk_Approve, Me.m_chk_sp2, Me.m_chk_checkinbrow, Me.m_chk_sp3, Me.m_chk_chkrpt, Me.m_chk_sp4, Me.m_chk_checkinsummary})
        Me.m_chk.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.m_chk.Name = "m_chk"
        Me.m_chk.Size = New System.Drawing.Size(65, 21)
        Me.m_chk.Text = "考勤管理"
        '
        'm_chk_dailyHoliday
        '
        Me.m_chk_dailyHoliday.Name = "m_chk_dailyHoliday"
        Me.m_chk_dailyHoliday.Size = New System.Drawing.Size(166, 22)
        Me.m_chk_dailyHoliday.Text = "全年假期设置"
        '
        'm_chk_createchk
        '
        Me.m_chk_createchk.Name = "m_chk_createchk"
        Me.m_chk_createchk.Size = New System.Drawing.Size(166, 22)
        Me.m_chk_createchk.Text = "建立当月考勤"
        '
        'm_chk_sp1
        '
        Me.m_chk_sp1.Name = "m_chk_sp1"
        Me.m_chk_sp1.Size = New System.Drawing.Size(163, 6)
        '
        'm_chk_checkin
        '
        Me.m_chk_checkin.Name = "m_chk_checkin"
        Me.m_chk_checkin.Size = New System.Drawing.Size(166, 22)
        Me.m_chk_checkin.Text = "考勤数据处理"
        '
        'm_chk_Approve
        '
        Me.m_chk_Approve.Name = "m_chk_Approve"
        Me.m_chk_Approve.Size = New System.Drawing.Size(166, 22)
        Me.m_chk_Approve.Text = "审批（还原）考勤"
        '
        'm_chk_sp2
        '
        Me.m_chk_sp2.Name = "m_chk_sp2"
        Me.m_chk_sp2.Size = New System.Drawing.Size(163, 6)
        '
        'm_chk_checkinbrow
        '
        Me.m_chk_checkinbrow.Name = "m_chk_checkinbrow"
        Me.m_chk_checkinbrow.Size = New System.Drawing.Size(166, 22)
        Me.m_chk_checkinbrow.Text = "员工每月考勤查询"
        '
        'm_chk_sp3
        '
        Me.m_chk_sp3.Name = "m_chk_sp3"
        Me.m_chk_sp3.Size = New System.Drawing.Size(163, 6)
        '
        'm_chk_chkrpt
        '
        Me.m_chk_chkrpt.Name = "m_chk_chkrpt"
        Me.m_chk_chkrpt.Size = New System.Drawing.Size(166, 22)
        Me.m_chk_chkrpt.Text = "考勤综合报表"
        '
        'm_chk_sp4
        '
        Me.m_chk_sp4.Name = "m_chk_sp4"
        Me.m_chk_sp4.Size = New System.Drawing.Size(163, 6)
        '
        'm_chk_checkinsummary
        '
        Me.m_chk_checkinsummary.Name = "m_chk_checkinsummary"
        Me.m_chk_checkinsummary.Size = New System.Drawing.Size(166, 22)
        Me.m_chk_checkinsummary.Text = "月度考勤统计查询"
        '
        'm_salary
        '
        Me.m_salary.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m_sal_basicSalary, Me.m_sal_para, Me.m_sal_SetInsure, Me.m_sal_bankAccount, Me.m_sal_sp1, Me.m_sal_salaryedit, Me.m_sal_SalCount, Me.m_sal_sp2, Me.m_sal_Approve, Me.m_sal_SalToBank, Me.m_sal_sp3, Me.m_sal_SalaryBrow, Me.m_sal_MonthSalaryBrow, Me.m_sal_InsureBrow, Me.m_sal_sp4, Me.m_sal_salarysummary, Me.m_sal_salarymonthlysummary, Me.m_sal_sp5, Me.m_sal_SalRpt, Me.m_sal_SalRptC})
        Me.m_salary.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.m_salary.Name = "m_salary"
        Me.m_salary.Size = New System.Drawing.Size(65, 21)
        Me.m_salary.Text = "工资管理"
        '
        'm_sal_basicSalary
        '
        Me.m_sal_basicSalary.Name = "m_sal_basicSalary"
        Me.m_sal_basicSalary.Size = New System.Drawing.Size(190, 22)
        Me.m_sal_basicSalary.Text = "基本工资设置"
        '
        'm_sal_para
        '
        Me.m_sal_para.Name = "m_sal_para"
        Me.m_sal_para.Size = New System.Drawing.Size(190, 22)
        Me.m_sal_para.Text = "工资参数设置"
        '
        'm_sal_SetInsure
        '
        Me.m_sal_SetInsure.Name = "m_sal_SetInsure"
        Me.m_sal_SetInsure.Size = New System.Drawing.Size(190, 22)
        Me.m_sal_SetInsure.Text = "保险金管理"
        '
        'm_sal_bankAccount
        '
        Me.m_sal_bankAccount.Name = "m_sal_bankAccount"
        Me.m_sal_bankAccount.Size = New System.Drawing.Size(190, 22)
        Me.m_sal_bankAccount.Text = "银行账号"
        '
        'm_sal_sp1
        '
        Me.m_sal_sp1.Name = "m_sal_sp1"
        Me.m_sal_sp1.Size = New System.Drawing.Size(187, 6)
        '
        'm_sal_salaryedit
        '
        Me.m_sal_salaryedit.Name = "m_sal_salaryedit"
        Me.m_sal_salaryedit.Size = New System.Drawing.Size(190, 22)
        Me.m_sal_salaryedit.Text = "工资记录处理"
        '
        'm_sal_SalCount
        '
        Me.m_sal_SalCount.Name = "m_sal_SalCount"
        Me.m_sal_SalCount.Size = New System.Drawing.Size(190, 22)
        Me.m_sal_SalCount.Text = "计算工资"
        '
        'm_sal_sp2
        '
        Me.m_sal_sp2.Name = "m_sal_sp2"
        Me.m_sal_sp2.Size = New System.Drawing.Size(187, 6)
        '
        'm_sal_Approve
        '
        Me.m_sal_Approve.Name = "m_sal_Approve"
        Me.m_sal_Approve.Size = New System.Drawing.Size(190, 22)
        Me.m_sal_Approve.Text = "批核工资"
        '
        'm_sal_SalToBank
        '
        Me.m_sal_SalToBank.Name = "m_sal_SalToBank"
        Me.m_sal_SalToBank.Size = New System.Drawing.Size(190, 22)
        Me.m_sal_SalToBank.Text = "银行代发"
        '
        'm_sal_sp3
        '
        Me.m_sal_sp3.Name = "m_sal_sp3"
        Me.m_sal_sp3.Size = New System.Drawing.Size(187, 6)
        '
        'm_sal_SalaryBrow
        '
        Me.m_sal_SalaryBrow.Name = "m_sal_SalaryBrow"
        Me.m_sal_SalaryBrow.Size = New System.Drawing.Size(190, 22)
        Me.m_sal_SalaryBrow.Text = "工资明细记录查询"
        '
        'm_sal_MonthSalaryBrow
        '
        Me.m_sal_MonthSalaryBrow.Name = "m_sal_MonthSalaryBrow"
        Me.m_sal_MonthSalaryBrow.Size = New System.Drawing.Size(190, 22)
        Me.m_sal_MonthSalaryBrow.Text = "每月工资明细记录查询"
        '
        'm_sal_InsureBrow
        '
        Me.m_sal_InsureBrow.Name = "m_sal_InsureBrow"
        Me.m_sal_InsureBrow.Size = New System.Drawing.Size(190, 22)
        Me.m_sal_InsureBrow.Text = "保险金购买明细查询"
        '
        'm_sal_sp4
        '
        Me.m_sal_sp4.Name = "m_sal_sp4"
        Me.m_sal_sp4.Size = New System.Drawing.Size(187, 6)
        '
        'm_sal_salarysummary
        '
        Me.m_sal_salarysummary.Name = "m_sal_salarysummary"
        Me.m_sal_salarysummary.Size = New System.Drawing.Size(190, 22)
        Me.m_sal_salarysummary.Text = "工资统计查询"
        '
        'm_sal_salarymonthlysummary
        '
        Me.m_sal_salarymonthlysummary.Name = "m_sal_salarymonthlysummary"
        Me.m_sal_salarymonthlysummary.Size = New System.Drawing.Size(190, 22)
        Me.m_sal_salarymonthlysummary.Text = "工资月度统计查询"
        '
        'm_sal_sp5
        '
        Me.m_sal_sp5.Name = "m_sal_sp5"
        Me.m_sal_sp5.Size = New System.Drawing.Size(187, 6)
        '
        'm_sal_SalRpt
        '
        Me.m_sal_SalRpt.Name = "m_sal_SalRpt"
        Me.m_sal_SalRpt.Size = New System.Drawing.Size(190, 22)
        Me.m_sal_SalRpt.Text = "工资报表"
        '
        'm_sal_SalRptC
        '
        Me.m_sal_SalRptC.Name = "m_sal_SalRptC"
        Me.m_sal_SalRptC.Size = New System.Drawing.Size(190, 22)
        Me.m_sal_SalRptC.Text = "工资统计报表"
        '
        'm_store
        '
        Me.m_store.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m_store_rec, Me.m_store_prdin, Me.m_store_mr, Me.m_store_strchg, Me.m_store_prdspt, Me.m_store_sp1, Me.m_store_recbw, Me.m_store_prdinbw, Me.m_store_mrbw, Me.m_store_strchgbw, Me.m_store_prdsptbw, Me.m_store_sp2, Me.m_store_onhand, Me.m_store_inouthis, Me.m_store_monthlyonhand, Me.m_store_sp3, Me.m_store_recrpt, Me.m_store_prdinrpt, Me.m_store_mrrpt, Me.m_store_strchgrpt, Me.m_store_prdsptrpt, Me.m_store_sp4, Me.m_store_ProcessCount, Me.m_store_sp5, Me.m_store_invproperty, Me.m_store_invtypetransfer, Me.m_store_brandprice, Me.m_store_matchitem, Me.m_store_invcost, Me.m_store_sp6, Me.m_store_monthlyjxc, Me.m_store_shiptopsale})
        Me.m_store.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.m_store.Name = "m_store"
        Me.m_store.Size = New System.Drawing.Size(65, 21)
        Me.m_store.Text = "库存管理"
        '
        'm_store_rec
        '
        Me.m_store_rec.Name = "m_store_rec"
        Me.m_store_rec.Size = New System.Drawing.Size(178, 22)
        Me.m_store_rec.Text = "采购管理"
        '
        'm_store_prdin
        '
        Me.m_store_prdin.Name = "m_store_prdin"
        Me.m_store_prdin.Size = New System.Drawing.Size(178, 22)
        Me.m_store_prdin.Text = "入库管理"
        '
        'm_store_mr
        '
        Me.m_store_mr.Name = "m_store_mr"
        Me.m_store_mr.Size = New System.Drawing.Size(178, 22)
        Me.m_store_mr.Text = "出库管理"
        '
        'm_store_strchg
        '
        Me.m_store_strchg.Name = "m_store_strchg"
        Me.m_store_strchg.Size = New System.Drawing.Size(178, 22)
        Me.m_store_strchg.Text = "调拨管理"
        '
        'm_store_prdspt
        '
        Me.m_store_prdspt.Name = "m_store_prdspt"
        Me.m_store_prdspt.Size = New System.Drawing.Size(178, 22)
        Me.m_store_prdspt.Text = "拆分管理"
        '
        'm_store_sp1
        '
        Me.m_store_sp1.Name = "m_store_sp1"
        Me.m_store_sp1.Size = New System.Drawing.Size(175, 6)
        '
        'm_store_recbw
        '
        Me.m_store_recbw.Name = "m_store_recbw"
        Me.m_store_recbw.Size = New System.Drawing.Size(178, 22)
        Me.m_store_recbw.Text = "采购历史记录查询"
        '
        'm_store_prdinbw
        '
        Me.m_store_prdinbw.Name = "m_store_prdinbw"
        Me.m_store_prdinbw.Size = New System.Drawing.Size(178, 22)
        Me.m_store_prdinbw.Text = "入库历史记录查询"
        '
        'm_store_mrbw
        '
        Me.m_store_mrbw.Name = "m_store_mrbw"
        Me.m_store_mrbw.Size = New System.Drawing.Size(178, 22)
        Me.m_store_mrbw.Text = "出库历史记录查询"
        '
        'm_store_strchgbw
        '
        Me.m_store_strchgbw.Name = "m_store_strchgbw"
        Me.m_store_strchgbw.Size = New System.Drawing.Size(178, 22)
        Me.m_store_strchgbw.Text = "调拔历史记录查询"
        '
        'm_store_prdsptbw
        '
        Me.m_store_prdsptbw.Name = "m_store_prdsptbw"
        Me.m_store_prdsptbw.Size = New System.Drawing.Size(178, 22)
        Me.m_store_prdsptbw.Text = "拆分历史记录查询"
        '
        'm_store_sp2
        '
        Me.m_store_sp2.Name = "m_store_sp2"
        Me.m_store_sp2.Size = New System.Drawing.Size(175, 6)
        '
        'm_store_onhand
        '
        Me.m_store_onhand.Name = "m_store_onhand"
        Me.m_store_onhand.Size = New System.Drawing.Size(178, 22)
        Me.m_store_onhand.Text = "库存查询"
        '
        'm_store_inouthis
        '
        Me.m_store_inouthis.Name = "m_store_inouthis"
        Me.m_store_inouthis.Size = New System.Drawing.Size(178, 22)
        Me.m_store_inouthis.Text = "入出库历史记录查询"
        '
        'm_store_monthlyonhand
        '
        Me.m_store_monthlyonhand.Name = "m_store_monthlyonhand"
        Me.m_store_monthlyonhand.Size = New System.Drawing.Size(178, 22)
        Me.m_store_monthlyonhand.Text = "月度结存统计查询"
        '
        'm_store_sp3
        '
        Me.m_store_sp3.Name = "m_store_sp3"
        Me.m_store_sp3.Size = New System.Drawing.Size(175, 6)
        '
        'm_store_recrpt
        '
        Me.m_store_recrpt.Name = "m_store_recrpt"
        Me.m_store_recrpt.Size = New System.Drawing.Size(178, 22)
        Me.m_store_recrpt.Text = "采购综合报表"
        '
        'm_store_prdinrpt
        '
        Me.m_store_prdinrpt.Name = "m_store_prdinrpt"
        Me.m_store_prdinrpt.Size = New System.Drawing.Size(178, 22)
        Me.m_store_prdinrpt.Text = "入库综合报表"
        '
        'm_store_mrrpt
        '
        Me.m_store_mrrpt.Name = "m_store_mrrpt"
        Me.m_store_mrrpt.Size = New System.Drawing.Size(178, 22)
        Me.m_store_mrrpt.Text = "出库综合报表"
        '
        'm_store_strchgrpt
        '
        Me.m_store_strchgrpt.Name = "m_store_strchgrpt"
        Me.m_store_strchgrpt.Size = New System.Drawing.Size(178, 22)
        Me.m_store_strchgrpt.Text = "调拨综合报表"
        '
        'm_store_prdsptrpt
        '
        Me.m_store_prdsptrpt.Name = "m_store_prdsptrpt"
        Me.m_store_prdsptrpt.Size = New System.Drawing.Size(178, 22)
        Me.m_store_prdsptrpt.Text = "拆分综合报表"
        '
        'm_store_sp4
        '
        Me.m_store_sp4.Name = "m_store_sp4"
        Me.m_store_sp4.Size = New System.Drawing.Size(175, 6)
        '
        'm_store_ProcessCount
        '
        Me.m_store_ProcessCount.Name = "m_store_ProcessCount"
        Me.m_store_ProcessCount.Size = New System.Drawing.Size(178, 22)
        Me.m_store_ProcessCount.Text = "结存统计"
        '
        'm_store_sp5
        '
        Me.m_store_sp5.Name = "m_store_sp5"
        Me.m_store_sp5.Size = New System.Drawing.Size(175, 6)
        '
        'm_store_invproperty
        '
        Me.m_store_invproperty.Name = "m_store_invproperty"
        Me.m_store_invproperty.Size = New System.Drawing.Size(178, 22)
        Me.m_store_invproperty.Text = "商品属性设置"
        '
        'm_store_invtypetransfer
        '
        Me.m_store_invtypetransfer.Name = "m_store_invtypetransfer"
        Me.m_store_invtypetransfer.Size = New System.Drawing.Size(178, 22)
        Me.m_store_invtypetransfer.Text = "迁移商品所属分类"
        '
        'm_store_brandprice
        '
        Me.m_store_brandprice.Name = "m_store_brandprice"
        Me.m_store_brandprice.Size = New System.Drawing.Size(178, 22)
        Me.m_store_brandprice.Text = "品牌批量调价"
        '
        'm_store_matchitem
        '
        Me.m_store_matchitem.Name = "m_store_matchitem"
        Me.m_store_matchitem.Size = New System.Drawing.Size(178, 22)
        Me.m_store_matchitem.Text = "编辑商品配对"
        '
        'm_store_invcost
        '
        Me.m_store_invcost.Name = "m_store_invcost"
        Me.m_store_invcost.Size = New System.Drawing.Size(178, 22)
        Me.m_store_invcost.Text = "商品成本价管理"
        '
        'm_store_sp6
        '
        Me.m_store_sp6.Name = "m_store_sp6"
        Me.m_store_sp6.Size = New System.Drawing.Size(175, 6)
        '
        'm_store_monthlyjxc
        '
        Me.m_store_monthlyjxc.Name = "m_store_monthlyjxc"
        Me.m_store_monthlyjxc.Size = New System.Drawing.Size(178, 22)
        Me.m_store_monthlyjxc.Text = "商品月度进销存统计查询"
        '
        'm_store_shiptopsale
        '
        Me.m_store_shiptopsale.Name = "m_store_shiptopsale"
        Me.m_store_shiptopsale.Size = New System.Drawing.Size(178, 22)
        Me.m_store_shiptopsale.Text = "送货单销售排行"
        '
        'm_acc
        '
        Me.m_acc.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m_acc_pay, Me.m_acc_rec, Me.m_acc_payment, Me.m_acc_paymentsummary, Me.m_acc_sp1, Me.m_acc_bank, Me.m_acc_bankinout, Me.m_acc_sp2, Me.m_acc_summary, Me.m_acc_acctype})
        Me.m_acc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.m_acc.Name = "m_acc"
        Me.m_acc.Size = New System.Drawing.Size(65, 21)
        Me.m_acc.Text = "账务管理"
        '
        'm_acc_pay
        '
        Me.m_acc_pay.Name = "m_acc_pay"
        Me.m_acc_pay.Size = New System.Drawing.Size(166, 22)
        Me.m_acc_pay.Text = "应付款对账单"
        '
        'm_acc_rec
        '
        Me.m_acc_rec.Name = "m_acc_rec"
        Me.m_acc_rec.Size = New System.Drawing.Size(166, 22)
        Me.m_acc_rec.Text = "应收款对账单"
        '
        'm_acc_payment
        '
        Me.m_acc_payment.Name = "m_acc_payment"
        Me.m_acc_payment.Size = New System.Drawing.Size(166, 22)
        Me.m_acc_payment.Text = "往来客户结账管理"
        '
        'm_acc_paymentsummary
        '
        Me.m_acc_paymentsummary.Name = "m_acc_paymentsummary"
        Me.m_acc_paymentsummary.Size = New System.Drawing.Size(166, 22)
        Me.m_acc_paymentsummary.Text = "往来客户结账汇总"
        '
        'm_acc_sp1
        '
        Me.m_acc_sp1.Name = "m_acc_sp1"
        Me.m_acc_sp1.Size = New System.Drawing.Size(163, 6)
        '
        'm_acc_bank
        '
        Me.m_acc_bank.Name = "m_acc_bank"
        Me.m_acc_bank.Size = New System.Drawing.Size(166, 22)
        Me.m_acc_bank.Text = "现金银行管理"
        '
        'm_acc_bankinout
        '
        Me.m_acc_bankinout.Name = "m_acc_bankinout"
        Me.m_acc_bankinout.Size = New System.Drawing.Size(166, 22)
        Me.m_acc_bankinout.Text = "银行存取款登记"
        '
        'm_acc_sp2
        '
        Me.m_acc_sp2.Name = "m_acc_sp2"
        Me.m_acc_sp2.Size = New System.Drawing.Size(163, 6)
        '
        'm_acc_summary
        '
        Me.m_acc_summary.Name = "m_acc_summary"
        Me.m_acc_summary.Size = New System.Drawing.Size(166, 22)
        Me.m_acc_summary.Text = "摘要内容管理"
        '
        'm_acc_acctype
        '
        Me.m_acc_acctype.Name = "m_acc_acctype"
        Me.m_acc_acctype.Size = New System.Drawing.Size(166, 22)
        Me.m_acc_acctype.Text = "会计科目"
        '
        'm_help
        '
        Me.m_help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m_help_about, Me.m_help_topic, Me.m_help_onlinehelp, Me.m_help_reg})
        Me.m_help.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.m_help.Name = "m_help"
        Me.m_help.Size = New System.Drawing.Size(59, 21)
        Me.m_help.Text = "帮助(&H)"
        '
        'm_help_about
        '
        Me.m_help_about.Name = "m_help_about"
        Me.m_help_about.Size = New System.Drawing.Size(202, 22)
        Me.m_help_about.Text = "关于互存通考勤管理系统"
        '
        'm_help_topic
        '
        Me.m_help_topic.Name = "m_help_topic"
        Me.m_help_topic.Size = New System.Drawing.Size(202, 22)
        Me.m_help_topic.Text = "帮助主题"
        '
        'm_help_onlinehelp
        '
        Me.m_help_onlinehelp.Name = "m_help_onlinehelp"
        Me.m_help_onlinehelp.Size = New System.Drawing.Size(202, 22)
        Me.m_help_onlinehelp.Text = "在线帮助"
        '
        'm_help_reg
        '
        Me.m_help_reg.Name = "m_help_reg"
        Me.m_help_reg.Size = New System.Drawing.Size(202, 22)
        Me.m_help_reg.Text = "软件注册"
        '
        'PictureBox19
        '
        Me.PictureBox19.BackColor = System.Drawing.SystemColors.Window
        Me.PictureBox19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox19.Image = My.Resources.Resources.J18
        Me.PictureBox19.Location = New System.Drawing.Point(27, 18)
        Me.PictureBox19.Name = "PictureBox19"
        Me.PictureBox19.Size = New System.Drawing.Size(41, 35)
        Me.PictureBox19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox19.TabIndex = 14
        Me.PictureBox19.TabStop = False
        '
        'frmMainMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(973, 697)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.PictureBox54)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel18)
        Me.Controls.Add(Me.m_menu)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "frmMainMenu"
        Me.Text = "互存通考勤管理系统"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel18.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Ls1.ResumeLayout(False)
        Me.Ls1.PerformLayout()
        CType(Me.PictureBox48, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Ls3.ResumeLayout(False)
        Me.Ls3.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Ls5.ResumeLayout(False)
        Me.Ls5.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Ls0.ResumeLayout(False)
        Me.Ls0.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Ls2.ResumeLayout(False)
        Me.Ls2.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Ls4.ResumeLayout(False)
        Me.Ls4.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.tbEmp.ResumeLayout(False)
        Me.tbEmp.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        CType(Me.picEmp_Train, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEmp_Dorm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEmp_Compact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEmp_Pos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picEmp_Dept, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panEmp_Retire.ResumeLayout(False)
        Me.panEmp_Retire.PerformLayout()
        CType(Me.picEmp_Retire, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panEmp_Employee.ResumeLayout(False)
        Me.panEmp_Employee.PerformLayout()
        CType(Me.picEmp_Employee, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panEmp_Vacant.ResumeLayout(False)
        Me.panEmp_Vacant.PerformLayout()
        CType(Me.picEmp_vacant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbCard.ResumeLayout(False)
        Me.tbCard.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picCard_Approve, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCard_Count, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCard_AddHoliday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCard_AddCard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox93, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox94, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox95, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panCard_IcID.ResumeLayout(False)
        Me.panCard_IcID.PerformLayout()
        CType(Me.picCard_IcID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panCard_ArrangeTime.ResumeLayout(False)
        Me.panCard_ArrangeTime.PerformLayout()
        CType(Me.picCard_ArrangeTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panCard_DftTime.ResumeLayout(False)
        Me.panCard_DftTime.PerformLayout()
        CType(Me.picCard_DftTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panCard_Collect.ResumeLayout(False)
        Me.panCard_Collect.PerformLayout()
        CType(Me.picCard_Collect, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panCard_CardData.ResumeLayout(False)
        Me.panCard_CardData.PerformLayout()
        CType(Me.picCard_CardData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox99, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbCheckin.ResumeLayout(False)
        Me.tbCheckin.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.picChk_DailyHoliday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picChk_Approve, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox77, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox64, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox65, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panChk_CreateChk.ResumeLayout(False)
        Me.panChk_CreateChk.PerformLayout()
        CType(Me.picChk_CreateChk, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panChk_CheckIn.ResumeLayout(False)
        Me.panChk_CheckIn.PerformLayout()
        CType(Me.picChk_CheckIn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox66, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox36, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbSalary.ResumeLayout(False)
        Me.tbSalary.PerformLayout()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox28, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.picSal_Approve, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSal_CountProcess, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSal_BankAccount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSal_Para, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSal_BasicSalary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panSal_Insure.ResumeLayout(False)
        Me.panSal_Insure.PerformLayout()
        CType(Me.picSal_Insure, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panSal_SalToBank.ResumeLayout(False)
        Me.panSal_SalToBank.PerformLayout()
        CType(Me.picSal_SalToBank, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panSal_Salary.ResumeLayout(False)
        Me.panSal_Salary.PerformLayout()
        CType(Me.picSal_Salary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox72, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox73, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox75, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbStore.ResumeLayout(False)
        Me.tbStore.PerformLayout()
        CType(Me.PicStore_Onhand, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picStore_MonthlyCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStore_Wrh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStore_Client, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStore_Inventory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSTore_ClientPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStore_InvType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panStore_Rec.ResumeLayout(False)
        Me.panStore_Rec.PerformLayout()
        CType(Me.picStore_Rec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox59, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox62, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox63, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panstore_mr.ResumeLayout(False)
        Me.panstore_mr.PerformLayout()
        CType(Me.picstore_mr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panstore_prdspt.ResumeLayout(False)
        Me.panstore_prdspt.PerformLayout()
        CType(Me.picstore_prdspt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panstore_strchg.ResumeLayout(False)
        Me.panstore_strchg.PerformLayout()
        CType(Me.picstore_strchg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panstore_Prdin.ResumeLayout(False)
        Me.panstore_Prdin.PerformLayout()
        CType(Me.picstore_Prdin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSub.ResumeLayout(False)
        Me.PanSys_PasswordChg.ResumeLayout(False)
        Me.PanSys_PasswordChg.PerformLayout()
        CType(Me.PicSys_PasswordChg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panSys_Role.ResumeLayout(False)
        Me.panSys_Role.PerformLayout()
        CType(Me.picSys_Role, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panSys_Config.ResumeLayout(False)
        Me.panSys_Config.PerformLayout()
        CType(Me.picSys_Config, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panSys_OtherData.ResumeLayout(False)
        Me.panSys_OtherData.PerformLayout()
        CType(Me.picSys_OtherData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanSys_Ini.ResumeLayout(False)
        Me.PanSys_Ini.PerformLayout()
        CType(Me.PicSys_Ini, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panSys_CustField.ResumeLayout(False)
        Me.panSys_CustField.PerformLayout()
        CType(Me.picSys_CustField, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.PictureBox54, System.ComponentModel.ISupportInitialize).EndInit()
        Me.m_menu.ResumeLayout(False)
        Me.m_menu.PerformLayout()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
