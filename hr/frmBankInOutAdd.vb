' A form for recording a transfer of money from one bank account (the "s" side) to another (the
' "d" side). On load, a non-empty pub_tmpSeqId selects edit mode: the record is read through
' GetSQLDataSet in searchservice.dll, loaded by reflection. An empty pub_tmpSeqId selects add
' mode, where only the charge user is filled in. Each bank combo box rebuilds its list on focus
' and stores the chosen bill number in msBillNo or mdBillNo on Validated. Save checks those codes,
' builds a one-row "bankinout" DataSet and hands it to InsertRecords in insertservice.dll,
' treating a reply that starts with "OK" as success.
Imports System.Reflection

Public Class frmBankInOutAdd
    ''' <summary>
    ''' Bill number of the source bank, set only by txtsBank_Validated; an empty value makes save
    ''' refuse.
    ''' </summary>
    Dim msBillNo As String = ""
    ''' <summary>
    ''' Bill number of the destination bank, set only by txtdBank_Validated.
    ''' </summary>
    Dim mdBillNo As String = ""
    Dim oldBillNo As String = ""
    Dim FocusId As String = ""
    Dim mTagCode As String = ""
    Dim AccTypeCode As String = ""
    Dim AccTypeName As String = ""
    Dim CurrentCode As String = ""
    ''' <summary>
    ''' Sequence id of the record being opened; empty means a new record is being entered.
    ''' </summary>
    Dim CurrentSeqId As String
    Dim AddMode As Boolean
    Private Sub frmBankInOutAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim clsP As New clsCommon
        Dim CurrentUserName As String
        CurrentUserName = pub_UserName
        CurrentSeqId = pub_tmpSeqId
        ' Len returns 0 for both an empty string and Nothing, so either one selects add mode.
        If Len(CurrentSeqId) > 0 Then '编辑状态
            AddMode = False
            Call GetChargeDt()
        Else '新增状态
            ' Single quotes in the user name are doubled so the name stays inside the SQL string
            ' literal. Appending "" turns a Nothing result into an empty string.
            txtChargeUser.Text = clsP.ReturnValue("pw as A,employee as B", "name", "A.empid=B.seqid and A.username='" & Replace(CurrentUserName & "", "'", "''") & "'") & ""
            AddMode = True
        End If

    End Sub
    Private Sub GetChargeDt()
        Dim PassWord As String
        Dim User As String
        User = pub_UserName
        PassWord = pub_Password
        Dim ds As DataSet
        Dim DllPath As String
        Dim objAssembly As Assembly
        Dim args() As Object
        Dim searchMethod As MethodInfo
        Dim classInstance As Object
        Dim classType As System.Type

        Dim TableName As String = "bankinout"
        Dim strFieldList As String = "seqid,sbankname,sbillno,dbankname,dbillno, formno,ticketno,accdate,chargeuser,username, amount,remk"
        ' The id is appended without quotes, so the condition only works for a numeric seqid.
        Dim strCondition As String = "seqid=" & (CurrentSeqId) & ""
        ds = New DataSet
        Try
            '获得数据集
            DllPath = pub_DllPath & "searchservice.dll"
            objAssembly = Assembly.LoadFrom(DllPath)
            classType = objAssembly.GetType("SearchData")
            classInstance = Activator.CreateInstance(classType)
            searchMethod = classType.GetMethod("GetSQLDataSet")
            ' New Object(4) creates five elements. Their order (user, password, table, fields,
            ' condition) must match the parameter order of GetSQLDataSet.
            args = New Object(4) {User, PassWord, TableName, strFieldList, strCondition}
            ds = searchMethod.Invoke(classInstance, args)
            ' If no row matches, the fields stay empty and Save stays visible.
            If ds.Tables(0).Rows.Count > 0 Then
                txtFormNo.Text = ds.Tables(0).Rows(0).Item("formno") & ""
                txtsBank.Text = ds.Tables(0).Rows(0).Item("sbankname") & ""
                txtdBank.Text = ds.Tables(0).Rows(0).Item("dbankname") & ""
                txtAmount.Text = ds.Tables(0).Rows(0).Item("amount") & ""
                txtAccDate.Text = ds.Tables(0).Rows(0).Item("accdate") & ""
                txtTicketNo.Text = ds.Tables(0).Rows(0).Item("ticketno") & ""
                txtChargeUser.Text = ds.Tables(0).Rows(0).Item("chargeuser") & ""
                txtRemk.Text = ds.Tables(0).Rows(0).Item("remk") & ""
                ' Hiding Save makes an opened record view-only in this form.
                btnSave.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ds.Dispose()
        ds = Nothing
    End Sub

    Private Sub txtsBank_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtsBank.GotFocus
        Dim clsP As New clsProcessTree
        oldBillNo = msBillNo
        ' The list is rebuilt on every focus, using billno as each item's value and bankname as
        ' its text. The current text is passed along with it.
        clsP.AssignComBomList_ByDataSet("bank", "billno as idvalue,bankname as descn", "bankname>=''", _
                 "createdate", txtsBank, txtsBank.Text)
    End Sub

    Private Sub txtsBank_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtsBank.Validated
        Try
            ' If the typed text matches no list item, SelectedValue can be Nothing. ToString then
            ' throws, and the catch resets the code to empty, so save will refuse this bank.
            If Len(txtsBank.Text) > 0 Then
                msBillNo = txtsBank.SelectedValue.ToString
            Else
                msBillNo = ""
            End If
        Catch ex As Exception
            msBillNo = ""
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub txtdBank_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtdBank.GotFocus
        Dim clsP As New clsProcessTree
        oldBillNo = mdBillNo
        clsP.AssignComBomList_ByDataSet("bank", "billno as idvalue,bankname as descn", "bankname>=''", _
                 "createdate", txtdBank, txtdBank.Text)
    End Sub

    Private Sub txtdBank_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtdBank.Validated
        Try
            If Len(txtdBank.Text) > 0 Then
                ' Same capture as txtsBank_Validated, but for the destination bank.
                mdBillNo = txtdBank.SelectedValue.ToString
            Else
                mdBillNo = ""
            End If
        Catch ex As Exception
            mdBillNo = ""
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim ret As Boolean = False
        Dim i As Integer
        Dim TableName, Errmsg, LogonUser, PassWord As String
        Errmsg = ""
        LogonUser = pub_UserName
        PassWord = pub_Password
        '基本信息检查
        If Len(msBillNo) = 0 Then
            MsgBox("请选择转出银行!", MsgBoxStyle.Information, "信息提示")
            txtsBank.Focus()
            Exit Sub
        End If
        If Len(mdBillNo) = 0 Then
            MsgBox("请选择转入银行!", MsgBoxStyle.Information, "信息提示")
            txtdBank.Focus()
            Exit Sub
        End If
        ' The codes are compared, not the displayed names. For example, picking the same bank on
        ' both sides gives equal billno values and is rejected.
        If msBillNo = mdBillNo Then
            MsgBox("转出银行和转入银行不能相同!", MsgBoxStyle.Information, "信息提示")
            txtdBank.Focus()
            Exit Sub
        End If
        ' Only emptiness is checked here; the amount is stored as text without any numeric check.
        If Len(txtAmount.Text) = 0 Then
            MsgBox("请输入存取金额!", MsgBoxStyle.Information, "信息提示")
            txtAmount.Focus()
            Exit Sub
        End If
        If MsgBox("确定保存存取款记录吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        i = 0
        Dim ds As DataSet
        ds = New DataSet
        Dim dt As DataTable '建立新表
        Dim dcFieldName As DataColumn
        Dim drEach As DataRow
        ' The DataTable is named "bankinout", the same name passed as TableName to InsertRecords.
        ' Its columns match the fields read back in GetChargeDt.
        dt = ds.Tables.Add("bankinout")

        dcFieldName = New DataColumn("formno", GetType(String))
        dt.Columns.Add(dcFieldName)
        dcFieldName = New DataColumn("sbillno", GetType(String))
        dt.Columns.Add(dcFieldName)
        dcFieldName = New DataColumn("sbankname", GetType(String))
        dt.Columns.Add(dcFieldName)
        dcFieldName = New DataColumn("dbillno", GetType(String))
        dt.Columns.Add(dcFieldName)
        dcFieldName = New DataColumn("dbankname", GetType(String))
        dt.Columns.Add(dcFieldName)
        dcFieldName = New DataColumn("amount", GetType(String))
        dt.Columns.Add(dcFieldName)
        dcFieldName = New DataColumn("accdate", GetType(String))
        dt.Columns.Add(dcFieldName)
        dcFieldName = New DataColumn("ticketno", GetType(String))
        dt.Columns.Add(dcFieldName)
        dcFieldName = New DataColumn("chargeuser", GetType(String))
        dt.Columns.Add(dcFieldName)
        dcFieldName = New DataColumn("remk", GetType(String))
        dt.Columns.Add(dcFieldName)

        Dim DllPath As String
        Dim objAssembly As Assembly
        Dim args() As Object
        Dim insertMethod As MethodInfo
        Dim classInstance As Object
        Dim classType As System.Type
        drEach = dt.NewRow()
        ' Indices 0 to 9 follow the order in which the columns were added above, so reordering the
        ' columns means renumbering these lines.
        drEach(0) = txtFormNo.Text
        drEach(1) = msBillNo
        ' The displayed bank names are saved alongside their bill numbers.
        drEach(2) = txtsBank.Text
        drEach(3) = mdBillNo
        drEach(4) = txtdBank.Text
        drEach(5) = txtAmount.Text
        drEach(6) = txtAccDate.Text
        drEach(7) = txtTicketNo.Text
        drEach(8) = txtChargeUser.Text
        drEach(9) = txtRemk.Text
        dt.Rows.Add(drEach)

        Try
            TableName = "bankinout"
            DllPath = pub_DllPath & "insertservice.dll"
            objAssembly = Assembly.LoadFrom(DllPath)
            classType = objAssembly.GetType("InsertData")
            classInstance = Activator.CreateInstance(classType)
            insertMethod = classType.GetMethod("InsertRecords")
            ' New Object(3) creates four elements, in the order user, password, table name and
            ' DataSet.
            args = New Object(3) {LogonUser, PassWord, TableName, ds}
            Errmsg = insertMethod.Invoke(classInstance, args)
            ' Mid(Errmsg, 1, 2) takes the first two characters. Any reply not starting with "OK"
            ' is shown to the user as the error text.
            If Mid(Errmsg, 1, 2) = "OK" Then
                MsgBox("费用支出记录已保存", MsgBoxStyle.OkOnly, "信息提示")
                ' The bank choices, date, charge user and remark are kept, so the next transfer
                ' can reuse them.
                Call ClearValue()
            Else
                ret = False
                MsgBox(Errmsg, MsgBoxStyle.Information, "信息提示")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
        dt.Dispose()
        ds.Dispose()
        ds = Nothing
    End Sub
    Private Sub ClearValue()
        txtFormNo.Text = ""
        txtTicketNo.Text = ""
        txtAmount.Text = ""
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Disposing the form closes it without asking whether to save.
        Me.Dispose()
    End Sub
    
End Class
