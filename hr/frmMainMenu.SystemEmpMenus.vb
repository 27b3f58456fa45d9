' Gates the main menu behind a login, fills the status bar, and routes the system, employee and
' card menu items, picture tiles and label links to the windows they open. On load, the form hides
' itself and shows the login dialog modally. It continues only when the shared pub_IsLogin flag is
' true; otherwise it disposes itself. GetDefaultSetting runs only after a confirmed login and
' reads the shared user, name, role and version values into three status labels. Many features can
' be reached from both a menu item and a picture tile whose click handlers build the same form.
' The tiles' hover handlers pass the tile, and for some tiles a companion panel, to shared enter
' and leave helpers.
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D

Partial Public Class frmMainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' GetDefaultSetting is reached only once pub_IsLogin is true, either on entry or after the
    ''' login dialog, so the status labels are never filled for a session that failed to log in.
    ''' </summary>
    Private Sub frmMainMenu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The tab control's top edge is set to 33 pixels on every load, before the login check, so
        ' it applies on both the fresh-login and already-logged-in paths.
        TabControl1.Top = 33
        If Not pub_IsLogin Then
            ' Hiding first keeps the main menu out of view while the modal login dialog blocks
            ' this handler until the dialog closes.
            Me.Hide()
            frmLogin.ShowDialog()

            ' The flag is read again after the dialog returns; only a true value here lets the
            ' menu appear, so the login dialog must leave pub_IsLogin set on success.
            If pub_IsLogin Then
                Me.Show()
                ' A cycle time below 1, such as 0 or -5, becomes 100 before Timer1 starts; this
                ' default and the timer start happen only on this fresh-login path, not when
                ' pub_IsLogin was already true on entry.
                If pub_CycleTime < 1 Then pub_CycleTime = 100
                Timer1.Enabled = True
            Else
                ' A failed or abandoned login disposes the form, and Exit Sub is needed so
                ' GetDefaultSetting does not go on to write into the labels of a disposed form.
                Dispose()
                Exit Sub
            End If
        End If
     
        GetDefaultSetting()
      
    End Sub
    ''' <summary>
    ''' Builds the three status bar texts from today's date and the shared user and version fields,
    ''' and also sets CanCheckSoftwareVer on each call.
    ''' </summary>
    Private Sub GetDefaultSetting()
        ' With FirstDayOfWeek.Sunday, Weekday numbers the days 1 for Sunday through 7 for
        ' Saturday, so a Wednesday yields 4; the same number drives both the Sunday refresh check
        ' and the weekday label below.
        Dim m_weekday As Integer = Weekday(Date.Now.Date, FirstDayOfWeek.Sunday)
        If m_weekday = 1 Then RefreshNetTongService() '周日刷新同步服务
        ' This flag is set to True on every call, whatever the day, after the Sunday-only refresh
        ' has run.
        CanCheckSoftwareVer = True

        Dim m_week As String = ""
        ' Turns the day number into its Chinese weekday name, e.g. 4 gives 星期三 for Wednesday;
        ' since Weekday returns only 1 to 7, one case always matches and m_week is never left
        ' empty.
        Select Case m_weekday
            Case 1
                m_week = "星期日"
            Case 2
                m_week = "星期一"
            Case 3
                m_week = "星期二"
            Case 4
                m_week = "星期三"
            Case 5
                m_week = "星期四"
            Case 6
                m_week = "星期五"
            Case 7
                m_week = "星期六"
        End Select
        ' The shared user, full name and role values are joined as they stand, so an empty value
        ' just leaves a gap after its label.
        tool_status_l1.Text = " 用户:" & pub_UserName & " 姓名:" & pub_FullName & " 角色:" & pub_RoleName & " "
        tool_status_l2.Text = " 版本号:" & versionID & " "
        ' Year, month and day are joined without zero padding, so month 3 and day 5 show as 3月5日
        ' rather than 03月05日.
        tool_status_l3.Text = " 今天是:" & Date.Now.Year & "年" & Date.Now.Month & "月" & Date.Now.Day & "日 " & m_week & " "

    End Sub
    ''' <summary>
    ''' Each menu item and tile click handler builds a new window and shows it non-modally, so
    ''' repeated clicks open separate copies while this main menu stays usable.
    ''' </summary>
    Private Sub m_system_sys_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_system_sys.Click
        Dim fSystem As New frmSystem
        fSystem.Show()
    End Sub

    ''' <summary>
    ''' The picture tile opens the same frmSystem window as the system menu item above.
    ''' </summary>
    Private Sub PicSys_Config_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSys_Config.Click
        Dim fSystem As New frmSystem
        fSystem.Show()
    End Sub

    ''' <summary>
    ''' The tile and its panel are passed together to PicMouseEnter; the matching leave handler
    ''' passes the same pair so enter and leave act on the same controls.
    ''' </summary>
    Private Sub PicSys_Config_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSys_Config.MouseEnter
        PicMouseEnter(picSys_Config, panSys_Config)
    End Sub

    Private Sub PicSys_Config_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSys_Config.MouseLeave
        PicMouseLeave(picSys_Config, panSys_Config)
    End Sub
    '初始化
    Private Sub m_system_iniData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_system_iniData.Click
        ' The initialization window opens from both this menu item and the PicSys_Ini tile below,
        ' each click creating a fresh instance.
        Dim fIniData As New frmIniSystemData
        fIniData.Show()
    End Sub

    Private Sub PicSys_Ini_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicSys_Ini.Click
        Dim fIniData As New frmIniSystemData
        fIniData.Show()
    End Sub

    Private Sub PicSys_Ini_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicSys_Ini.MouseEnter
        PicMouseEnter(PicSys_Ini, PanSys_Ini)
    End Sub
    Private Sub PicSys_Ini_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicSys_Ini.MouseLeave
        PicMouseLeave(PicSys_Ini, PanSys_Ini)
    End Sub
    '自定义项目
    Private Sub m_system_custfield_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_system_custfield.Click
        ' The custom field window is shared by this menu item and the picSys_CustField tile.
        Dim fCustField As New frmCustField
        fCustField.Show()
    End Sub

    Private Sub PicSys_CustField_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSys_CustField.Click
        Dim fCustField As New frmCustField
        fCustField.Show()
    End Sub

    Private Sub PicSys_CustField_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSys_CustField.MouseEnter
        PicMouseEnter(picSys_CustField, panSys_CustField)
    End Sub
    Private Sub PicSys_CustField_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSys_CustField.MouseLeave
        PicMouseLeave(picSys_CustField, panSys_CustField)
    End Sub
    '基础信息
    Private Sub m_system_otherdata_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_system_otherdata.Click
        ' The base data window is reachable from this menu item and from the picSys_OtherData
        ' tile.
        Dim fOtherData As New frmOtherData
        fOtherData.Show()
    End Sub

    Private Sub PicSys_OtherData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSys_OtherData.Click
        Dim fOtherData As New frmOtherData
        fOtherData.Show()
    End Sub

    Private Sub PicSys_OtherData_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSys_OtherData.MouseEnter
        PicMouseEnter(picSys_OtherData, panSys_OtherData)
    End Sub
    Private Sub PicSys_OtherData_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSys_OtherData.MouseLeave
        PicMouseLeave(picSys_OtherData, panSys_OtherData)
    End Sub
    '角色权限设置
    Private Sub m_system_role_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_system_role.Click
        ' Role rights are edited in frmRoleRight, opened alike from the menu item and the
        ' picSys_Role tile.
        Dim fRoleRight As New frmRoleRight
        fRoleRight.Show()
    End Sub

    Private Sub PicSys_Role_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSys_Role.Click
        Dim fRoleRight As New frmRoleRight
        fRoleRight.Show()
    End Sub

    Private Sub PicSys_Role_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSys_Role.MouseEnter
        PicMouseEnter(picSys_Role, panSys_Role)
    End Sub
    Private Sub PicSys_Role_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSys_Role.MouseLeave
        PicMouseLeave(picSys_Role, panSys_Role)
    End Sub

    '密码修改
    Private Sub m_system_passwordchg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_system_passwordchg.Click
        ' The password change window opens from this menu item and from the PicSys_PasswordChg
        ' tile.
        Dim fPassword As New frmPasswordChg
        fPassword.Show()
    End Sub

    Private Sub PicSys_PasswordChg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicSys_PasswordChg.Click
        Dim fPassword As New frmPasswordChg
        fPassword.Show()
    End Sub

    Private Sub PicSys_PasswordChg_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicSys_PasswordChg.MouseEnter
        PicMouseEnter(PicSys_PasswordChg, PanSys_PasswordChg)
    End Sub
    Private Sub PicSys_PasswordChg_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicSys_PasswordChg.MouseLeave
        PicMouseLeave(PicSys_PasswordChg, PanSys_PasswordChg)
    End Sub
    ''' <summary>
    ''' Asks for a Yes or No confirmation; only Yes disposes the main form, and any other answer
    ''' leaves it open as it was.
    ''' </summary>
    Private Sub m_system_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_system_Exit.Click
        If MsgBox("确定退出系统吗？", MsgBoxStyle.YesNo, "信息提示") = MsgBoxResult.Yes Then
            Dispose()
        End If
    End Sub
    '员工信息
    '入离职
    Private Sub PicEmp_Vacant_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEmp_vacant.Click
        ' The tile opens frmEmpVacant; the m_emp_vacant menu item below opens the same form.
        Dim fEmpVacant As New frmEmpVacant
        fEmpVacant.Show()
    End Sub

    Private Sub PicEmp_Vacant_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEmp_vacant.MouseEnter
        PicMouseEnter(picEmp_vacant, panEmp_Vacant)
    End Sub
    Private Sub PicEmp_Vacant_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEmp_vacant.MouseLeave
        PicMouseLeave(picEmp_vacant, panEmp_Vacant)
    End Sub

    Private Sub m_emp_Vacant_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_emp_vacant.Click
        Dim fEmpVacant As New frmEmpVacant
        fEmpVacant.Show()
    End Sub
    '员工管理
    Private Sub PicEmp_Employee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEmp_Employee.Click
        ' The employee management window is shared by this tile and the m_emp_employee menu item.
        Dim fEmployee As New frmEmployee
        fEmployee.Show()
    End Sub

    Private Sub PicEmp_Employee_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEmp_Employee.MouseEnter
        PicMouseEnter(picEmp_Employee, panEmp_Employee)
    End Sub
    Private Sub PicEmp_Employee_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEmp_Employee.MouseLeave
        PicMouseLeave(picEmp_Employee, panEmp_Employee)
    End Sub
    Private Sub m_emp_Employee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_emp_employee.Click
        Dim fEmployee As New frmEmployee
        fEmployee.Show()
    End Sub
    '员工浏览
    Private Sub m_emp_empbrow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_emp_empbrow.Click
        ' Employee browsing opens from this menu item and from the lbl_menu_EmpBrow label link;
        ' the label links in this file have click handlers only and no hover handlers.
        Dim fEmpBrow As New frmEmployeeBrow
        fEmpBrow.Show()
    End Sub
    Private Sub lbl_menu_EmpBrow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_menu_EmpBrow.Click
        Dim fEmpBrow As New frmEmployeeBrow
        fEmpBrow.Show()
    End Sub
    '员工报表
    Private Sub lbl_menu_EmpRpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_menu_EmpRpt.Click
        ' The employee report opens from this label link and from the m_emp_emprpt menu item.
        Dim fEmpRpt As New frmEmpRpt
        fEmpRpt.Show()
    End Sub

    Private Sub m_emp_emprpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_emp_emprpt.Click
        Dim fEmpRpt As New frmEmpRpt
        fEmpRpt.Show()
    End Sub
    '离职登记
    Private Sub PicEmp_Retire_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEmp_Retire.Click
        ' The retirement registration window is shared by this tile and the m_emp_retire menu
        ' item.
        Dim fRetire As New frmRetire
        fRetire.Show()
    End Sub

    Private Sub PicEmp_Retire_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEmp_Retire.MouseEnter
        PicMouseEnter(picEmp_Retire, panEmp_Retire)
    End Sub
    Private Sub PicEmp_Retire_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEmp_Retire.MouseLeave
        PicMouseLeave(picEmp_Retire, panEmp_Retire)
    End Sub
    Private Sub m_emp_Retire_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_emp_retire.Click
        Dim fRetire As New frmRetire
        fRetire.Show()

    End Sub

    Private Sub lbl_menu_RetireRpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_menu_RetireRpt.Click
        ' The retirement report opens from this label link and from the m_emp_retirerpt menu item.
        Dim fRetireRpt As New frmRetireRpt
        fRetireRpt.Show()
    End Sub

    Private Sub m_emp_retirerpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_emp_retirerpt.Click
        Dim fRetireRpt As New frmRetireRpt
        fRetireRpt.Show()
    End Sub
    '部门管理
    Private Sub PicEmp_Dept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEmp_Dept.Click
        ' The department tile opens frmDept; no menu item in this file opens it.
        Dim fDept As New frmDept
        fDept.Show()
    End Sub

    Private Sub PicEmp_Dept_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEmp_Dept.MouseEnter
        ' The department, position, contract, dormitory and training tiles use the single-argument
        ' PicMouseEnter2 and PicMouseLeave2 helpers, passing only the picture and no companion
        ' panel.
        PicMouseEnter2(picEmp_Dept)
    End Sub

    Private Sub PicEmp_Dept_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEmp_Dept.MouseLeave
        PicMouseLeave2(picEmp_Dept)
    End Sub
    '岗位管理
    Private Sub PicEmp_Pos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEmp_Pos.Click
        ' The position tile opens frmPos, and it is the only entry to that window in this file.
        Dim fPos As New frmPos
        fPos.Show()
    End Sub

    Private Sub PicEmp_Pos_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEmp_Pos.MouseEnter
        PicMouseEnter2(picEmp_Pos)
    End Sub

    Private Sub PicEmp_Pos_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEmp_Pos.MouseLeave
        PicMouseLeave2(picEmp_Pos)
    End Sub
    '合同登记
    Private Sub m_emp_compact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_emp_compact.Click
        ' The contract list opens from this menu item and from the picEmp_Compact tile.
        Dim fcompact As New frmCompactList
        fcompact.Show()
    End Sub
    Private Sub PicEmp_Compact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEmp_Compact.Click
        Dim fcompact As New frmCompactList
        fcompact.Show()
    End Sub

    Private Sub PicEmp_Compact_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEmp_Compact.MouseEnter
        PicMouseEnter2(picEmp_Compact)
    End Sub

    Private Sub PicEmp_Compact_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEmp_Compact.MouseLeave
        PicMouseLeave2(picEmp_Compact)
    End Sub

    '宿舍管理
    Private Sub m_emp_dorm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_emp_dorm.Click
        ' The dormitory menu item and the picEmp_Dorm tile both open frmLiveInList.
        Dim fDorm As New frmLiveInList
        fDorm.Show()
    End Sub

    Private Sub PicEmp_Dorm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEmp_Dorm.Click
        Dim fDorm As New frmLiveInList
        fDorm.Show()
    End Sub

    Private Sub PicEmp_Dorm_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEmp_Dorm.MouseEnter
        PicMouseEnter2(picEmp_Dorm)
    End Sub

    Private Sub PicEmp_Dorm_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEmp_Dorm.MouseLeave
        PicMouseLeave2(picEmp_Dorm)
    End Sub
    '培训登记
    Private Sub PicEmp_Train_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEmp_Train.Click
        ' The training tile opens frmTrainList; no menu item in this file leads to it.
        Dim fTrain As New frmTrainList
        fTrain.Show()
    End Sub

    Private Sub PicEmp_Train_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEmp_Train.MouseEnter
        PicMouseEnter2(picEmp_Train)
    End Sub

    Private Sub PicEmp_Train_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picEmp_Train.MouseLeave
        PicMouseLeave2(picEmp_Train)
    End Sub

    'IC卡信息
    Private Sub picCard_IcID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCard_IcID.Click
        ' The IC card tile opens frmEcardDevice, and the card area's tiles go back to the
        ' two-argument hover helpers with their panels.
        Dim fDevice As New frmEcardDevice
        fDevice.Show()
    End Sub

    Private Sub picCard_IcID_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCard_IcID.MouseEnter
        PicMouseEnter(picCard_IcID, panCard_IcID)
    End Sub
    Private Sub picCard_IcID_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCard_IcID.MouseLeave
        PicMouseLeave(picCard_IcID, panCard_IcID)
    End Sub

    Private Sub m_Card_IcID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_card_IcId.Click
        Dim fDevice As New frmEcardDevice
        fDevice.Show()

    End Sub
    '默认时间
    Private Sub PicCard_DftTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCard_DftTime.Click
        ' The default time window is shared by this tile and the m_card_DefaultTime menu item.
        Dim fSetTime As New frmSetTime
        fSetTime.Show()
    End Sub

    Private Sub PicCard_DftTime_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCard_DftTime.MouseEnter
        PicMouseEnter(picCard_DftTime, panCard_DftTime)
    End Sub
    Private Sub PicCard_DftTime_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCard_DftTime.MouseLeave
        PicMouseLeave(picCard_DftTime, panCard_DftTime)
    End Sub

    Private Sub m_Card_DftTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_card_DefaultTime.Click
        Dim fSetTime As New frmSetTime
        fSetTime.Show()

    End Sub
    '排班管理
    Private Sub PicCard_ArrangeTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCard_ArrangeTime.Click
        ' Shift arrangement opens frmArrangeTime from this tile and from the m_card_ArrangeTime
        ' menu item.
        Dim frmarrange As New frmArrangeTime
        frmarrange.Show()
    End Sub
    Private Sub PicCard_ArrangeTime_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCard_ArrangeTime.MouseEnter
        PicMouseEnter(picCard_ArrangeTime, panCard_ArrangeTime)
    End Sub
    Private Sub PicCard_ArrangeTime_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCard_ArrangeTime.MouseLeave
        PicMouseLeave(picCard_ArrangeTime, panCard_ArrangeTime)
    End Sub

    Private Sub m_Card_ArrangeTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_card_ArrangeTime.Click
        Dim frmarrange As New frmArrangeTime
        frmarrange.Show()
    End Sub
    '采集数据
    Private Sub PicCard_Collect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCard_Collect.Click
        ' Data collection opens frmCollectEcard from this tile and from the m_card_Collect menu
        ' item.
        Dim fCollect As New frmCollectEcard
        fCollect.Show()
    End Sub

    Private Sub PicCard_Collect_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCard_Collect.MouseEnter
        PicMouseEnter(picCard_Collect, panCard_Collect)
    End Sub

    Private Sub PicCard_Collect_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCard_Collect.MouseLeave
        PicMouseLeave(picCard_Collect, panCard_Collect)
    End Sub

    Private Sub m_Card_Collect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_card_Collect.Click
        Dim fCollect As New frmCollectEcard
        fCollect.Show()

    End Sub

  
    Private Sub PicCard_CardData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picCard_CardData.Click
        ' Each click on the card data tile creates and shows a new frmCardCnt window; only the
        ' click event of this tile is handled in this file.
        Dim fcheckin As New frmCardCnt
        fcheckin.Show()
    End Sub



End Class
