' Lists accounting summary entries, which are rows of summary joined to acctype on the account
' code, in a paged grid, with filtering, saved column views, add, edit, delete, print and export.
' Each database request runs on its own Thread under a slot id obtained from clsCommon. The
' completion handlers only clear that slot's busy flag and report errors; Timer1_Tick, polling on
' the UI thread, collects the resulting DataSet and passes it to DealPageCount or DealGridList. A
' filter change always runs GetPageCount first, and its result recomputes the pages and then
' starts GetGridList for the chosen page. FieldArr, AlignArr and WidthArr describe the current
' view's columns and are applied to the grid once after each view change.
Imports System.Threading
Imports System.Reflection

Public Class frmSummaryList
    ''' <summary>
    ''' Current page, 1-based; the navigation handlers clamp it to 1..mPageCount.
    ''' </summary>
    Private mPage As Integer = 1
    Private mPageSize As Integer = 40
    ''' <summary>
    ''' Zero when the filter matches no records; otherwise derived from mTotRec and mPageSize in
    ''' CountPageSize.
    ''' </summary>
    Private mPageCount As Integer = 0
    Private mTotRec As Integer = 0
    ''' <summary>
    ''' Page to return to after a recount, used together with IsGoOldPage, because CountPageSize
    ''' always resets mPage to 1.
    ''' </summary>
    Private OldPage As Integer = 0
    Private IsGoOldPage As Boolean = False

    ''' <summary>
    ''' True once txtCustView's list has been loaded, so focusing the box does not reload it each
    ''' time; picSelCustView_Click sets it back to False.
    ''' </summary>
    Private IsGetCustView As Boolean = False
    Private CustViewName As String = ""
    ''' <summary>
    ''' View whose columns the grid currently shows; it is updated only when a grid load finishes,
    ''' so picking the view already shown triggers nothing.
    ''' </summary>
    Private OldCustViewName As String = ""
    Private dftCustViewName As String = "默认视图"
    ''' <summary>
    ''' Column list with display aliases sent as the SELECT part of page and export queries; the
    ''' aliases become the grid headers.
    ''' </summary>
    Private ViewSQLStr As String = ""

    ''' <summary>
    ''' Holds the DataSet taken from a finished worker slot in Timer1_Tick before it is handed to
    ''' DealPageCount or DealGridList.
    ''' </summary>
    Private tmpDs As DataSet = New DataSet

    ''' <summary>
    ''' Rights flags read on load: character 2 allows add and edit, character 3 allows delete, and
    ''' character 4 allows print and export, each when it is "1".
    ''' </summary>
    Private RightStr As String = ""
    ''' <summary>
    ''' FieldArr, AlignArr and WidthArr run in parallel, one entry per grid column; the alignment
    ''' values are stored as strings and converted with CInt when applied.
    ''' </summary>
    Private FieldArr() As String
    Private AlignArr() As String
    Private WidthArr() As String
    ''' <summary>
    ''' When True, DealGridList applies the alignments, widths and read-only settings to the freshly
    ''' bound columns and then clears the flag.
    ''' </summary>
    Private IsReset As Boolean = True
    ''' <summary>
    ''' Keeps the page-size and page-number combo events from querying while Load is still filling
    ''' those controls.
    ''' </summary>
    Private IsReady As Boolean = False
    ''' <summary>
    ''' Allows column reorder and resize events to save the layout; it is cleared while the grid is
    ''' rebinding or a save is running.
    ''' </summary>
    Private ReadyChangeColumns As Boolean = False
    ''' <summary>
    ''' A DataSet with at least one table means a custom search is active, and GetWhereStr then
    ''' ignores the text boxes.
    ''' </summary>
    Private CustWhereDs As DataSet = New DataSet


    Private OldValue As String = ""
    Private CurrentRowIndex As Integer = 0
    Private CurrentColIndex As Integer = 0
    Private CurrentSeqId As String = ""

    ''' <summary>
    ''' Slot ids of the pending page-count, page-data, print and export requests; an empty string
    ''' means nothing is pending of that kind, which is what Timer1_Tick checks.
    ''' </summary>
    Private PageCountThreadId As String = ""
    Private OrderDtThreadId As String = ""
    Private PrintThreadId As String = ""
    Private ExportThreadId As String = ""
    Private IsPrintRec As Boolean = False
    ''' <summary>
    ''' User name and password are captured when the form is created and passed to the delete
    ''' service and the column-layout saver.
    ''' </summary>
    Private mUserId As String = mdlPublic.pub_UserName
    Private mPassword As String = mdlPublic.pub_Password
    Private DatePos As Integer = 1
    ''' <summary>
    ''' Index of the grid column that holds the record seqid, read when a cell is entered.
    ''' </summary>
    Private SeqidColIdx As Integer = 0

    ''' <summary>
    ''' Order matters: rights are checked first, and an empty rights string closes the form; the
    ''' default columns and view name are set before IsReady so the combo changes made here do not
    ''' start queries; the saved default view may start a grid load, and GetPageCount then loads the
    ''' real counts and page.
    ''' </summary>
    Private Sub frmSummaryList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '读取用户权限范围
        Dim clsLogin As New clsLoginChecking
        RightStr = clsLogin.GetUserRight("accsummary", True)
        If Len(RightStr) = 0 Then
            Dispose()
            Exit Sub
        End If
        clsLogin = Nothing

        '指定页码尺寸
        txtPerPage.Items.Add("20")
        txtPerPage.Items.Add("40")
        txtPerPage.Items.Add("60")
        txtPerPage.Items.Add("80")
        txtPerPage.Text = 40

        GetDefaultView()

        '指定当前视图名称
        CustViewName = dftCustViewName
        OldCustViewName = dftCustViewName

        txtCustView.Items.Add(CustViewName)
        txtCustView.Text = CustViewName

        IsReady = True
        IniReportList("summary")
        '装入默认视图
        getDefaultCustView("summary")

        '计算总页数
        GetPageCount()
    End Sub

    ''' <summary>
    ''' Restores the built-in layout: a hidden seqid column, the editable selection column, seq,
    ''' then code, summary text and account. The first three entries line up with the grid columns
    ''' that DealGridList, GetGVSelection and CellFormatting index by position.
    ''' </summary>
    Private Sub GetDefaultView()
        Try
            ViewSQLStr = "A.summid as '编号', A.summary as '摘要内容', B.typeid+'-'+B.type as '对应科目'"

            ReDim FieldArr(5)
            FieldArr(0) = "A.seqid"
            FieldArr(1) = "selitem"
            FieldArr(2) = "seq"
            FieldArr(3) = "A.summid"
            FieldArr(4) = "A.summary"
            FieldArr(5) = "B.type"
            SeqidColIdx = 0

            ReDim AlignArr(5)
            AlignArr(0) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(1) = DataGridViewContentAlignment.MiddleCenter
            AlignArr(2) = DataGridViewContentAlignment.MiddleCenter
            AlignArr(3) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(4) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(5) = DataGridViewContentAlignment.MiddleLeft

            ReDim WidthArr(5)
            WidthArr(0) = 5
            WidthArr(1) = 40
            WidthArr(2) = 40
            WidthArr(3) = 80
            WidthArr(4) = 350
            WidthArr(5) = 180

            ' Forces DealGridList to reapply these widths and alignments, and unbinding the grid
            ' drops the old view's columns.
            IsReset = True

            GV.DataSource = Nothing

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Picking a preset size recounts the pages, which also sends the user back to page 1.
    ''' </summary>
    Private Sub txtPerPage_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPerPage.SelectedIndexChanged
        If Not IsReady Then Exit Sub
        If Len(txtPerPage.Text) > 0 Then
            mPageSize = CInt(txtPerPage.Text)
            GetPageCount()
        End If
    End Sub

    ''' <summary>
    ''' Typed sizes are normalised: non-numeric text reverts to the old size, and a number is
    ''' rounded and made positive, so "-25.6" becomes 26. A value that rounds to 0 keeps the old
    ''' size, and the box is rewritten to the size in use before the recount.
    ''' </summary>
    Private Sub txtPerPage_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPerPage.Validated
        '出错判断
        If Not IsNumeric(txtPerPage.Text) Then txtPerPage.Text = mPageSize
        If Len(txtPerPage.Text) > 0 Then
            If txtPerPage.Text <> mPageSize Then
                If Math.Abs(Math.Round(Val(txtPerPage.Text), 0)) > 0 Then mPageSize = Math.Abs(Math.Round(Val(txtPerPage.Text), 0))
                txtPerPage.Text = mPageSize
                GetPageCount()
            End If
        Else
            txtPerPage.Text = mPageSize
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the drop-down as 1..mPageCount each time it gains focus. The typed page is kept in
    ''' OldPage across Items.Clear and restored only when it lies within range.
    ''' </summary>
    Private Sub txtGo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGo.GotFocus
        If mPageCount > 0 Then
            If Len(txtGo.Text) > 0 AndAlso IsNumeric(txtGo.Text) Then OldPage = CInt(txtGo.Text)
            txtGo.Items.Clear()
            Dim i As Integer = 0
            For i = 1 To mPageCount
                txtGo.Items.Add(i)
            Next
            If OldPage > 0 And OldPage <= mPageCount Then txtGo.Text = OldPage
            OldPage = 0
        End If
    End Sub

    ''' <summary>
    ''' Choosing another page number loads only that page's data, and no recount is done.
    ''' </summary>
    Private Sub txtGo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGo.SelectedIndexChanged
        If Not IsReady Then Exit Sub
        If Len(txtGo.Text) > 0 Then
            If txtGo.Text <> mPage Then
                mPage = CInt(txtGo.Text)
                '重新读取数据...
                GetGridList()
                GetPageStatus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts a background count of rows matching the current filter. The id returned by
    ''' ReleaseThreadLine replaces the previous count id before a free slot is requested; an empty
    ''' slot id means none is free and nothing is queried. The count comes back through Timer1_Tick
    ''' into DealPageCount.
    ''' </summary>
    Private Sub GetPageCount()
        Dim clsCm As clsCommon = New clsCommon
        PageCountThreadId = clsCm.ReleaseThreadLine(PageCountThreadId)
        Dim ThreadId As String = clsCm.GetEmptyThreadLine
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        clsCm = Nothing

        Dim tbNameStr As String = "summary as A,acctype as B"
        Dim SQLStr As String = "count(*) as totrec"
        Dim whereStr As String = GetWhereStr()

        Dim rptds As DataSet = New DataSet
        Try
            Dim clsDataSet As New clsCommonDataSet
            clsDataSet.m_tbNameStr = tbNameStr
            clsDataSet.m_whereStr = whereStr
            clsDataSet.m_whereDs = CustWhereDs
            clsDataSet.m_SQLStr = SQLStr
            clsDataSet.m_orderKey = ""
            clsDataSet.m_ThreadId = ThreadId

            ' The worker fills the shared slot for ThreadId; its completion event only marks the
            ' slot finished, and Timer1 polls for that.
            Dim rptThread As New ThreadStart(AddressOf clsDataSet.ProcessGetSQLDatasetWithCustWhereDs)
            Dim SearchThread As New Thread(rptThread)
            PageCountThreadId = ThreadId
            AddHandler clsDataSet.ProcessComplete_GetSQLDataSetWithCustWhereDs, AddressOf ProcessCompleteGetPageCount
            SearchThread.Start()
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' Runs when the count worker finishes. It clears the slot's busy flag so Timer1_Tick will pick
    ''' up the result, and shows any message other than "OK".
    ''' </summary>
    Private Sub ProcessCompleteGetPageCount(ByVal msg As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False

        If msg.ToString <> "OK" Then
            MsgBox(msg.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Takes the total from the first row's totrec, or treats a missing table as zero rows. After a
    ''' delete, IsGoOldPage brings the user back to the page they were on if it still exists. For
    ''' example, deleting the 5 rows of page 3 out of 85 leaves 80 rows and 2 pages, so the view
    ''' stays on page 1.
    ''' </summary>
    Private Sub DealPageCount(ByVal ds As DataSet)
        If ds.Tables.Count > 0 Then
            mTotRec = CInt(ds.Tables(0).Rows(0)("totrec"))
        Else
            mTotRec = 0
            MsgBox("出错啦！无法返回表!")
        End If

        '计算页数
        CountPageSize()

        If IsGoOldPage Then
            IsGoOldPage = False
            If OldPage <= mPageCount Then
                mPage = OldPage
            End If

            '刷新页码状态
            GetPageStatus()
        End If
        OldPage = 0

        '获取分页面数据
        GetGridList()
    End Sub
    ''' <summary>
    ''' Clears the page labels and sets mPage to 1, then rounds the page count up: 85 rows at 40 per
    ''' page gives 2.125, Fix gives 2, the remainder adds 1, so 3 pages; 80 rows gives exactly 2.
    ''' </summary>
    Private Sub CountPageSize()
        mPage = 1
        mPageCount = 0
        txtGo.Text = ""
        lblPage.Text = ""
        lblTotPage.Text = ""
        lblTotRec.Text = ""
        If mTotRec > 0 Then
            Dim tmpPageCount As Integer = Fix(mTotRec / mPageSize)
            If mTotRec / mPageSize > tmpPageCount Then tmpPageCount += 1
            mPageCount = tmpPageCount
        End If

        '刷新页码状态
        GetPageStatus()
    End Sub

    ''' <summary>
    ''' Writes mPage, mPageCount and mTotRec into the labels and the page box, then re-evaluates
    ''' which menu items are enabled.
    ''' </summary>
    Private Sub GetPageStatus()
        lblPage.Text = mPage & "页"
        txtGo.Text = mPage
        lblTotPage.Text = mPageCount & "页"
        lblTotRec.Text = mTotRec & "条记录"
        SetMenuStatus()
    End Sub

    ''' <summary>
    ''' Clears any custom search so GetWhereStr uses the text boxes again, then recounts.
    ''' </summary>
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        CustWhereDs = New DataSet
        GetPageCount()
    End Sub
    Private Sub btnFindSwitch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindSwitch.Click
        panFind.Visible = True
    End Sub
    ''' <summary>
    ''' Starts a background fetch of page mPage, with mPageSize rows per page, using the current
    ''' view columns and filter. The slot handling is the same as in GetPageCount, and the rows
    ''' arrive in DealGridList through Timer1_Tick. CurrentSeqId is cleared because the row it named
    ''' may no longer be shown.
    ''' </summary>
    Private Sub GetGridList()
        Dim clsCm As clsCommon = New clsCommon
        OrderDtThreadId = clsCm.ReleaseThreadLine(OrderDtThreadId)
        Dim ThreadId As String = clsCm.GetEmptyThreadLine
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        clsCm = Nothing

        ' The search panel is hidden once a custom search is active, since its text boxes no
        ' longer apply.
        If CustWhereDs.Tables.Count > 0 Then
            panFind.Visible = False
        End If

        CurrentSeqId = ""
        ' Column events raised while the grid rebinds must not be saved as a user layout change.
        ReadyChangeColumns = False

        Dim tbNameStr As String = "summary as A,acctype as B"
        Dim whereStr As String = GetWhereStr()

        ' Pages are ordered by account code, then summary text; ExportRecords uses the same
        ' order.
        Dim orderKey As String = "A.acctypecode,A.summary"

        Dim rptds As DataSet = New DataSet
        Try
            Dim clsDataSet As New clsProcessPageSizeDataSet
            clsDataSet.m_tbNameStr = tbNameStr
            clsDataSet.m_whereStr = whereStr
            clsDataSet.m_whereDs = CustWhereDs
            clsDataSet.m_ViewSQLStr = ViewSQLStr
            clsDataSet.m_orderKey = orderKey
            clsDataSet.m_Page = mPage.ToString
            clsDataSet.m_PageSize = mPageSize.ToString
            clsDataSet.m_ThreadId = ThreadId

            Dim rptThread As New ThreadStart(AddressOf clsDataSet.ProcessGetPageDataset_SeqId)
            Dim SearchThread As New Thread(rptThread)
            OrderDtThreadId = ThreadId
            AddHandler clsDataSet.ProcessComplete_GetPageDataSet_SeqId, AddressOf ProcessCompleteGridList
            SearchThread.Start()
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' Completion handler for the page fetch. It only frees the slot for Timer1_Tick and reports a
    ''' non-"OK" message.
    ''' </summary>
    Private Sub ProcessCompleteGridList(ByVal msg As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False

        If msg.ToString <> "OK" Then
            MsgBox(msg.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Binds the page to the grid and hides column 0, the seqid; without the edit right the whole
    ''' grid becomes read-only. On the first load after a view change, every column except the
    ''' selection column is also made read-only. At the end, the view is recorded as shown and
    ''' layout saving is re-enabled.
    ''' </summary>
    Private Sub DealGridList(ByVal ds As DataSet)
        If ds.Tables.Count > 0 Then
            GV.DataSource = ds.Tables(0)
            GV.AllowUserToAddRows = False
            GV.Columns(0).Visible = False
            If Mid(RightStr, 2, 1) = 0 Then GV.ReadOnly = True

            If IsReset Then
                IsReset = False
                Dim i As Integer = 0
                For i = 0 To AlignArr.Length - 1
                    GV.Columns(i).DefaultCellStyle.Alignment = CInt(AlignArr(i))
                    GV.Columns(i).Width = CInt(WidthArr(i))
                    If i <> 1 Then GV.Columns(i).ReadOnly = True
                Next
            End If
        Else
            MsgBox("无法返回数据表信息", MsgBoxStyle.Question, "信息提示")
        End If

        ds = Nothing
        OldCustViewName = CustViewName
        ReadyChangeColumns = True
    End Sub

    ''' <summary>
    ''' Builds the WHERE text, always starting with the join A.acctypecode=B.code. With a custom
    ''' search only the join is returned and the conditions travel in CustWhereDs. Otherwise the
    ''' account filter and the search text are ANDed on, with single quotes doubled inside the
    ''' literals.
    ''' </summary>
    Public Function GetWhereStr() As String
        Dim SQLStr As String = "A.acctypecode=B.code"

        If CustWhereDs.Tables.Count > 0 Then Return SQLStr

        If Len(txtType.Text) > 0 Then
            ' The code prefix length comes from the selected code itself, so a two-character code
            ' "10" yields left(A.acctypecode,2)='10' and matches every code under it.
            Dim keyValue As String = txtType.SelectedValue
            Dim i As Integer = Len(keyValue)
            If Len(SQLStr) > 0 Then
                SQLStr = SQLStr & " and "
            End If
            SQLStr = SQLStr & " left(A.acctypecode," & i & ")='" & Replace(keyValue, "'", "''") & "'"
        End If

        Dim FindKey As String = txtFind.Text
        Dim FindKey1 As String = ""
        Dim FindKey2 As String = ""
        If Len(FindKey) > 0 Then
            If Len(SQLStr) > 0 Then
                SQLStr = SQLStr & " and "
            End If
            ' Only the first space splits the text: "abc def" requires both "%abc%" and "%def%" to
            ' match the summary or the account name, while "a b c" becomes "a" and "b c". Leading
            ' spaces of the second part are trimmed.
            If InStr(1, FindKey, " ") > 0 Then
                FindKey1 = Strings.Left(FindKey, InStr(1, FindKey, " ") - 1)
                FindKey2 = LTrim(Strings.Right(FindKey, Len(FindKey) - Len(FindKey1) - 1))
                FindKey1 = "%" & Replace(FindKey1, "'", "''") & "%"
                FindKey2 = "%" & Replace(FindKey2, "'", "''") & "%"

                SQLStr = SQLStr & "((A.summary like '" & FindKey1 & "' or  B.type like '" & FindKey1 & "')"
                SQLStr = SQLStr & " and "
                SQLStr = SQLStr & "(A.summary like '" & FindKey2 & "' or  B.type like '" & FindKey2 & "'))"

            Else
                FindKey1 = "%" & Replace(FindKey, "'", "''") & "%"
                SQLStr = SQLStr & "(A.summary like '" & FindKey1 & "' or  B.type like '" & FindKey1 & "')"
            End If
        End If

        Return SQLStr
    End Function

    ''' <summary>
    ''' A user move or resize of a column saves the layout, but only while ReadyChangeColumns is
    ''' set.
    ''' </summary>
    Private Sub GV_ColumnsChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles GV.ColumnDisplayIndexChanged, GV.ColumnWidthChanged
        If ReadyChangeColumns = True Then ReSetColumnsSequence()
    End Sub

    ''' <summary>
    ''' Records the entered cell and the seqid of its row; editing, including a double-click, acts
    ''' on this CurrentSeqId.
    ''' </summary>
    Private Sub GV_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.CellEnter
        Try
            OldValue = GV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString
            CurrentRowIndex = e.RowIndex.ToString
            CurrentColIndex = e.ColumnIndex.ToString
            CurrentSeqId = GV.Rows(CurrentRowIndex).Cells(SeqidColIdx).Value.ToString
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    Private Sub GV_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.CellDoubleClick
        EditSummary("edit")
    End Sub

    ''' <summary>
    ''' Numeric cell values of zero are shown blank in every column. Non-zero values in columns
    ''' whose FieldArr name ends with "AMOUNT" in any case, such as "A.totAmount", are rounded to
    ''' pub_AmtDotLen decimals. Any formatting error is ignored and the raw value is shown.
    ''' </summary>
    Private Sub GV_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles GV.CellFormatting
        '对数据进行分区处理
        Dim i As Integer = e.ColumnIndex
        Dim dotLen As Integer = pub_DotLen
        Dim AmountDotLen As Integer = pub_AmtDotLen
        Dim PriceDotLen As Integer = pub_PriceDotLen

        Try
            Dim tmpValue As String = e.Value & ""
            If IsNumeric(tmpValue) Then
                If Val(tmpValue) = 0 Then
                    e.Value = ""
                Else
                    If Strings.Right(UCase(FieldArr(i)), 6) = "AMOUNT" Then
                        e.Value = Math.Round(e.Value, AmountDotLen)
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub t_menu_file_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_File_add.Click
        EditSummary("add")
    End Sub
    Private Sub s_menu_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_add.Click
        EditSummary("add")
    End Sub
    Private Sub s_menu_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_edit.Click
        EditSummary("edit")
    End Sub
    Private Sub t_menu_file_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_file_edit.Click
        EditSummary("edit")
    End Sub

    ''' <summary>
    ''' Opens the summary editor modally. For "edit", the selected seqid is passed through
    ''' pub_tmpSeqId, which is cleared afterwards so a later add starts empty.
    ''' </summary>
    Private Sub EditSummary(ByVal actStr As String)
        '启动交易编辑程序
        If actStr = "edit" Then
            pub_tmpSeqId = CurrentSeqId
        End If
        frmSummaryAdd.ShowDialog()
        pub_tmpSeqId = ""
    End Sub


    Private Sub t_menu_file_Del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_file_Del.Click
        '删除记录
        DeleteOrder()
    End Sub
    Private Sub s_menu_del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_del.Click
        DeleteOrder()
    End Sub

    ''' <summary>
    ''' Collects the checked rows, using column 1 as the check and column 0 as the id, and after
    ''' confirmation calls DeleteData.DeleteFormOrder from deleteservice.dll through reflection with
    ''' the user, password, table key "summary" and the id list. On "OK" the current page is
    ''' remembered and the rows are recounted, so DealPageCount can return to it.
    ''' </summary>
    Private Sub DeleteOrder()
        Dim clsCommon As clsCommon = New clsCommon
        Dim SelStr As String = clsCommon.GetGVSelection(GV, 1, 0)
        clsCommon = Nothing
        If Len(SelStr) = 0 Then
            MsgBox("没有选择要删除的对象！")
            Exit Sub
        End If

        '确认是否删除
        If MsgBox("确定删除当前选择范围内的摘要内容吗?", MsgBoxStyle.YesNo, "信息提示") = MsgBoxResult.No Then Exit Sub

        Try
            Dim OrderStr As String = "summary"

            '声明程序集
            Dim ObjAsmb As [Assembly]
            Dim arglist() As Object
            Dim ProcessId As String = SelStr
            Dim Filename As String = pub_DllPath & "deleteservice.dll"

            ObjAsmb = [Assembly].LoadFrom(Filename)
            Dim objType As Type = ObjAsmb.GetType("DeleteData")
            Dim obj As Object = Activator.CreateInstance(objType)
            Dim objMethod As MethodInfo = objType.GetMethod("DeleteFormOrder")
            arglist = New Object() {mUserId, mPassword, OrderStr, ProcessId}
            Dim msg As String = CStr(objMethod.Invoke(obj, arglist))
            If msg = "OK" Then
                CurrentSeqId = ""
                MsgBox("选择的摘要内容已删除", MsgBoxStyle.Information, "信息提示")
                OldPage = mPage
                IsGoOldPage = True
                GetPageCount()
            Else
                MsgBox(msg, MsgBoxStyle.Information, "信息提示")
            End If

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form by disposing it, as Load does when the user lacks rights.
    ''' </summary>
    Private Sub s_menu_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_close.Click
        Dispose()
    End Sub

    Private Sub s_menu_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_search.Click
        CustSearchRecords()
    End Sub
    Private Sub t_menu_record_Search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Search.Click
        CustSearchRecords()
    End Sub
    ''' <summary>
    ''' Hands the current custom conditions to frmCustSearch through pub_tmpDs. A non-empty
    ''' pub_tmpId after the dialog closes is taken as the signal to apply the returned set as the
    ''' new filter and recount.
    ''' </summary>
    Private Sub CustSearchRecords()
        pub_tmpId = "accsummary"
        pub_IsSearchHeader = False
        pub_tmpDs = New DataSet
        pub_tmpDs = CustWhereDs

        frmCustSearch.ShowDialog()

        If Len(pub_tmpId) > 0 Then
            CustWhereDs = pub_tmpDs
            panFind.Visible = False
            GetPageCount()
        End If
    End Sub

    ''' <summary>
    ''' Each navigation handler moves mPage and refreshes the labels before starting the fetch, so
    ''' the page number changes at once while the rows load in the background.
    ''' </summary>
    Private Sub t_menu_record_top_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Top.Click
        mPage = 1
        '刷新页码状态
        GetPageStatus()
        GetGridList()
    End Sub
    Private Sub s_menu_top_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_top.Click
        mPage = 1
        '刷新页码状态
        GetPageStatus()
        GetGridList()
    End Sub

    Private Sub t_menu_record_preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Preview.Click
        mPage -= 1
        If mPage < 1 Then mPage = 1
        '刷新页码状态
        GetPageStatus()
        GetGridList()
    End Sub
    Private Sub s_menu_preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_preview.Click
        mPage -= 1
        If mPage < 1 Then mPage = 1
        '刷新页码状态
        GetPageStatus()
        GetGridList()
    End Sub

    ''' <summary>
    ''' Next is clamped to the last page: on page 3 of 3, mPage becomes 4 and is set back to 3.
    ''' </summary>
    Private Sub t_menu_record_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Next.Click
        mPage += 1
        If mPage >= mPageCount Then mPage = mPageCount
        '刷新页码状态
        GetPageStatus()
        GetGridList()
    End Sub
    Private Sub s_menu_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_next.Click
        mPage += 1
        If mPage >= mPageCount Then mPage = mPageCount
        '刷新页码状态
        GetPageStatus()
        GetGridList()
    End Sub

    Private Sub t_menu_record_last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Last.Click
        mPage = mPageCount
        '刷新页码状态
        GetPageStatus()
        GetGridList()
    End Sub
    Private Sub s_menu_last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_last.Click
        mPage = mPageCount
        '刷新页码状态
        GetPageStatus()
        GetGridList()
    End Sub

    Private Sub t_menu_record_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Print.Click
    End Sub
    Private Sub s_menu_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_print.Click
    End Sub

    ''' <summary>
    ''' Fills both print menus with the report names registered for TargetName.
    ''' </summary>
    Private Sub IniReportList(ByVal TargetName As String)
        Dim clsCommon As clsCommon = New clsCommon
        Dim rptds As DataSet = New DataSet
        rptds = clsCommon.GetReportFileDs(TargetName)
        GenReportDropDownMenu(t_menu_record_Print, rptds)
        GenReportDropDownMenu(s_menu_print, rptds)
        clsCommon = Nothing
        rptds = Nothing
    End Sub
    ''' <summary>
    ''' Adds one drop-down item per RptName row, each wired to doReportMenuClick; a DataSet without
    ''' tables adds nothing.
    ''' </summary>
    Public Sub GenReportDropDownMenu(ByVal menu_name As ToolStripMenuItem, ByVal ds As DataSet)
        Try
            If ds.Tables.Count > 0 Then
                Dim RowCount As Integer = ds.Tables(0).Rows.Count - 1
                Dim i As Integer = 0
                Dim mStr As String = ""
                For i = 0 To RowCount
                    mStr = ds.Tables(0).Rows(i)("RptName") & ""
                    Dim mItem As New ToolStripMenuItem(mStr, Nothing, AddressOf doReportMenuClick)
                    menu_name.DropDownItems.Add(mItem)
                Next
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ds = Nothing
    End Sub
    ''' <summary>
    ''' The clicked item's text, lower-cased, is used as the report file name.
    ''' </summary>
    Private Sub doReportMenuClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim rptname As String = sender.ToString.ToLower
        PrintRecords(rptname)
    End Sub

    ''' <summary>
    ''' Runs the Print_Summary procedure in the background for the given report file. With a custom
    ''' search the WHERE text is dropped and only CustWhereDs is sent. Both print menus stay
    ''' disabled until Timer1_Tick sees the job finish.
    ''' </summary>
    Private Sub PrintRecords(ByVal rptname As String)
        Dim clsCm As clsCommon = New clsCommon
        PrintThreadId = clsCm.ReleaseThreadLine(PrintThreadId)
        Dim ThreadId As String = clsCm.GetEmptyThreadLine
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If

        Dim procedureName As String = "Print_Summary"
        Dim reportfilename As String = rptname
        Dim whereStr As String = GetWhereStr()
        Dim whereDs As DataSet = New DataSet
        Dim WhereDsSubWhereStr As String = ""
        If CustWhereDs.Tables.Count > 0 Then
            whereStr = ""
            whereDs = CustWhereDs
            WhereDsSubWhereStr = ""
        End If

        Try
            Dim clsData As New clsPrintDataThread
            clsData.m_procedureName = procedureName
            clsData.m_whereStr = whereStr
            clsData.m_whereDs = whereDs
            clsData.m_WhereDsSubWhereStr = WhereDsSubWhereStr
            clsData.m_reportfilename = reportfilename
            clsData.m_ThreadId = ThreadId

            Dim rptThread As New ThreadStart(AddressOf clsData.PrintData)
            Dim SearchThread As New Thread(rptThread)
            PrintThreadId = ThreadId
            AddHandler clsData.ProcessComplete_PrintData, AddressOf ProcessCompletePrint
            SearchThread.Start()
            t_menu_record_Print.Enabled = False
            s_menu_print.Enabled = False
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' A message starting with "N" is treated as failure and leaves pub_tmpDs empty, so Timer1_Tick
    ''' opens no report. Otherwise the data and report name are placed in the shared pub_tmpDs and
    ''' pub_tmpRptName for frmShowReport to read.
    ''' </summary>
    Private Sub ProcessCompletePrint(ByVal msg As String, ByVal ds As DataSet, ByVal ReportFileName As String, ByVal ThreadId As Integer)
        If Strings.Left(msg, 1) = "N" Then
            pub_tmpDs = New DataSet
            MsgBox(msg.ToString)
        Else
            pub_tmpDs = New DataSet
            pub_tmpDs = ds
            pub_tmpRptName = ReportFileName
        End If
        ThreadIsBegin(ThreadId) = False
    End Sub

    ''' <summary>
    ''' IsPrintRec keeps a single finished job from opening the report window twice.
    ''' </summary>
    Private Sub PrintReport()
        If IsPrintRec Then
            Dim frmE As frmShowReport = New frmShowReport
            frmE.Show()
            IsPrintRec = False
        End If
    End Sub

    Private Sub m_guide_recpay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_recpay.Click
        '启动应收付导航
        Dim frmE As frmAccClientList = New frmAccClientList
        frmE.Show()
    End Sub
    Private Sub m_guide_PaymentHis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_PaymentHis.Click
    End Sub
    Private Sub m_guide_AccRpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_AccRpt.Click
    End Sub

    Private Sub t_menu_record_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Export.Click
        ExportRecords()
    End Sub
    Private Sub s_menu_export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_export.Click
        ExportRecords()
    End Sub

    ''' <summary>
    ''' Asks for a save path, where an empty pub_tmpValue means cancelled, then exports every
    ''' matching row, not just the current page, in the same view columns and order as the grid.
    ''' Both export menus stay disabled until Timer1_Tick sees the slot finish.
    ''' </summary>
    Private Sub ExportRecords()
        pub_tmpValue = ""
        frmAskSavePath.ShowDialog()
        If Len(pub_tmpValue) > 0 Then
            Dim clsCommon As clsCommon = New clsCommon
            ExportThreadId = clsCommon.ReleaseThreadLine(ExportThreadId)
            Dim ThreadId As String = clsCommon.GetEmptyThreadLine
            If Len(ThreadId) = 0 Then
                MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
                Exit Sub
            End If
            clsCommon = Nothing

            Dim filename As String = pub_tmpValue

            Dim orderKey As String = "A.acctypecode,A.summary"

            Dim whereStr As String = GetWhereStr()

            Try
                Dim clsData As New clsExportDataThread
                clsData.m_tbNameStr = "summary as A,acctype as B"
                clsData.m_whereStr = whereStr
                clsData.m_whereDs = CustWhereDs
                clsData.m_SQLStr = ViewSQLStr
                clsData.m_groupKey = ""
                clsData.m_orderKey = orderKey
                clsData.m_filename = filename
                clsData.m_ThreadId = ThreadId
                clsData.m_ExportDs = New DataSet

                Dim rptThread As New ThreadStart(AddressOf clsData.ExportDsToExcel)
                Dim SearchThread As New Thread(rptThread)
                ExportThreadId = ThreadId
                AddHandler clsData.ProcessComplete_ExportData, AddressOf ProcessComplete
                SearchThread.Start()
                t_menu_record_Export.Enabled = False
                s_menu_export.Enabled = False
                Timer1.Enabled = True
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Frees the export slot and always shows the worker's message, whether it reports success or
    ''' failure.
    ''' </summary>
    Private Sub ProcessComplete(ByVal msg As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        MsgBox(msg.ToString, MsgBoxStyle.OkOnly)
    End Sub

    ''' <summary>
    ''' Reloads the account list with top-level codes only, those two characters long, using code as
    ''' the value and type as the text, and keeps the current entry.
    ''' </summary>
    Private Sub txtType_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtType.GotFocus
        Dim ProcessTree As New clsProcessTree
        ProcessTree.AssignComBomList_ByDataSet("acctype", "code as idvalue,type as descn", "len(code)=2", "code", txtType, txtType.Text)
    End Sub

    ''' <summary>
    ''' Checks or clears the selection column, column 1, in every grid row.
    ''' </summary>
    Private Sub t_menu_record_selAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_selAll.Click
        Dim clsCommon As clsCommon = New clsCommon
        clsCommon.SetGvSelection(GV, 1, True)
        clsCommon = Nothing
    End Sub

    Private Sub t_menu_record_deSelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_deSelAll.Click
        Dim clsCommon As clsCommon = New clsCommon
        clsCommon.SetGvSelection(GV, 1, False)
        clsCommon = Nothing
    End Sub

    Private Sub m_help_HelpTopic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_HelpTopic.Click
    End Sub
    Private Sub m_help_AboutJXC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_AboutJXC.Click
        Dim frmE As frmAboutHR = New frmAboutHR
        frmE.Show()
    End Sub
    Private Sub m_help_OnlineHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_OnlineHelp.Click
        Process.Start("http://www.vendor-help.example")
    End Sub

    ''' <summary>
    ''' Starts with every action disabled, then enables navigation when there are records, except
    ''' First and Previous on page 1 and Next and Last on the final page, and enables edit, delete,
    ''' print and export according to RightStr. With no records only Add can be enabled. For
    ''' example, 1 page of 12 rows leaves all four navigation items off.
    ''' </summary>
    Private Sub SetMenuStatus()
        '设置缺省值
        t_menu_File_add.Enabled = False
        t_menu_file_edit.Enabled = False
        t_menu_file_Del.Enabled = False

        t_menu_record_Top.Enabled = False
        t_menu_record_Preview.Enabled = False
        t_menu_record_Next.Enabled = False
        t_menu_record_Last.Enabled = False
        t_menu_record_selAll.Enabled = False
        t_menu_record_deSelAll.Enabled = False
        t_menu_record_Print.Enabled = False
        t_menu_record_Export.Enabled = False

        s_menu_add.Enabled = False
        s_menu_edit.Enabled = False
        s_menu_del.Enabled = False
        s_menu_top.Enabled = False
        s_menu_preview.Enabled = False
        s_menu_next.Enabled = False
        s_menu_last.Enabled = False
        s_menu_print.Enabled = False
        s_menu_export.Enabled = False

        If mTotRec > 0 Then
            t_menu_record_Top.Enabled = True
            t_menu_record_Preview.Enabled = True
            t_menu_record_Next.Enabled = True
            t_menu_record_Last.Enabled = True
            t_menu_record_selAll.Enabled = True
            t_menu_record_deSelAll.Enabled = True

            s_menu_top.Enabled = True
            s_menu_preview.Enabled = True
            s_menu_next.Enabled = True
            s_menu_last.Enabled = True

            If mPage = 1 Then
                t_menu_record_Top.Enabled = False
                s_menu_top.Enabled = False
                t_menu_record_Preview.Enabled = False
                s_menu_preview.Enabled = False
            End If

            If mPage = mPageCount Then
                t_menu_record_Next.Enabled = False
                s_menu_next.Enabled = False
                t_menu_record_Last.Enabled = False
                s_menu_last.Enabled = False
            End If

            If Mid(RightStr, 2, 1) = 1 Then
                t_menu_File_add.Enabled = True
                s_menu_add.Enabled = True
                t_menu_file_edit.Enabled = True
                s_menu_edit.Enabled = True
            End If

            If Mid(RightStr, 3, 1) = 1 Then
                t_menu_file_Del.Enabled = True
                s_menu_del.Enabled = True
            End If
            If Mid(RightStr, 4, 1) = 1 Then
                t_menu_record_Print.Enabled = True
                t_menu_record_Export.Enabled = True
                s_menu_print.Enabled = True
                s_menu_export.Enabled = True
            End If
        Else
            If Mid(RightStr, 2, 1) = 1 Then
                t_menu_File_add.Enabled = True
                s_menu_add.Enabled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Loads the saved view names the first time the box gains focus.
    ''' </summary>
    Private Sub txtCustView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustView.GotFocus
        If Not IsGetCustView Then
            RefreshUserCustView()
        End If
    End Sub

    ''' <summary>
    ''' Switching views swaps the column arrays, either back to the built-in layout or to the saved
    ''' view, unbinds the grid and reloads the current page. Layout saving stays off until
    ''' DealGridList finishes. An empty selection is reverted to the current view name.
    ''' </summary>
    Private Sub txtCustView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustView.SelectedIndexChanged
        Try
            If Len(txtCustView.Text) > 0 Then
                CustViewName = txtCustView.Text
                If OldCustViewName <> CustViewName Then
                    ReadyChangeColumns = False
                    If CustViewName = dftCustViewName Then
                        GetDefaultView()
                    Else
                        ResetCustView()
                    End If

                    GV.DataSource = Nothing

                    '更新资料获取
                    GetGridList()
                End If
            Else
                txtCustView.Text = CustViewName
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the user's default saved view for tableid, if one exists, and loads the grid with
    ''' it.
    ''' </summary>
    Private Sub getDefaultCustView(ByVal tableid As String)
        Try
            Dim clsCommon As clsCommon = New clsCommon
            Dim viewName As String = clsCommon.GetDefaultCustViewName(tableid, True)
            clsCommon = Nothing
            If Len(viewName) > 0 Then
                txtCustView.Text = viewName
                CustViewName = viewName
                ResetCustView()

                GV.DataSource = Nothing

                '更新资料获取
                GetGridList()
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Reads the saved view's SELECT list. GetCustViewSQLStr also fills pub_tmpFieldArr,
    ''' pub_tmpWidthArr and pub_tmpAlignArr, whose length sizes the local arrays. The first three
    ''' columns keep fixed settings, and entries from 3 upward are copied, so a 6-entry view copies
    ''' entries 3, 4 and 5.
    ''' </summary>
    Private Sub ResetCustView()
        Try
            IsReset = True
            Dim clsCommon As clsCommon = New clsCommon
            ViewSQLStr = clsCommon.GetCustViewSQLStr(CustViewName, 3)
            Dim Size As Integer = pub_tmpWidthArr.Length - 1
            ReDim FieldArr(Size)
            ReDim WidthArr(Size)
            ReDim AlignArr(Size)
            Dim i As Integer = 0

            WidthArr(0) = 50
            WidthArr(1) = 30
            WidthArr(2) = 5 ' seq: the column's minimum width, which .NET gives it in place of an empty one
            AlignArr(1) = DataGridViewContentAlignment.MiddleCenter
            For i = 3 To Size
                FieldArr(i) = pub_tmpFieldArr(i)
                WidthArr(i) = pub_tmpWidthArr(i)
                AlignArr(i) = pub_tmpAlignArr(i)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the view editor for this list through the shared pub_tmpValue and pub_tmpId, then
    ''' forces the view list to reload, since views may have been added or renamed.
    ''' </summary>
    Private Sub picSelCustView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSelCustView.Click
        pub_tmpValue = "accsummary"
        pub_tmpId = "0"
        frmCustView.ShowDialog()
        IsGetCustView = False
        RefreshUserCustView()
        txtCustView.Focus()
    End Sub

    ''' <summary>
    ''' Fills the combo with this list's saved views that are not filter-header views, then appends
    ''' the built-in default view name.
    ''' </summary>
    Private Sub RefreshUserCustView()
        Dim ProcessTree As New clsProcessTree
        ProcessTree.AssignComBomList("custview", "viewname as descn", "viewtable='accsummary' and isfilterheader=0", "seqid", txtCustView, txtCustView.Text)
        txtCustView.Items.Add(dftCustViewName)
        IsGetCustView = True
        ProcessTree = Nothing
    End Sub
    ''' <summary>
    ''' Saves the current column order and widths for this view on a background thread. Layout
    ''' saving is disabled until the completion handler turns it back on, so events during the save
    ''' are not queued again.
    ''' </summary>
    Private Sub ReSetColumnsSequence()
        ReadyChangeColumns = False
        Dim clsColumns As New clsProcessGridViewColumns
        clsColumns.m_ViewName = txtCustView.Text
        clsColumns.m_ViewTable = "accsummary"
        clsColumns.m_GridView = GV
        clsColumns.m_UserId = mUserId
        clsColumns.m_Password = mPassword
        Dim columnsStart As ThreadStart = New ThreadStart(AddressOf clsColumns.SetColumnsSequence)
        Dim UpdThread As Thread = New Thread(columnsStart)
        AddHandler clsColumns.ProcessComplete_GridviewColumns, AddressOf ProcessCompleteGridviewColumns
        UpdThread.Start()
    End Sub

    Private Sub ProcessCompleteGridviewColumns(ByVal msg As String)
        If msg <> "OK" Then
            MsgBox(msg)
        End If
        ReadyChangeColumns = True
    End Sub

    ''' <summary>
    ''' Polls every pending request on the UI thread. When a slot's busy flag has been cleared, its
    ''' DataSet is taken, the shared slot is reset and unlocked, and the id is cleared before the
    ''' result is processed. DealPageCount may start a grid fetch in that same tick, which keeps the
    ''' timer running. The timer and progress image stop only when all four ids are empty.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Len(PageCountThreadId) > 0 Then
            picProgress.Visible = True
            If Not ThreadIsBegin(PageCountThreadId) AndAlso PageCountThreadId > "" Then
                tmpDs = ThreadDs(PageCountThreadId)
                ThreadDs(PageCountThreadId) = New DataSet
                ThreadIsLock(PageCountThreadId) = False
                PageCountThreadId = ""
                DealPageCount(tmpDs)
            End If
        End If

        If Len(OrderDtThreadId) > 0 Then
            picProgress.Visible = True
            If Not ThreadIsBegin(OrderDtThreadId) AndAlso OrderDtThreadId > "" Then
                tmpDs = ThreadDs(OrderDtThreadId)
                ThreadDs(OrderDtThreadId) = New DataSet
                ThreadIsLock(OrderDtThreadId) = False
                OrderDtThreadId = ""
                DealGridList(tmpDs)
            End If
        End If

        If Len(ExportThreadId) > 0 Then
            picProgress.Visible = True
            If Not ThreadIsBegin(ExportThreadId) Then
                ThreadIsLock(ExportThreadId) = False
                ExportThreadId = ""
                t_menu_record_Export.Enabled = True
                s_menu_export.Enabled = True
            End If
        End If

        If Len(PrintThreadId) > 0 Then
            picProgress.Visible = True

            If Not ThreadIsBegin(PrintThreadId) Then
                ThreadIsLock(PrintThreadId) = False
                PrintThreadId = ""
                ' The report window opens only when the print job returned at least one row.
                If pub_tmpDs.Tables.Count > 0 Then
                    If pub_tmpDs.Tables(0).Rows.Count > 0 And Not IsPrintRec Then
                        IsPrintRec = True
                        PrintReport()
                    End If
                End If
                t_menu_record_Print.Enabled = True
                s_menu_print.Enabled = True
            End If
        End If

        '控制Progress的Visible
        If Len(PageCountThreadId) = 0 And Len(OrderDtThreadId) = 0 _
            And Len(ExportThreadId) = 0 And Len(PrintThreadId) = 0 Then
            Timer1.Enabled = False
            picProgress.Visible = False
        End If
    End Sub
End Class
