''' <summary>
''' Edits the custom views (custview, with their columns in custview_s) of the list whose view table
''' id the caller puts in pub_tmpValue; pub_tmpId "1" means filter-header views, anything else the
''' column views. The fields offered are that table's fieldlist rows. Nothing is handed back: the
''' caller reloads its view list afterwards.
''' </summary>
Public Class frmCustView
    Dim mViewTable As String = ""
    Dim mFilterHeader As Integer = 0
    Dim CurrentSeqid As String = ""
    Dim ViewDs As New DataSet
    Dim FieldDs As New DataSet
    Dim DelIdList As New List(Of String)
    Dim IsReady As Boolean = False
    Dim dftCustViewName As String = "默认视图"

    Private Sub frmCustView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mViewTable = pub_tmpValue
        If pub_tmpId = "1" Then mFilterHeader = 1
        Dim MyCommon As New clsCommon
        Dim ds As DataSet = MyCommon.GetWhereDs("fieldlist", "fieldname,fielddescn", "", "seq", "viewtable", "=", mViewTable)
        MyCommon = Nothing
        If ds.Tables.Count > 0 Then
            lstField.DataSource = ds.Tables(0)
            lstField.DisplayMember = "fielddescn"
            lstField.ValueMember = "fieldname"
        End If
        Call GetViewList("")
    End Sub

    Private Sub frmCustView_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Lists the views of the table and shows the one named SelName, else the first, else a new one.
    ''' </summary>
    Private Sub GetViewList(ByVal SelName As String)
        IsReady = False
        Dim MyCommon As New clsCommon
        ViewDs = MyCommon.GetWhereDs("custview", "seqid,viewname,username,isdefault", "", "seqid", _
            "viewtable", "=", mViewTable, "isfilterheader", "=", mFilterHeader)
        MyCommon = Nothing
        If ViewDs.Tables.Count = 0 Then Exit Sub
        cboView.DataSource = ViewDs.Tables(0)
        cboView.DisplayMember = "viewname"
        cboView.ValueMember = "seqid"
        cboView.SelectedIndex = -1
        IsReady = True
        If ViewDs.Tables(0).Rows.Count = 0 Then
            Call ShowView(-1)
            Exit Sub
        End If
        Dim i As Integer = 0
        For i = ViewDs.Tables(0).Rows.Count - 1 To 1 Step -1
            If ViewDs.Tables(0).Rows(i)("viewname") & "" = SelName Then Exit For
        Next
        cboView.SelectedIndex = i
    End Sub

    Private Sub cboView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboView.SelectedIndexChanged
        If IsReady And cboView.SelectedIndex >= 0 Then Call ShowView(cboView.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Shows row RowId of the view list with its columns; -1 starts a new view.
    ''' </summary>
    Private Sub ShowView(ByVal RowId As Integer)
        Dim mViewName As String = ""
        CurrentSeqid = ""
        chkDefault.Checked = False
        chkDefault.Enabled = True
        If RowId >= 0 Then
            With ViewDs.Tables(0).Rows(RowId)
                CurrentSeqid = .Item("seqid") & ""
                mViewName = .Item("viewname") & ""
                ' A default view belongs to its owner, so only the owner sets it.
                chkDefault.Enabled = (LCase(.Item("username") & "") = LCase(pub_UserName))
                chkDefault.Checked = chkDefault.Enabled And CBool(.Item("isdefault"))
            End With
        End If
        txtViewName.Text = mViewName
        DelIdList.Clear()
        Dim MyCommon As New clsCommon
        ' A new view (no name) has no fields: no saved view is nameless.
        FieldDs = MyCommon.GetWhereDs("custview_s", "seqid,fieldname,fielddescn,fieldwidth,fieldalign,havesample", "", "seq", _
            "viewname", "=", mViewName)
        MyCommon = Nothing
        If FieldDs.Tables.Count = 0 Then Exit Sub
        dgField.DataSource = FieldDs.Tables(0)
        dgField.Columns("seqid").Visible = False
        dgField.Columns("fieldname").Visible = False
        dgField.Columns("fieldalign").Visible = False
        dgField.Columns("havesample").Visible = False
        dgField.Columns("fielddescn").HeaderText = "标题"
        dgField.Columns("fieldwidth").HeaderText = "宽度"
        dgField.Columns("fielddescn").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        IsReady = False
        cboView.SelectedIndex = -1
        IsReady = True
        Call ShowView(-1)
        txtViewName.Focus()
    End Sub

    Private Sub btnAddField_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddField.Click
        If lstField.SelectedIndex < 0 Or FieldDs.Tables.Count = 0 Then Exit Sub
        Dim tb As DataTable = FieldDs.Tables(0)
        If tb.Select("fieldname='" & Replace(lstField.SelectedValue, "'", "''") & "'").Length > 0 Then Exit Sub
        Dim r As DataRow = tb.NewRow
        r("fieldname") = lstField.SelectedValue
        r("fielddescn") = lstField.Text
        r("fieldwidth") = 80
        r("fieldalign") = 16
        r("havesample") = False
        tb.Rows.Add(r)
    End Sub

    Private Sub btnDelField_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelField.Click
        If dgField.CurrentRow Is Nothing Then Exit Sub
        Dim r As DataRow = CType(dgField.CurrentRow.DataBoundItem, DataRowView).Row
        If Len(r("seqid") & "") > 0 Then DelIdList.Add(r("seqid") & "")
        FieldDs.Tables(0).Rows.Remove(r)
    End Sub

    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click, btnDown.Click
        If dgField.CurrentRow Is Nothing Then Exit Sub
        Dim i As Integer = dgField.CurrentRow.Index
        Dim j As Integer = IIf(sender Is btnUp, i - 1, i + 1)
        If j < 0 Or j >= FieldDs.Tables(0).Rows.Count Then Exit Sub
        ' The two rows swap contents; the order of the rows is the order of the columns.
        Dim tmp() As Object = FieldDs.Tables(0).Rows(i).ItemArray
        FieldDs.Tables(0).Rows(i).ItemArray = FieldDs.Tables(0).Rows(j).ItemArray
        FieldDs.Tables(0).Rows(j).ItemArray = tmp
        dgField.CurrentCell = dgField.Rows(j).Cells("fielddescn")
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim mViewName As String = Trim(txtViewName.Text)
        If Len(mViewName) = 0 Or mViewName = dftCustViewName Then
            MsgBox("请输入视图名称（不能是" & dftCustViewName & "）！", MsgBoxStyle.Information, "信息提示")
            txtViewName.Focus()
            Exit Sub
        End If
        If FieldDs.Tables.Count = 0 OrElse FieldDs.Tables(0).Rows.Count = 0 Then
            MsgBox("请选择视图的项目！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        ' custview_s is keyed by the view name alone, so a name serves one view of one table.
        Dim MyCommon As New clsCommon
        If Len(MyCommon.WhereValue("custview", "seqid", "viewname", "=", mViewName, "seqid", "<>", Val(CurrentSeqid))) > 0 Then
            MsgBox("视图名称已存在！", MsgBoxStyle.Information, "信息提示")
            txtViewName.Focus()
            Exit Sub
        End If
        MyCommon = Nothing
        dgField.EndEdit()

        Dim HeadDs As New DataSet
        Dim tb As DataTable = HeadDs.Tables.Add("custview")
        For Each s As String In New String() {"seqid", "viewname", "viewtable", "isfilterheader", "username", "isdefault"}
            tb.Columns.Add(s, IIf(s = "isdefault", GetType(Boolean), GetType(String)))
        Next
        Dim mOwner As String = pub_UserName
        Dim r As DataRow
        For Each r In ViewDs.Tables(0).Rows
            If r("seqid") & "" = CurrentSeqid Then
                mOwner = r("username") & ""
            ElseIf chkDefault.Checked And CBool(r("isdefault")) And LCase(r("username") & "") = LCase(pub_UserName) Then
                ' The user keeps one default view per table.
                tb.Rows.Add(r("seqid") & "", r("viewname"), mViewTable, mFilterHeader, r("username"), False)
            End If
        Next
        tb.Rows.Add(CurrentSeqid, mViewName, mViewTable, mFilterHeader, mOwner, chkDefault.Checked)

        Dim i As Integer
        For i = 0 To FieldDs.Tables(0).Rows.Count - 1
            FieldDs.Tables(0).Rows(i)("fieldwidth") = Val(FieldDs.Tables(0).Rows(i)("fieldwidth") & "")
        Next
        Dim DtDs As New DataSet
        Dim dt As DataTable = FieldDs.Tables(0).Copy
        DtDs.Tables.Add(dt)
        dt.Columns.Add("viewname", GetType(String))
        dt.Columns.Add("seq", GetType(Integer))
        For i = 0 To dt.Rows.Count - 1
            dt.Rows(i)("viewname") = mViewName
            dt.Rows(i)("seq") = i + 1
        Next

        ' Rows with an empty seqid are added, the others updated.
        Dim ErrMsg As String = CallService("updateservice.dll", "UpdateData", "UpdateRecords", "custview", HeadDs)
        If Mid(ErrMsg, 1, 2) = "OK" Then ErrMsg = CallService("updateservice.dll", "UpdateData", "UpdateRecords", "custview_s", DtDs)
        For Each s As String In DelIdList
            If Mid(ErrMsg, 1, 2) = "OK" Then ErrMsg = CallService("deleteservice.dll", "DeleteData", "DeleteRecords", "custview_s", s)
        Next
        If Mid(ErrMsg, 1, 2) = "OK" Then
            MsgBox("视图已保存", MsgBoxStyle.Information, "信息提示")
            Call GetViewList(mViewName)
        Else
            MsgBox(ErrMsg, MsgBoxStyle.Information, "信息提示")
        End If
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        If Len(CurrentSeqid) = 0 Then Exit Sub
        If MsgBox("确定删除视图 " & txtViewName.Text & " 吗？", MsgBoxStyle.YesNo, "信息提示") = MsgBoxResult.No Then Exit Sub
        For Each r As DataRow In FieldDs.Tables(0).Rows
            If Len(r("seqid") & "") > 0 Then DelIdList.Add(r("seqid") & "")
        Next
        Dim ErrMsg As String = CallService("deleteservice.dll", "DeleteData", "DeleteRecords", "custview", CurrentSeqid)
        For Each s As String In DelIdList
            If Mid(ErrMsg, 1, 2) = "OK" Then ErrMsg = CallService("deleteservice.dll", "DeleteData", "DeleteRecords", "custview_s", s)
        Next
        If Mid(ErrMsg, 1, 2) <> "OK" Then MsgBox(ErrMsg, MsgBoxStyle.Information, "信息提示")
        Call GetViewList("")
    End Sub

    ''' <summary>
    ''' Runs Method(user, password, tbName, arg) of the service library DllName, loaded from
    ''' pub_DllPath; the reply, or the error text.
    ''' </summary>
    Private Function CallService(ByVal DllName As String, ByVal TypeName As String, ByVal Method As String, ByVal tbName As String, ByVal arg As Object) As String
        Try
            Return New clsCommon().CallService(DllName, TypeName, Method, tbName, arg)
        Catch ex As Exception
            Return ex.ToString
        End Try
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
