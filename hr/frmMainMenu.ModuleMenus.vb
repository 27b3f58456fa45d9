' Gives the main menu form its navigation: each menu item (m_*), icon (pic*) and side link label
' (lbl_menu_*) gets a Click handler that builds a new instance of one screen and shows it
' modelessly, and icons get hover handlers that enlarge and restore them through four shared size
' helpers. A left side bar of six title labels recolors on hover, and on click it highlights one
' of six panels and switches TabControl1 to the tab with the same index. The last section starts
' worker threads that rebuild web service proxies or check the software version. Each worker first
' claims a slot in the shared thread table, and its completion handler clears that slot's flags in
' ThreadIsBegin (and, for the proxy rebuild, ThreadIsLock).
Imports System.Data.SqlClient
Imports System.Threading
Imports System.Web.Services.Protocols
Imports System.Web.Services

Partial Public Class frmMainMenu
    Inherits System.Windows.Forms.Form

    '==========================主菜单相关响应函数===========================
    '*******************************卡钟**************************
    '员工考勤资料
    Private Sub PicCard_CardData_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCard_CardData.MouseEnter
        ' This icon uses the framed hover, so both picCard_CardData and its panel panCard_CardData
        ' change; the leave handler below must undo both, or the panel keeps the highlighted
        ' background.
        PicMouseEnter(picCard_CardData, panCard_CardData)
    End Sub

    Private Sub PicCard_CardData_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCard_CardData.MouseLeave
        PicMouseLeave(picCard_CardData, panCard_CardData)
    End Sub

    ''' <summary>
    ''' Each click builds a fresh frmCardCnt and calls Show, not ShowDialog, so the main menu stays
    ''' usable and a second click opens a second, independent window. No reference to the screen is
    ''' kept here.
    ''' </summary>
    Private Sub m_Card_CardData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_card_CardData.Click
        Dim f As New frmCardCnt
        f.Show()
    End Sub

    '添加员工卡钟 
    Private Sub m_card_addcard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_card_addcard.Click
        Dim f As New frmCardCntAdd
        f.Show()
    End Sub

    Private Sub PicCard_AddCard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCard_AddCard.Click
        Dim f As New frmCardCntAdd

        f.Show()

    End Sub

    ''' <summary>
    ''' Plain hover: only the icon is resized, through PicMouseEnter2, because this icon has no
    ''' framing panel to repaint.
    ''' </summary>
    Private Sub PicCard_AddCard_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCard_AddCard.MouseEnter
        PicMouseEnter2(picCard_AddCard)
    End Sub

    Private Sub PicCard_AddCard_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCard_AddCard.MouseLeave
        PicMouseLeave2(picCard_AddCard)
    End Sub

    '添加员工单日节假日
    Private Sub m_card_addholiday_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_card_addholiday.Click
        Dim f As New frmHolidayAdd
        f.Show()
    End Sub

    Private Sub PicCard_addHoliday_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCard_AddHoliday.Click
        Dim f As New frmHolidayAdd

        f.Show()
    End Sub

    Private Sub PicCard_addHoliday_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCard_AddHoliday.MouseEnter
        PicMouseEnter2(picCard_AddHoliday)
    End Sub

    Private Sub PicCard_addHoliday_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCard_AddHoliday.MouseLeave
        PicMouseLeave2(picCard_AddHoliday)
    End Sub

    '计算卡钟
    Private Sub m_card_count_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_card_count.Click
        Dim f As New frmCardCntProcess
        f.Show()
    End Sub

    Private Sub PicCard_Count_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCard_Count.Click
        Dim f As New frmCardCntProcess

        f.Show()
    End Sub

    Private Sub PicCard_Count_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCard_Count.MouseEnter
        PicMouseEnter2(picCard_Count)
    End Sub

    Private Sub PicCard_Count_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCard_Count.MouseLeave
        PicMouseLeave2(picCard_Count)
    End Sub

    '审核卡钟
    Private Sub m_card_approve_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_card_approve.Click

    End Sub

    Private Sub PicCard_Approve_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCard_Approve.Click

    End Sub

    Private Sub PicCard_Approve_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCard_Approve.MouseEnter
        PicMouseEnter2(picCard_Approve)
    End Sub

    Private Sub PicCard_Approve_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCard_Approve.MouseLeave
        PicMouseLeave2(picCard_Approve)
    End Sub

    '卡钟资料
    Private Sub m_card_OriginCard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_card_OriginCard.Click
        Dim f As New frmCardList
        f.Show()
    End Sub

    Private Sub lbl_menu_CardData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_menu_CardData.Click
        Dim f As New frmCardList
        f.Show()
    End Sub

    '异常卡钟
    Private Sub m_card_UnNormalCard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_card_UnNormalCard.Click
        Dim f As New frmUnNormalCardList
        f.Show()
    End Sub

    Private Sub lbl_menu_UnNormalCard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_menu_UnNormalCard.Click
        Dim f As New frmUnNormalCardList

        f.Show()

    End Sub

    '卡钟统计表
    Private Sub lbl_menu_CardCntRpt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_menu_CardCntRpt.Click
        Dim f As New frmCardCntRpt
        f.Show()
    End Sub

    Private Sub m_Card_cardcntrpt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_card_CardCntRpt.Click
        Dim f As New frmCardCntRpt
        f.Show()
    End Sub

    '*************************Checkin*********************
    '添加员工节假日
    Private Sub PicChk_DailyHoliday_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picChk_DailyHoliday.Click
        Dim f As New frmDailyHoliday
        f.Show()
    End Sub

    Private Sub PicChk_DailyHoliday_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picChk_DailyHoliday.MouseEnter
        PicMouseEnter2(picChk_DailyHoliday)
    End Sub

    Private Sub PicChk_DailyHoliday_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picChk_DailyHoliday.MouseLeave
        PicMouseLeave2(picChk_DailyHoliday)
    End Sub

    Private Sub m_Chk_DailyHoliday_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_chk_dailyHoliday.Click
        Dim f As New frmDailyHoliday
        f.Show()
    End Sub

    '创建员工加班单
    Private Sub PicChk_CreateChk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picChk_CreateChk.Click
        Dim f As New frmCheckInAdd
        f.Show()
    End Sub

    Private Sub PicChk_CreateChk_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picChk_CreateChk.MouseEnter
        PicMouseEnter(picChk_CreateChk, panChk_CreateChk)
    End Sub

    Private Sub PicChk_CreateChk_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picChk_CreateChk.MouseLeave
        PicMouseLeave(picChk_CreateChk, panChk_CreateChk)
    End Sub

    Private Sub m_Chk_CreateChk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_chk_createchk.Click
        Dim f As New frmCheckInAdd
        f.Show()
    End Sub

    '加班单管理
    Private Sub PicChk_CheckIn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picChk_CheckIn.Click
        Dim f As New frmCheckInEdit
        f.Show()
    End Sub

    Private Sub PicChk_CheckIn_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picChk_CheckIn.MouseEnter
        PicMouseEnter(picChk_CheckIn, panChk_CheckIn)
    End Sub

    Private Sub PicChk_CheckIn_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picChk_CheckIn.MouseLeave
        PicMouseLeave(picChk_CheckIn, panChk_CheckIn)
    End Sub

    Private Sub m_Chk_CheckIn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_chk_checkin.Click
        Dim f As New frmCheckInEdit
        f.Show()
    End Sub

    '审批请假加班单
    Private Sub PicChk_Approve_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picChk_Approve.Click
        Dim f As New frmCheckInApprove

        f.Show()
    End Sub

    Private Sub PicChk_Approve_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picChk_Approve.MouseEnter
        PicMouseEnter2(picChk_Approve)
    End Sub

    Private Sub PicChk_Approve_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picChk_Approve.MouseLeave
        PicMouseLeave2(picChk_Approve)
    End Sub

    Private Sub m_Chk_Approve_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_chk_Approve.Click
        Dim f As New frmCheckInApprove
        f.Show()
    End Sub

    '员工请假加班表
    Private Sub lbl_menu_CheckinRpt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_menu_CheckinRpt.Click
        Dim f As New frmCheckinRpt
        f.Show()
    End Sub

    Private Sub m_chk_chkrpt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_chk_chkrpt.Click
        Dim f As New frmCheckinRpt
        f.Show()
    End Sub

    '请加班费用表
    Private Sub lbl_menu_CheckinRptC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_menu_CheckinRptC.Click
        Dim f As New frmCheckinRptC
        f.Show()
    End Sub

    '**********************************Salary*******************
    '基本工资额
    Private Sub m_sal_basicSalary_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_sal_basicSalary.Click
        Dim f As New frmBasicSalaryEdit
        f.Show()
    End Sub

    Private Sub PicSal_BasicSalary_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSal_BasicSalary.Click
        Dim f As New frmBasicSalaryEdit
        f.Show()
    End Sub

    Private Sub PicSal_BasicSalary_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSal_BasicSalary.MouseEnter
        PicMouseEnter2(picSal_BasicSalary)
    End Sub

    Private Sub PicSal_BasicSalary_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSal_BasicSalary.MouseLeave
        PicMouseLeave2(picSal_BasicSalary)
    End Sub

    '设置薪金计算参数
    Private Sub m_sal_para_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_sal_para.Click

    End Sub

    Private Sub PicSal_Para_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSal_Para.Click

    End Sub

    Private Sub PicSal_Para_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSal_Para.MouseEnter
        PicMouseEnter2(picSal_Para)
    End Sub

    Private Sub PicSal_Para_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSal_Para.MouseLeave
        PicMouseLeave2(picSal_Para)
    End Sub

    '员工保险设置
    Private Sub m_sal_SetInsure_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_sal_SetInsure.Click

    End Sub

    Private Sub PicSal_Insure_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSal_Insure.Click

    End Sub

    ''' <summary>
    ''' Insure, Salary and SalToBank are the salary icons that use the framed hover. The others in
    ''' this section use the plain resize.
    ''' </summary>
    Private Sub PicSal_Insure_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSal_Insure.MouseEnter
        PicMouseEnter(picSal_Insure, panSal_Insure)
    End Sub

    Private Sub PicSal_Insure_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSal_Insure.MouseLeave
        PicMouseLeave(picSal_Insure, panSal_Insure)
    End Sub

    '员工银行帐号设置
    Private Sub m_sal_bankAccount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_sal_bankAccount.Click

    End Sub

    Private Sub PicSal_BankAccount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSal_BankAccount.Click

    End Sub

    Private Sub PicSal_BankAccount_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSal_BankAccount.MouseEnter
        PicMouseEnter2(picSal_BankAccount)
    End Sub

    Private Sub PicSal_BankAccount_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSal_BankAccount.MouseLeave
        PicMouseLeave2(picSal_BankAccount)
    End Sub

    '员工工资资料
    Private Sub m_sal_salaryedit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_sal_salaryedit.Click
        Dim f As New frmSalaryEdit
        f.Show()
    End Sub

    Private Sub PicSal_Salary_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSal_Salary.Click
        Dim f As New frmSalaryEdit
        f.Show()
    End Sub

    Private Sub PicSal_Salary_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSal_Salary.MouseEnter
        PicMouseEnter(picSal_Salary, panSal_Salary)
    End Sub

    Private Sub PicSal_Salary_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSal_Salary.MouseLeave
        PicMouseLeave(picSal_Salary, panSal_Salary)
    End Sub

    '计算没月份工资
    Private Sub m_sal_SalCount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_sal_SalCount.Click
        Dim f As New frmSalaryCount
        f.Show()
    End Sub

    Private Sub PicSal_CountProcess_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSal_CountProcess.Click
        Dim f As New frmSalaryCount
        f.Show()
    End Sub

    Private Sub PicSal_CountProcess_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSal_CountProcess.MouseEnter
        PicMouseEnter2(picSal_CountProcess)
    End Sub

    Private Sub PicSal_CountProcess_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSal_CountProcess.MouseLeave
        PicMouseLeave2(picSal_CountProcess)
    End Sub

    '审核发放工资
    Private Sub m_sal_Approve_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_sal_Approve.Click
        Dim f As New frmSalaryApprove
        f.Show()
    End Sub

    Private Sub PicSal_Approve_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSal_Approve.Click
        Dim f As New frmSalaryApprove
        f.Show()
    End Sub

    Private Sub PicSal_Approve_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSal_Approve.MouseEnter
        PicMouseEnter2(picSal_Approve)
    End Sub

    Private Sub PicSal_Approve_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSal_Approve.MouseLeave
        PicMouseLeave2(picSal_Approve)
    End Sub

    '工资汇入银行
    Private Sub m_sal_SalToBank_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_sal_SalToBank.Click

    End Sub

    Private Sub PicSal_SalToBank_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSal_SalToBank.Click

    End Sub

    Private Sub PicSal_SalToBank_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSal_SalToBank.MouseEnter
        PicMouseEnter(picSal_SalToBank, panSal_SalToBank)
    End Sub

    Private Sub PicSal_SalToBank_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSal_SalToBank.MouseLeave
        PicMouseLeave(picSal_SalToBank, panSal_SalToBank)
    End Sub

    '工资查询
    '工资总表
    Private Sub m_sal_SalaryBrow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_sal_SalaryBrow.Click

    End Sub

    Private Sub lbl_menu_SalBw_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_menu_SalBw.Click

    End Sub

    '月份工资总表
    Private Sub m_sal_MonthSalaryBrow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_sal_MonthSalaryBrow.Click
        Dim f As New frmMonthlySalary
        f.Show()
    End Sub

    Private Sub lbl_menu_SalByMonth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_menu_SalByMonth.Click
        Dim f As New frmMonthlySalary
        f.Show()
    End Sub

    '保险表
    Private Sub m_sal_InsureBrow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_sal_InsureBrow.Click

    End Sub

    Private Sub lbl_menu_InsureBw_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_menu_InsureBw.Click

    End Sub

    '工资统计表
    Private Sub m_sal_salarysummary_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_sal_salarysummary.Click

    End Sub

    Private Sub lbl_menu_SalarySummary_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_menu_SalarySummary.Click

    End Sub

    Private Sub m_sal_salarymonthlysummary_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_sal_salarymonthlysummary.Click

    End Sub

    Private Sub lbl_menu_SalaryMonthlySummary_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_menu_SalaryMonthlySummary.Click

    End Sub

    '工资发放表明细
    Private Sub m_sal_SalRpt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_sal_SalRpt.Click
        Dim f As New frmSalaryRpt
        f.Show()
    End Sub

    Private Sub lbl_menu_SalaryRpt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_menu_SalaryRpt.Click
        Dim f As New frmSalaryRpt
        f.Show()
    End Sub

    '工资发放表统计
    Private Sub m_sal_SalRptC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_sal_SalRptC.Click
        Dim f As New frmSalaryRptC
        f.Show()
    End Sub

    Private Sub lbl_menu_SalaryRptc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_menu_SalaryRptc.Click
        Dim f As New frmSalaryRptC
        f.Show()
    End Sub



    '**********************************************
    '*********************Store*****************
    ' 收货
    Private Sub m_store_rec_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_store_rec.Click
        Dim f As New frmRecList
        f.Show()
    End Sub

    Private Sub PicStore_rec_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picStore_Rec.Click
        Dim f As New frmRecList

        f.Show()

    End Sub

    ''' <summary>
    ''' The method name says pur, but the Handles clause binds it to picStore_Rec; in VB the Handles
    ''' clause, not the method name, decides which control raises the call.
    ''' </summary>
    Private Sub Picpur_rec_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picStore_Rec.MouseEnter
        PicMouseEnter(picStore_Rec, panStore_Rec)
    End Sub

    Private Sub Picpur_rec_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picStore_Rec.MouseLeave
        PicMouseLeave(picStore_Rec, panStore_Rec)
    End Sub

    '按项目列示产品收货
    Private Sub m_store_recbw_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_store_recbw.Click
        Dim f As New frmRecListByItem
        f.Show()
    End Sub

    Private Sub lbl_menu_recbyitem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_menu_recbyitem.Click
        Dim f As New frmRecListByItem

        f.Show()

    End Sub

    '按项目列示收货详单
    Private Sub m_store_recrpt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_store_recrpt.Click
        Dim f As New frmRecRpt
        f.Show()
    End Sub

    Private Sub lbl_menu_recrpt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_menu_recrpt.Click
        Dim f As New frmRecRpt
        f.Show()
    End Sub

    ' 产品出货
    Private Sub m_store_prdin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_store_prdin.Click
        Dim f As New frmPrdInList
        f.Show()
    End Sub

    Private Sub Picstore_prdin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picstore_Prdin.Click
        Dim f As New frmPrdInList

        f.Show()

    End Sub

    Private Sub Picstore_prdin_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picstore_Prdin.MouseEnter
        PicMouseEnter(picstore_Prdin, panstore_Prdin)
    End Sub

    Private Sub Picstore_prdin_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picstore_Prdin.MouseLeave
        PicMouseLeave(picstore_Prdin, panstore_Prdin)
    End Sub

    '按项目列示出货
    Private Sub m_store_prdinbw_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_store_prdinbw.Click
        Dim f As New frmPrdInListByItem
        f.Show()
    End Sub

    Private Sub lbl_menu_prdinbyitem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_menu_prdinbyitem.Click
        Dim f As New frmPrdInListByItem

        f.Show()

    End Sub

    '按项目列示出货详单
    Private Sub m_store_prdinrpt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_store_prdinrpt.Click
        Dim f As New frmPrdInRpt
        f.Show()
    End Sub

    Private Sub lbl_menu_prdinrpt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_menu_prdinrpt.Click
        Dim f As New frmPrdInRpt

        f.Show()

    End Sub

    ' 原材料领用
    Private Sub m_store_mr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_store_mr.Click
        Dim f As New frmMrList
        f.Show()
    End Sub

    Private Sub Picstore_mr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picstore_mr.Click
        Dim f As New frmMrList

        f.Show()

    End Sub

    Private Sub Picstore_mr_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picstore_mr.MouseEnter
        PicMouseEnter(picstore_mr, panstore_mr)
    End Sub

    Private Sub Picstore_mr_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picstore_mr.MouseLeave
        PicMouseLeave(picstore_mr, panstore_mr)
    End Sub

    '按项目列示原材料领用
    Private Sub m_store_mrbw_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_store_mrbw.Click
        Dim f As New frmMrListByItem
        f.Show()
    End Sub

    Private Sub lbl_menu_mrbyitem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_menu_mrbyitem.Click
        Dim f As New frmMrListByItem

        f.Show()

    End Sub

    '按项目列示原材料领用详单
    Private Sub m_store_mrrpt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_store_mrrpt.Click
        Dim f As New frmMrRpt
        f.Show()
    End Sub

    Private Sub lbl_menu_mrrpt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_menu_mrrpt.Click
        Dim f As New frmMrRpt

        f.Show()

    End Sub

    '产品借用
    Private Sub m_store_prdspt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_store_prdspt.Click
        Dim f As New frmPrdSptList
        f.Show()
    End Sub

    Private Sub Picstore_prdspt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picstore_prdspt.Click
        Dim f As New frmPrdSptList

        f.Show()

    End Sub

    Private Sub Picstore_prdspt_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picstore_prdspt.MouseEnter
        PicMouseEnter(picstore_prdspt, panstore_prdspt)
    End Sub

    Private Sub Picstore_prdspt_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picstore_prdspt.MouseLeave
        PicMouseLeave(picstore_prdspt, panstore_prdspt)
    End Sub

    '按项目列示产品借用
    Private Sub m_store_prdsptbw_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_store_prdsptbw.Click
        Dim f As New frmPrdSptListByItem
        f.Show()
    End Sub

    Private Sub lbl_menu_prdspt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_menu_prdspt.Click
        Dim f As New frmPrdSptListByItem

        f.Show()

    End Sub

    '按项目列示产品借用详单
    Private Sub m_store_prdsptrpt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_store_prdsptrpt.Click
        Dim f As New frmPrdSptRpt
        f.Show()
    End Sub

    Private Sub lbl_menu_prdsptrpt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_menu_prdsptrpt.Click
        Dim f As New frmPrdSptRpt

        f.Show()

    End Sub

    ' Store Change
    Private Sub m_store_strchg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_store_strchg.Click
        Dim f As New frmStrChgList
        f.Show()
    End Sub

    Private Sub Picstore_strchg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picstore_strchg.Click
        Dim f As New frmStrChgList

        f.Show()

    End Sub

    Private Sub Picstore_strchg_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picstore_strchg.MouseEnter
        PicMouseEnter(picstore_strchg, panstore_strchg)
    End Sub

    Private Sub Picstore_strchg_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picstore_strchg.MouseLeave
        PicMouseLeave(picstore_strchg, panstore_strchg)
    End Sub

    '按项目列示库存转仓
    Private Sub m_store_strchgbw_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_store_strchgbw.Click
        Dim f As New frmStrChgListByItem
        f.Show()
    End Sub

    Private Sub lbl_menu_strchgbyitem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_menu_strchgbyitem.Click
        Dim f As New frmStrChgListByItem

        f.Show()

    End Sub

    '按项目列示库存转仓详情
    Private Sub m_store_strchgrpt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_store_strchgrpt.Click
        Dim f As New frmStrChgRpt
        f.Show()
    End Sub

    Private Sub lbl_menu_strchgrpt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_menu_strchgrpt.Click
        Dim f As New frmStrChgRpt

        f.Show()

    End Sub

    ' 即日库存
    Private Sub PicStore_Onhand_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicStore_Onhand.Click
        Dim f As New frmOnHandList

        f.Show()

    End Sub

    Private Sub PicStore_Onhand_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicStore_Onhand.MouseEnter
        PicMouseEnter2(PicStore_Onhand)
    End Sub

    Private Sub PicStore_Onhand_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicStore_Onhand.MouseLeave
        PicMouseLeave2(PicStore_Onhand)
    End Sub

    Private Sub m_store_onhand_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_store_onhand.Click
        Dim f As New frmOnHandList
        f.Show()
    End Sub

    '历史存取单
    Private Sub m_store_inouthis_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_store_inouthis.Click
        Dim f As New frmInOutHisList
        f.Show()
    End Sub

    Private Sub lbl_menu_inoutlist_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_menu_inoutlist.Click
        Dim f As New frmInOutHisList

        f.Show()

    End Sub

    '基础资料
    '产品类别
    Private Sub PicStore_InvType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picStore_InvType.Click
        Dim f As New frmInvType
        f.Show()
    End Sub

    Private Sub PicStore_InvType_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picStore_InvType.MouseEnter
        PicMouseEnter2(picStore_InvType)
    End Sub

    Private Sub PicStore_InvType_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picStore_InvType.MouseLeave
        PicMouseLeave2(picStore_InvType)
    End Sub

    '产品资料
    Private Sub PicStore_Inventory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picStore_Inventory.Click
        Dim f As New frmInventory
        f.Show()
    End Sub

    Private Sub PicStore_Inventory_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picStore_Inventory.MouseEnter
        PicMouseEnter2(picStore_Inventory)
    End Sub

    Private Sub PicStore_Inventory_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picStore_Inventory.MouseLeave
        PicMouseLeave2(picStore_Inventory)
    End Sub

    '客户资料
    Private Sub PicStore_Client_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picStore_Client.Click
        Dim f As New frmClient
        f.Show()
    End Sub

    Private Sub PicStore_Client_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picStore_Client.MouseEnter
        PicMouseEnter2(picStore_Client)
    End Sub

    Private Sub PicStore_Client_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picStore_Client.MouseLeave
        PicMouseLeave2(picStore_Client)
    End Sub

    '客户报价
    Private Sub PicStore_ClientPrice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSTore_ClientPrice.Click
        Dim f As New frmClientQutation
        f.Show()
    End Sub

    Private Sub PicStore_ClientPrice_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSTore_ClientPrice.MouseEnter
        PicMouseEnter2(picSTore_ClientPrice)
    End Sub

    Private Sub PicStore_ClientPrice_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSTore_ClientPrice.MouseLeave
        PicMouseLeave2(picSTore_ClientPrice)
    End Sub

    '仓库资料
    Private Sub PicStore_Wrh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picStore_Wrh.Click
        Dim f As New frmWrh
        f.Show()
    End Sub

    Private Sub PicStore_Wrh_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picStore_Wrh.MouseEnter
        PicMouseEnter2(picStore_Wrh)
    End Sub

    Private Sub PicStore_Wrh_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picStore_Wrh.MouseLeave
        PicMouseLeave2(picStore_Wrh)
    End Sub

    '月结单
    Private Sub m_store_ProcessCount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_store_ProcessCount.Click
        Dim f As New frmMonthlySumProcess
        f.Show()
    End Sub

    Private Sub PicStore_MonthlyCount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picStore_MonthlyCount.Click
        Dim f As New frmMonthlySumProcess

        f.Show()

    End Sub

    Private Sub PicStore_MonthlyCount_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picStore_MonthlyCount.MouseEnter
        PicMouseEnter2(picStore_MonthlyCount)
    End Sub

    Private Sub PicStore_MonthlyCount_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picStore_MonthlyCount.MouseLeave
        PicMouseLeave2(picStore_MonthlyCount)
    End Sub

    '月结报表资料
    Private Sub m_store_monthlyonhand_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_store_monthlyonhand.Click
        Dim f As New frmMonthlyOnhandList
        f.Show()
    End Sub

    Private Sub lbl_menu_monthlyonhand_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_menu_monthlyonhand.Click
        Dim f As New frmMonthlyOnhandList

        f.Show()

    End Sub

    '自定义成员组设置
    Private Sub m_emp_empgroup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_emp_empgroup.Click
        Dim f As New frmCustEmpGroup
        f.Show()
    End Sub

    '商品属性设置
    Private Sub m_store_invproperty_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_store_invproperty.Click
        Dim f As New frmInvType_Property
        f.Show()
    End Sub

    '迁移商品所属分类
    Private Sub m_store_invtypetransfer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_store_invtypetransfer.Click
        Dim f As New frmInvTypeTransfer
        f.Show()
    End Sub

    '品牌批量调价
    Private Sub m_store_brandprice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_store_brandprice.Click
        ' The screen adjusts the brand whose code it finds in pub_tmpId.
        pub_tmpId = InputBox("品牌编号:", "品牌批量调价")
        ' InputBox is modal and returns only after the dialog closes, so pub_tmpId is already
        ' written when frmBrandBatchPrice is constructed. Cancel yields an empty string, and the
        ' screen is opened either way.
        Dim f As New frmBrandBatchPrice
        f.Show()
    End Sub

    '编辑商品配对
    Private Sub m_store_matchitem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_store_matchitem.Click
        ' The screen pairs the items whose seqids it finds in pub_tmpValue.
        pub_tmpValue = InputBox("商品序号(以:分隔):", "编辑商品配对")
        ' The prompt asks for seqids separated by colons, for example 12:15:20. The text is stored
        ' exactly as typed, and nothing here parses it before frmMatchItem is created.
        Dim f As New frmMatchItem
        f.Show()
    End Sub

    '商品成本价管理
    Private Sub m_store_invcost_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_store_invcost.Click
        Dim f As New frmInvCost
        f.Show()
    End Sub

    '商品月度进销存统计查询
    Private Sub m_store_monthlyjxc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_store_monthlyjxc.Click
        Dim f As New frmMonthlyJXCList
        f.Show()
    End Sub

    '送货单销售排行
    Private Sub m_store_shiptopsale_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_store_shiptopsale.Click
        Dim f As New frmShipSumTopSale
        f.Show()
    End Sub

    '应付款对账单
    Private Sub m_acc_pay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_acc_pay.Click
        ' Accounting entries: payables and receivables statements, settlement management and
        ' summary, cash/bank, bank deposits and withdrawals, summary texts and account types. Each
        ' is one menu item opening one screen.
        Dim f As New frmClientPayList
        f.Show()
    End Sub

    '应收款对账单
    Private Sub m_acc_rec_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_acc_rec.Click
        Dim f As New frmClientRecList
        f.Show()
    End Sub

    '往来客户结账管理
    Private Sub m_acc_payment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_acc_payment.Click
        Dim f As New frmClientPaymentList
        f.Show()
    End Sub

    '往来客户结账汇总
    Private Sub m_acc_paymentsummary_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_acc_paymentsummary.Click
        Dim f As New frmClientPaymentSummary
        f.Show()
    End Sub

    '现金银行管理
    Private Sub m_acc_bank_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_acc_bank.Click
        Dim f As New frmCashBankList
        f.Show()
    End Sub

    '银行存取款登记
    Private Sub m_acc_bankinout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_acc_bankinout.Click
        Dim f As New frmBankInOutAdd
        f.Show()
    End Sub

    '摘要内容管理
    Private Sub m_acc_summary_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_acc_summary.Click
        Dim f As New frmSummaryList
        f.Show()
    End Sub

    '会计科目
    Private Sub m_acc_acctype_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_acc_acctype.Click
        Dim f As New frmAccType
        f.Show()
    End Sub

    'Mouse Leave
    Private Sub PicMouseLeave(ByVal obj As PictureBox, ByVal objs As Panel)
        obj.Width = 41
        obj.Height = 35
        objs.BackgroundImage = My.Resources.frame_bg1
    End Sub

    'Mouse Enter
    Private Sub PicMouseEnter(ByVal obj As PictureBox, ByVal objs As Panel)
        obj.Width = 43
        obj.Height = 38
        objs.BackgroundImage = My.Resources.frame_bg2
    End Sub

    ''' <summary>
    ''' This is the panel-less twin of PicMouseLeave, used for icons that have no frame. It restores
    ''' the same 41 by 35 base.
    ''' </summary>
    Private Sub PicMouseLeave2(ByVal obj As PictureBox)
        obj.Width = 41
        obj.Height = 35
    End Sub

    'Mouse Enter
    Private Sub PicMouseEnter2(ByVal obj As PictureBox)
        obj.Width = 43
        obj.Height = 38
    End Sub


    '***********************************侧边菜单=***********************
    Private Sub lEmp_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lEmp.MouseLeave
        ' Side bar: each of the six title labels has MouseMove calling SetLeftSideTitle,
        ' MouseLeave calling RestoreLeftSideTitle, and Click calling SetLeftSideMenu plus a tab
        ' switch.
        RestoreLeftSideTitle()
    End Sub

    Private Sub lEmp_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lEmp.MouseMove
        SetLeftSideTitle(lEmp)
    End Sub

    ''' <summary>
    ''' Named lEmpP but bound by Handles to lEmp.Click. Panel Ls0 pairs with tab index 0, and every
    ''' title keeps that same index for its panel and tab, so a new title needs both a new panel and
    ''' a new tab.
    ''' </summary>
    Private Sub lEmpP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lEmp.Click
        SetLeftSideMenu(Ls0)
        TabControl1.SelectedIndex = 0
    End Sub

    Private Sub lCard_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lCard.MouseLeave
        RestoreLeftSideTitle()
    End Sub

    Private Sub lCard_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lCard.MouseMove
        SetLeftSideTitle(lCard)
    End Sub

    Private Sub lCard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lCard.Click
        ' Card title: panel Ls1 and tab 1.
        SetLeftSideMenu(Ls1)
        TabControl1.SelectedIndex = 1
    End Sub

    Private Sub lCheckin_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lCheckin.MouseLeave
        RestoreLeftSideTitle()

    End Sub

    Private Sub lCheckin_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lCheckin.MouseMove
        SetLeftSideTitle(lCheckin)

    End Sub

    Private Sub lCheckin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lCheckin.Click
        ' Checkin title: panel Ls2 and tab 2.
        SetLeftSideMenu(Ls2)
        TabControl1.SelectedIndex = 2
    End Sub

    Private Sub lSalary_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LSalary.MouseLeave
        RestoreLeftSideTitle()

    End Sub

    Private Sub lSalary_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LSalary.MouseMove
        SetLeftSideTitle(LSalary)

    End Sub

    Private Sub lSalary_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LSalary.Click
        ' Salary title (label LSalary): panel Ls3 and tab 3.
        SetLeftSideMenu(Ls3)
        TabControl1.SelectedIndex = 3
    End Sub

    Private Sub lStore_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lStore.MouseLeave
        RestoreLeftSideTitle()

    End Sub

    Private Sub lStore_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lStore.MouseMove
        SetLeftSideTitle(lStore)

    End Sub

    Private Sub lStore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lStore.Click
        ' Store title: panel Ls4 and tab 4.
        SetLeftSideMenu(Ls4)
        TabControl1.SelectedIndex = 4
    End Sub

    Private Sub lBasic_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lBasic.MouseLeave
        RestoreLeftSideTitle()

    End Sub

    Private Sub lBasic_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lBasic.MouseMove
        SetLeftSideTitle(lBasic)

    End Sub

    Private Sub lBasic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lBasic.Click
        ' Basic data title: panel Ls5 and tab 5, the last index used here.
        SetLeftSideMenu(Ls5)
        TabControl1.SelectedIndex = 5
    End Sub

    'Restore Left Title
    Private Sub RestoreLeftSideTitle()
        ' Turns all six titles back to DimGray. The selected section stays visible only through
        ' its panel color from SetLeftSideMenu, because title colors do not record the selection.
        Dim Darkcolor As Color
        Darkcolor = Color.DimGray
        lEmp.ForeColor = Darkcolor
        lCard.ForeColor = Darkcolor
        lCheckin.ForeColor = Darkcolor
        LSalary.ForeColor = Darkcolor
        lStore.ForeColor = Darkcolor
        lBasic.ForeColor = Darkcolor
    End Sub

    'Set left title
    Private Sub SetLeftSideTitle(ByVal obj As Label)
        ' Runs on every MouseMove, so it repaints often. It dims all six titles first and then
        ' lights obj, and that order matters: reversed, obj would end up DimGray. For example,
        ' hovering lCard leaves lCard DarkCyan and the other five DimGray.
        Dim lightcolor, darkcolor As Color

        lightcolor = Color.DarkCyan
        darkcolor = Color.DimGray
        lEmp.ForeColor = darkcolor
        lCard.ForeColor = darkcolor
        lCheckin.ForeColor = darkcolor
        LSalary.ForeColor = darkcolor
        lStore.ForeColor = darkcolor
        lBasic.ForeColor = darkcolor

        obj.ForeColor = lightcolor
    End Sub

    'Set left menu
    Private Sub SetLeftSideMenu(ByVal obj As Panel)
        ' Resets all six panels Ls0 to Ls5 to Azure, then marks obj PowderBlue, so exactly one
        ' panel is highlighted after each click whichever panel was highlighted before.
        Dim lightcolor, darkcolor As Color

        lightcolor = Color.PowderBlue
        darkcolor = Color.Azure

        Ls0.BackColor = darkcolor
        Ls1.BackColor = darkcolor
        Ls2.BackColor = darkcolor
        Ls3.BackColor = darkcolor
        Ls4.BackColor = darkcolor
        Ls5.BackColor = darkcolor

        obj.BackColor = lightcolor
    End Sub

    '*************************************刷新Net服务*******************************
   
    Private Sub task_create_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles task_create.Click
        ' The task creation screen frmTaskCreate opens modelessly like the other screens.
        Dim f As New frmTaskCreate
        f.Show()
    End Sub

    ''' <summary>
    ''' Rebuilds the proxy of the common service (service.asmx) as nettongservice.dll in pub_DllPath, from the
    ''' server of the program's .config, on a thread slot that ProcessComplete gives back.
    ''' </summary>
    Private Sub RefreshNetTongService()
        Dim tmpCommon As New clsCommon
        Dim strThreadId As String = tmpCommon.GetEmptyThreadLine
        ' The code treats an empty thread id from GetEmptyThreadLine as no free slot, and it
        ' returns before any thread is created.
        If Len(strThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        Try
            ' Read from the file: under Mono, ConfigurationManager.AppSettings is empty once a web service has been called.
            Dim cfg = System.Configuration.ConfigurationManager.OpenExeConfiguration(System.Configuration.ConfigurationUserLevel.None).AppSettings.Settings
            Dim tmp As New clsWebReferences2
            ' A missing ServerName or IISName key gives Nothing, and reading .Value on it throws.
            ' The Catch below then shows ex.ToString.
            tmp.m_serverName1 = cfg("ServerName").Value
            tmp.m_IISName1 = cfg("IISName").Value
            tmp.m_asmxName1 = "service.asmx"
            ' pub_DllPath is joined to the file name with no separator added, so it must already
            ' end with one.
            tmp.m_dllName1 = pub_DllPath & "nettongservice.dll"
            tmp.m_ThreadId = strThreadId
            ' The handler is attached before Start, so the completion event cannot fire before
            ' anyone is listening.
            AddHandler tmp.ProcessComplete_CreateWebReferences, AddressOf ProcessComplete
            Dim tmpThread As New Threading.Thread(AddressOf tmp.ProcessCreateWebReferences)
            tmpThread.Start()
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' Starts a background thread that rebuilds the client proxies for two web services on the same
    ''' server: the common service (service.asmx, built into cyladexservice.dll) and the product
    ''' service (productservice.asmx, built into productservice.dll). The thread needs one slot from
    ''' the shared thread table, and ProcessComplete is what gives that slot back.
    ''' </summary>
    Private Sub RefreshCylaDexService()
        Dim tmpCommon As New clsCommon
        Dim strThreadId As String
        strThreadId = tmpCommon.GetEmptyThreadLine

        ' Same slot rule as RefreshNetTongService: an empty id means all slots are taken, and the
        ' method stops before touching the worker.
        If Len(strThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If

        ' After this point only the slot id string is needed, so the helper object is released.
        tmpCommon = Nothing

        Try
            Dim tmpThread As Threading.Thread
            Dim tmp As New clsWebReferences2
            ' The first set of fields (suffix 1) describes the common service. Unlike
            ' RefreshNetTongService, the DLL name gets no pub_DllPath prefix here.
            tmp.m_serverName1 = "http://cyladexservice.cyladex.com.cn"
            tmp.m_IISName1 = "cyladexcommonservice"
            tmp.m_asmxName1 = "service.asmx"
            tmp.m_dllName1 = "cyladexservice.dll"

            ' The second set (suffix 2) describes the product service on the same server, handled
            ' by the same worker.
            tmp.m_serverName2 = "http://cyladexservice.cyladex.com.cn"
            tmp.m_IISName2 = "cyladexproductservice"
            tmp.m_asmxName2 = "productservice.asmx"
            tmp.m_dllName2 = "productservice.dll"

            tmp.m_ThreadId = strThreadId
            ' ProcessComplete is attached before the thread starts; it is the only place shown
            ' that frees this slot.
            AddHandler tmp.ProcessComplete_CreateWebReferences, AddressOf ProcessComplete
            tmpThread = New Threading.Thread(AddressOf tmp.ProcessCreateWebReferences)
            tmpThread.Start()
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try

    End Sub

    Private Sub ProcessComplete(ByVal result As String, ByVal ThreadId As String)
        ' ThreadId arrives as the string slot id, and CInt turns it into an array index. For
        ' example, slot "3" clears ThreadIsBegin(3) and ThreadIsLock(3). A non-numeric id makes
        ' CInt throw.
        ThreadIsBegin(CInt(ThreadId)) = False

        ThreadIsLock(CInt(ThreadId)) = False

        ' Finishing a proxy rebuild re-enables the version check that CheckSoftVersion disabled.
        CanCheckSoftwareVer = True

    End Sub

    '检查软件版本 
    Private Sub CheckSoftVersion()
        ' The flag is cleared before the slot check. If no slot is free, the method exits with the
        ' flag still False, and only ProcessComplete sets it back to True.
        CanCheckSoftwareVer = False
        Dim tmpds As DataSet
        Dim tmpCommon As New clsCommon
        Dim tmpThreadId As String
        tmpThreadId = tmpCommon.GetEmptyThreadLine
        If Len(tmpThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If

        tmpCommon = Nothing

        tmpds = New DataSet

        Try
            Dim tmp As New clsCheckSoftwareVersion
            ' softwareID and versionID are copied into the worker before it starts, so it does not
            ' read them while running.
            tmp.m_softwareID = softwareID
            tmp.m_VersionID = versionID
            tmp.m_ThreadId = tmpThreadId
            Dim newThread As New System.Threading.Thread(AddressOf tmp.CheckSoftwareVersion)
            ' UpdateThreadId records which slot will hold the result, so other code can find
            ' ThreadDs for this check.
            UpdateThreadId = tmpThreadId
            ' The handler is attached after the thread is created but before Start, so the
            ' completion event is still caught.
            AddHandler tmp.ProcessComplete_CheckVersion, AddressOf ProcessCompleteCheckVersion
            newThread.Start()
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try

    End Sub

    ''' <summary>
    ''' The result DataSet is parked in ThreadDs under the slot index that UpdateThreadId recorded.
    ''' The id arrives as an Integer here, so no CInt is needed.
    ''' </summary>
    Private Sub ProcessCompleteCheckVersion(ByVal result As String, ByVal ds As DataSet, ByVal ThreadId As Integer)

        ThreadDs(ThreadId) = New DataSet()
        ThreadDs(ThreadId) = ds
        ' Only ThreadIsBegin is cleared, and ThreadIsLock is left as it is, unlike
        ' ProcessComplete; CanCheckSoftwareVer is not changed here either.
        ThreadIsBegin(ThreadId) = False

    End Sub
End Class
