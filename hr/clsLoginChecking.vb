''' <summary>
''' Checks a login and loads the session's settings. It creates a "SearchData" object by reflection
''' from searchservice.dll under pub_DllPath and stores what it returns in pub_ globals.
''' CheckUserRight sends the two property values to GetLoginUser. On success it calls
''' InitialDefaultSetting, which fills company defaults and caches the role's rights in
''' pub_RoleRightDs. Results reach the caller only through the two events. ReturnUserRightStr and
''' GetUserRight read that cache, so they need a successful login first. GetUserRightStr instead
''' asks the service on every call.
''' </summary>
Public Class clsLoginChecking
    ''' <summary>
    ''' Login credentials, set only through the two properties and read only by CheckUserRight; if
    ''' left unset, Nothing is sent to the service.
    ''' </summary>
    Private m_UserName, m_Password As String
#Region "  属性声明 "

    ''' <summary>
    ''' Despite its name, this is a normal read/write property; assign it and setPassword before
    ''' calling CheckUserRight.
    ''' </summary>
    Public Property setUserName() As String
        Get
            Return m_UserName
        End Get
        Set(ByVal Value As String)
            m_UserName = Value
        End Set
    End Property

    Public Property setPassword() As String
        Get
            Return m_Password
        End Get
        Set(ByVal Value As String)
            m_Password = Value
        End Set
    End Property

#End Region

    '定义公布的事件
    Event GetDataComplete(ByVal TheDS As DataSet)

    ''' <summary>
    ''' Carries every failure case: a disabled account, a wrong user or password, no table returned,
    ''' or the full text of any exception, including one reported by InitialDefaultSetting.
    ''' </summary>
    Event NothingDataComplete(ByVal ReturnValue As String)

    '检查登陆用户是否允许使用软件
    Public Sub CheckUserRight()
        Dim UserId, Password As String

        UserId = m_UserName
        Password = m_Password
        Dim TheAsm As System.Reflection.Assembly
        Dim Args() As Object
        Dim DllPath As String
        Dim ds As DataSet = New DataSet()
        Dim TheClass, RetCls As Object
        Dim CurrTime As String, ReturnMsg As String = ""
        Dim Method As System.Reflection.MethodInfo
        ' Loading the assembly and creating the instance happen before the Try, so a missing DLL
        ' or type throws to the caller instead of raising NothingDataComplete.
        DllPath = pub_DllPath & "searchservice.dll"
        TheAsm = Reflection.Assembly.LoadFrom(DllPath)
        Dim TheType As Type = TheAsm.GetType("SearchData")
        TheClass = Activator.CreateInstance(TheType)
        Method = TheType.GetMethod("GetLoginUser")
        Args = New Object() {UserId, Password}
        Try
            ' A null or non-DataSet result makes the next lines throw inside the Try, so it is
            ' reported through NothingDataComplete with the exception text.
            ds = CType(Method.Invoke(TheClass, Args), DataSet)
            Dim cnt As Int32
            If ds.Tables.Count > 0 Then
                cnt = ds.Tables(0).Rows.Count()
                If cnt > 0 Then
                    ' Only the first row is used. CStr and CBool throw on a NULL column, so
                    ' canuse, roleid, role, username, password and istransferuser must be filled;
                    ' that error also ends up in NothingDataComplete.
                    If CBool(ds.Tables(0).Rows(0)("canuse")) = True Then
                        pub_RoleId = CStr(ds.Tables(0).Rows(0)("roleid"))
                        pub_RoleName = CStr(ds.Tables(0).Rows(0)("role"))
                        pub_UserName = CStr(ds.Tables(0).Rows(0)("username"))
                        ' Appending "" turns a NULL column into an empty string instead of
                        ' throwing, so name, areacodelist and stridlist may be NULL.
                        pub_FullName = ds.Tables(0).Rows(0)("name") & ""
                        pub_Password = CStr(ds.Tables(0).Rows(0)("password"))
                        pub_AreaCodeList = ds.Tables(0).Rows(0)("areacodelist") & ""
                        pub_StrIdList = ds.Tables(0).Rows(0)("stridlist") & ""
                        pub_IsTransferUser = CBool(ds.Tables(0).Rows(0)("istransferuser"))

                        ' The globals must be set before this call, because InitialDefaultSetting
                        ' filters rolerights by pub_RoleId and needs it. A non-empty return is
                        ' error text; the globals set above keep their values even though failure
                        ' is reported.
                        ReturnMsg = InitialDefaultSetting(UserId, Password)

                        If Len(ReturnMsg) > 0 Then
                            RaiseEvent NothingDataComplete(ReturnMsg)
                        Else
                            RaiseEvent GetDataComplete(ds)
                        End If

                    Else
                        RaiseEvent NothingDataComplete("登陆被拒！你的账号已被停用，请咨询你的上级主管后再登陆．")
                    End If
                Else
                    RaiseEvent NothingDataComplete("账号或密码错！")
                End If
            Else
                RaiseEvent NothingDataComplete("无法反回表信息！")
            End If
        Catch ee As Exception
            RaiseEvent NothingDataComplete(ee.ToString)
        End Try

        ds = Nothing
    End Sub

    ''' <summary>
    ''' Returns "" on success or the exception text on failure. It reads the first dftvalue row into
    ''' globals, then loads the rights of pub_RoleId into pub_RoleRightDs, both through
    ''' GetSQLDataSet with the caller's credentials.
    ''' </summary>
    Public Function InitialDefaultSetting(ByVal UserId As String, ByVal Password As String) As String
        InitialDefaultSetting = ""
        Dim TheAsm As System.Reflection.Assembly
        Dim Args() As Object
        Dim DllPath, ReturnValue As String
        Dim ds As DataSet = New DataSet()
        Dim TheClass, RetCls As Object
        Dim Method As System.Reflection.MethodInfo

        Dim TableName, FieldsStr, WhereStr As String

        Try

            TableName = "dftvalue"
            FieldsStr = " coname,ot1,ot2,ot3,dotlen,pricedotlen,amtdotlen,chkdotlen,saldotlen, " & _
                   "reportpath,rptfooter,cycletime,isnormal,hidenormal, " & _
                   "cust_a,cust_b,cust_c,cust_d,cust_e,cust_f,cust_g,cust_h,cust_i, " & _
                   "leave_a,leave_b,leave_c,leave_d,leave_e,leave_f,leave_g,leave_h, " & _
                   "leave_i,subadd_a,subadd_b,subadd_c,subadd_d,subadd_e,subadd_f, " & _
                   "subadd_g,subadd_h,subadd_i,issue_a,issue_b,issue_c,issue_d, " & _
                   "issue_e,issue_f,issue_g,issue_h,issue_i,card1name,card2name, " & _
                   "card3name,card4name,card5name,card6name,basicsalary1name, " & _
                   "basicsalary2name,basicsalary3name,basicsalary4name,basicsalary5name"
            ' The filter is passed as text to GetSQLDataSet together with the table name and field
            ' list.
            WhereStr = "coname>''"

            ds = New DataSet()
            DllPath = pub_DllPath & "searchservice.dll"
            TheAsm = Reflection.Assembly.LoadFrom(DllPath)
            Dim TheType As Type = TheAsm.GetType("SearchData")
            TheClass = Activator.CreateInstance(TheType)
            Method = TheType.GetMethod("GetSQLDataSet")
            Args = New Object() {UserId, Password, TableName, FieldsStr, WhereStr}
            ds = CType(Method.Invoke(TheClass, Args), DataSet)
            ' Tables(0) is assumed to exist; if it is missing, the exception is caught and
            ' returned as text. With zero rows, the previous global values remain, but rolerights
            ' is still loaded below.
            If ds.Tables(0).Rows.Count > 0 Then
                ' coname, isnormal and hidenormal are converted without the "" guard, so a NULL
                ' there throws; the other text columns tolerate NULL.
                pub_CoName = CStr(ds.Tables(0).Rows(0)("coname"))
                pub_isNormal = CBool(ds.Tables(0).Rows(0)("isnormal"))
                pub_HideNormal = CBool(ds.Tables(0).Rows(0)("hidenormal"))
                pub_RptFooter = CStr(ds.Tables(0).Rows(0)("rptfooter") & "")
                pub_Ot1Name = CStr(ds.Tables(0).Rows(0)("ot1") & "")
                pub_Ot2Name = CStr(ds.Tables(0).Rows(0)("ot2") & "")
                pub_Ot3Name = CStr(ds.Tables(0).Rows(0)("ot3") & "")
                ' Val reads only the leading number, so NULL or empty gives 0. CInt then rounds
                ' half to even: "2.5" gives 2.5, which becomes 2.
                pub_DotLen = CInt(Val(ds.Tables(0).Rows(0)("dotlen") & ""))
                pub_PriceDotLen = CInt(Val(ds.Tables(0).Rows(0)("pricedotlen") & ""))
                pub_AmtDotLen = CInt(Val(ds.Tables(0).Rows(0)("amtdotlen") & ""))
                pub_ChkDotLen = CInt(Val(ds.Tables(0).Rows(0)("chkdotlen") & ""))
                pub_SalDotLen = CInt(Val(ds.Tables(0).Rows(0)("saldotlen") & ""))
                pub_RptPath = CStr(ds.Tables(0).Rows(0)("reportpath") & "")
                Dim mCycleTime As Integer
                mCycleTime = CInt(Val(ds.Tables(0).Rows(0)("cycletime") & ""))
                ' The stored value is in minutes; for example, 5 becomes 300 seconds.
                mCycleTime = mCycleTime * 60 '转为秒
                pub_CycleTime = mCycleTime

                ' pub_cust_f and pub_cust_v are parallel arrays starting at index 1 that pair a
                ' column name with its stored value. Indexes 1-9 are cust, 10-18 leave, 19-27
                ' subadd and 28-36 issue, so both arrays need an upper bound of at least 36.
                pub_cust_f(1) = "cust_a"
                pub_cust_v(1) = CStr(ds.Tables(0).Rows(0)("cust_a") & "")
                pub_cust_f(2) = "cust_b"
                pub_cust_v(2) = CStr(ds.Tables(0).Rows(0)("cust_b") & "")
                pub_cust_f(3) = "cust_c"
                pub_cust_v(3) = CStr(ds.Tables(0).Rows(0)("cust_c") & "")
                pub_cust_f(4) = "cust_d"
                pub_cust_v(4) = CStr(ds.Tables(0).Rows(0)("cust_d") & "")
                pub_cust_f(5) = "cust_e"
                pub_cust_v(5) = CStr(ds.Tables(0).Rows(0)("cust_e") & "")
                pub_cust_f(6) = "cust_f"
                pub_cust_v(6) = CStr(ds.Tables(0).Rows(0)("cust_f") & "")
                pub_cust_f(7) = "cust_g"
                pub_cust_v(7) = CStr(ds.Tables(0).Rows(0)("cust_g") & "")
                pub_cust_f(8) = "cust_h"
                pub_cust_v(8) = CStr(ds.Tables(0).Rows(0)("cust_h") & "")
                pub_cust_f(9) = "cust_i"
                pub_cust_v(9) = CStr(ds.Tables(0).Rows(0)("cust_i") & "")

                pub_cust_f(10) = "leave_a"
                pub_cust_v(10) = CStr(ds.Tables(0).Rows(0)("leave_a") & "")
                pub_cust_f(11) = "leave_b"
                pub_cust_v(11) = CStr(ds.Tables(0).Rows(0)("leave_b") & "")
                pub_cust_f(12) = "leave_c"
                pub_cust_v(12) = CStr(ds.Tables(0).Rows(0)("leave_c") & "")
                pub_cust_f(13) = "leave_d"
                pub_cust_v(13) = CStr(ds.Tables(0).Rows(0)("leave_d") & "")
                pub_cust_f(14) = "leave_e"
                pub_cust_v(14) = CStr(ds.Tables(0).Rows(0)("leave_e") & "")
                pub_cust_f(15) = "leave_f"
                pub_cust_v(15) = CStr(ds.Tables(0).Rows(0)("leave_f") & "")
                pub_cust_f(16) = "leave_g"
                pub_cust_v(16) = CStr(ds.Tables(0).Rows(0)("leave_g") & "")
                pub_cust_f(17) = "leave_h"
                pub_cust_v(17) = CStr(ds.Tables(0).Rows(0)("leave_h") & "")
                pub_cust_f(18) = "leave_i"
                pub_cust_v(18) = CStr(ds.Tables(0).Rows(0)("leave_i") & "")

                pub_cust_f(19) = "subadd_a"
                pub_cust_v(19) = CStr(ds.Tables(0).Rows(0)("subadd_a") & "")
                pub_cust_f(20) = "subadd_b"
                pub_cust_v(20) = CStr(ds.Tables(0).Rows(0)("subadd_b") & "")
                pub_cust_f(21) = "subadd_c"
                pub_cust_v(21) = CStr(ds.Tables(0).Rows(0)("subadd_c") & "")
                pub_cust_f(22) = "subadd_d"
                pub_cust_v(22) = CStr(ds.Tables(0).Rows(0)("subadd_d") & "")
                pub_cust_f(23) = "subadd_e"
                pub_cust_v(23) = CStr(ds.Tables(0).Rows(0)("subadd_e") & "")
                pub_cust_f(24) = "subadd_f"
                pub_cust_v(24) = CStr(ds.Tables(0).Rows(0)("subadd_f") & "")
                pub_cust_f(25) = "subadd_g"
                pub_cust_v(25) = CStr(ds.Tables(0).Rows(0)("subadd_g") & "")
                pub_cust_f(26) = "subadd_h"
                pub_cust_v(26) = CStr(ds.Tables(0).Rows(0)("subadd_h") & "")
                pub_cust_f(27) = "subadd_i"
                pub_cust_v(27) = CStr(ds.Tables(0).Rows(0)("subadd_i") & "")

                pub_cust_f(28) = "issue_a"
                pub_cust_v(28) = CStr(ds.Tables(0).Rows(0)("issue_a") & "")
                pub_cust_f(29) = "issue_b"
                pub_cust_v(29) = CStr(ds.Tables(0).Rows(0)("issue_b") & "")
                pub_cust_f(30) = "issue_c"
                pub_cust_v(30) = CStr(ds.Tables(0).Rows(0)("issue_c") & "")
                pub_cust_f(31) = "issue_d"
                pub_cust_v(31) = CStr(ds.Tables(0).Rows(0)("issue_d") & "")
                pub_cust_f(32) = "issue_e"
                pub_cust_v(32) = CStr(ds.Tables(0).Rows(0)("issue_e") & "")
                pub_cust_f(33) = "issue_f"
                pub_cust_v(33) = CStr(ds.Tables(0).Rows(0)("issue_f") & "")
                pub_cust_f(34) = "issue_g"
                pub_cust_v(34) = CStr(ds.Tables(0).Rows(0)("issue_g") & "")
                pub_cust_f(35) = "issue_h"
                pub_cust_v(35) = CStr(ds.Tables(0).Rows(0)("issue_h") & "")
                pub_cust_f(36) = "issue_i"
                pub_cust_v(36) = CStr(ds.Tables(0).Rows(0)("issue_i") & "")

                ' Card names fill indexes 1-6 and have no matching field-name array.
                pub_cust_CardName(1) = ds.Tables(0).Rows(0)("card1name") & ""
                pub_cust_CardName(2) = ds.Tables(0).Rows(0)("card2name") & ""
                pub_cust_CardName(3) = ds.Tables(0).Rows(0)("card3name") & ""
                pub_cust_CardName(4) = ds.Tables(0).Rows(0)("card4name") & ""
                pub_cust_CardName(5) = ds.Tables(0).Rows(0)("card5name") & ""
                pub_cust_CardName(6) = ds.Tables(0).Rows(0)("card6name") & ""

                ' Indexes 1-5 pair each salary name read from the row with a hard-coded field name
                ' in pub_cust_BasicSalaryField, so the two lists must stay in the same order.
                pub_cust_BasicSalaryName(1) = ds.Tables(0).Rows(0)("basicsalary1name") & ""
                pub_cust_BasicSalaryName(2) = ds.Tables(0).Rows(0)("basicsalary2name") & ""
                pub_cust_BasicSalaryName(3) = ds.Tables(0).Rows(0)("basicsalary3name") & ""
                pub_cust_BasicSalaryName(4) = ds.Tables(0).Rows(0)("basicsalary4name") & ""
                pub_cust_BasicSalaryName(5) = ds.Tables(0).Rows(0)("basicsalary5name") & ""
                pub_cust_BasicSalaryField(1) = "basicsalaryA"
                pub_cust_BasicSalaryField(2) = "basicsalaryB"
                pub_cust_BasicSalaryField(3) = "basicsalaryC"
                pub_cust_BasicSalaryField(4) = "basicsalaryD"
                pub_cust_BasicSalaryField(5) = "basicsalaryE"

            End If
            ' The settings DataSet is released here. The instance and the GetSQLDataSet method
            ' found above are reused for the second query.
            ds.Dispose()
            ds = Nothing

            TableName = "rolerights"
            FieldsStr = "roleid,rightstr,isview,isedit,isdel,isprint,isapprove,isreapprove"
            ' The role id is appended as bare text; for example, a role of 3 gives "roleid=3".
            WhereStr = "roleid=" & pub_RoleId & ""
            Args = New Object() {UserId, Password, TableName, FieldsStr, WhereStr}
            ' If this call throws, pub_RoleRightDs keeps whatever it held before;
            ' ReturnUserRightStr reads this DataSet later.
            pub_RoleRightDs = CType(Method.Invoke(TheClass, Args), DataSet)

        Catch ex As Exception
            ' CheckUserRight raises NothingDataComplete with this text when it is non-empty.
            InitialDefaultSetting = ex.ToString
        End Try

    End Function


    '获取用户权限信息
    '================
    Public Function GetUserRightStr(ByVal RightStr As String, ByVal RoleId As String) As String
        ' Returns the service's GetRoleRightStr result for a right and role. Loading happens
        ' outside the Try, so a missing DLL or type throws to the caller.
        Dim TheAsm As System.Reflection.Assembly
        Dim Args() As Object
        Dim DllPath, UserId, Password As String
        GetUserRightStr = ""
        ' Uses the credentials stored by a successful CheckUserRight, not this instance's
        ' properties.
        UserId = pub_UserName
        Password = pub_Password

        Dim TheType As Type
        Dim Method As System.Reflection.MethodInfo
        Dim TheClass As Object

        DllPath = pub_DllPath & "searchservice.dll"
        TheAsm = Reflection.Assembly.LoadFrom(DllPath)
        TheType = TheAsm.GetType("SearchData")
        TheClass = Activator.CreateInstance(TheType)
        Method = TheType.GetMethod("GetRoleRightStr")
        Args = New Object() {UserId, Password, RightStr, RoleId}
        Try
            ' Errors during the call are shown in a message box, and "" is returned.
            GetUserRightStr = CStr(Method.Invoke(TheClass, Args))
        Catch eee As Exception
            MsgBox(eee.ToString)
        End Try

    End Function
    ''' <summary>
    ''' Returns the six-flag string from ReturnUserRightStr, or "" when all six flags are "0". The
    ''' Mid results are compared to the number 0, so each character is converted: "000000" gives "",
    ''' while "100000" is returned unchanged.
    ''' </summary>
    Public Function GetUserRight(ByVal RightStr As String, ByVal isShowNoRight As Boolean) As String
        GetUserRight = ""
        GetUserRight = ReturnUserRightStr(RightStr)
        If Len(GetUserRight) > 0 AndAlso _
           (Mid(GetUserRight, 1, 1) = 0 And Mid(GetUserRight, 2, 1) = 0 And Mid(GetUserRight, 3, 1) = 0 And _
           Mid(GetUserRight, 4, 1) = 0 And Mid(GetUserRight, 5, 1) = 0 And Mid(GetUserRight, 6, 1) = 0) Then

            ' isShowNoRight only controls the message box; the empty result is returned either
            ' way.
            If isShowNoRight Then
                MsgBox("无权访问", MsgBoxStyle.Information, "用户权限信息提示")
            End If
            GetUserRight = ""
        End If
    End Function

    ''' <summary>
    ''' Looks up RightStr in the cached pub_RoleRightDs, ignoring case, and builds one character per
    ''' flag in this order: view, edit, delete, print, approve, reapprove. With no match it returns
    ''' "000000". Without a prior InitialDefaultSetting the cache is Nothing and this throws.
    ''' </summary>
    Public Function ReturnUserRightStr(ByVal RightStr As String) As String
        ReturnUserRightStr = "000000"
        Dim RetStr As String = ""
        Dim Ts As String = ""

        RightStr = UCase(RightStr)
        Dim ds As New DataSet()
        ds = pub_RoleRightDs
        Dim NumCnt, i As Integer
        NumCnt = ds.Tables(0).Rows.Count()
        i = 0
        For i = 0 To NumCnt - 1
            Ts = UCase(ds.Tables(0).Rows(i)("rightstr"))
            ' RetStr is reset on each match, so if several rows share the same rightstr, the last
            ' one wins.
            If Ts = RightStr Then
                RetStr = ""
                If ds.Tables(0).Rows(i)("isview") = True Then
                    RetStr += "1"
                Else
                    RetStr += "0"
                End If
                If ds.Tables(0).Rows(i)("isedit") = True Then
                    RetStr += "1"
                Else
                    RetStr += "0"
                End If
                If ds.Tables(0).Rows(i)("isdel") = True Then
                    RetStr += "1"
                Else
                    RetStr += "0"
                End If
                If ds.Tables(0).Rows(i)("isprint") = True Then
                    RetStr += "1"
                Else
                    RetStr += "0"
                End If
                If ds.Tables(0).Rows(i)("isapprove") = True Then
                    RetStr += "1"
                Else
                    RetStr += "0"
                End If
                If ds.Tables(0).Rows(i)("isreapprove") = True Then
                    RetStr += "1"
                Else
                    RetStr += "0"
                End If
            End If
        Next
        ' For example, a matching row with only isview and isedit true yields "110000".
        If Len(RetStr) > 0 Then
            ReturnUserRightStr = RetStr
        End If
    End Function
End Class
