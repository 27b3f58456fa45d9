' Lets a user manage attendance card devices: list them from the KQ_MacInfo table, add or
' re-address network devices, delete them, set their clock, send them a message and register
' employee card numbers on them. Clicking a grid row caches that device's id, serial, connection
' type, port and IP in form fields, which the record count, delete, set-time and message actions
' then read. Employee lookup runs in steps: a search dialog returns a filter through shared public
' variables, and a search assembly loaded by reflection then fills the list with
' "workno;name;icid" entries. Registration parses those entries back into a DataSet and passes it
' to the device class.
Imports System.Reflection


Public Class frmEcardDevice

    ''' <summary>
    ''' Cached from the last entered grid row by deviceGV_CellEnter; an empty value means no device
    ''' has been picked yet, and the other handlers check for that before acting.
    ''' </summary>
    Dim strPubCid As String = ""
    Dim strOldCid As String = ""
    Dim strPubMacSn As String = ""
    Dim strPubConnType As String = ""
    Dim strPubPort As String = ""
    Dim strPubIp As String = ""
    ''' <summary>
    ''' Grid index of the cached row, -1 until a cell is entered; delete uses it to remove the row
    ''' after the device is deleted.
    ''' </summary>
    Dim tbRowIndex As Integer = -1

    Private Sub frmEcardDevice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblTime.Text = ""
        ' Pre-fills the message box so the send action has default text.
        txtDeviceMsg.Text = "互存通考勤设备"
        GetDeviceList()
    End Sub

    Private Sub GetDeviceList()
        Dim ErrorString As String = "eCardDeviceDatabase"
        Try
            Dim KQds As New DataSet
            Dim bll = New clsEcardDevice
            Dim i = 0
            Dim Fields As String
            ' The aliases set the grid's column order (id, serial, connection type, port, IP),
            ' which the fixed column widths below and the cell indexes in deviceGV_CellEnter rely
            ' on.
            Fields = "cid as 序号,vMacSn as 设备号,iConnType as 通讯方式,VCom as 端口,Vip  as IP地址"
            KQds = bll.GetCardDeviceDatabase("KQ_MacInfo", Fields, "cid>0", "cid")
            If KQds.Tables.Count > 0 Then
                ' Widths are applied only when rows exist; an empty result leaves the grid bound
                ' to whatever it showed before.
                If KQds.Tables(0).Rows.Count > 0 Then
                    deviceGV.DataSource = KQds.Tables(0)
                    deviceGV.ReadOnly = True
                    deviceGV.AllowUserToAddRows = False
                    deviceGV.Columns(0).Width = 55
                    deviceGV.Columns(1).Width = 70
                    deviceGV.Columns(2).Width = 115
                    deviceGV.Columns(3).Width = 55
                    deviceGV.Columns(4).Width = 90
                End If
            End If
            KQds = Nothing
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub deviceGV_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles deviceGV.CellEnter
        Try
            ' Cell positions follow the field order in GetDeviceList, so reordering that field
            ' string changes which value lands in each cached field.
            strPubCid = deviceGV.Rows(e.RowIndex).Cells(0).Value.ToString
            strPubMacSn = deviceGV.Rows(e.RowIndex).Cells(1).Value.ToString
            strPubConnType = deviceGV.Rows(e.RowIndex).Cells(2).Value.ToString
            strPubPort = deviceGV.Rows(e.RowIndex).Cells(3).Value.ToString
            strPubIp = deviceGV.Rows(e.RowIndex).Cells(4).Value.ToString
            tbRowIndex = e.RowIndex
            txtRegMacSn.Text = strPubMacSn
            ' Runs after all five fields are set, because it passes them to the device class to
            ' get the count.
            GetTotalRecords()
            If strPubCid <> strOldCid Then
                strOldCid = strPubCid
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub GetTotalRecords()
        ' Skips the device call when no row has been cached yet.
        If Len(strPubCid) = 0 Then Exit Sub
        Dim bll = New clsEcardDevice
        Dim strRec As String = CStr(bll.GetDeviceTotalCounts(strPubCid, strPubMacSn, strPubConnType, strPubPort, strPubIp))
        bll = Nothing
        lblSnNo.Text = strPubMacSn
        ' Shows the count with a unit suffix, for example a result of 25 appears as "25条".
        lblTotalRec.Text = strRec & "条"
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim bll As New clsEcardDevice
        Dim strRec As String = bll.SearchLocalDevice(txtSend, txtReceive)
        bll = Nothing
        ' Reloads the grid after the local search so any devices it recorded appear.
        Call GetDeviceList()
    End Sub

    Private Sub btnNetMacAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNetMacAdd.Click
        If Len(txtMacSn.Text) = 0 Then
            MsgBox("请输入设备编号")
            txtMacSn.Focus()
            Exit Sub
        End If
        If Len(txtIP.Text) = 0 Then
            MsgBox("请输入广域网IP")
            txtIP.Focus()
            Exit Sub
        End If
        If Len(txtPort.Text) = 0 Then
            MsgBox("请输入设备端口")
            txtPort.Focus()
            Exit Sub
        End If
        If Len(txtMacZW.Text) = 0 Then
            MsgBox("请输入子网掩码")
            txtMacZW.Focus()
            Exit Sub
        End If
        If Len(txtMacWG.Text) = 0 Then
            MsgBox("请输入默认网关")
            txtMacWG.Focus()
            Exit Sub
        End If
        ' Every field is checked above before confirmation; the first empty one stops the add and
        ' gets focus.
        If MsgBox("确定添加广域网设备吗？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim bll As New clsEcardDevice
            Dim strMsg As String = ""
            Try
                ' A reply of exactly "OK" means success and refreshes the grid; any other reply is
                ' shown to the user as it is.
                strMsg = bll.UpdateECardDevice(txtMacSn.Text, txtIP.Text, txtMacWG.Text, txtMacZW.Text, txtPort.Text, txtConnType.Text)
                If strMsg <> "OK" Then
                    MsgBox(strMsg)
                Else
                    Call GetDeviceList()
                End If
            Catch e1 As Exception
                MsgBox(e1.ToString)
            End Try
            bll = Nothing
        End If
    End Sub

    Private Sub btnMacEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMacEdit.Click
        If Len(txtMacSn1.Text) = 0 Then
            MsgBox("请输入设备编号")
            txtMacSn1.Focus()
            Exit Sub
        End If
        If Len(txtIP1.Text) = 0 Then
            MsgBox("请输入广域网IP")
            txtIP1.Focus()
            Exit Sub
        End If
        If Len(txtPort1.Text) = 0 Then
            MsgBox("请输入设备端口")
            txtPort1.Focus()
            Exit Sub
        End If
        If Len(txtMacZW1.Text) = 0 Then
            MsgBox("请输入子网掩码")
            txtMacZW1.Focus()
            Exit Sub
        End If
        If Len(txtMacWG1.Text) = 0 Then
            MsgBox("请输入默认网关")
            txtMacWG1.Focus()
            Exit Sub
        End If
        If MsgBox("确定修改设备IP吗？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim strConnType As String
            Dim bll As New clsEcardDevice
            Dim strMsg As String = ""
            ' Edits always use this fixed connection type, unlike the add handler, which takes it
            ' from txtConnType.
            strConnType = "2-TCP/IP通讯方式"
            Try
                strMsg = bll.ChangeMacIP(txtMacSn1.Text, txtIP1.Text, txtMacWG1.Text, txtMacZW1.Text, txtPort1.Text, strConnType)
                ' The stored record is updated only after the device itself accepts the new
                ' address, shown by a reply of "TRUE" in any letter case; any other reply ends the
                ' edit with no message.
                If UCase(strMsg) = "TRUE" Then
                    strMsg = bll.UpdateECardDevice(txtMacSn1.Text, txtIP1.Text, txtMacWG1.Text, txtMacZW1.Text, txtPort1.Text, strConnType)
                    If strMsg <> "OK" Then
                        MsgBox(strMsg)
                    Else
                        Call GetDeviceList()
                        MsgBox("设备已更新！")
                    End If
                End If
            Catch e1 As Exception
                MsgBox(e1.ToString)
            End Try
            bll = Nothing
        End If
    End Sub

    Private Sub btnDeleteDevice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteDevice.Click
        Dim bDel As Boolean
        Try
            ' Needs a row picked first; the serial in the prompt and the delete call come from the
            ' cached fields.
            If tbRowIndex >= 0 Then
                If MsgBox("确定删除设备:" & strPubMacSn & "吗？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Dim bll As New clsEcardDevice
                    bDel = bll.DeleteEcardDevice(strPubMacSn)
                    bll = Nothing
                    If bDel = True Then
                        ' The grid row is removed only when the device class reports success, so a
                        ' failed delete leaves the list as it was.
                        deviceGV.Rows.RemoveAt(tbRowIndex)
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub btnSetDeviceTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetDeviceTime.Click
        ' Device commands need a selected row, because every device detail passed on comes from
        ' the cached fields.
        If Len(strPubCid) = 0 Then
            MsgBox("请选择终端设备")
            Exit Sub
        End If
        Dim bll As New clsEcardDevice
        Dim strMsg As String = bll.SetDeviceTime(strPubCid, strPubMacSn, strPubConnType, strPubPort, strPubIp)
        MsgBox(strMsg)
        bll = Nothing
    End Sub

    Private Sub btnDeviceMsg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeviceMsg.Click
        If Len(txtDeviceMsg.Text) = 0 Then
            MsgBox("请输入信息内容")
            txtDeviceMsg.Focus()
            Exit Sub
        End If
        If Len(strPubCid) = 0 Then
            MsgBox("请选择终端设备")
            Exit Sub
        End If
        Dim bll As New clsEcardDevice
        Dim strMsg As String = bll.SetDeviceMessage(strPubCid, strPubMacSn, strPubConnType, strPubPort, strPubIp, txtDeviceMsg.Text)
        MsgBox(strMsg)
        bll = Nothing
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Disposing the form also closes it.
        Me.Dispose()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Load clears this label, so it stays blank until the timer first fires.
        lblTime.Text = CStr(Date.Now)
    End Sub

    Private Sub btnSelectWorkNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectWorkNo.Click
        Dim WhereDs As New DataSet()
        ' The search dialog shares state through these public variables: the id names the entity
        ' to search, and after the dialog a non-empty id means the user confirmed and pub_tmpDs
        ' holds the chosen filter.
        pub_tmpId = "employee"
        pub_tmpDs = New DataSet()
        pub_tmpDs = WhereDs
        My.Forms.frmCustSearch.ShowDialog()
        ' They must be set before ShowDialog, because the dialog reads them while it is open.
        If Len(pub_tmpId) > 0 Then
            WhereDs = pub_tmpDs
            GetWorkNoList(WhereDs)
        End If
    End Sub

    Private Sub GetWorkNoList(ByVal WhereDs As System.Data.DataSet)

        ' Joins employees to department and position and keeps only employees with retire=0 and a
        ' non-empty icid, so every listed entry has a card number.
        Dim Tables As String = "employee as A,dept as B,pos as C"
        Dim Fields As String = "A.workno,A.empid,A.name,A.icid"
        Dim Condition As String = "A.deptcode=B.code and A.poscode=C.code and A.retire=0 and A.icid>'' "
        Dim OrderStr As String = "A.deptcode,A.workno"
        Dim CustDs As New DataSet()
        Dim rowCount, i As Integer
        Try
            ' Clearing first means a failed search leaves the list empty rather than showing stale
            ' results.
            lst.Items.Clear()
            Dim FilePath As String = pub_DllPath & "searchservice.dll"
            ' The search service is loaded from pub_DllPath at run time and its method is found by
            ' name, so the assembly must expose a type SearchData with a method taking these six
            ' arguments in this order.
            Dim oDll As Assembly = System.Reflection.Assembly.LoadFrom(FilePath)
            Dim oType As Type = oDll.GetType("SearchData")
            Dim instance As Object = Activator.CreateInstance(oType)
            Dim oMethod As MethodInfo = oType.GetMethod("GetCustomerSQLDsWithCustWhereDs")
            Dim args() As Object = {pub_UserName, pub_Password, Tables, Fields, Condition, WhereDs}
            CustDs = CType(oMethod.Invoke(instance, args), DataSet)
            rowCount = CustDs.Tables(0).Rows.Count
            i = 0
            If rowCount > 0 Then
                For i = 0 To rowCount - 1
                    ' Each entry is written as "workno;name;icid", the format GetRegCardList
                    ' splits apart.
                    lst.Items.Add(CustDs.Tables(0).Rows(i)("workno") & ";" & CustDs.Tables(0).Rows(i)("name") & ";" & CustDs.Tables(0).Rows(i)("icid"))
                Next
            End If

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
        lst.Focus()

    End Sub

    Private Sub btnRegCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegCard.Click
        Dim RegDs As New DataSet()
        ' Count-1 is below zero only when the list is empty; registration covers every entry in
        ' the list, not only the selected one.
        Dim nIndex As Integer = lst.Items.Count - 1
        If nIndex < 0 Then
            MsgBox("请选择注册工号！")
            Exit Sub
        End If
        If Len(txtRegMacSn.Text) = 0 Then
            MsgBox("请输入设备编号")
            Exit Sub
        End If
        RegDs = GetRegCardList()
        If RegDs.Tables(0).Rows.Count > 0 Then
            If MsgBox("确定注册当前列表员工的卡号信息吗？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Dim bll As New clsEcardDevice
                ' The device's reply is shown in the receive box, and the completion message
                ' appears whatever that reply says.
                Dim strMsg As String = bll.RegEcard(txtRegMacSn.Text, RegDs)
                txtReceive.Text = strMsg
                MsgBox("注册完成！")
            End If
        End If
    End Sub

    Private Sub btnCancelRegCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelRegCard.Click

    End Sub

    ''' <summary>
    ''' Builds a one-table DataSet with string columns workno, name and icid from the entries in
    ''' lst, for registration on a device.
    ''' </summary>
    Function GetRegCardList() As DataSet
        Dim regDs As New DataSet()
        Try
            Dim regTable As DataTable = regDs.Tables.Add("regDs")
            Dim tbColumn As New DataColumn()
            Dim tbRow As DataRow
            tbColumn = New DataColumn("workno", GetType(System.String))
            regTable.Columns.Add(tbColumn)
            tbColumn = New DataColumn("name", GetType(System.String))
            regTable.Columns.Add(tbColumn)
            tbColumn = New DataColumn("icid", GetType(System.String))
            regTable.Columns.Add(tbColumn)
            Dim strRegInfo As String = ""
            Dim i As Integer = 0
            Dim m, p As Integer
            p = 0
            m = 0
            Dim vWorkNo, vEmpName, vIcid As String
            vIcid = ""
            Dim maxL As Integer = lst.Items.Count - 1
            For i = 0 To maxL
                ' Selecting each index lets lst.Text return that entry's text; the last entry
                ' stays selected afterwards.
                lst.SelectedIndex = i
                ' The added ";" closes the third field so that each of the three InStr calls finds
                ' a separator.
                strRegInfo = lst.Text & ";"
                Dim strA As String = strRegInfo.ToString
                p = 1
                m = InStr(p, strA, ";")
                ' For "1001;Li;AB12;": p=1, m=5 gives "1001"; then p=6, m=8 gives "Li"; then p=9,
                ' m=13 gives "AB12".
                vWorkNo = Mid(strA, p, m - p)
                p = m + 1
                m = InStr(p, strA, ";")
                vEmpName = Mid(strA, p, m - p)
                p = m + 1
                m = InStr(p, strA, ";")
                vIcid = Mid(strA, p, m - p)
                p = m + 1
                tbRow = regTable.NewRow()
                tbRow.Item(0) = vWorkNo
                tbRow.Item(1) = vEmpName
                tbRow.Item(2) = vIcid
                regTable.Rows.Add(tbRow)
            Next
        Catch ex As Exception
            ' An exception is shown, and the rows added up to that point are still returned.
            MsgBox(ex.ToString)
        End Try
        Return regDs
    End Function

End Class
