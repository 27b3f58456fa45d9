''' <summary>
''' Keeps a table of attendance terminals (KQ_MacInfo) in a local Access database and sends commands
''' to those terminals through the ECardDerviceSDKMJ COM object. Each device operation picks a
''' transport from a connection-type string: "1-232/485通讯方式" (serial), "2-TCP/IP通讯方式" or
''' "3-.Net通讯方式". It then builds a frame with CreateBstrFuncData and judges the outcome first by
''' ErrCode and then by whether the reply is non-empty. Discovery runs SearchLocalDevice →
''' InsertMacFind → UpdateECardDevice → CheckSnIsExist, and RegEcard reads a device's transport
''' settings back from the same table through GetCardDeviceDatabase. Each database method opens its
''' own connection from eCardConnStr and closes it in Finally, so no connection is shared between
''' calls.
''' </summary>
Public Class clsEcardDevice
    ''' <summary>
    ''' Set once in New and read by every database method; declared without a type, so it holds the
    ''' string as Object.
    ''' </summary>
    Dim eCardConnStr


    ' kernel32 is not here; the tick count comes from the runtime.
    Private Function GetTickCount() As Integer
        ' Environment.TickCount gives milliseconds since system start as an Integer and wraps to a
        ' negative value after about 24.9 days of uptime.
        Return Environment.TickCount
    End Function

    Public Sub New()
        ' pub_DllPath is joined directly to the file name, so it must already end with a path
        ' separator for the Jet OLE DB 4.0 provider to find EcardDeviceDataBase.mdb.
        eCardConnStr = "Provider=Microsoft.Jet.Oledb.4.0;Data Source=" & pub_DllPath & "EcardDeviceDataBase.mdb"
    End Sub

    ''' <summary>
    ''' Runs a SELECT assembled from raw text pieces and returns whatever DataSet was filled; on a
    ''' query error it shows the exception and returns an empty DataSet, so callers check
    ''' Tables.Count before reading.
    ''' </summary>
    Public Function GetCardDeviceDatabase(ByVal tbName As String, ByVal SQLStr As String, ByVal WhereStr As String, ByVal OrderKey As String) As DataSet
        Dim eCardConn As New OleDb.OleDbConnection
        eCardConn.ConnectionString = eCardConnStr
        ' Open sits outside the Try, so a missing database file or provider raises to the caller
        ' instead of reaching the MsgBox handler.
        eCardConn.Open()

        Dim ds As New DataSet

        Dim eCardCmd As New OleDb.OleDbCommand
        eCardCmd.Connection = eCardConn
        eCardCmd.CommandType = CommandType.Text
        ' "where" and "order by" are always appended, so WhereStr and OrderKey must both be
        ' non-empty valid SQL fragments, e.g. RegEcard passes "vmacsn='X'" and "cid".
        eCardCmd.CommandText = "select " & SQLStr & " from " & tbName & "  where " & WhereStr & " order by " & OrderKey & ""
        Try
            Dim eCardDa As New OleDb.OleDbDataAdapter
            eCardDa.SelectCommand = eCardCmd
            eCardDa.Fill(ds)
            eCardDa.Dispose()
            eCardCmd.Parameters.Clear()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            eCardCmd.Dispose()
            eCardConn.Close()
        End Try
        Return ds
    End Function

    '开始下传消息
    Public Function SetDeviceMessage(ByVal strId As String, ByVal strMacSn As String, ByVal strConnType As String, _
    ByVal strPort As String, ByVal strIp As String, ByVal strMessage As String) As String
        ' A new SDK object is made per call, so ErrCode reflects only this call's send.
        Dim EcardDeviceKQ As ECardDerviceSDKMJ.pubOpterDerviceKQ
        EcardDeviceKQ = New ECardDerviceSDKMJ.pubOpterDerviceKQClass
        Dim CreateBstrFuncData, RetBstrMessage, strResult As String
        CreateBstrFuncData = ""
        RetBstrMessage = ""
        strResult = ""
        Try
            ' A connection type matching none of the three strings falls through every case and
            ' returns an empty string.
            Select Case strConnType
                Case "1-232/485通讯方式"
                    ' Command code "4A" carries strMessage; ChangeMacIP reuses the same code with
                    ' network values and a final argument of 0 instead of 1.
                    CreateBstrFuncData = EcardDeviceKQ.CreateBstrFuncData("4A", strMacSn, strMessage, , , , , 1)
                    ' Mid takes the port text from its fourth character on, so a stored "COM3"
                    ' sends "3" to GetAndSendInfo.
                    RetBstrMessage = EcardDeviceKQ.GetAndSendInfo(Mid(strPort, 4), CreateBstrFuncData)
                    If EcardDeviceKQ.ErrCode = 0 Then
                        If RetBstrMessage <> "" Then
                            strResult = "下传消息成功"
                        Else
                            strResult = "设备没有反馈信息"
                        End If
                    Else
                        ' A non-zero ErrCode is returned as its number in text; the check after
                        ' the Select turns "2" into "无法连接设备" (cannot connect to the device).
                        strResult = EcardDeviceKQ.ErrCode
                    End If
                Case "2-TCP/IP通讯方式"
                    CreateBstrFuncData = EcardDeviceKQ.CreateBstrFuncData("4A", strMacSn, strMessage, , , , , 1)
                    RetBstrMessage = EcardDeviceKQ.GetAndSendTcpData(strIp, strPort, CreateBstrFuncData)
                    If EcardDeviceKQ.ErrCode = 0 Then
                        If RetBstrMessage <> "" Then
                            strResult = "下传消息成功"
                        Else
                            strResult = "设备没有反馈信息"
                        End If
                    Else
                        strResult = EcardDeviceKQ.ErrCode
                    End If
                Case "3-.Net通讯方式"
                    CreateBstrFuncData = EcardDeviceKQ.CreateBstrFuncData("4A", strMacSn, strMessage, , , , , 1)
                    RetBstrMessage = EcardDeviceKQ.GetAndSendNetData(strIp, strPort, CreateBstrFuncData)
                    If EcardDeviceKQ.ErrCode = 0 Then
                        If RetBstrMessage <> "" Then
                            strResult = "下传消息成功"
                        Else
                            strResult = "设备没有反馈信息"
                        End If
                    Else
                        strResult = EcardDeviceKQ.ErrCode
                    End If
            End Select


        Catch ex As Exception
            strResult = ex.ToString
        End Try
        ' The "2" mapping is applied after the Try, so it covers ErrCode results from all three
        ' transports.
        If strResult = "2" Then
            strResult = "无法连接设备"
        End If
        Return strResult
    End Function


    '开始搜索本机能找到的所有一体机终端
    Public Function SearchLocalDevice(ByVal strSend As System.Windows.Forms.TextBox, ByVal strReceive As System.Windows.Forms.TextBox) As String
        Dim TbStartTime, UseTime As Long
        Dim ls_return As String
        Dim EcardDeviceKQ As ECardDerviceSDKMJ.pubOpterDerviceKQClass
        ls_return = ""
        EcardDeviceKQ = New ECardDerviceSDKMJ.pubOpterDerviceKQClass
        Dim CreateBstrFuncData As String
        ' Command code "49" is built with no device serial, since it goes out as a broadcast
        ' rather than to one terminal.
        CreateBstrFuncData = EcardDeviceKQ.CreateBstrFuncData("49", , , , , , , , , , , , , , 0)
        strSend.Text = strSend.Text & CreateBstrFuncData & vbCrLf
        Dim isFound As Boolean
        isFound = EcardDeviceKQ.IpFindDervice("255.255.255.255", 60000, CreateBstrFuncData, "", 1)
        TbStartTime = 500
        UseTime = GetTickCount()
        If EcardDeviceKQ.getIPInfo = "" Then
            MsgBox("未找到TCP设备", MsgBoxStyle.Exclamation, "出错啦")
        Else
            strReceive.Text = "搜索到局域网所有IP信息:"
            strReceive.Text = strReceive.Text & EcardDeviceKQ.getIPInfo
            ' getIPInfo is read again here, so the text shown and the text stored come from the
            ' same SDK property.
            InsertMacFind(EcardDeviceKQ.getIPInfo) '将搜索到的信息添加到数据库
        End If

        Return ls_return
    End Function

    '修改IP等信息
    Public Function ChangeMacIP(ByVal MacSn As String, ByVal MacIp As String, ByVal MacWG As String, ByVal MacZW As String, ByVal MacPort As String, ByVal MacConnType As String) As String
        Dim EcardDeviceKQ As ECardDerviceSDKMJ.pubOpterDerviceKQClass
        EcardDeviceKQ = New ECardDerviceSDKMJ.pubOpterDerviceKQClass
        Dim RetBstrMessage, CreateBstrFuncData, strChangeMacIpResult As String
        strChangeMacIpResult = ""
        Try
            Select Case MacConnType
                Case "1-232/485通讯方式"
                    ChangeMacIP = ""
                    Exit Function

                Case "2-TCP/IP通讯方式"
                    EcardDeviceKQ = New ECardDerviceSDKMJ.pubOpterDerviceKQClass
                    CreateBstrFuncData = EcardDeviceKQ.CreateBstrFuncData("4A", MacSn, MacIp, MacWG, MacZW, MacPort, , 0)
                    ' Sent as a broadcast with final argument 0, so it reaches the device by
                    ' serial number even when its current IP is unknown.
                    RetBstrMessage = EcardDeviceKQ.IpFindDervice("255.255.255.255", 60000, CreateBstrFuncData, "", 0)
                    ' Success is judged by GetbUpdateIp, not by ErrCode; on success the device's
                    ' reply text is returned as the result.
                    If EcardDeviceKQ.GetbUpdateIp = True Then
                        strChangeMacIpResult = RetBstrMessage
                    Else
                        strChangeMacIpResult = "修改IP信息失败"
                    End If
                Case "3-.Net通讯方式"
                    ChangeMacIP = ""
                    Exit Function

            End Select
        Catch ex As Exception
            strChangeMacIpResult = ex.ToString
        End Try
        EcardDeviceKQ = Nothing
        Return strChangeMacIpResult
    End Function

    '将搜索到的设备添加到库就的设备表中
    Private Sub InsertMacFind(ByVal strIPInfo As String)
        ' Every device found by broadcast is stored under the TCP/IP type, so later calls for it
        ' take the GetAndSendTcpData path.
        Dim MacCType As String = "2-TCP/IP通讯方式"
        Dim EcMacInfo() As String
        Dim iCount As Integer
        Dim ip, port, sn, WG, ZW As String
        Dim strReturn As String = ""
        If strIPInfo = "" Then
            Exit Sub
        End If
        ' Drops the final two characters, the trailing vbCrLf, so Split yields no empty last
        ' entry; with "A B C D E" & vbCrLf one line remains.
        strIPInfo = Microsoft.VisualBasic.Left(strIPInfo, Microsoft.VisualBasic.Len(strIPInfo) - 2)

        EcMacInfo = Microsoft.VisualBasic.Split(strIPInfo, vbCrLf)

        Dim strs() As String
        For iCount = 0 To UBound(EcMacInfo)
            ' A line with fewer than five fields raises an index exception here, which this method
            ' does not catch.
            strs = Microsoft.VisualBasic.Split(EcMacInfo(iCount), " ")
            sn = strs(0)
            ip = strs(1)
            WG = strs(2)
            ZW = strs(3)
            port = strs(4)
            ' WG and ZW are passed on, but UpdateECardDevice writes only the connection type,
            ' port, IP and serial; a failure is shown per device and the loop goes on.
            strReturn = UpdateECardDevice(sn, ip, WG, ZW, port, MacCType)
            If strReturn <> "OK" Then
                MsgBox(strReturn)
            End If
        Next

    End Sub

    '修改或添加考勤机信息
    Public Function UpdateECardDevice(ByVal MacSn As String, ByVal MacIp As String, ByVal MacWG As String, ByVal MacZW As String, ByVal MacPort As String, ByVal MacConnType As String) As String
        Dim strUpDate, strResult As String
        ' Placeholders are listed in the order conntype, com, ip, macsn; OLE DB binds parameters
        ' by position, so both statements keep that order to match the Add calls below.
        strUpDate = "insert into KQ_MacInfo(iConntype,vCoM,VIP,vMacSn) values(@conntype,@com,@ip,@macsn)"
        strResult = ""
        ' If the existence check itself fails it returns False, and an insert is tried instead of
        ' an update.
        If CheckSnIsExist(MacSn) = True Then
            strUpDate = "update KQ_MacInfo set iConnType=@conntype,vCom=@com,VIP=@ip where vmacSn=@macsn"
        End If
        Dim eCardConn As New OleDb.OleDbConnection
        eCardConn.ConnectionString = eCardConnStr
        eCardConn.Open()

        Dim eCardCmd As New OleDb.OleDbCommand
        eCardCmd.Connection = eCardConn
        eCardCmd.CommandType = CommandType.Text
        eCardCmd.CommandText = strUpDate
        Try
            eCardCmd.Parameters.Add("@conntype", OleDb.OleDbType.VarChar, 20).Value = MacConnType
            eCardCmd.Parameters.Add("@com", OleDb.OleDbType.VarChar, 8).Value = MacPort
            eCardCmd.Parameters.Add("@ip", OleDb.OleDbType.VarChar, 15).Value = MacIp
            ' vMacSn is the match key; the update rewrites type, port and IP for that serial and
            ' leaves the serial unchanged.
            eCardCmd.Parameters.Add("@macsn", OleDb.OleDbType.VarChar, 12).Value = MacSn
            eCardCmd.ExecuteNonQuery()
            strResult = "OK"
        Catch ex As Exception
            strResult = ex.ToString
        Finally
            eCardCmd.Parameters.Clear()
            eCardCmd.Dispose()
            eCardConn.Close()

        End Try
        Return strResult

    End Function

    '判断考勤机(网卡地址)是否存在
    '验证需要删除的目标设备是否在系统库中存在
    Public Function CheckSnIsExist(ByVal MacSn As String) As Boolean
        Dim blnReturn As Boolean = False
        Dim ds As New DataSet
        Dim strSql As String
        strSql = "select vMacSn from KQ_MacInfo where vmacsn=@macsn"
        Dim eCardConn As New OleDb.OleDbConnection
        eCardConn.ConnectionString = eCardConnStr
        eCardConn.Open()

        Dim eCardCmd As New OleDb.OleDbCommand
        eCardCmd.Connection = eCardConn
        eCardCmd.CommandType = CommandType.Text
        eCardCmd.CommandText = strSql
        Try
            ' Serial matching is by exact value through a parameter, so no quoting of MacSn is
            ' needed.
            eCardCmd.Parameters.Add("@macsn", OleDb.OleDbType.VarChar, 20).Value = MacSn
            Dim alRd As OleDb.OleDbDataReader
            alRd = eCardCmd.ExecuteReader()
            If alRd.Read = True Then         '判断是否存在指定的考勤终端
                blnReturn = True
            End If
        Catch ex As Exception
            blnReturn = False
        Finally
            eCardCmd.Parameters.Clear()
            eCardCmd.Dispose()
            eCardConn.Close()
        End Try
        Return blnReturn
    End Function

    '删除设备信息
    Public Function DeleteEcardDevice(ByVal MacSn As String) As Boolean
        Dim blnReturn As Boolean = False
        Dim ds As New DataSet
        Dim strSql As String
        strSql = "delete from  KQ_MacInfo where vmacsn=@macsn"
        Dim eCardConn As New OleDb.OleDbConnection
        eCardConn.ConnectionString = eCardConnStr
        eCardConn.Open()

        Dim eCardCmd As New OleDb.OleDbCommand
        eCardCmd.Connection = eCardConn
        eCardCmd.CommandType = CommandType.Text
        eCardCmd.CommandText = strSql
        Try
            eCardCmd.Parameters.Add("@macsn", OleDb.OleDbType.VarChar, 20).Value = MacSn
            eCardCmd.ExecuteNonQuery()
            blnReturn = True
        Catch ex As Exception
            blnReturn = False
            MsgBox(ex.ToString)
        Finally
            eCardCmd.Parameters.Clear()
            eCardCmd.Dispose()
            eCardConn.Close()
        End Try
        Return blnReturn
    End Function
    '设置设备的时间
    Public Function SetDeviceTime(ByVal strId As String, ByVal strMacSn As String, ByVal strConnType As String, _
    ByVal strPort As String, ByVal strIp As String) As String
        Dim EcardDeviceKQ As ECardDerviceSDKMJ.pubOpterDerviceKQ
        EcardDeviceKQ = New ECardDerviceSDKMJ.pubOpterDerviceKQClass
        Dim CreateBstrFuncData, RetBstrMessage, strResult As String
        CreateBstrFuncData = ""
        RetBstrMessage = ""
        strResult = ""
        Select Case strConnType
            Case "1-232/485通讯方式"
                EcardDeviceKQ = New ECardDerviceSDKMJ.pubOpterDerviceKQClass
                ' Each case makes a fresh SDK object, replacing the one made above, so ErrCode
                ' reflects only this send.
                CreateBstrFuncData = EcardDeviceKQ.CreateBstrFuncData("41", strMacSn)
                RetBstrMessage = EcardDeviceKQ.GetAndSendInfo(Mid(strPort, 4), CreateBstrFuncData)
                If EcardDeviceKQ.ErrCode = 0 Then
                    If RetBstrMessage <> "" Then
                        strResult = "同步时间成功"
                    Else
                        strResult = "设备没有反馈信息"
                    End If
                Else
                    strResult = EcardDeviceKQ.ErrCode
                End If
            Case "2-TCP/IP通讯方式"
                EcardDeviceKQ = New ECardDerviceSDKMJ.pubOpterDerviceKQClass
                CreateBstrFuncData = EcardDeviceKQ.CreateBstrFuncData("41", strMacSn)
                RetBstrMessage = EcardDeviceKQ.GetAndSendTcpData(strIp, strPort, CreateBstrFuncData)
                If EcardDeviceKQ.ErrCode = 0 Then
                    If RetBstrMessage <> "" Then
                        strResult = "同步时间成功"
                    Else
                        strResult = "设备没有反馈信息"
                    End If
                Else
                    strResult = EcardDeviceKQ.ErrCode
                End If
            Case "3-.Net通讯方式"
                EcardDeviceKQ = New ECardDerviceSDKMJ.pubOpterDerviceKQClass
                CreateBstrFuncData = EcardDeviceKQ.CreateBstrFuncData("41", strMacSn)
                RetBstrMessage = EcardDeviceKQ.GetAndSendNetData(strIp, strPort, CreateBstrFuncData)
                If EcardDeviceKQ.ErrCode = 0 Then
                    If RetBstrMessage <> "" Then
                        strResult = "同步时间成功"
                    Else
                        strResult = "设备没有反馈信息"
                    End If
                Else
                    strResult = EcardDeviceKQ.ErrCode
                End If
        End Select
        If strResult = "2" Then
            ' "同步时间成功" (time sync succeeded) is returned only when ErrCode is 0 and the reply is
            ' non-empty.
            strResult = "无法连接设备"
        End If
        Return strResult
    End Function

    '获取一个设备的所有考勤记录数
    Public Function GetDeviceTotalCounts(ByVal strId As String, ByVal strMacSn As String, ByVal strConnType As String, _
    ByVal strPort As String, ByVal strIp As String) As Long
        Dim EcardDeviceKQ As ECardDerviceSDKMJ.pubOpterDerviceKQ
        Dim CreateBstrFuncData, strReault, RetBstrMessage As String
        Dim DeviceTotalCount As Long = 0
        EcardDeviceKQ = New ECardDerviceSDKMJ.pubOpterDerviceKQClass
        RetBstrMessage = ""
        strReault = ""
        CreateBstrFuncData = ""
        Try
            Select Case strConnType
                Case "1-232/485通讯方式"
                    CreateBstrFuncData = EcardDeviceKQ.CreateBstrFuncData("40", strMacSn)
                    RetBstrMessage = EcardDeviceKQ.GetAndSendInfo(Mid(strPort, 4), CreateBstrFuncData)
                    If EcardDeviceKQ.ErrCode = 0 Then
                        If RetBstrMessage <> "" Then
                            ' KQGetCountRecordsFromRunInfo parses the count out of the raw reply
                            ' text; it runs only when ErrCode is 0 and a reply came back.
                            DeviceTotalCount = EcardDeviceKQ.KQGetCountRecordsFromRunInfo(RetBstrMessage)
                        Else
                            strReault = "设备没有反馈信息"
                        End If
                    Else
                        strReault = EcardDeviceKQ.ErrCode
                    End If
                Case "2-TCP/IP通讯方式"
                    CreateBstrFuncData = EcardDeviceKQ.CreateBstrFuncData("40", strMacSn)
                    RetBstrMessage = EcardDeviceKQ.GetAndSendTcpData(strIp, strPort, CreateBstrFuncData)
                    If EcardDeviceKQ.ErrCode = 0 Then

                        If RetBstrMessage <> "" Then
                            DeviceTotalCount = EcardDeviceKQ.KQGetCountRecordsFromRunInfo(RetBstrMessage)
                        Else
                            strReault = "设备没有反馈信息"
                        End If
                    Else
                        strReault = EcardDeviceKQ.ErrCode
                    End If

                Case "3-.Net通讯方式"
                    CreateBstrFuncData = EcardDeviceKQ.CreateBstrFuncData("40", strMacSn)
                    RetBstrMessage = EcardDeviceKQ.GetAndSendNetData(strIp, strPort, CreateBstrFuncData)
                    If EcardDeviceKQ.ErrCode = 0 Then
                        If RetBstrMessage <> "" Then
                            DeviceTotalCount = EcardDeviceKQ.KQGetCountRecordsFromRunInfo(RetBstrMessage)
                        Else
                            strReault = "设备没有反馈信息"
                        End If
                    Else
                        strReault = EcardDeviceKQ.ErrCode
                    End If

            End Select
        Catch ex As Exception
            strReault = "统计设备总记录数时出错:" & ex.ToString
        End Try
        If strReault = "2" Then
            strReault = "无法连接设备"
        End If
        ' Any collected error text forces the count to 0, e.g. ErrCode 2 → "无法连接设备" → 0, so an
        ' unreachable device and an empty one look the same.
        If Len(strReault) > 0 Then
            DeviceTotalCount = 0
        End If
        EcardDeviceKQ = Nothing
        Return DeviceTotalCount
    End Function

    '开始批量注册到考勤机
    Public Function RegEcard(ByVal MacSn As String, ByVal regDs As DataSet) As String
        Dim EcardDeviceKQ As ECardDerviceSDKMJ.pubOpterDerviceKQ
        EcardDeviceKQ = New ECardDerviceSDKMJ.pubOpterDerviceKQClass
        Dim CreateBstrFuncData, strResult, strRegWorkNo, GetandsendInfo As String
        Dim eCard_connStr, strFields As String
        Dim macinfo As DataSet
        Dim i, imax As Integer
        Dim strworkno, strMacPort, strMacConnType, strMacIp As String
        Dim strname, StrICNo As String
        CreateBstrFuncData = ""
        GetandsendInfo = ""
        strResult = ""
        eCard_connStr = "eCardDeviceDatabase"

        macinfo = New DataSet
        i = 0
        strFields = "cid,vMacSn,iConnType,VCom,Vip"
        strMacPort = ""
        strMacConnType = ""
        strMacIp = ""
        ' The port, type and IP come from the stored device row; single quotes in MacSn are
        ' doubled so the literal stays valid inside WhereStr.
        macinfo = GetCardDeviceDatabase("KQ_MacInfo", strFields, "vmacsn='" & Replace(MacSn, "'", "''") & "'", "cid")

        ' With no matching row the type stays empty, no case matches in the loop, and every row is
        ' skipped, so the method returns an empty string.
        If macinfo.Tables.Count > 0 Then
            If macinfo.Tables(0).Rows.Count > 0 Then
                strMacPort = macinfo.Tables(0).Rows(0).Item("vCom") & ""
                strMacConnType = macinfo.Tables(0).Rows(0).Item("iConnType") & ""
                strMacIp = macinfo.Tables(0).Rows(0).Item("Vip") & ""
            End If
        End If
        strworkno = ""
        strRegWorkNo = ""
        strname = ""
        StrICNo = ""

        ' An empty regDs table gives imax = -1, so the loop does not run.
        imax = regDs.Tables(0).Rows.Count - 1
        strResult = ""
        Try
            For i = 0 To imax
                strworkno = regDs.Tables(0).Rows(i).Item("workno") & ""  '员工工号数据
                strname = regDs.Tables(0).Rows(i).Item("name") & ""
                StrICNo = regDs.Tables(0).Rows(i).Item("icid") & ""  'B08用户卡号
                Select Case strMacConnType
                    Case "1-232/485通讯方式"
                        strRegWorkNo = strworkno
                        ' The card number, work number and name go into the frame in that order
                        ' after the serial.
                        CreateBstrFuncData = EcardDeviceKQ.CreateBstrFuncData("4B", MacSn, StrICNo, strRegWorkNo, strname)
                        GetandsendInfo = EcardDeviceKQ.GetAndSendInfo(Mid(strMacPort, 4), CreateBstrFuncData)
                        If EcardDeviceKQ.ErrCode = 0 Then
                            If GetandsendInfo <> "" Then

                                strResult = strResult & strworkno & "注册成功；"
                            Else
                                strResult = strResult & strworkno & "注册设备没有反馈信息；"
                            End If
                        Else
                            ' An error entry records only the ErrCode, without the work number, so
                            ' a failed row cannot be told apart from the others in the log.
                            strResult = strResult & EcardDeviceKQ.ErrCode & "；"
                        End If
                    Case "2-TCP/IP通讯方式"
                        strRegWorkNo = strworkno
                        CreateBstrFuncData = EcardDeviceKQ.CreateBstrFuncData("4B", MacSn, StrICNo, strRegWorkNo, strname)
                        GetandsendInfo = EcardDeviceKQ.GetAndSendTcpData(strMacIp, strMacPort, CreateBstrFuncData)
                        If EcardDeviceKQ.ErrCode = 0 Then
                            If GetandsendInfo <> "" Then
                                ' Entries are appended with "；", e.g. rows 1001 (replied) and 1002
                                ' (silent) give "1001注册成功；1002注册设备没有反馈信息；".
                                strResult = strResult & strworkno & "注册成功；"
                            Else
                                strResult = strResult & strworkno & "注册设备没有反馈信息；"
                            End If
                        Else
                            strResult = strResult & EcardDeviceKQ.ErrCode & "；"
                        End If
                    Case "3-.Net通讯方式"
                        strRegWorkNo = strworkno
                        CreateBstrFuncData = EcardDeviceKQ.CreateBstrFuncData("4B", MacSn, StrICNo, strRegWorkNo, strname)
                        GetandsendInfo = EcardDeviceKQ.GetAndSendNetData(strMacIp, strMacPort, CreateBstrFuncData)
                        If EcardDeviceKQ.ErrCode = 0 Then
                            If GetandsendInfo <> "" Then
                                strResult = strResult & strworkno & "注册成功；"
                            Else
                                strResult = strResult & strworkno & "注册设备没有反馈信息；"
                            End If
                        Else
                            strResult = strResult & EcardDeviceKQ.ErrCode & "；"
                        End If
                End Select
            Next
        Catch ex As Exception
            ' An exception replaces the whole log with its text, dropping the entries for rows
            ' already sent.
            strResult = ex.ToString
        End Try
        Return strResult
    End Function

End Class
