''' <summary>
''' Reads card records from a device over one of three connection types, saves each record through
''' an external update service, and can also clear a device's records or save records supplied in a
''' DataSet. Callers set the public properties first and then run one of the three Process methods.
''' Each Process method sets ThreadIsBegin for the id parsed from set_m_ThreadId and reports through
''' its own completion event instead of returning a value. ProcessCollectData asks the device for
''' records in blocks and hands each block's record strings to CollectCardRecords, which parses them
''' and calls SaveECardrecords once per record. ProcessCollectCustomerData sends each DataSet row
''' straight to SaveECardrecords, and progress text goes to the shared pub_collectStatus_msg.
''' </summary>
Public Class clsCollectEcardData
    ''' <summary>
    ''' ProcessCollectData and ProcessDeleteData copy these device settings into locals when they
    ''' start, so they must be set before either call; later changes do not affect a run already
    ''' under way.
    ''' </summary>
    Private m_StrId As String
    Private m_MacSn As String
    Private m_ConnType As String
    Private m_Port As String
    Private m_IP As String
    ''' <summary>
    ''' Only ProcessCollectCustomerData reads this, from its first table, which must have the
    ''' columns cardno, cardtime, flag, sn and iscardno.
    ''' </summary>
    Private m_CustDs As DataSet
    ''' <summary>
    ''' Converted with Val, so a non-numeric or empty value gives thread id 0. The result indexes
    ''' ThreadIsBegin and is passed back in every event.
    ''' </summary>
    Private m_ThreadId As String

    Public Property set_m_StrId() As String
        Get
            Return m_StrId
        End Get
        Set(ByVal Value As String)
            m_StrId = Value
        End Set
    End Property
    Public Property set_m_MacSn() As String
        Get
            Return m_MacSn
        End Get
        Set(ByVal Value As String)
            m_MacSn = Value
        End Set
    End Property
    Public Property set_m_ConnType() As String
        Get
            Return m_ConnType
        End Get
        Set(ByVal Value As String)
            m_ConnType = Value
        End Set
    End Property
    Public Property set_m_Port() As String
        Get
            Return m_Port
        End Get
        Set(ByVal Value As String)
            m_Port = Value
        End Set
    End Property
    Public Property set_m_IP() As String
        Get
            Return m_IP
        End Get
        Set(ByVal Value As String)
            m_IP = Value
        End Set
    End Property
    Public Property set_m_CustDs() As DataSet
        Get
            Return m_CustDs
        End Get
        Set(ByVal Value As DataSet)
            m_CustDs = Value
        End Set
    End Property
    Public Property set_m_ThreadId() As String
        Get
            Return m_ThreadId
        End Get
        Set(ByVal Value As String)
            m_ThreadId = Value
        End Set
    End Property

    ''' <summary>
    ''' Each Process method raises its matching event with either its result text or the exception
    ''' text.
    ''' </summary>
    Public Event ProcessComplete_Collect(ByVal e As String, ByVal threadid As Integer)
    Public Event ProcessComplete_DeleteData(ByVal e As String, ByVal threadid As Integer)
    Public Event ProcessComplete_CollectCustomer(ByVal e As String, ByVal threadid As Integer)

    Sub ProcessCollectData()
        Dim connstr As String
        Dim tmpRecords() As String
        Dim ResultTmp As String, tmpModRecordsInfo As String
        Dim Coll As New ECardDerviceSDKMJ.pubOpterDerviceKQ
        Dim mvarID As String = m_StrId
        Dim mvarMacSn As String = m_MacSn
        Dim mvarConnType As String = m_ConnType
        Dim mvarPort As String = m_Port
        Dim mvarIP As String = m_IP
        Dim str2 As String = ""
        Dim str3 As String = ""
        Dim flag As Boolean = False
        Dim clsC As New clsEcardDevice
        ' Val reads the leading number and gives 0 when there is none.
        Dim intThreadid As Integer = Val(m_ThreadId)
        Try

            ' This is set inside the Try, before any device or service call.
            ThreadIsBegin(intThreadid) = True
            connstr = "Provider=Microsoft.Jet.Oledb.4.0;Data Source=" & pub_DllPath & "EcardDeviceDataBase.mdb"
            ' The connection type must equal one of these three strings exactly. Any other value
            ' matches no case, so the event is raised with an empty str3.
            Select Case mvarConnType
                Case "1-232/485通讯方式"
                    Dim Count As Long, ModCount As Long, CountTmp As Long

                    ' The record total comes from clsEcardDevice before any block is requested,
                    ' and it alone decides how many blocks are asked for.
                    Count = clsC.GetDeviceTotalCounts(mvarID, mvarMacSn, mvarConnType, mvarPort, mvarIP)

                    If Count = 0 Then
                        str3 = "没有数据"
                    Else
                        ' The batch count is derived from the record total. For Count = 120, 120
                        ' Mod 51 is not 0, so ModCount = 3 and blocks 0 to 2 are requested (three
                        ' requests). For Count = 30, ModCount = 1 and only block 0 is
                        ' requested.
                        If Count Mod 51 = 0 Then
                            ModCount = Count \ 51
                        Else
                            ModCount = Count \ 51 + 1
                        End If

                        ' A fresh SDK object is made for every block request. A block whose
                        ' ErrCode is nonzero adds that code to str3 and the loop moves on.
                        For CountTmp = 0 To ModCount - 1
                            Coll = New ECardDerviceSDKMJ.pubOpterDerviceKQ()
                            ' Each request is built from code "50", the device serial and the
                            ' zero-based block index CountTmp.
                            ResultTmp = Coll.CreateBstrFuncData("50", mvarMacSn, CountTmp)
                            ' The serial path passes the port string with its first three
                            ' characters removed.
                            tmpModRecordsInfo = Coll.GetAndSendInfo(Mid(mvarPort, 4), ResultTmp)
                            If Coll.ErrCode = 0 Then
                                If Not tmpModRecordsInfo = "" Then
                                    ' The reply is converted by KQGetModRecordRunInfo and split on
                                    ' single spaces. Each piece is one fixed-layout record that
                                    ' CollectCardRecords parses.
                                    tmpRecords = Split(Coll.KQGetModRecordRunInfo(tmpModRecordsInfo), " ")
                                    str2 = CollectCardRecords(tmpRecords, mvarMacSn)
                                    ' "OK" and "采集成功" both count as success and add nothing. Any
                                    ' other text, including an empty result from a failed save, is
                                    ' appended as it is.
                                    If str2 <> "OK" And str2 <> "采集成功" Then str3 = str3 & str2
                                Else
                                    str3 = str3 & "设备没有反馈信息"
                                End If
                            Else
                                str3 = str3 & Coll.ErrCode
                            End If
                        Next
                    End If
                Case "2-TCP/IP通讯方式"
                    Dim Count As Long, ModCount As Long, CountTmp As Long

                    Count = clsC.GetDeviceTotalCounts(mvarID, mvarMacSn, mvarConnType, mvarPort, mvarIP)

                    If Count = 0 Then
                        str3 = "没有数据"
                    Else
                        If Count Mod 51 = 0 Then
                            ModCount = Count \ 51
                        Else
                            ModCount = Count \ 51 + 1
                        End If

                        For CountTmp = 0 To ModCount - 1
                            Coll = New ECardDerviceSDKMJ.pubOpterDerviceKQ()
                            ResultTmp = Coll.CreateBstrFuncData("50", mvarMacSn, CountTmp)
                            ' Same block loop as the serial case. Only the transport differs: IP
                            ' and the full port string go to the TCP call.
                            tmpModRecordsInfo = Coll.GetAndSendTcpData(mvarIP, mvarPort, ResultTmp)
                            If Coll.ErrCode = 0 Then
                                If Not tmpModRecordsInfo = "" Then
                                    tmpRecords = Split(Coll.KQGetModRecordRunInfo(tmpModRecordsInfo), " ")
                                    str2 = CollectCardRecords(tmpRecords, mvarMacSn)
                                    If str2 <> "OK" And str2 <> "采集成功" Then str3 = str3 & str2
                                Else
                                    str3 = str3 & "设备没有反馈信息"
                                End If

                            Else
                                str3 = str3 & Coll.ErrCode
                            End If
                        Next
                    End If

                Case "3-.Net通讯方式"
                    Dim Count As Long, ModCount As Long, CountTmp As Long

                    Count = clsC.GetDeviceTotalCounts(mvarID, mvarMacSn, mvarConnType, mvarPort, mvarIP)

                    If Count = 0 Then
                        str3 = "没有数据"
                    Else
                        If Count Mod 51 = 0 Then
                            ModCount = Count \ 51
                        Else
                            ModCount = Count \ 51 + 1
                        End If

                        For CountTmp = 0 To ModCount - 1
                            Coll = New ECardDerviceSDKMJ.pubOpterDerviceKQ()
                            ResultTmp = Coll.CreateBstrFuncData("50", mvarMacSn, CountTmp)
                            ' Same block loop again, using the .Net send call with IP and port.
                            tmpModRecordsInfo = Coll.GetAndSendNetData(mvarIP, mvarPort, ResultTmp)
                            If Coll.ErrCode = 0 Then
                                If Not tmpModRecordsInfo = "" Then
                                    tmpRecords = Split(Coll.KQGetModRecordRunInfo(tmpModRecordsInfo), " ")
                                    str2 = CollectCardRecords(tmpRecords, mvarMacSn)
                                    If str2 <> "OK" And str2 <> "采集成功" Then str3 = str3 & str2
                                Else
                                    str3 = str3 & "设备没有反馈信息"
                                End If
                            Else
                                str3 = str3 & Coll.ErrCode
                            End If
                        Next
                    End If
            End Select
            ' The event carries str3. It holds "没有数据" when the clock reports no records, and one
            ' "设备没有反馈信息" for each block with an empty reply. It is empty when every block
            ' answered. Nonzero ErrCodes and per-block error text from str2 are appended too.
            RaiseEvent ProcessComplete_Collect(str3, intThreadid)
        Catch ex As Exception
            ' The exception text replaces the collected str3. Blocks handled before the error have
            ' already been saved.
            RaiseEvent ProcessComplete_Collect(ex.ToString, intThreadid)
        End Try
        Coll = Nothing
        clsC = Nothing
    End Sub
    ''' <summary>
    ''' Parses record strings, checks their timestamps and saves each valid record. It returns
    ''' "采集成功" when nothing is saved and nothing fails, the last SaveECardrecords result when all
    ''' goes well, or the accumulated error text when any record fails.
    ''' </summary>
    Function CollectCardRecords(ByVal strRecords() As String, ByVal strMacSn As String) As String


        Dim strRecord As String
        Dim lngCount As Long
        Dim intMonth As Integer
        Dim intDay As Integer
        Dim intHour As Integer
        Dim intMin As Integer
        Dim intSec As Integer
        Dim intTmp As Integer
        Dim strCardNo As String = ""
        Dim strTemp As String
        Dim mDateTime, strDateTime, strTimeSn As String 'strDateTime  2003-03-18 20:13:19
        Dim mFlag As String
        Dim strMsg As String = "采集成功"
        Dim mSn, StrErr As String
        StrErr = ""
        strDateTime = ""
        strTimeSn = ""
        mFlag = ""
        mDateTime = ""
        mSn = ""

        Try
            ' The loop stops at UBound - 1, so the last element of the array is never read. For a
            ' three-element array only indices 0 and 1 are handled.
            For lngCount = 0 To UBound(strRecords) - 1
                ' Entries equal to this 20-character F pattern are skipped without saving and
                ' without error text.
                If strRecords(lngCount) <> "FFFFFFFFFFFFFFFFFFFF" Then
                    ' Layout by character position: 1-8 card number, 9-10 flag, 11-14 year, 15-16
                    ' month, 17-18 day, 19-20 hour, 21-22 minute, 23-24 second. The time parts are
                    ' joined into yyyy-MM-dd HH:mm:ss form.
                    strCardNo = Mid(strRecords(lngCount), 1, 8)
                    mFlag = Mid(strRecords(lngCount), 9, 2)

                    strDateTime = Mid(strRecords(lngCount), 11, 4) & "-" & Mid(strRecords(lngCount), 15, 2) & "-" & Mid(strRecords(lngCount), 17, 2) & " " & Mid(strRecords(lngCount), 19, 2) & ":" & Mid(strRecords(lngCount), 21, 2) & ":" & Mid(strRecords(lngCount), 23, 2)
                    mDateTime = strDateTime
                    ' The shared status text is updated before the date check, so it also shows
                    ' records that are then rejected.
                    pub_collectStatus_msg = strCardNo & "  " & "时间:" & mDateTime & "   " & "设备:" & strMacSn
                    ' A timestamp that IsDate rejects is not saved. Its card number and text are
                    ' added to StrErr instead, and the loop goes on.
                    If IsDate(mDateTime) Then
                        ' strMsg is overwritten on each save, so only the last record's result
                        ' survives, unless StrErr later replaces it.
                        strMsg = SaveECardrecords(strCardNo, mDateTime, mFlag, strMacSn, 1)
                    Else
                        StrErr = StrErr & strCardNo & "  " & mDateTime & " 不是日期格式"
                    End If

                End If
            Next
        Catch ex As Exception
            ' An exception ends the loop. Records saved before it stay saved, and the exception
            ' text joins StrErr.
            StrErr = StrErr & ex.ToString
        End Try

        ' Any error text takes precedence over the save result.
        If Len(StrErr) > 0 Then
            strMsg = StrErr
        End If
        Return strMsg

    End Function
    ''' <summary>
    ''' Saves every row of m_CustDs through SaveECardrecords. The event reports only the last row's
    ''' result, or "" when the table has no rows.
    ''' </summary>
    Sub ProcessCollectCustomerData()
        Dim Ds As DataSet = m_CustDs
        Dim iRow As Integer
        Dim strCardNo As String
        Dim dtDatetime, strFlag As String
        Dim iFlag As Integer
        Dim strSn As String
        Dim rstResult As String
        Dim intThreadid As Integer = Val(m_ThreadId)
        Dim intCount As Integer
        Dim StrErr As String
        ' This runs before the Try, so a missing DataSet or table throws to the caller and no
        ' event is raised. With zero rows intCount is -1 and the loop body never runs.
        intCount = Ds.Tables(0).Rows.Count - 1
        iRow = 0
        strCardNo = ""
        dtDatetime = ""
        strFlag = ""
        strSn = ""
        iFlag = 0
        rstResult = ""

        Try

            ThreadIsBegin(intThreadid) = True
            For iRow = 0 To intCount
                ' Appending "" turns a DBNull field into an empty string instead of failing.
                strCardNo = Ds.Tables(0).Rows(iRow).Item("cardno") & ""
                dtDatetime = Ds.Tables(0).Rows(iRow).Item("cardtime") & ""
                strFlag = Ds.Tables(0).Rows(iRow).Item("flag") & ""
                strSn = Ds.Tables(0).Rows(iRow).Item("sn") & ""
                ' A missing or non-numeric iscardno gives 0 through Val.
                iFlag = Val(Ds.Tables(0).Rows(iRow).Item("iscardno") & "")
                pub_collectStatus_msg = "正在处理ID号:" & strCardNo & "  日期:" & dtDatetime & " 的数据，请稍候....." & iFlag
                ' Each row's result overwrites the previous one, so a failure on an earlier row is
                ' not reported if the last row succeeds.
                rstResult = SaveECardrecords(strCardNo, dtDatetime, strFlag, strSn, iFlag)

            Next
            RaiseEvent ProcessComplete_CollectCustomer(rstResult, intThreadid)
        Catch ex As Exception
            RaiseEvent ProcessComplete_CollectCustomer(ex.ToString, intThreadid)
        End Try

    End Sub

    ''' <summary>
    ''' Wraps one record in a single-row DataSet and passes it to UpdateRecords in
    ''' updateservice.dll, loaded by reflection. It returns "OK" when the reply starts with "OK",
    ''' otherwise the reply text, or "" when the call throws before returning.
    ''' </summary>
    Public Function SaveECardrecords(ByVal mCardNo As String, ByVal mDateTime As String, ByVal mFlag As String, ByVal mSn As String, ByVal isCardNo As Integer) As String
        Dim dsCheck As DataSet
        Dim u_ok As Boolean = False
        Dim tbListing As DataTable
        Dim colListing As DataColumn
        Dim rowListing As DataRow
        Dim args() As Object
        Dim ResultMsg As String = ""
        Dim rowcount As Integer = 0

        dsCheck = New DataSet
        ' The table name "Ecard" matches the s1 argument passed to the service below.
        tbListing = dsCheck.Tables.Add("Ecard")

        colListing = New DataColumn("cardno", GetType(String))
        tbListing.Columns.Add(colListing)

        colListing = New DataColumn("cardtime", GetType(String))
        tbListing.Columns.Add(colListing)
        colListing = New DataColumn("flag", GetType(String))
        tbListing.Columns.Add(colListing)
        colListing = New DataColumn("sn", GetType(String))
        tbListing.Columns.Add(colListing)
        ' ProcessCollectData's path always passes 1 here, while the customer path passes the row's
        ' iscardno value.
        colListing = New DataColumn("isCardNo", GetType(Integer))
        tbListing.Columns.Add(colListing)


        rowListing = tbListing.NewRow

        rowListing.Item(0) = mCardNo
        rowListing.Item(1) = mDateTime
        rowListing.Item(2) = mFlag
        rowListing.Item(3) = mSn
        rowListing.Item(4) = isCardNo
        tbListing.Rows.Add(rowListing)

        Dim s1 As String
        Dim DllStr As String
        Dim objApp As System.Reflection.Assembly
        Dim myType As Type
        Dim myInstance As Object
        Dim myMethodName As System.Reflection.MethodInfo

        Try
            s1 = "Ecard"

            DllStr = pub_DllPath & "updateservice.dll"
            ' The assembly is loaded from pub_DllPath on every call, and the type and method are
            ' looked up again each time.
            objApp = System.Reflection.Assembly.LoadFrom(DllStr)

            ' The type name has no namespace, so the assembly must expose UpdateData under exactly
            ' that name.
            myType = objApp.GetType("UpdateData")
            myInstance = Activator.CreateInstance(myType)
            myMethodName = myType.GetMethod("UpdateRecords")

            ' The order must match UpdateRecords' parameters: user name, password, table name,
            ' then the DataSet.
            args = New Object() {pub_UserName, pub_Password, s1, dsCheck}
            ResultMsg = myMethodName.Invoke(myInstance, args)
            ' Only the first two characters are checked, so a reply such as "OK, 1 row" is reduced
            ' to plain "OK".
            If Mid(ResultMsg, 1, 2) = "OK" Then
                u_ok = True
                ResultMsg = "OK"
            Else
                u_ok = False
                ' A non-OK reply is shown in a message box and also returned, so callers treat it
                ' as error text.
                MsgBox(ResultMsg, MsgBoxStyle.Information, "信息提示")
            End If

        Catch ex As Exception
            ' ResultMsg keeps whatever it held when the exception occurred, which is "" if the
            ' call never returned.
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")

        End Try

        ' The DataSet is disposed here whether or not the update succeeded.
        tbListing.Dispose()
        dsCheck.Dispose()
        dsCheck = Nothing
        Return ResultMsg

    End Function
    ''' <summary>
    ''' Sends code "4E" for the configured device and raises ProcessComplete_DeleteData with
    ''' "删除设备记录成功", "设备没有反馈信息", the SDK error code, or the exception text.
    ''' </summary>
    Sub ProcessDeleteData()
        Dim Coll As New ECardDerviceSDKMJ.pubOpterDerviceKQ
        Dim mvarID As String = m_StrId
        Dim mvarMacSn As String = m_MacSn
        Dim mvarConnType As String = m_ConnType
        Dim mvarPort As String = m_Port
        Dim mvarIP As String = m_IP

        Dim mvarResult As String = ""
        Dim mvarPrompt As String = "", Result As String = ""
        Dim flag As Boolean = False
        Dim Count As Long = 0
        Dim clsC As New clsEcardDevice
        Dim intThreadid As Integer = Val(m_ThreadId)
        Try
            ThreadIsBegin(intThreadid) = True
            Select Case mvarConnType
                Case "1-232/485通讯方式"

                    pub_collectStatus_msg = "正在删除设备：" & mvarMacSn & "号卡钟数据，共:" & Count & "条记录，请稍候....."
                    Coll = New ECardDerviceSDKMJ.pubOpterDerviceKQ()
                    ' Unlike collection, this request has no block index, so one request covers
                    ' the whole device.
                    Result = Coll.CreateBstrFuncData("4E", mvarMacSn)
                    mvarPrompt = Coll.GetAndSendInfo(Mid(mvarPort, 4), Result)

                    ' The result is judged the same way as a collection block: ErrCode first, then
                    ' whether any reply text came back.
                    If Coll.ErrCode = 0 Then
                        If mvarPrompt <> "" Then
                            mvarResult = "删除设备记录成功"

                        Else
                            mvarResult = "设备没有反馈信息"
                        End If
                    Else
                        mvarResult = Coll.ErrCode
                    End If
                Case "2-TCP/IP通讯方式"
                    pub_collectStatus_msg = "开始统计设备总记录，请稍候....."
                    ' Only the TCP case queries the record total first and writes the outcome to
                    ' pub_collectStatus_msg after the send.
                    Count = clsC.GetDeviceTotalCounts(mvarID, mvarMacSn, mvarConnType, mvarPort, mvarIP)
                    pub_collectStatus_msg = "正在删除设备：" & mvarMacSn & "号卡钟数据，共:" & Count & "条记录，请稍候....."
                    Coll = New ECardDerviceSDKMJ.pubOpterDerviceKQ()
                    Result = Coll.CreateBstrFuncData("4E", mvarMacSn)
                    mvarPrompt = Coll.GetAndSendTcpData(mvarIP, mvarPort, Result)

                    If Coll.ErrCode = 0 Then
                        If mvarPrompt <> "" Then
                            mvarResult = "删除设备记录成功"
                            pub_collectStatus_msg = "设备:" & mvarMacSn & " " & mvarResult
                        Else
                            mvarResult = "设备没有反馈信息"
                            pub_collectStatus_msg = "设备:" & mvarMacSn & " " & mvarResult
                        End If
                    Else
                        mvarResult = Coll.ErrCode
                        pub_collectStatus_msg = "设备:" & mvarMacSn & " " & mvarResult
                    End If

                Case "3-.Net通讯方式"
                    pub_collectStatus_msg = "正在删除设备：" & mvarMacSn & "号卡钟数据，共:" & Count & "条记录，请稍候....."
                    Coll = New ECardDerviceSDKMJ.pubOpterDerviceKQ()
                    Result = Coll.CreateBstrFuncData("4E", mvarMacSn)
                    mvarPrompt = Coll.GetAndSendNetData(mvarIP, mvarPort, Result)

                    If Coll.ErrCode = 0 Then
                        If mvarPrompt <> "" Then
                            mvarResult = "删除设备记录成功"
                        Else
                            mvarResult = "设备没有反馈信息"
                        End If
                    Else
                        mvarResult = Coll.ErrCode
                    End If
            End Select
            ' A connection type that matches no case leaves mvarResult empty, so the event carries
            ' "".
            RaiseEvent ProcessComplete_DeleteData(mvarResult, intThreadid)
        Catch ex As Exception
            RaiseEvent ProcessComplete_DeleteData(ex.ToString, intThreadid)
        End Try
        clsC = Nothing
        Coll = Nothing
    End Sub

End Class
