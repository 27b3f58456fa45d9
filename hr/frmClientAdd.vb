' Lets a user create a client record or edit one. On load it checks the user's rights for
' "client". If the caller left a sequence id or a code in pub_tmpSeqId or pub_tmpOdrNo, it reads
' that record through a search assembly loaded at runtime and fills the boxes. Saving checks the
' required fields, packs every box into a one-row DataSet and passes it to an insert or an update
' assembly, chosen by whether CurrentSeqid is set. CurrentSeqid, CurrentCode, oldCode and
' mAreaCode carry the loaded record's identity from GetClientDt to btnSave_Click.
Option Explicit On
Imports System.Data.SqlClient
Imports System.Reflection
Public Class frmClientAdd
    ''' <summary>
    ''' Sequence id of the record being edited; while it is empty, a save inserts a new record.
    ''' </summary>
    Dim CurrentSeqid As String = ""
    ''' <summary>
    ''' Code as read by GetClientDt, sent in the oldcode column on save; it stays empty for a new
    ''' record.
    ''' </summary>
    Dim oldCode As String = ""
    Dim CurrentCode As String = ""
    Dim FocusId As String = ""
    ''' <summary>
    ''' Area code written on save; it keeps "01" unless GetClientDt reads another one from the
    ''' record.
    ''' </summary>
    Dim mAreaCode As String = "01"
    Dim mAreaName As String = ""
    Dim mTagCode As String = ""
    ''' <summary>
    ''' Rights string for "client"; its second character decides whether Save is enabled.
    ''' </summary>
    Dim RightStr As String = ""
    ''' <summary>
    ''' Credentials are taken from the globals when the form is created and passed first to every
    ''' service call.
    ''' </summary>
    Dim mUserId As String = pub_UserName
    Dim mPassword As String = pub_Password
    Dim MyProcess As New clsProcessTree
    Dim MyCommon As New clsCommon
    Private Sub frmClientAdd_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.lblMsg.Text = ""
        Dim objCk As New clsLoginChecking
        RightStr = objCk.GetUserRight("client", True)
        ' An empty rights string disposes the form before it is shown and stops the load.
        If Len(RightStr) = 0 Then
            Me.Dispose()
            Exit Sub
        End If
        objCk = Nothing
        ' VB compares the character with 0 numerically, so "10" disables Save while "11" leaves it
        ' enabled.
        If Mid(RightStr, 2, 1) = 0 Then
            Me.btnSave.Enabled = False
        End If
        Call GetDftSetting()
        ' The hand-off globals are copied and then cleared, so the next opening of the form starts
        ' blank unless the caller sets them again.
        CurrentSeqid = pub_tmpSeqId
        CurrentCode = pub_tmpOdrNo
        pub_tmpSeqId = ""
        pub_tmpOdrNo = ""
        ' Either value is enough to load a record; GetClientDt tries the sequence id first.
        If Len(CurrentSeqid) > 0 Or Len(CurrentCode) > 0 Then
            pub_tmpId = ""
            pub_tmpOdrNo = ""
            Call GetClientDt()
        End If
    End Sub
    Private Sub frmClientAdd_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    Private Sub GetDftSetting()
        ' Fixed choices for the sex box; the saved text is whatever the box shows.
        Me.txtSex.Items.Add("男")
        Me.txtSex.Items.Add("女")
        Me.txtSex.Items.Add("未知")
        Call AssignCustName()
    End Sub
    Private Sub AssignCustName()
        Dim i As Integer
    End Sub
    ''' <summary>
    ''' Reads the selected client joined to its area and copies the first matching row into the form
    ''' fields.
    ''' </summary>
    Private Sub GetClientDt()
        Dim tableName, fieldStr, s, sc As String
        Dim ds As New DataSet
        Dim args(4) As Object
        ' The client table is read together with the area table, matched on the area code.
        tableName = "client as A,area as B"
        fieldStr = "A.seqid,A.clienttype,A.areacode,A.code,A.shortname,A.coname,A.address, " _
                & "A.contact,A.sex,A.pos,A.tel,A.phone,A.faxno,A.qq,A.email,A.msn,A.internet,A.billno, " _
                & "A.bank,A.maxamount,A.maxage,B.area,A.remk"
        sc = "A.areacode=B.code"
        ' The id goes through Val and CLng, so "12" gives "A.seqid=12". Otherwise quotes in the
        ' code are doubled, so C'01 gives "A.code='C''01'".
        If Len(CurrentSeqid) > 0 Then
            sc = sc & " and A.seqid=" & CLng(Val(CurrentSeqid)) & ""
        Else
            sc = sc & " and A.code='" & Replace(CurrentCode, "'", "''") & "'"
        End If
        Try
            ' The search service is loaded from pub_DllPath by reflection; a missing file, type or
            ' method throws into the Catch below.
            s = pub_DllPath & "searchservice.dll"
            Dim a As Assembly = Assembly.LoadFrom(s)
            Dim t As Type = a.GetType("SearchData")
            Dim o As Object = Activator.CreateInstance(t)
            Dim m As System.Reflection.MethodInfo
            m = t.GetMethod("GetSQLDataSet")
            ' Arguments are passed in the order user, password, tables, fields, criteria.
            args = New Object() {mUserId, mPassword, tableName, fieldStr, sc}
            ds = m.Invoke(o, args)
            ' Only the first returned row is used; with no rows the boxes keep their blank
            ' defaults.
            If ds.Tables(0).Rows.Count > 0 Then
                ' Concatenating "" turns a database null into an empty string instead of raising
                ' an error.
                Me.txtClientType.Text = ds.Tables(0).Rows(0).Item("clienttype") & ""
                mAreaCode = ds.Tables(0).Rows(0).Item("areacode") & ""
                ' The record's own seqid and code replace the values passed in, so a lookup by
                ' code also sets CurrentSeqid and a later save becomes an update.
                CurrentSeqid = ds.Tables(0).Rows(0).Item("seqid") & ""
                CurrentCode = ds.Tables(0).Rows(0).Item("code") & ""
                Me.txtCode.Text = ds.Tables(0).Rows(0).Item("code") & ""
                oldCode = ds.Tables(0).Rows(0).Item("code") & ""
                Me.txtShortName.Text = ds.Tables(0).Rows(0).Item("shortname") & ""
                Me.txtInternet.Text = ds.Tables(0).Rows(0).Item("internet") & ""
                Me.txtConame.Text = ds.Tables(0).Rows(0).Item("coname") & ""
                Me.txtAddress.Text = ds.Tables(0).Rows(0).Item("address") & ""

                Me.txtSex.Text = ds.Tables(0).Rows(0).Item("sex") & ""
                Me.txtTel.Text = ds.Tables(0).Rows(0).Item("tel") & ""
                Me.txtContact.Text = ds.Tables(0).Rows(0).Item("contact") & ""
                Me.txtEmail.Text = ds.Tables(0).Rows(0).Item("email") & ""

                Me.txtFaxNo.Text = ds.Tables(0).Rows(0).Item("faxno") & ""
                Me.txtPhone.Text = ds.Tables(0).Rows(0).Item("phone") & ""
                Me.txtPos.Text = ds.Tables(0).Rows(0).Item("pos") & ""
                Me.txtQQ.Text = ds.Tables(0).Rows(0).Item("qq") & ""
                Me.txtMsn.Text = ds.Tables(0).Rows(0).Item("msn") & ""
                Me.txtBillNo.Text = ds.Tables(0).Rows(0).Item("billno") & ""
                Me.txtBank.Text = ds.Tables(0).Rows(0).Item("bank") & ""

                Me.txtMaxAmount.Text = ds.Tables(0).Rows(0).Item("maxamount") & ""
                Me.txtMaxAge.Text = ds.Tables(0).Rows(0).Item("maxage") & ""
                Me.txtRemk.Text = ds.Tables(0).Rows(0).Item("remk") & ""
            End If
        Catch ex As Exception
            ' Errors are shown in full, and the DataSet below is still disposed.
            MsgBox(ex.ToString)
        End Try
        ds.Dispose()
        ds = Nothing
    End Sub
    ''' <summary>
    ''' Checks the required fields, builds a one-row "client" DataSet and inserts it or updates it
    ''' through a service assembly; a successful edit closes the form.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim b As Boolean = False
        Dim DsClient, DsInvMast As DataSet
        Dim IsNewRec As Boolean = True
        ' A record counts as existing only if a sequence id was loaded.
        If Len(CurrentSeqid) > 0 Then
            IsNewRec = False
        End If
        Dim dotLen As Integer = pub_DotLen
        Dim amtDotLen As Integer = pub_AmtDotLen
        Dim ErrMsg As String = ""
        ' Required fields are checked in this order, and focus moves to the first empty one.
        If Len(Me.txtClientType.Text) = 0 Then
            MsgBox("请选择客户类型!")
            Me.txtClientType.Focus()
            Exit Sub
        End If
        If Len(Me.txtCode.Text) = 0 Then
            MsgBox("请输入客户编号!")
            Me.txtCode.Focus()
            Exit Sub
        End If
        If Len(Me.txtShortName.Text) = 0 Then
            MsgBox("请输入客户简称!")
            Me.txtShortName.Focus()
            Exit Sub
        End If
        If Len(Me.txtConame.Text) = 0 Then
            MsgBox("请输入公司名称!")
            Me.txtConame.Focus()
            Exit Sub
        End If
        ' Answering No leaves the form unchanged.
        If MsgBox("确定保存客户信息吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        DsClient = New DataSet
        ' The table is named "client", the same name passed to the service below.
        Dim tb As DataTable = DsClient.Tables.Add("client")
        Try

            Dim col As DataColumn
            Dim r As DataRow
            ' Columns are added in the same order the row is filled by index below; inserting or
            ' moving a column shifts every later index.
            col = New DataColumn("clienttype", GetType(String))
            tb.Columns.Add(col)
            col = New DataColumn("areacode", GetType(String))
            tb.Columns.Add(col)
            col = New DataColumn("busincode", GetType(String))
            tb.Columns.Add(col)
            col = New DataColumn("business", GetType(String))
            tb.Columns.Add(col)

            col = New DataColumn("dirbusincode", GetType(String))
            tb.Columns.Add(col)
            col = New DataColumn("dirbusiness", GetType(String))
            tb.Columns.Add(col)

            col = New DataColumn("code", GetType(String))
            tb.Columns.Add(col)
            col = New DataColumn("oldcode", GetType(String))
            tb.Columns.Add(col)

            col = New DataColumn("shortname", GetType(String))
            tb.Columns.Add(col)
            col = New DataColumn("coname", GetType(String))
            tb.Columns.Add(col)

            col = New DataColumn("address", GetType(String))
            tb.Columns.Add(col)
            col = New DataColumn("sex", GetType(String))
            tb.Columns.Add(col)
            col = New DataColumn("tel", GetType(String))
            tb.Columns.Add(col)
            col = New DataColumn("contact", GetType(String))
            tb.Columns.Add(col)
            col = New DataColumn("email", GetType(String))
            tb.Columns.Add(col)
            col = New DataColumn("phone", GetType(String))
            tb.Columns.Add(col)

            col = New DataColumn("faxno", GetType(String))
            tb.Columns.Add(col)
            col = New DataColumn("pos", GetType(String))
            tb.Columns.Add(col)
            col = New DataColumn("qq", GetType(String))
            tb.Columns.Add(col)
            col = New DataColumn("msn", GetType(String))
            tb.Columns.Add(col)
            col = New DataColumn("internet", GetType(String))
            tb.Columns.Add(col)

            col = New DataColumn("bank", GetType(String))
            tb.Columns.Add(col)
            col = New DataColumn("billno", GetType(String))
            tb.Columns.Add(col)
            col = New DataColumn("maxamount", GetType(String))
            tb.Columns.Add(col)
            col = New DataColumn("maxage", GetType(String))
            tb.Columns.Add(col)
            col = New DataColumn("remk", GetType(String))
            tb.Columns.Add(col)
            col = New DataColumn("seqid", GetType(String))
            tb.Columns.Add(col)
            r = tb.NewRow
            r(0) = Me.txtClientType.Text
            r(1) = mAreaCode
            ' Both business code columns are fixed at "01", and their names are left empty.
            r(2) = "01"
            r(3) = ""
            r(4) = "01"
            r(5) = ""
            r(6) = Me.txtCode.Text
            r(7) = oldCode
            r(8) = Me.txtShortName.Text
            r(9) = Me.txtConame.Text
            r(10) = Me.txtAddress.Text
            r(11) = Me.txtSex.Text
            r(12) = Me.txtTel.Text
            r(13) = Me.txtContact.Text
            r(14) = Me.txtEmail.Text
            r(15) = Me.txtPhone.Text
            r(16) = Me.txtFaxNo.Text
            r(17) = Me.txtPos.Text
            r(18) = Me.txtQQ.Text
            r(19) = Me.txtMsn.Text
            r(20) = Me.txtInternet.Text
            r(21) = Me.txtBank.Text
            r(22) = Me.txtBillNo.Text
            r(23) = Me.txtMaxAmount.Text
            r(24) = Me.txtMaxAge.Text
            r(25) = Me.txtRemk.Text
            ' The sequence id is empty for a new record.
            r(26) = CurrentSeqid
            tb.Rows.Add(r)
            Dim tableName As String = "client"
            If IsNewRec Then
                Dim s As String
                Dim args(3) As Object
                s = pub_DllPath & "insertservice.dll"
                Dim a As Assembly = Assembly.LoadFrom(s)
                Dim t As Type = a.GetType("InsertData")
                Dim o As Object = Activator.CreateInstance(t)
                Dim m As System.Reflection.MethodInfo
                m = t.GetMethod("InsertRecords")
                args = New Object() {mUserId, mPassword, tableName, DsClient}
                ' The insert service returns a status string instead of throwing on a failed save.
                ErrMsg = m.Invoke(o, args)
            Else
                Dim s As String
                Dim args(3) As Object
                s = pub_DllPath & "updateservice.dll"
                Dim a As Assembly = Assembly.LoadFrom(s)
                Dim t As Type = a.GetType("UpdateData")
                Dim o As Object = Activator.CreateInstance(t)
                Dim m As System.Reflection.MethodInfo
                m = t.GetMethod("UpdateRecords")
                args = New Object() {mUserId, mPassword, tableName, DsClient}
                ErrMsg = m.Invoke(o, args)
            End If
            ' Success is judged by the first two characters, so "OK" or any text starting with
            ' "OK" counts; any other text is shown as the error.
            If Mid(ErrMsg, 1, 2) = "OK" Then
                b = True
                MsgBox("客户信息已保存")
                ' After an insert the form is cleared for the next client; Exit Try still reaches
                ' the disposal below. CurrentSeqid stays empty, so the next save inserts again.
                If IsNewRec Then
                    Call ClearValue()
                    Exit Try
                End If
            Else
                b = False
                MsgBox(ErrMsg, MsgBoxStyle.Information, "信息提示")
            End If
        Catch ex As Exception
            ' Exceptions from loading or calling the service end up here and are shown in full.
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
        tb.Dispose()
        DsClient.Dispose()
        DsClient = Nothing
        ' The form closes only after a successful update; failures and inserts keep it open.
        If Not IsNewRec And b Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Client type, area code and sequence id are not reset, so consecutive inserts share the
    ''' chosen type and area.
    ''' </summary>
    Private Sub ClearValue()
        Me.txtCode.Text = ""
        Me.txtInternet.Text = ""
        Me.txtConame.Text = ""
        Me.txtAddress.Text = ""
        Me.txtShortName.Text = ""
        Me.txtSex.Text = ""
        Me.txtContact.Text = ""
        Me.txtFaxNo.Text = ""
        Me.txtPos.Text = ""
        Me.txtQQ.Text = ""
        Me.txtTel.Text = ""
        Me.txtMsn.Text = ""
        Me.txtEmail.Text = ""
        Me.txtBillNo.Text = ""
        Me.txtPhone.Text = ""
        Me.txtBank.Text = ""
        Me.txtMaxAmount.Text = ""
        Me.txtMaxAge.Text = ""
        Me.txtRemk.Text = ""
        Me.txtCode.Focus()
    End Sub
    Private Sub btnCustField_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Opens the custom-field form modally; this handler has no Handles clause.
        frmCustField.ShowDialog()
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
