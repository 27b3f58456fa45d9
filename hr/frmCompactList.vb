''' <summary>
''' Shows a paged, filterable grid of employee contract records, with printing, spreadsheet export
''' and user-saved column views. Each query starts on a worker thread tied to a thread-line id. The
''' completion handler only clears that line's busy flag, and Timer1_Tick notices the flag, takes
''' the result dataset and hands it to DealPageCount or DealGridList. A search runs in order:
''' GetPageCount counts rows, CountPageSize works out pages, GetGridList fetches one page, and
''' DealGridList binds it and sets the menus. Filters come either from the form controls through
''' GetWhereStr or from a custom condition dataset in CustWhereDs, never from both together. The
''' column arrays and ViewSQLStr describe the active view and are shared by the grid, formatting and
''' export.
''' </summary>
Public Class frmCompactList
    ''' <summary>
    ''' Department code prefix used by the filter, set only through the department tree; empty means
    ''' no department filter.
    ''' </summary>
    Dim mDeptCode As String = ""
    ''' <summary>
    ''' Current page, 1-based; CountPageSize puts it back to 1 whenever the total or the page size
    ''' changes.
    ''' </summary>
    Dim mPage As Integer = 1
    Dim mPageSize As Integer = 25
    ''' <summary>
    ''' Number of pages, derived from mTotRec and mPageSize; 0 when the count found no rows.
    ''' </summary>
    Dim mPageCount As Integer = 0

    Dim mTotRec As Integer = 0
    ''' <summary>
    ''' Hidden key (column 0) of the row last entered in the grid; GetGridList empties it so a
    ''' double-click during a reload opens nothing.
    ''' </summary>
    Dim mSeqId As String = ""

    ''' <summary>
    ''' True once the saved-view list has been loaded into txtCustView, so focusing the box does not
    ''' reload it each time.
    ''' </summary>
    Dim IsGetCustView As Boolean = False
    Dim CustViewName As String = ""
    ''' <summary>
    ''' Name of the view last bound to the grid; txtCustView_SelectedIndexChanged reloads only when
    ''' the chosen name differs from it.
    ''' </summary>
    Dim OldCustViewName As String = ""
    Dim dftCustViewName As String = "默认视图"
    ''' <summary>
    ''' Select list of the active view, passed to the page query and to export so both return the
    ''' same columns.
    ''' </summary>
    Dim ViewSQLStr As String = ""

    Dim tmpDs As New DataSet
    ''' <summary>
    ''' Right string for this user; an empty value closes the form on load, and its fourth character
    ''' gates print and export.
    ''' </summary>
    Dim RightStr As String = ""

    ''' <summary>
    ''' FieldArr, AlignArr and WidthArr are parallel and indexed by grid column: 0 is the hidden
    ''' key, 1 the select column, 2 the sequence number, and 3 on the view's own columns.
    ''' </summary>
    Dim FieldArr() As String
    Dim AlignArr() As String
    Dim WidthArr() As String

    ''' <summary>
    ''' When True, the next DealGridList applies the stored widths and alignments once and then
    ''' clears the flag, so later pages keep any widths the user dragged.
    ''' </summary>
    Dim IsReset As Boolean = True
    Dim IsReady As Boolean = False

    ''' <summary>
    ''' Column order and width events are saved back to the view only while this is True; it is held
    ''' False during rebinding and while a save is running.
    ''' </summary>
    Dim ReadyChangeColumns As Boolean = False

    ''' <summary>
    ''' Conditions from the custom search dialog; once it holds any table, GetWhereStr ignores the
    ''' department, date and text filters.
    ''' </summary>
    Dim CustWhereDs As New DataSet

    ''' <summary>
    ''' Thread-line ids of the four kinds of background work; an empty string means none of that
    ''' kind is pending, and Timer1_Tick polls each one that is set.
    ''' </summary>
    Dim PageCountThreadId As String = ""
    Dim ItemDtThreadId As String = ""
    Dim PrintThreadId As String = ""
    Dim ExportThreadId As String = ""

    ''' <summary>
    ''' Stops the report window from opening twice for one print result.
    ''' </summary>
    Dim IsPrintRec As Boolean = False
    Dim mUserId As String = pub_UserName
    Dim mPassword As String = pub_Password
    Dim mDeptName As String = ""
    Dim mTagCode As String = ""

    ''' <summary>
    ''' Which date box the calendar fills: 1 for the from date, anything else for the to date.
    ''' </summary>
    Dim DatePos As Integer = 1

    Private Sub frmCompactList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' An empty right string means no access, so the form disposes itself before any query is
        ' started.
        Dim loginChecking As New clsLoginChecking
        RightStr = loginChecking.GetUserRight("emp", True)
        If Len(RightStr) = 0 Then
            Me.Dispose()
            Exit Sub
        End If
        loginChecking = Nothing

        txtPerPage.Items.Add("25")
        txtPerPage.Items.Add("30")
        txtPerPage.Items.Add("40")
        txtPerPage.Items.Add("60")
        txtPerPage.Items.Add("80")
        ' The page-size list is filled before IsReady is set, so filling it does not trigger a
        ' reload from its change handler.
        txtPerPage.Text = 25

        txtDateType.Items.Add("合同起始期")
        txtDateType.Items.Add("合同结束期")
        txtDateType.Items.Add("入职日期")
        txtDateType.Text = "合同起始期"

        txtDateFm.Text = ""
        ' With the from date empty and the to date set to today, the first query filters on the
        ' chosen date field being on or before today.
        txtDateTo.Text = Date.Now.Date

        ' The built-in view is set up first; getDefaultCustView may then replace it with the
        ' user's saved default view.
        GetDefaultView()

        CustViewName = dftCustViewName
        OldCustViewName = dftCustViewName
        txtCustView.Items.Add(CustViewName)
        txtCustView.Text = CustViewName

        ' From here on the page-size and page-jump handlers may reload the grid.
        IsReady = True
        IniReportList("emp")

        getDefaultCustView("emp")

        ' Starts the count query; the grid page itself follows once Timer1_Tick passes the count
        ' to DealPageCount.
        GetPageCount()
    End Sub
    Private Sub GetDefaultView()
        Try
            ' Column list of the built-in view; the key, select and sequence columns at indexes 0
            ' to 2 of the arrays below are not listed here and come from the paging query.
            ViewSQLStr = "B.dept as '部门', A.workno as '工号', A.name as '始名', A.comstart as '合同起始期', A.comstop as '合同结束期', A.comlimit as '合同期限', A.comtime as '签约次数', A.enterdate as '入职日期', A.degree as '学历', A.native as '籍贯', A.idvalidity as '身份证有效期'"


            ReDim FieldArr(13)

            FieldArr(0) = "A.seqid"
            FieldArr(1) = "selitem"
            FieldArr(2) = "seq"
            FieldArr(3) = "B.dept"
            FieldArr(4) = "A.workno"
            FieldArr(5) = "A.name"
            FieldArr(6) = "A.comstart"
            FieldArr(7) = "A.comstop"
            FieldArr(8) = "A.comlimit"
            FieldArr(9) = "A.comtime"
            FieldArr(10) = "A.enterdate"
            FieldArr(11) = "A.degree"
            FieldArr(12) = "A.native"
            FieldArr(13) = "A.idvalidity"

            ReDim AlignArr(13)

            AlignArr(0) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(1) = DataGridViewContentAlignment.MiddleCenter

            AlignArr(2) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(3) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(4) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(5) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(6) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(7) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(8) = DataGridViewContentAlignment.MiddleRight
            AlignArr(9) = DataGridViewContentAlignment.MiddleRight
            AlignArr(10) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(11) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(12) = DataGridViewContentAlignment.MiddleCenter
            AlignArr(13) = DataGridViewContentAlignment.MiddleLeft

            ReDim WidthArr(13)

            WidthArr(0) = 5
            WidthArr(1) = 50
            WidthArr(2) = 50
            WidthArr(3) = 75
            WidthArr(4) = 75
            WidthArr(5) = 80
            WidthArr(6) = 90
            WidthArr(7) = 90
            WidthArr(8) = 80
            WidthArr(9) = 80
            WidthArr(10) = 80
            WidthArr(11) = 80
            WidthArr(12) = 80
            WidthArr(13) = 110

            ' Makes the next bind apply these widths and alignments.
            IsReset = True

            ' Unbinding makes the next bind rebuild the columns for this view.
            GV.DataSource = Nothing
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub txtPerPage_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPerPage.SelectedIndexChanged
        If IsReady = False Then
            Exit Sub
        End If
        If Len(txtPerPage.Text) > 0 Then
            ' A new size changes the page count, so paging restarts at page 1 before the page is
            ' fetched again.
            mPageSize = txtPerPage.Text

            CountPageSize()
            GetGridList()
        End If
    End Sub

    ''' <summary>
    ''' Non-numeric text, or a size that rounds to zero, falls back to the current size. Other values are rounded and made positive.
    ''' For example, "-30.6" becomes 31, and the list then returns to page 1.
    ''' </summary>
    Private Sub txtPerPage_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPerPage.Validated
        If IsNumeric(txtPerPage.Text) = False OrElse System.Math.Round(Val(txtPerPage.Text), 0) = 0 Then
            txtPerPage.Text = mPageSize
        End If

        If Len(txtPerPage.Text) > 0 Then
            ' Only a real change of size triggers a recount of pages and a refetch.
            If txtPerPage.Text <> mPageSize Then
                mPageSize = System.Math.Abs(System.Math.Round(Val(txtPerPage.Text), 0))
                txtPerPage.Text = mPageSize
                CountPageSize()
                GetGridList()
            End If
        Else
            txtPerPage.Text = mPageSize
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the jump list as 1 to mPageCount each time it gets focus, because the page count
    ''' changes with every search.
    ''' </summary>
    Private Sub txtGo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGo.GotFocus
        If mPageCount > 0 Then
            Dim mGoPage As Integer = 0
            ' The typed page is read before the list is cleared so it can be put back afterwards
            ' if it is still in range.
            If Len(txtGo.Text) > 0 AndAlso IsNumeric(txtGo.Text) Then
                mGoPage = txtGo.Text
            End If

            txtGo.Items.Clear()
            Dim i As Integer = 0
            For i = 1 To mPageCount
                txtGo.Items.Add(i)
            Next
            If (mGoPage > 0) And (mGoPage <= mPageCount) Then
                txtGo.Text = mGoPage
            End If
        End If
    End Sub

    Private Sub txtGo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGo.SelectedIndexChanged
        If IsReady = False Then
            Exit Sub
        End If

        If Len(txtGo.Text) > 0 Then
            ' Selecting the page already shown does nothing, so no extra query runs.
            If txtGo.Text <> mPage Then
                mPage = txtGo.Text
                GetGridList()
                GetPageStatus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Counts the rows that match the current filters on a worker thread; Timer1_Tick later passes
    ''' the result to DealPageCount.
    ''' </summary>
    Private Sub GetPageCount()
        Dim mTbNameStr As String
        Dim mSubConStr As String
        Dim mWhereStr As String
        Dim mds As DataSet
        Dim mCTrl As New clsCommon
        ' Returns any line still held by an earlier count and asks for a free one; an empty id
        ' means no line is free, so the request is dropped with a message.
        PageCountThreadId = mCTrl.ReleaseThreadLine(PageCountThreadId)
        Dim ThreadId As String = mCTrl.GetEmptyThreadLine

        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Exclamation, "信息提示")
            Exit Sub
        End If
        mCTrl = Nothing

        ' Navigation and print stay disabled until the new page has been bound.
        DisabledMenuBar()

        mTbNameStr = "employee as A,dept as B,pos as C"
        mSubConStr = "count(*) as totrec"

        mWhereStr = GetWhereStr()

        mds = New DataSet
        Try
            Dim clsDs As New clsCommonDataSet
            clsDs.m_tbNameStr = mTbNameStr
            clsDs.m_whereStr = mWhereStr
            ' The custom conditions are passed beside the plain where string; GetWhereStr has
            ' already left out the form filters when they exist.
            clsDs.m_whereDs = CustWhereDs
            clsDs.m_SQLStr = mSubConStr
            clsDs.m_orderKey = ""
            clsDs.m_ThreadId = ThreadId

            Dim thrdPrc As New Threading.Thread(AddressOf clsDs.ProcessGetSQLDatasetWithCustWhereDs)
            AddHandler clsDs.ProcessComplete_GetSQLDataSetWithCustWhereDs, AddressOf ProcessCompleteGetPageCount
            ' Stored before the thread starts so the timer polls this line.
            PageCountThreadId = ThreadId
            thrdPrc.Start()
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub
    ''' <summary>
    ''' Runs when the count query ends; it only clears the busy flag so Timer1_Tick picks up the
    ''' dataset, and shows any message other than OK.
    ''' </summary>
    Private Sub ProcessCompleteGetPageCount(ByVal retStr As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        If retStr.ToString = "OK" Then
        Else
            MsgBox(retStr)
        End If
    End Sub
    ''' <summary>
    ''' Reads the totrec value from the first row of the count result, then recomputes the pages and
    ''' fetches the first page.
    ''' </summary>
    Private Sub DealPageCount(ByVal ds As DataSet)
        If ds.Tables.Count > 0 Then
            mTotRec = ds.Tables(0).Rows(0).Item("totrec")
        Else
            mTotRec = 0
            MsgBox("出错啦！无法返回表!")
        End If
        CountPageSize()
        GetGridList()
    End Sub
    ''' <summary>
    ''' Resets to page 1, then rounds pages up, for example 51 rows at 25 per page gives 51/25 =
    ''' 2.04, Fix gives 2, and since 2.04 &gt; 2 the count becomes 3; zero rows leave 0 pages.
    ''' </summary>
    Private Sub CountPageSize()
        mPage = 1
        mPageCount = 0
        lblPage.Text = ""
        txtGo.Text = ""
        lblTotPage.Text = ""
        lblTotRec.Text = ""
        If mTotRec > 0 Then
            Dim p As Integer = Fix(mTotRec / mPageSize)
            If mTotRec / mPageSize > p Then
                p = p + 1
            End If

            mPageCount = p
        End If
        GetPageStatus()
    End Sub
    ''' <summary>
    ''' Writes the page labels and the jump box, and disables the menus until DealGridList calls
    ''' SetMenuStatus.
    ''' </summary>
    Private Sub GetPageStatus()
        lblPage.Text = mPage & "页"
        txtGo.Text = mPage
        lblTotPage.Text = mPageCount & "页"
        lblTotRec.Text = mTotRec & "条记录"

        DisabledMenuBar()
    End Sub
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' An empty condition set makes GetWhereStr use the form's department, date and text
        ' filters again.
        CustWhereDs = New DataSet
        GetPageCount()
    End Sub
    Private Sub btnFindSwitch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindSwitch.Click
        panFind.Visible = True
    End Sub
    ''' <summary>
    ''' Fetches page mPage of mPageSize rows for the active view on a worker thread, ordered by
    ''' department code then work number; Timer1_Tick passes the result to DealGridList.
    ''' </summary>
    Private Sub GetGridList()
        Dim mTbNameStr As String
        Dim mWhereStr As String
        Dim mOrderKey As String
        Dim mDs As DataSet

        Dim mCTrl As New clsCommon
        ItemDtThreadId = mCTrl.ReleaseThreadLine(ItemDtThreadId)
        Dim ThreadId As String = mCTrl.GetEmptyThreadLine

        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Exclamation, "信息提示")
            Exit Sub
        End If
        mCTrl = Nothing

        ' The custom search panel is closed once a custom condition set is in force.
        If CustWhereDs.Tables.Count > 0 Then panFind.Visible = False

        mSeqId = ""
        ' Column events fired while the grid is rebound must not be saved as view changes.
        ReadyChangeColumns = False

        mTbNameStr = "employee as A,dept as B,pos as C"
        mWhereStr = GetWhereStr()
        mOrderKey = "A.deptcode,A.workno"

        mDs = New DataSet
        Try
            Dim clsDs As New clsProcessPageSizeDataSet
            clsDs.m_tbNameStr = mTbNameStr
            clsDs.m_whereStr = mWhereStr
            clsDs.m_whereDs = CustWhereDs
            clsDs.m_ViewSQLStr = ViewSQLStr
            clsDs.m_orderKey = mOrderKey
            clsDs.m_Page = mPage.ToString
            clsDs.m_PageSize = mPageSize.ToString
            clsDs.m_ThreadId = ThreadId

            Dim thrdPrc As New Threading.Thread(AddressOf clsDs.ProcessGetPageDataset_SeqId)
            AddHandler clsDs.ProcessComplete_GetPageDataSet_SeqId, AddressOf ProcessCompleteGridList
            ItemDtThreadId = ThreadId
            thrdPrc.Start()
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub
    ''' <summary>
    ''' Clears the busy flag for Timer1_Tick and shows any status other than OK.
    ''' </summary>
    Private Sub ProcessCompleteGridList(ByVal retStr As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        If retStr.ToString = "OK" Then
        Else
            MsgBox(retStr)
        End If
    End Sub
    ''' <summary>
    ''' Binds the page read-only, hides the key column, applies the view's layout only when IsReset
    ''' is set, then records the bound view name and sets the menus.
    ''' </summary>
    Private Sub DealGridList(ByVal ds As DataSet)
        If ds.Tables.Count > 0 Then
            GV.DataSource = ds.Tables(0)

            GV.AllowUserToAddRows = False
            GV.ReadOnly = True

            GV.Columns(0).Visible = False


            If IsReset = True Then
                IsReset = False

                Dim mIdx As Integer
                For mIdx = 0 To AlignArr.Length - 1
                    GV.Columns(mIdx).DefaultCellStyle.Alignment = AlignArr(mIdx)
                    GV.Columns(mIdx).Width = WidthArr(mIdx)

                    ' The select column is hidden wherever the view puts it.
                    If FieldArr(mIdx) = "selitem" Then
                        GV.Columns(mIdx).Visible = False
                    End If
                Next
            End If

            GV.RowHeadersWidth = 22
        Else
            MsgBox("无法返回数据表信息", MsgBoxStyle.Question, "信息提示")
        End If
        ds = Nothing

        ' Marks the bound view as current, so choosing the same name again does not reload.
        OldCustViewName = CustViewName
        ReadyChangeColumns = True

        SetMenuStatus()
    End Sub

    ''' <summary>
    ''' Builds the SQL where clause from the form filters; with custom conditions present it returns
    ''' only the join of employee, department and position, because the conditions travel
    ''' separately.
    ''' </summary>
    Public Function GetWhereStr() As String
        Dim mWhereStr As String = "A.deptcode=B.code and A.poscode=C.code"

        If CustWhereDs.Tables.Count > 0 Then
            Return mWhereStr
        End If

        Dim mDateField As String
        Dim mDateType As String

        Dim mLen As Integer

        If Len(mDeptCode) > 0 Then
            mLen = Len(mDeptCode)
            If Len(mWhereStr) > 0 Then
                mWhereStr = mWhereStr & " and "
            End If
            ' Prefix match, so code "01" also matches child departments such as "0102"; quotes are
            ' doubled to keep the literal closed.
            mWhereStr = mWhereStr & " left(A.deptcode," & mLen & ")='" & mDeptCode.Replace("'", "''") & "'"
        End If

        mDateField = ""
        mDateType = txtDateType.Text
        ' The date type picks the column to filter; an unmatched type leaves the field name empty.
        If mDateType = "合同起始期" Then
            mDateField = "A.comstart"
        ElseIf mDateType = "合同结束期" Then
            mDateField = "A.comstop"
        ElseIf mDateType = "入职日期" Then
            mDateField = "A.enterdate"
        End If
        ' Both ends give a between range; only one end gives a single >= or <= bound.
        If Len(txtDateFm.Text) > 0 And Len(txtDateTo.Text) > 0 Then
            If Len(mWhereStr) > 0 Then
                mWhereStr = mWhereStr & " and "
            End If
            mWhereStr = mWhereStr & "" & mDateField & " between '" & txtDateFm.Text.Replace("'", "''") & "' and '" & txtDateTo.Text.Replace("'", "''") & "'"
        Else
            If Len(txtDateFm.Text) > 0 Then
                If Len(mWhereStr) > 0 Then
                    mWhereStr = mWhereStr & " and "
                End If
                mWhereStr = mWhereStr & "" & mDateField & ">='" & txtDateFm.Text.Replace("'", "''") & "'"
            End If
            If Len(txtDateTo.Text) > 0 Then
                If Len(mWhereStr) > 0 Then
                    mWhereStr = mWhereStr & " and "
                End If
                mWhereStr = mWhereStr & "" & mDateField & "<='" & txtDateTo.Text.Replace("'", "''") & "'"
            End If
        End If

        Dim mFindKey As String = txtFind.Text.Replace("'", "''")
        Dim mWord As String = ""
        Dim mINWord As String = ""

        If Len(mFindKey) > 0 Then
            If Len(mWhereStr) > 0 Then
                mWhereStr = mWhereStr & " and "
            End If
            ' Text with a space is split at the first space into two words, and each must appear
            ' in one of the six searched columns, for example "li  205" becomes the words li and
            ' 205 because LTrim drops the extra space.
            If InStr(1, mFindKey, " ") > 0 Then
                mWord = Microsoft.VisualBasic.Strings.Left(mFindKey, InStr(1, mFindKey, " ") - 1)
                mINWord = Microsoft.VisualBasic.Strings.LTrim(Microsoft.VisualBasic.Strings.Right(mFindKey, Len(mFindKey) - Len(mWord) - 1))

                mWord = "%" & mWord & "%"
                mINWord = "%" & mINWord & "%"

                mWhereStr = mWhereStr & "((A.workno like '" & mWord & "' or  A.name like '" & mWord & "' or A.id like '" & mWord & "' or A.dormno like '" & mWord & "' or A.cardno like '" & mWord & "' or A.address like '" & mWord & "')"
                mWhereStr = mWhereStr & " and "
                mWhereStr = mWhereStr & "(A.workno like '" & mINWord & "' or  A.name like '" & mINWord & "' or A.id like '" & mINWord & "' or A.dormno like '" & mINWord & "' or A.cardno like '" & mINWord & "' or A.address like '" & mINWord & "'))"
            Else
                ' A single word matches if any of the six columns contains it.
                mWord = "%" & mFindKey & "%"
                mWhereStr = mWhereStr & "(A.workno like '" & mWord & "' or  A.name like '" & mWord & "' or A.id like '" & mWord & "' or A.dormno like '" & mWord & "' or A.cardno like '" & mWord & "' or A.address like '" & mWord & "')"
            End If
        End If


        Return mWhereStr
    End Function
    ''' <summary>
    ''' Reordering or resizing a column is saved to the current view, but only after a page has
    ''' finished binding.
    ''' </summary>
    Private Sub GV_ColumnDisplayIndexChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles GV.ColumnDisplayIndexChanged
        If ReadyChangeColumns = True Then
            ReSetColumnsSequence()
        End If
    End Sub

    Private Sub GV_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles GV.ColumnWidthChanged
        If ReadyChangeColumns = True Then
            ReSetColumnsSequence()
        End If
    End Sub
    ''' <summary>
    ''' Opens the edit form for the row last entered, passing its key through pub_tmpId and clearing
    ''' it after the dialog closes.
    ''' </summary>
    Private Sub GV_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GV.DoubleClick
        If Len(mSeqId) > 0 Then
            pub_tmpId = mSeqId
            frmEmployeeAdd.ShowDialog()
            pub_tmpId = ""
        End If
    End Sub

    Private Sub s_menu_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_close.Click
        Me.Dispose()
    End Sub

    Private Sub s_menu_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_search.Click
        CustSearchRecords()
    End Sub

    Private Sub t_menu_record_Search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Search.Click
        CustSearchRecords()
    End Sub
    ''' <summary>
    ''' Hands the current conditions to the search dialog through pub_tmpDs; a non-empty pub_tmpId
    ''' afterwards means the dialog was accepted, so its conditions replace CustWhereDs and a new
    ''' count starts.
    ''' </summary>
    Private Sub CustSearchRecords()
        pub_tmpId = "emp"
        pub_tmpDs = New DataSet
        pub_tmpDs = CustWhereDs

        frmCustSearch.ShowDialog()

        If Len(pub_tmpId) > 0 Then
            CustWhereDs = pub_tmpDs
            ' Clears the text filter because it has no effect while custom conditions are in
            ' force.
            txtFind.Text = ""
            GetPageCount()
        End If
    End Sub

    ''' <summary>
    ''' Loads the top level of the department tree and places the tree panel under the department
    ''' box.
    ''' </summary>
    Private Sub txtDept_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDept.DropDown
        GetTreeViewList()

        Dim ptc As New hr.clsProcessTree
        ptc.DealTVPositions(tvPanel, txtDept.Left, 78, 250, 300)
        ptc = Nothing
    End Sub
    Private Sub GetTreeViewList()
        tv.Nodes.Clear()
        Dim mfield As String = "code,dept as descn"
        Dim ptc As New hr.clsProcessTree
        ptc.ReturnTreeViewNodeList(tv, "dept", mfield, "", "", "seq")
        tvPanel.Focus()
    End Sub
    ''' <summary>
    ''' Loads the children of the chosen node from the dept table, clearing them first so each
    ''' expansion does not add copies.
    ''' </summary>
    Private Sub TV_AfterSelect_1(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tv.AfterSelect
        Dim mSubField As String = ""
        Dim tmpStr As String
        Dim ptc As New hr.clsProcessTree

        tmpStr = ""
        Try
            tmpStr = e.Node.Tag.ToString()

            If mTagCode <> tmpStr Then '选择节点无变化时不重新加载数据
                mSubField = "code,dept as descn"
                tv.SelectedNode.Nodes.Clear()
                ptc.ReturnTreeViewLeafNodeList(tv, "dept", mSubField, tmpStr, "", "", "seq")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub
    Private Sub lblOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOk.Click
        Dim mValue As String = ""
        Dim mName As String = ""
        Try
            ' The node's Tag holds the department code and its Text the department name.
            mValue = tv.SelectedNode.Tag
            mName = tv.SelectedNode.Text

            tvPanel.Visible = False

            AssignDropDownValue(mValue, mName)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click
        tvPanel.Visible = False
    End Sub
    Private Sub AssignDropDownValue(ByVal Code As String, ByVal Name As String)
        txtDept.Text = Name
        mDeptCode = Code
        mDeptName = Name

    End Sub


    ''' <summary>
    ''' Clearing the box removes the department filter; any other typed text is put back to the name
    ''' chosen in the tree, so only the tree can change the filter.
    ''' </summary>
    Private Sub txtDept_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDept.Validated
        If Len(txtDept.Text) = 0 Then
            mDeptCode = ""
            mDeptName = ""
        Else
            txtDept.Text = mDeptName
        End If
    End Sub
    Private Sub txtDateType_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateType.Validated
        If Len(txtDateType.Text) = 0 Then
            txtDateType.Text = "合同起始期"
        End If
    End Sub
    Private Sub txtDateFm_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateFm.GotFocus
        GetDateValue(1)
    End Sub
    Private Sub txtDateFm_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateFm.Validated
        If Len(txtDateFm.Text) > 0 Then
            Dim ft As New clsCommon
            ' Normalises typed text through the shared date formatter before it is used in
            ' GetWhereStr.
            txtDateFm.Text = ft.GetDateFormat(txtDateFm.Text)
            ft = Nothing
        End If
    End Sub

    Private Sub txtDateTo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateTo.GotFocus
        GetDateValue(2)

    End Sub
    Private Sub txtDateTo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateTo.Validated
        If Len(txtDateTo.Text) > 0 Then
            Dim ft As New clsCommon
            txtDateTo.Text = ft.GetDateFormat(txtDateTo.Text)
            ft = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Places the shared calendar next to the from or to box and records which box it fills.
    ''' </summary>
    Private Sub GetDateValue(ByVal mDatePos As Integer)
        If mDatePos = 1 Then
            Calendar.Top = 75
            Calendar.Left = 190
        Else
            Calendar.Top = 75
            Calendar.Left = 280
        End If
        DatePos = mDatePos
        Calendar.Visible = True
    End Sub
    Private Sub Calendar_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles Calendar.DateSelected
        If DatePos = 1 Then
            txtDateFm.Text = Calendar.SelectionStart.Date
        Else
            txtDateTo.Text = Calendar.SelectionStart.Date
        End If
        Calendar.Visible = False
    End Sub

    ''' <summary>
    ''' Moving the mouse off the calendar closes it without filling either box.
    ''' </summary>
    Private Sub Calendar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendar.MouseLeave
        Calendar.Visible = False
    End Sub
    ''' <summary>
    ''' The t_menu and s_menu handlers below repeat the same paging steps for the two menus: set
    ''' mPage, refresh the labels, fetch the page.
    ''' </summary>
    Private Sub t_menu_record_top_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Top.Click
        mPage = 1
        GetPageStatus()
        GetGridList()
    End Sub

    Private Sub s_menu_top_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_top.Click
        mPage = 1
        GetPageStatus()
        GetGridList()
    End Sub
    Private Sub t_menu_record_preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Preview.Click
        ' Clamped at 1, so going back from page 1 stays on page 1.
        mPage = mPage - 1
        If mPage < 1 Then
            mPage = 1
        End If
        GetPageStatus()
        GetGridList()
    End Sub
    Private Sub s_menu_preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_preview.Click
        mPage = mPage - 1
        If mPage < 1 Then
            mPage = 1
        End If
        GetPageStatus()
        GetGridList()
    End Sub
    Private Sub t_menu_record_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Next.Click
        ' Clamped at mPageCount, so going on from page 3 of 3 stays on page 3.
        mPage = mPage + 1
        If mPage >= mPageCount Then
            mPage = mPageCount
        End If
        GetPageStatus()
        GetGridList()
    End Sub

    Private Sub s_menu_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_next.Click
        mPage = mPage + 1
        If mPage >= mPageCount Then
            mPage = mPageCount
        End If
        GetPageStatus()
        GetGridList()
    End Sub
    Private Sub t_menu_record_last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Last.Click
        mPage = mPageCount
        GetPageStatus()
        GetGridList()
    End Sub

    Private Sub s_menu_last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_last.Click
        mPage = mPageCount
        GetPageStatus()
        GetGridList()
    End Sub
    Private Sub t_menu_record_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Print.Click
    End Sub

    Private Sub s_menu_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_print.Click
    End Sub
    ''' <summary>
    ''' Adds one item per report listed for this target to both print menus.
    ''' </summary>
    Private Sub IniReportList(ByVal TargetName As String)
        Dim ptc As New clsCommon
        Dim tmpDs As New DataSet
        tmpDs = ptc.GetReportFileDs(TargetName)
        GenReportDropDownMenu(t_menu_record_Print, tmpDs)
        GenReportDropDownMenu(s_menu_print, tmpDs)
        ptc = Nothing
        tmpDs = Nothing
    End Sub
    Public Sub GenReportDropDownMenu(ByVal menu_name As ToolStripMenuItem, ByVal ds As DataSet)
        Try
            If (ds.Tables.Count) > 0 Then
                Dim mIdx As Integer
                Dim mRowMax As Integer = ds.Tables(0).Rows.Count - 1
                Dim mTmpStr As String
                Dim myMenuItem As ToolStripMenuItem

                mIdx = 0
                mTmpStr = ""
                For mIdx = 0 To mRowMax
                    mTmpStr = ds.Tables(0).Rows(mIdx).Item("RptName") & ""
                    ' All report items share one click handler, which tells them apart by their
                    ' text.
                    myMenuItem = New ToolStripMenuItem(mTmpStr, DirectCast(Nothing, System.Drawing.Image), New EventHandler(AddressOf Me.doReportMenuClick))
                    menu_name.DropDownItems.Add(myMenuItem)
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ds = Nothing
    End Sub
    Private Sub doReportMenuClick(ByVal sender As Object, ByVal e As EventArgs)
        ' The clicked item's text, lower-cased, is used as the report file name.
        Dim key As String = sender.ToString.ToLower
        PrintRecords(key)
    End Sub

    ''' <summary>
    ''' Runs the print data query for the given report on a worker thread; Timer1_Tick opens the
    ''' report window once rows arrive.
    ''' </summary>
    Private Sub PrintRecords(ByVal rptname As String)
        Dim mProcessName As String
        Dim mWhereStr As String
        Dim mRptName As String

        Dim mCTrl As New clsCommon
        PrintThreadId = mCTrl.ReleaseThreadLine(PrintThreadId)
        Dim ThreadId As String = mCTrl.GetEmptyThreadLine
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Exclamation, "信息提示")
            Exit Sub
        End If

        mProcessName = "Print_Compact"
        mRptName = rptname


        mWhereStr = GetWhereStr()

        Dim tmpDs As New DataSet
        Dim tmpWhereStr As String = ""
        ' With custom conditions the plain where string is dropped, and the join goes along with
        ' the conditions as their extra clause.
        If CustWhereDs.Tables.Count > 0 Then
            mWhereStr = ""
            tmpDs = CustWhereDs
            tmpWhereStr = "A.deptcode=B.code and A.poscode=C.code "
        End If

        Try
            Dim clsDs As New clsPrintDataThread
            clsDs.m_procedureName = mProcessName
            clsDs.m_whereStr = mWhereStr
            clsDs.m_whereDs = tmpDs
            clsDs.m_WhereDsSubWhereStr = tmpWhereStr
            clsDs.m_reportfilename = mRptName
            clsDs.m_ThreadId = ThreadId

            Dim thrdPrc As New Threading.Thread(AddressOf clsDs.PrintData)
            AddHandler clsDs.ProcessComplete_PrintData, AddressOf ProcessCompletePrint
            PrintThreadId = ThreadId
            thrdPrc.Start()

            ' Print stays disabled until Timer1_Tick sees this job finish.
            t_menu_record_Print.Enabled = False
            s_menu_print.Enabled = False
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' A status starting with "N" is shown as an error; otherwise the data and report name are left
    ''' in pub_tmpDs and pub_tmpRptName for the report window, and only then is the busy flag
    ''' cleared, so the timer reads the finished values.
    ''' </summary>
    Private Sub ProcessCompletePrint(ByVal stateInfo As String, ByVal ds As DataSet, ByVal ReportFileName As String, ByVal ThreadId As Integer)
        If Microsoft.VisualBasic.Strings.Left(stateInfo, 1) = "N" Then
            pub_tmpDs = New DataSet
            MsgBox(stateInfo.ToString)
        Else
            pub_tmpDs = New DataSet
            pub_tmpDs = ds
            pub_tmpRptName = ReportFileName
        End If
        ThreadIsBegin(ThreadId) = False
    End Sub
    ''' <summary>
    ''' Opens the report window at most once per finished print job.
    ''' </summary>
    Private Sub PrintReport()
        If IsPrintRec = True Then
            Dim rpt As New frmShowReport
            rpt.Show()
            IsPrintRec = False
        End If
    End Sub

    Private Sub t_menu_record_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Export.Click
        ExportRecords()
    End Sub
    Private Sub s_menu_export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_export.Click
        ExportRecords()
    End Sub
    ''' <summary>
    ''' Asks for a save path, then exports every matching row in the current view's columns on a
    ''' worker thread, using the same filter rules as PrintRecords.
    ''' </summary>
    Private Sub ExportRecords()
        If Len(txtCustView.Text) = 0 Then
            MsgBox("请选择要导出的模板格式！")
            Exit Sub
        End If

        Dim mFileName As String

        pub_tmpValue = ""
        ' The dialog returns the chosen path in pub_tmpValue; left empty, the export is cancelled.
        frmAskSavePath.ShowDialog()

        If Len(pub_tmpValue) > 0 Then
            Dim mWhereStr As String
            Dim mOrderKey As String
            Dim mTbNameStr As String

            Dim mCTrl As New clsCommon
            ExportThreadId = mCTrl.ReleaseThreadLine(ExportThreadId)
            Dim ThreadId As String = mCTrl.GetEmptyThreadLine

            If Len(ThreadId) = 0 Then
                MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Exclamation, "信息提示")
                Exit Sub
            End If
            mCTrl = Nothing

            mFileName = pub_tmpValue
            mTbNameStr = "employee as A,dept as B,pos as C"
            mOrderKey = "A.deptcode,A.workno"

            mWhereStr = GetWhereStr()
            Dim tmpDs As New DataSet
            Dim tmpWhereStr As String = ""
            If CustWhereDs.Tables.Count > 0 Then
                mWhereStr = ""
                tmpDs = CustWhereDs
                tmpWhereStr = "A.deptcode=B.code and A.poscode=C.code "
            End If

            Try
                Dim clsDs As New clsExportDataThread
                clsDs.m_tbNameStr = mTbNameStr
                clsDs.m_whereStr = mWhereStr
                clsDs.m_whereDs = tmpDs
                clsDs.m_WhereDsSubWhereStr = tmpWhereStr
                ' Export uses ViewSQLStr, so the file's columns follow the view shown in the grid.
                clsDs.m_SQLStr = ViewSQLStr
                clsDs.m_groupKey = ""
                clsDs.m_orderKey = mOrderKey
                clsDs.m_filename = mFileName
                clsDs.m_ThreadId = ThreadId
                clsDs.m_ExportDs = New DataSet

                Dim thrdPrc As New Threading.Thread(AddressOf clsDs.ExportDsToExcel)
                AddHandler clsDs.ProcessComplete_ExportData, AddressOf ProcessComplete
                ExportThreadId = ThreadId
                thrdPrc.Start()
                Timer1.Enabled = True
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Clears the export line's busy flag and shows the status it returned.
    ''' </summary>
    Private Sub ProcessComplete(ByVal stateInfo As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        MsgBox(stateInfo.ToString)
    End Sub

    Private Sub m_guide_Emp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_Emp.Click
        Dim tskform As New hr.frmEmployee
        tskform.Show()
    End Sub
    Private Sub m_guide_Sample_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_Sample.Click
        Dim tskform As New hr.frmCompactSampleEdit
        tskform.Show()
    End Sub

    Private Sub m_help_HelpTopic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_HelpTopic.Click

    End Sub

    Private Sub m_help_AboutJXC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_AboutHr.Click
        Dim tskform As New hr.frmAboutHR
        tskform.Show()
    End Sub

    Private Sub m_help_OnlineHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_OnlineHelp.Click
        System.Diagnostics.Process.Start("http://www.attendance-help.example")
    End Sub
    ''' <summary>
    ''' Used while a query is running so paging cannot start a second page request.
    ''' </summary>
    Private Sub DisabledMenuBar()
        t_menu_record_Print.Enabled = False
        t_menu_record_Export.Enabled = False

        t_menu_record_Top.Enabled = False
        t_menu_record_Preview.Enabled = False
        t_menu_record_Next.Enabled = False
        t_menu_record_Last.Enabled = False

        s_menu_print.Enabled = False

        s_menu_top.Enabled = False
        s_menu_preview.Enabled = False
        s_menu_next.Enabled = False
        s_menu_last.Enabled = False
    End Sub
    ''' <summary>
    ''' With rows, page 1 disables top and previous, and the last page disables next and last; with
    ''' a single page all four are off.
    ''' </summary>
    Private Sub SetMenuStatus()
        t_menu_record_Print.Enabled = False
        t_menu_record_Export.Enabled = False
        s_menu_print.Enabled = False
        s_menu_export.Enabled = False

        If mTotRec > 0 Then
            t_menu_record_Print.Enabled = True
            t_menu_record_Export.Enabled = True

            t_menu_record_Top.Enabled = True
            t_menu_record_Preview.Enabled = True
            t_menu_record_Next.Enabled = True
            t_menu_record_Last.Enabled = True

            s_menu_print.Enabled = True
            s_menu_export.Enabled = True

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
        Else
            t_menu_record_Top.Enabled = False
            t_menu_record_Preview.Enabled = False
            t_menu_record_Next.Enabled = False
            t_menu_record_Last.Enabled = False

            s_menu_top.Enabled = False
            s_menu_preview.Enabled = False
            s_menu_next.Enabled = False
            s_menu_last.Enabled = False
        End If
        ' A 0 in the fourth character of the right string removes print and export even when there
        ' are rows.
        If Mid(RightStr, 4, 1) = 0 Then
            t_menu_record_Print.Enabled = False
            t_menu_record_Export.Enabled = False
            s_menu_print.Enabled = False
            s_menu_export.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Column 0 is the hidden key, so entering a row records the id used by the double-click
    ''' editor.
    ''' </summary>
    Private Sub GV_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.RowEnter
        Dim IsNewRow As Boolean = GV.Rows(e.RowIndex).IsNewRow
        Try
            If IsNewRow = False Then
                mSeqId = GV.Rows(e.RowIndex).Cells(0).Value
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' Numeric zeros show as blank; columns whose field ends in TIME are rounded to whole numbers,
    ''' and those ending in LIMIT to pub_DotLen places, for example 1.456 shows as 1.46 when it is
    ''' 2.
    ''' </summary>
    Private Sub GV_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles GV.CellFormatting
        Dim iCol As Integer = e.ColumnIndex
        Dim mDotLen As Integer = pub_DotLen
        Dim mAmtDotLen As Integer = pub_AmtDotLen
        Dim mPriceDotLen As Integer = pub_PriceDotLen

        Try
            Dim mRetValue As String = e.Value & ""
            If IsNumeric(mRetValue) Then
                If Val(mRetValue) = 0 Then
                    e.Value = ""
                Else
                    ' FieldArr is indexed by grid column, so this relies on the grid columns
                    ' staying in the order of the arrays.
                    If Microsoft.VisualBasic.Strings.Right(UCase(FieldArr(iCol)), 4) = "TIME" Then
                        e.Value = System.Math.Round(e.Value, 0)
                    End If
                    If Microsoft.VisualBasic.Strings.Right(UCase(FieldArr(iCol)), 5) = "LIMIT" Then
                        e.Value = System.Math.Round(e.Value, mDotLen)
                    End If
                End If
            End If
        Catch ex As Exception


        End Try
    End Sub


    ''' <summary>
    ''' Loads the saved-view list on first focus only.
    ''' </summary>
    Private Sub txtCustView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustView.GotFocus
        If IsGetCustView = False Then
            RefreshUserCustView()
        End If
    End Sub
    Private Sub txtCustView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustView.SelectedIndexChanged
        Try

            ' An empty choice puts back the current view name and loads nothing.
            If Len(txtCustView.Text) > 0 Then
                CustViewName = txtCustView.Text
                If OldCustViewName <> CustViewName Then
                    ' Column events are ignored until the new view has been bound, which keeps the
                    ' rebinding from being saved as user changes.
                    ReadyChangeColumns = False
                    If CustViewName = dftCustViewName Then
                        GetDefaultView()
                    Else
                        ResetCustView()
                    End If
                    GV.DataSource = Nothing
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
    ''' Switches to the user's saved default view for this table, if there is one, before the first
    ''' count runs.
    ''' </summary>
    Private Sub getDefaultCustView(ByVal tableid As String)
        Try
            Dim cst As New clsCommon
            Dim mStr As String = cst.GetDefaultCustViewName(tableid, False)
            cst = Nothing

            If Len(mStr) > 0 Then
                txtCustView.Text = mStr
                CustViewName = mStr
                ResetCustView()
                GV.DataSource = Nothing
                GetGridList()
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Loads a saved view. GetCustViewSQLStr gives the column list, and the pub_tmp arrays are read
    ''' right after it. Slots 0 to 2 get fixed widths here, and entries from 3 on are copied from
    ''' the saved view.
    ''' </summary>
    Private Sub ResetCustView()
        Try
            IsReset = True

            Dim ptr As New hr.clsCommon
            ViewSQLStr = ptr.GetCustViewSQLStr(CustViewName, 3)
            Dim mMaxId As Integer = pub_tmpWidthArr.Length - 1

            ReDim FieldArr(mMaxId)
            ReDim WidthArr(mMaxId)
            ReDim AlignArr(mMaxId)

            Dim i As Integer = 0
            WidthArr(0) = 50

            WidthArr(1) = 30
            WidthArr(2) = 5 ' seq: the column's minimum width, which .NET gives it in place of an empty one
            AlignArr(1) = DataGridViewContentAlignment.MiddleCenter
            For i = 3 To mMaxId
                FieldArr(i) = pub_tmpFieldArr(i)
                WidthArr(i) = pub_tmpWidthArr(i)
                AlignArr(i) = pub_tmpAlignArr(i)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' After the view editor closes the list is reloaded, because views may have been added,
    ''' renamed or removed.
    ''' </summary>
    Private Sub picSelCustView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSelCustView.Click
        pub_tmpValue = "emp"
        pub_tmpId = ""
        frmCustView.ShowDialog()
        IsGetCustView = False
        RefreshUserCustView()
        txtCustView.Focus()
    End Sub
    ''' <summary>
    ''' Fills the list with this table's saved views that are not filter headers, then adds the
    ''' built-in view as an extra entry.
    ''' </summary>
    Private Sub RefreshUserCustView()
        Dim ptc As New clsProcessTree
        ptc.AssignComBomList("custview", "viewname as descn", "viewtable='emp' and isfilterheader=0", "seqid", txtCustView, txtCustView.Text)
        txtCustView.Items.Add(dftCustViewName)
        IsGetCustView = True
        ptc = Nothing
    End Sub

    ''' <summary>
    ''' Saves the grid's column order and widths into the current view on a worker thread; saving
    ''' stays off until the completion handler turns it back on, so the events fired during one save
    ''' are not saved again.
    ''' </summary>
    Private Sub ReSetColumnsSequence()
        ReadyChangeColumns = False
        Dim ClsCol As New clsProcessGridViewColumns
        ClsCol.m_ViewName = txtCustView.Text
        ClsCol.m_ViewTable = "emp"
        ClsCol.m_GridView = GV
        ClsCol.m_UserId = mUserId
        ClsCol.m_Password = mPassword


        Dim thrdPrc As New Threading.Thread(AddressOf ClsCol.SetColumnsSequence)
        AddHandler ClsCol.ProcessComplete_GridviewColumns, AddressOf ProcessCompleteGridviewColumns
        thrdPrc.Start()
    End Sub

    ''' <summary>
    ''' Turns column saving back on whatever the result, after showing any status other than OK.
    ''' </summary>
    Private Sub ProcessCompleteGridviewColumns(ByVal retstr As String)

        If retstr <> "OK" Then
            MsgBox(retstr)
        End If

        ReadyChangeColumns = True
    End Sub

    ''' <summary>
    ''' Each set thread id is polled; when its busy flag is off, the result is copied, the line's
    ''' dataset is replaced and unlocked, and the id is cleared before the result is handled, so the
    ''' same line is not read on a later tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Len(PageCountThreadId) > 0 Then
            picProgress.Visible = True
            If ThreadIsBegin(PageCountThreadId) = False Then
                If PageCountThreadId > "" Then
                    tmpDs = ThreadDs(PageCountThreadId)
                    ThreadDs(PageCountThreadId) = New DataSet
                    ThreadIsLock(PageCountThreadId) = False
                    PageCountThreadId = ""
                    DealPageCount(tmpDs)
                End If
            End If
        End If
        If Len(ItemDtThreadId) > 0 Then
            picProgress.Visible = True
            If ThreadIsBegin(ItemDtThreadId) = False Then
                tmpDs = ThreadDs(ItemDtThreadId)
                ThreadDs(ItemDtThreadId) = New DataSet
                ThreadIsLock(ItemDtThreadId) = False
                ItemDtThreadId = ""
                DealGridList(tmpDs)
            End If
        End If

        If Len(ExportThreadId) > 0 Then
            picProgress.Visible = True
            ' Export returns nothing to the form, so finishing only frees the line.
            If ThreadIsBegin(ExportThreadId) = False Then
                ThreadIsLock(ExportThreadId) = False
                ExportThreadId = ""
            End If
        End If

        If Len(PrintThreadId) > 0 Then
            picProgress.Visible = True
            If ThreadIsBegin(PrintThreadId) = False Then
                ThreadIsLock(PrintThreadId) = False
                PrintThreadId = ""

                ' The report window opens only when the print job returned at least one row; print
                ' is enabled again either way.
                If pub_tmpDs.Tables.Count > 0 Then
                    If pub_tmpDs.Tables(0).Rows.Count > 0 And IsPrintRec = False Then
                        IsPrintRec = True
                        PrintReport()
                    End If
                End If

                t_menu_record_Print.Enabled = True
                s_menu_print.Enabled = True
            End If
        End If

        ' The timer and the progress picture stop only when all four kinds of work have finished.
        If Len(PageCountThreadId) = 0 And Len(ItemDtThreadId) = 0 And Len(ExportThreadId) = 0 And Len(PrintThreadId) = 0 Then
            Timer1.Enabled = False
            picProgress.Visible = False
        End If
    End Sub
End Class
