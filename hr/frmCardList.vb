''' <summary>
''' Lists card-swipe records joined with their employee and department rows, one page at a time, in
''' a grid whose columns follow either a built-in layout or a saved custom view. Filters come from
''' the department tree, the date boxes and the find box through GetWhereStr, unless CustWhereDs
''' holds custom-search conditions, which then replace them. Counting, page fetching, printing and
''' exporting each run on a worker thread with a slot id from clsCommon. Timer1_Tick polls
''' ThreadIsBegin for each stored id, takes the result and clears the id. A search always counts
''' before it fetches: GetPageCount, then DealPageCount, CountPageSize, GetGridList, DealGridList
''' and finally SetMenuStatus.
''' </summary>
Public Class frmCardList
    ''' <summary>
    ''' Department code chosen in the tree, or empty for no department filter. GetWhereStr compares
    ''' it with the first Len(mDeptCode) characters of B.deptcode, so every code starting with it
    ''' also matches.
    ''' </summary>
    Dim mDeptCode As String = ""
    ''' <summary>
    ''' Current page, counted from 1. CountPageSize sets it back to 1, and the navigation handlers
    ''' keep it within 1 to mPageCount.
    ''' </summary>
    Dim mPage As Int32 = 1
    Dim mPageSize As Int32 = 25
    ''' <summary>
    ''' Set only by CountPageSize, as mTotRec divided by mPageSize and rounded up. It is 0 when
    ''' there are no records.
    ''' </summary>
    Dim mPageCount As Int32 = 0
    Dim mTotRec As Int32 = 0

    ''' <summary>
    ''' Value of grid column 0 for the row last entered. GetGridList clears it before each load, so
    ''' a double-click does nothing until a row has been entered.
    ''' </summary>
    Dim mSeqId As String = ""


    ''' <summary>
    ''' True once txtCustView's list has been loaded. After the view editor closes it is set back to
    ''' False so the list is loaded again.
    ''' </summary>
    Dim IsGetCustView As Boolean = False
    Dim CustViewName As String = ""
    ''' <summary>
    ''' View whose layout is currently bound to the grid. txtCustView_SelectedIndexChanged reloads
    ''' only when the chosen name differs from it.
    ''' </summary>
    Dim OldCustViewName As String = ""
    ''' <summary>
    ''' Name of the built-in view. Choosing it runs GetDefaultView instead of loading a saved view,
    ''' and RefreshUserCustView always adds it to the list.
    ''' </summary>
    Dim dftCustViewName As String = "默认视图"
    ''' <summary>
    ''' Column list for the page query and the export, switched whenever the view changes.
    ''' </summary>
    Dim ViewSQLStr As String = ""
    ''' <summary>
    ''' Receives a finished worker's DataSet in Timer1_Tick before it is handed to DealPageCount or
    ''' DealGridList.
    ''' </summary>
    Dim tmpDs As New DataSet
    ''' <summary>
    ''' Permission string for card data. If it is empty the form closes on load, and its fourth
    ''' character controls print and export in SetMenuStatus.
    ''' </summary>
    Dim RightStr As String = ""
    ''' <summary>
    ''' FieldArr, AlignArr and WidthArr are parallel and indexed by grid column position.
    ''' DealGridList applies them to the columns, and GV_CellFormatting reads the field names.
    ''' </summary>
    Dim FieldArr() As String
    Dim AlignArr() As String
    Dim WidthArr() As String
    ''' <summary>
    ''' When True, the next DealGridList applies the three arrays to the columns once and then
    ''' clears the flag. Every view change sets it again.
    ''' </summary>
    Dim IsReset As Boolean = True
    Dim IsReady As Boolean = False
    ''' <summary>
    ''' Gates saving of column order and width, so that moves made by code during binding or layout
    ''' are not saved. It is True only after a page has bound and while no save is running.
    ''' </summary>
    Dim ReadyChangeColumns As Boolean = False

    ''' <summary>
    ''' Conditions from the custom-search dialog. While it holds any table, GetWhereStr ignores the
    ''' department, date and find fields. btnFind replaces it with an empty DataSet.
    ''' </summary>
    Dim CustWhereDs As New DataSet

    ''' <summary>
    ''' Each of these four ids holds the worker slot of a pending job, or an empty string when none
    ''' is pending. Timer1_Tick polls only the non-empty ones.
    ''' </summary>
    Dim PageCountThreadId As String = ""
    Dim ItemDtThreadId As String = ""
    Dim PrintThreadId As String = ""
    Dim ExportThreadId As String = ""
    ''' <summary>
    ''' Set just before PrintReport so that each finished print job opens one report window.
    ''' </summary>
    Dim IsPrintRec As Boolean = False

    ''' <summary>
    ''' Taken when the form is created and passed to the background column-saving job.
    ''' </summary>
    Dim mUserId As String = pub_UserName
    Dim mPassword As String = pub_Password

    Dim mDeptName As String = ""
    Dim mTagCode As String = ""

    ''' <summary>
    ''' Tells the shared calendar which box to fill: 1 for the from box, any other value for the to
    ''' box.
    ''' </summary>
    Dim DatePos As Integer = 1

    Private Sub frmCardList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim LoginCheck As New clsLoginChecking
        RightStr = LoginCheck.GetUserRight("carddata", True)
        ' With no rights string the form disposes itself before any control is filled or any query
        ' runs.
        If Len(RightStr) = 0 Then
            Me.Dispose()
            Exit Sub
        End If
        LoginCheck = Nothing

        txtPerPage.Items.Add("25")
        txtPerPage.Items.Add("30")
        txtPerPage.Items.Add("40")
        txtPerPage.Items.Add("60")
        txtPerPage.Items.Add("80")
        ' IsReady is still False here, so any SelectedIndexChanged raised by these assignments
        ' returns without fetching.
        txtPerPage.Text = 25

        txtDateType.Items.Add("刷卡日期")
        txtDateType.Text = "刷卡日期"
        txtDateFm.Text = ""
        ' The from date starts empty and the to date starts at today, so the first query has only
        ' an upper bound on A.cardtime.
        txtDateTo.Text = Date.Now.Date

        ' The column arrays must exist before any page can bind, so the built-in layout is set up
        ' first.
        Call GetDefaultView()

        CustViewName = dftCustViewName
        OldCustViewName = dftCustViewName
        txtCustView.Items.Add(CustViewName)
        txtCustView.Text = CustViewName
        ' From here on, the page-size and go-to-page combos trigger fetches.
        IsReady = True

        Call IniReportList("ecard")

        ' If the user has a saved default view, it replaces the built-in layout and fetches a
        ' page. GetPageCount then counts the records and fetches page 1 again under that layout.
        Call getDefaultCustView("ecard")
        Call GetPageCount()
    End Sub
    Private Sub GetDefaultView()
        Try
            ' Six display columns. The arrays below hold nine entries because DealGridList applies
            ' entry i to grid column i, and the first three entries are for the A.seqid, selitem
            ' and seq columns that come ahead of these six.
            ViewSQLStr = "B.workno as '工号',B.name as '姓名', A.cardtime as '刷卡日期', datename(weekday,A.cardtime) as '星期', A.isadd as '补刷卡', A.idatetime as '补卡时间'"

            ReDim FieldArr(8)
            FieldArr(0) = "A.seqid"
            FieldArr(1) = "selitem"
            FieldArr(2) = "seq"
            FieldArr(3) = "B.workno"
            FieldArr(4) = "B.name"
            FieldArr(5) = "A.cardtime"
            FieldArr(6) = "A.weekday"
            FieldArr(7) = "A.isadd"
            FieldArr(8) = "A.idatetime"

            ReDim AlignArr(8)
            ' AlignArr is a String array, so each alignment value is stored as text and converted
            ' back when DealGridList assigns it.
            AlignArr(0) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(1) = DataGridViewContentAlignment.MiddleCenter
            AlignArr(2) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(3) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(4) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(5) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(6) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(7) = DataGridViewContentAlignment.MiddleCenter
            AlignArr(8) = DataGridViewContentAlignment.MiddleLeft

            ReDim WidthArr(8)
            ' Column 0 is always hidden in DealGridList, so its width has no visible effect.
            WidthArr(0) = 5
            WidthArr(1) = 50
            WidthArr(2) = 50
            WidthArr(3) = 90
            WidthArr(4) = 90
            WidthArr(5) = 90
            WidthArr(6) = 90
            WidthArr(7) = 70
            WidthArr(8) = 90

            ' Clearing the binding and setting IsReset makes the next page build fresh columns and
            ' apply this layout to them.
            IsReset = True
            GV.DataSource = Nothing
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Picking a preset size goes back to page 1, because CountPageSize resets mPage, and then
    ''' fetches.
    ''' </summary>
    Private Sub txtPerPage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPerPage.SelectedIndexChanged

        If Not IsReady Then Exit Sub
        If Len(txtPerPage.Text) > 0 Then
            mPageSize = txtPerPage.Text
            Call CountPageSize()
            Call GetGridList()
        End If
    End Sub
    ''' <summary>
    ''' Normalises a typed page size. Non-numeric text is replaced by the current size, and
    ''' otherwise the absolute rounded value is used. For example, -12.6 rounds to -13 and becomes
    ''' 13. A result of 0, such as from 0.4, keeps the old size.
    ''' </summary>
    Private Sub txtPerPage_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPerPage.Validated
        Dim TempVal As Int32
        If Not IsNumeric(txtPerPage.Text) Then
            txtPerPage.Text = mPageSize
        End If
        If Len(txtPerPage.Text) > 0 Then
            ' Fetches only when the size actually changed, comparing the text with the number.
            If txtPerPage.Text <> mPageSize Then
                TempVal = Math.Abs(Math.Round(Val(txtPerPage.Text), 0))
                If TempVal = 0 Then TempVal = mPageSize
                mPageSize = TempVal
                txtPerPage.Text = mPageSize
                Call CountPageSize()
                Call GetGridList()
            End If
        Else
            txtPerPage.Text = mPageSize
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds the list from 1 to mPageCount each time the box gains focus. The typed page is read
    ''' before the list is cleared and put back only if it is between 1 and mPageCount.
    ''' </summary>
    Private Sub txtGo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGo.GotFocus
        Dim i As Int32 = 0
        Dim TempVal As Int32 = 0
        If mPageCount > 0 Then
            If Len(txtGo.Text) > 0 AndAlso IsNumeric(txtGo.Text) Then
                TempVal = txtGo.Text
            End If
            txtGo.Items.Clear()
            i = 0
            For i = 1 To mPageCount
                txtGo.Items.Add(i)
            Next
            If TempVal > 0 And TempVal <= mPageCount Then
                txtGo.Text = TempVal
            End If
        End If
    End Sub
    Private Sub txtGo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGo.SelectedIndexChanged
        If Not IsReady Then Exit Sub
        If Len(txtGo.Text) > 0 Then
            ' Fetches only when the chosen page differs from the current one. The labels are
            ' refreshed after the fetch starts.
            If txtGo.Text <> mPage Then
                mPage = txtGo.Text
                Call GetGridList()
                Call GetPageStatus()
            End If
        End If
    End Sub

    '重新获取总记录数，并重新定位
    Private Sub GetPageCount()
        Dim getStr As String
        Dim tbname As String
        Dim whereStr As String
        Dim ds As New DataSet

        Dim clsCm As New clsCommon
        ' Releases any count still pending, so a new search replaces an older one that has not
        ' finished.
        PageCountThreadId = clsCm.ReleaseThreadLine(PageCountThreadId)
        Dim ThreadId As String = clsCm.GetEmptyThreadLine
        ' An empty id means no slot is free. The method stops before the menus are disabled, so
        ' the UI is left as it was.
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        clsCm = Nothing

        ' Navigation and printing stay disabled until DealGridList calls SetMenuStatus for the
        ' page that follows.
        Call DisabledMenuBar()

        tbname = "ecard as A,employee as B,dept as C"
        getStr = "count(*) as totrec"
        ' Under a custom search this is only the join condition, and the real filters travel in
        ' m_whereDs.
        whereStr = GetWhereStr()


        Try
            Dim ClsObj As New clsCommonDataSet
            With ClsObj
                .m_tbNameStr = tbname
                .m_whereStr = whereStr
                .m_whereDs = CustWhereDs
                .m_SQLStr = getStr
                .m_orderKey = ""
                .m_ThreadId = ThreadId
            End With

            ' The thread is created first but started only after the handler is attached, so the
            ' completion event cannot fire before it is handled.
            Dim MyThread As New Threading.Thread(AddressOf ClsObj.ProcessGetSQLDatasetWithCustWhereDs)
            ' Storing the id is what makes Timer1_Tick watch this job.
            PageCountThreadId = ThreadId

            AddHandler ClsObj.ProcessComplete_GetSQLDataSetWithCustWhereDs, AddressOf ProcessCompleteGetPageCount

            MyThread.Start()

            ' The result is not used here. Timer1_Tick reads it from ThreadDs once the slot is
            ' marked finished.
            Timer1.Enabled = True

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try

    End Sub
    ''' <summary>
    ''' Marks the slot as finished so Timer1_Tick can collect the DataSet. Any message other than
    ''' "OK" is shown as an error.
    ''' </summary>
    Private Sub ProcessCompleteGetPageCount(ByVal ErrMessage As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        If ErrMessage.ToString <> "OK" Then
            MsgBox(ErrMessage.ToString)
        End If
    End Sub
    Private Sub DealPageCount(ByVal ds As DataSet)
        If ds.Tables.Count > 0 Then
            ' Reads totrec from the first row of the count query.
            mTotRec = ds.Tables(0).Rows(0).Item("totrec")
        Else
            mTotRec = 0
            MsgBox("出错啦！无法返回表!")
        End If
        ' Recounting always returns to page 1 and fetches it.
        Call CountPageSize()
        Call GetGridList()
    End Sub

    ''' <summary>
    ''' Rounds up. For example, 53 records at 25 per page gives 53 / 25 = 2.12; Fix gives 2, and
    ''' since 2.12 is more than 2 the result is 3 pages. 50 records gives exactly 2.0, so 2 pages. 0
    ''' records leaves 0 pages while mPage stays at 1.
    ''' </summary>
    Private Sub CountPageSize()
        mPage = 1
        mPageCount = 0

        lblPage.Text = ""
        txtGo.Text = ""
        lblTotPage.Text = ""
        lblTotRec.Text = ""

        If mTotRec > 0 Then
            Dim TempVal As Int32 = 0
            TempVal = Fix(mTotRec / mPageSize)
            If mTotRec / mPageSize > TempVal Then
                TempVal = TempVal + 1
            End If
            mPageCount = TempVal
        End If
        Call GetPageStatus()
    End Sub
    ''' <summary>
    ''' Shows the page labels and disables the menus. Every navigation therefore leaves them
    ''' disabled until SetMenuStatus runs after the page arrives.
    ''' </summary>
    Private Sub GetPageStatus()
        lblPage.Text = mPage & "页"
        txtGo.Text = mPage

        lblTotPage.Text = mPageCount & "页"
        lblTotRec.Text = mTotRec & "条记录"
        Call DisabledMenuBar()

    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        tvPanel.Visible = False
        ' An empty CustWhereDs makes GetWhereStr use the form's department, date and find fields
        ' again.
        CustWhereDs = New DataSet
        Call GetPageCount()
    End Sub
    Private Sub btnFindSwitch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFindSwitch.Click
        panFind.Visible = True
    End Sub
    Private Sub GetGridList()
        Dim getStr As String
        Dim tbname As String
        Dim whereStr As String
        Dim grpStr As String
        Dim orderStr As String
        Dim ds As New DataSet

        Dim clsCm As New clsCommon
        ' Releases any page fetch still pending, so only the most recently requested page reaches
        ' DealGridList.
        ItemDtThreadId = clsCm.ReleaseThreadLine(ItemDtThreadId)
        Dim ThreadId As String = clsCm.GetEmptyThreadLine
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        clsCm = Nothing

        ' Under a custom search the simple find panel is hidden, because its fields are ignored.
        If CustWhereDs.Tables.Count > 0 Then panFind.Visible = False

        mSeqId = ""
        ' Blocks saving of column layout while the new page binds and columns are created.
        ReadyChangeColumns = False

        tbname = "ecard as A,employee as B,dept as C"
        whereStr = GetWhereStr()
        ' Records are sorted by swipe time, then department, then work number. Export uses the
        ' same order.
        orderStr = "A.cardtime,B.deptcode,B.workno"
        ds = New DataSet

        Try
            Dim ClsObj As New clsProcessPageSizeDataSet
            With ClsObj
                .m_tbNameStr = tbname
                .m_whereStr = whereStr
                .m_whereDs = CustWhereDs
                .m_ViewSQLStr = ViewSQLStr
                .m_orderKey = orderStr
                .m_Page = mPage.ToString
                .m_PageSize = mPageSize.ToString
                .m_ThreadId = ThreadId
            End With

            Dim MyThread As New Threading.Thread(AddressOf ClsObj.ProcessGetPageDataset_SeqId)
            ItemDtThreadId = ThreadId

            AddHandler ClsObj.ProcessComplete_GetPageDataSet_SeqId, AddressOf ProcessCompleteGridList

            MyThread.Start()

            Timer1.Enabled = True

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try

    End Sub
    Private Sub ProcessCompleteGridList(ByVal ErrMessage As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        If ErrMessage.ToString <> "OK" Then
            MsgBox(ErrMessage.ToString)
        End If
    End Sub
    Private Sub DealGridList(ByVal ds As DataSet)
        Dim i As Int32
        If ds.Tables.Count > 0 Then
            ' Rebinding keeps the column order of ViewSQLStr. Column 0, the record id, is always
            ' hidden.
            GV.DataSource = ds.Tables(0)
            GV.AllowUserToAddRows = False
            GV.ReadOnly = True
            GV.Columns(0).Visible = False

            ' The array layout is applied only after a view change. Column 0 to the last array
            ' index must exist in the bound table.
            If IsReset Then
                IsReset = False
                For i = 0 To AlignArr.Length - 1
                    GV.Columns(i).DefaultCellStyle.Alignment = AlignArr(i)
                    GV.Columns(i).Width = WidthArr(i)
                    ' Columns whose FieldArr entry is selitem are hidden. In a custom view entries
                    ' 0 to 2 of FieldArr stay empty, so this rule only applies to the built-in
                    ' layout.
                    If FieldArr(i) = "selitem" Then
                        GV.Columns(i).Visible = False
                    End If
                Next
            End If
            GV.RowHeadersWidth = 22

        Else
            MsgBox("无法返回数据表信息", MsgBoxStyle.Question, "信息提示")
        End If
        ds = Nothing
        ' Records the view now shown, so choosing it again does not reload.
        OldCustViewName = CustViewName
        ' From here on, column moves and resizes by the user are saved to the view.
        ReadyChangeColumns = True
        Call SetMenuStatus()
    End Sub

    ''' <summary>
    ''' Builds the WHERE text, always starting with the join between ecard, employee and dept.
    ''' Single quotes in user text are doubled before it is embedded. For example, department 01
    ''' adds left(B.deptcode,2)='01'.
    ''' </summary>
    Function GetWhereStr() As String
        Dim Lt As Int32
        Dim TStr As String

        Dim WhereStr As String = "A.empid=B.empid and B.deptcode=C.code"

        ' Under a custom search only the join is returned. The search conditions are passed
        ' separately as CustWhereDs.
        If CustWhereDs.Tables.Count > 0 Then
            Return WhereStr
        End If

        If Len(mDeptCode) > 0 Then
            Lt = Len(mDeptCode)
            If Len(WhereStr) > 0 Then WhereStr = WhereStr & " and "
            WhereStr = WhereStr & " left(B.deptcode," & Lt & ")='" & mDeptCode.Replace("'", "''") & "'"
        End If

        TStr = ""
        TStr = "A.cardtime"
        ' Both dates give a between clause. A single date gives a one-sided bound.
        If Len(txtDateFm.Text) > 0 And Len(txtDateTo.Text) > 0 Then
            If Len(WhereStr) > 0 Then WhereStr = WhereStr & " and "
            WhereStr = WhereStr & "" & TStr & " between '" & txtDateFm.Text.Replace("'", "''") & "' and '" & txtDateTo.Text.Replace("'", "''") & "'"
        Else
            If Len(txtDateFm.Text) > 0 Then
                If Len(WhereStr) > 0 Then WhereStr = WhereStr & " and "
                WhereStr = WhereStr & "" & TStr & ">='" & txtDateFm.Text.Replace("'", "''") & "'"
            End If
            If Len(txtDateTo.Text) > 0 Then
                If Len(WhereStr) > 0 Then WhereStr = WhereStr & " and "
                WhereStr = WhereStr & "" & TStr & "<='" & txtDateTo.Text.Replace("'", "''") & "'"
            End If
        End If


        Dim TmpStr As String = txtFind.Text.Replace("'", "''")
        Dim FindTxt As String = ""
        Dim FindTxt1 As String = ""

        If Len(TmpStr) > 0 Then
            If Len(WhereStr) > 0 Then WhereStr = WhereStr & " and "
            ' Only the first space splits the text, and the remainder is left-trimmed and becomes
            ' the second term. For example, "ab cd ef" gives "%ab%" and "%cd ef%", and a row must
            ' match both terms in at least one of the six fields. A leading space makes the first
            ' term "%%".
            If InStr(1, TmpStr, " ") > 0 Then
                FindTxt = Strings.Left(TmpStr, InStr(1, TmpStr, " ") - 1)
                FindTxt1 = LTrim(Strings.Right(TmpStr, Len(TmpStr) - Len(FindTxt) - 1))
                FindTxt = "%" & FindTxt & "%"
                FindTxt1 = "%" & FindTxt1 & "%"
                WhereStr = WhereStr & "((B.workno like '" & FindTxt & "' or  B.name like '" & FindTxt & "' or B.id like '" & FindTxt & "' or B.dormno like '" & FindTxt & "' or B.cardno like '" & FindTxt & "' or B.address like '" & FindTxt & "')"
                WhereStr = WhereStr & " and "
                WhereStr = WhereStr & "(B.workno like '" & FindTxt1 & "' or  B.name like '" & FindTxt1 & "' or B.id like '" & FindTxt1 & "' or B.dormno like '" & FindTxt1 & "' or B.cardno like '" & FindTxt1 & "' or B.address like '" & FindTxt1 & "'))"
            Else
                FindTxt = "%" & TmpStr & "%"
                WhereStr = WhereStr & "(B.workno like '" & FindTxt & "' or  B.name like '" & FindTxt & "' or B.id like '" & FindTxt & "' or B.dormno like '" & FindTxt & "' or B.cardno like '" & FindTxt & "' or B.address like '" & FindTxt & "')"
            End If
        End If

        Return WhereStr
    End Function

    ''' <summary>
    ''' Column moves and resizes made by the user are saved to the current view in the background.
    ''' </summary>
    Private Sub GV_ColumnDisplayIndexChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles GV.ColumnDisplayIndexChanged
        If ReadyChangeColumns Then Call ReSetColumnsSequence()
    End Sub
    Private Sub GV_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles GV.ColumnWidthChanged
        If ReadyChangeColumns Then Call ReSetColumnsSequence()
    End Sub
    Private Sub GV_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GV.DoubleClick
        ' Passes the selected row's column 0 value to frmEmployeeAdd through pub_tmpId and clears
        ' it once the dialog closes.
        If Len(mSeqId) > 0 Then
            pub_tmpId = mSeqId
            frmEmployeeAdd.ShowDialog()
            pub_tmpId = ""
        End If
    End Sub


    Private Sub s_menu_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_close.Click
        Me.Dispose()
    End Sub
    Private Sub s_menu_search_Click(ByVal sender As Object, ByVal e As EventArgs) Handles s_menu_search.Click
        Call CustSearchRecords()
    End Sub
    Private Sub t_menu_record_Search_Click(ByVal sender As Object, ByVal e As EventArgs) Handles t_menu_record_Search.Click
        Call CustSearchRecords()
    End Sub
    ''' <summary>
    ''' Passes the table name and the current conditions to frmCustSearch through globals, so the
    ''' dialog opens with the existing search.
    ''' </summary>
    Private Sub CustSearchRecords()
        pub_tmpId = "ecard"
        pub_tmpDs = New DataSet
        pub_tmpDs = CustWhereDs

        frmCustSearch.ShowDialog()
        ' An empty pub_tmpId after the dialog is treated as cancel and keeps the old conditions.
        ' Otherwise the new conditions replace the find text, which would be ignored anyway.
        If Len(pub_tmpId) > 0 Then
            CustWhereDs = pub_tmpDs
            txtFind.Text = ""
            Call GetPageCount()
        End If
    End Sub

    ''' <summary>
    ''' Reloads the department tree on every drop-down and places its panel under the box.
    ''' </summary>
    Private Sub txtDept_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDept.DropDown
        Call GetTreeViewList()
        Dim TempClass As New clsProcessTree
        Call TempClass.DealTVPositions(tvPanel, txtDept.Left, 85, 250, 300)
        TempClass = Nothing
    End Sub

    Private Sub GetTreeViewList()
        tv.Nodes.Clear()
        Dim DispTxtField As String = "code,dept as descn"
        Dim TempClass As New clsProcessTree
        Call TempClass.ReturnTreeViewNodeList(tv, "dept", DispTxtField, "", "", "seq")
        tvPanel.Focus()

    End Sub

    Private Sub TV_AfterSelect_1(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tv.AfterSelect
        Dim TempOrderBy As String = ""
        Dim TempClass As New clsProcessTree
        Dim SelTag As String = ""

        Try
            ' Each selection clears the node's children and loads the next level of departments
            ' under its tag.
            SelTag = e.Node.Tag.ToString
            If mTagCode <> SelTag Then
                Dim DispTxtField As String = "code,dept as descn"
                tv.SelectedNode.Nodes.Clear()
                Call TempClass.ReturnTreeViewLeafNodeList(tv, "dept", DispTxtField, SelTag, "", "", "seq")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try

    End Sub


    Private Sub lblOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOk.Click
        Dim Code As String = ""
        Dim Name As String = ""
        Try
            ' The node's Tag becomes the filter code and its Text the shown name. With no node
            ' selected this throws, and the error is shown.
            Code = tv.SelectedNode.Tag
            Name = tv.SelectedNode.Text
            tvPanel.Visible = False
            Call AssignDropDownValue(Code, Name)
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
    ''' Clearing the box removes the department filter. Any other typed text is reverted to the last
    ''' chosen name, so the text always matches mDeptCode.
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
            ' Only one date type exists, so an empty box is set back to it.
            txtDateType.Text = "刷卡日期"
        End If
    End Sub

    Private Sub txtDateFm_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateFm.GotFocus
        Call GetDateValue(1)
    End Sub
    Private Sub txtDateFm_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateFm.Validated
        If Len(txtDateFm.Text) > 0 Then
            Dim clc As New clsCommon
            ' GetDateFormat normalises typed dates before GetWhereStr embeds them.
            txtDateFm.Text = clc.GetDateFormat(txtDateFm.Text)
            clc = Nothing
        End If
    End Sub
    Private Sub txtDateTo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateTo.GotFocus
        Call GetDateValue(2)
    End Sub
    Private Sub txtDateTo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateTo.Validated
        If Len(txtDateTo.Text) > 0 Then
            Dim clc As New clsCommon
            txtDateTo.Text = clc.GetDateFormat(txtDateTo.Text)
            clc = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Places the shared calendar under the box that gained focus and records which box it should
    ''' fill.
    ''' </summary>
    Private Sub GetDateValue(ByVal mDatePos As Integer)
        If mDatePos = 1 Then
            Calendar.Top = 85
            Calendar.Left = 190
        Else
            Calendar.Top = 85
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
    Private Sub Calendar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendar.MouseLeave
        ' Leaving the calendar with the mouse hides it without choosing a date.
        Calendar.Visible = False
    End Sub

    Private Sub t_menu_record_top_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Top.Click
        ' The toolbar handlers and the menu handlers below are paired and do the same work, so a
        ' change must be made in both. The labels are updated before the fetch starts.
        mPage = 1
        Call GetPageStatus()
        Call GetGridList()
    End Sub
    Private Sub s_menu_top_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_top.Click
        mPage = 1
        Call GetPageStatus()
        Call GetGridList()
    End Sub

    Private Sub t_menu_record_preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Preview.Click
        ' Clamped at 1, so Previous on page 1 fetches page 1 again.
        mPage = mPage - 1
        If mPage < 1 Then
            mPage = 1
        End If
        Call GetPageStatus()
        Call GetGridList()
    End Sub
    Private Sub s_menu_preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_preview.Click
        mPage = mPage - 1
        If mPage < 1 Then
            mPage = 1
        End If
        Call GetPageStatus()
        Call GetGridList()
    End Sub
    Private Sub t_menu_record_next_Click(ByVal sender As Object, ByVal e As EventArgs) Handles t_menu_record_Next.Click
        ' Clamped at mPageCount, so Next on page 3 of 3 stays on page 3.
        mPage = mPage + 1
        If mPage >= mPageCount Then
            mPage = mPageCount
        End If
        Call GetPageStatus()
        Call GetGridList()
    End Sub
    Private Sub s_menu_next_Click(ByVal sender As Object, ByVal e As EventArgs) Handles s_menu_next.Click
        mPage = mPage + 1
        If mPage >= mPageCount Then
            mPage = mPageCount
        End If
        Call GetPageStatus()
        Call GetGridList()
    End Sub
    Private Sub t_menu_record_last_Click(ByVal sender As Object, ByVal e As EventArgs) Handles t_menu_record_Last.Click
        mPage = mPageCount
        Call GetPageStatus()
        Call GetGridList()
    End Sub
    Private Sub s_menu_last_Click(ByVal sender As Object, ByVal e As EventArgs) Handles s_menu_last.Click
        mPage = mPageCount
        Call GetPageStatus()
        Call GetGridList()
    End Sub
    Private Sub t_menu_record_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Print.Click

    End Sub
    Private Sub s_menu_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_print.Click

    End Sub

    ''' <summary>
    ''' Builds the same list of report names under both the toolbar and the menu Print items, from
    ''' the rows returned for this table.
    ''' </summary>
    Private Sub IniReportList(ByVal TargetName As String)
        Dim filename As String
        Dim clsCm As New clsCommon
        Dim ds As New DataSet
        ds = clsCm.GetReportFileDs(TargetName)
        Call GenReportDropDownMenu(t_menu_record_Print, ds)
        Call GenReportDropDownMenu(s_menu_print, ds)

        clsCm = Nothing
        ds = Nothing
    End Sub

    Sub GenReportDropDownMenu(ByVal menu_name As System.Windows.Forms.ToolStripMenuItem, ByVal ds As DataSet)
        Dim i As Int32
        Dim j As Int32
        Dim strInfo As String
        Dim tmpMenu As System.Windows.Forms.ToolStripMenuItem

        Try
            If ds.Tables.Count > 0 Then
                j = ds.Tables(0).Rows.Count - 1
                i = 0
                strInfo = ""
                For i = 0 To j
                    ' Appending an empty string turns a null RptName into empty text. Each item's
                    ' click is handled by doReportMenuClick.
                    strInfo = ds.Tables(0).Rows(i).Item("RptName") & ""

                    tmpMenu = New System.Windows.Forms.ToolStripMenuItem(strInfo, Nothing, _
                    AddressOf doReportMenuClick)
                    menu_name.DropDownItems.Add(tmpMenu)

                Next
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ds = Nothing

    End Sub

    Private Sub doReportMenuClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' For a ToolStripMenuItem, ToString returns its text, so the lower-cased report name
        ' becomes the report file name.
        Dim rptname As String = sender.ToString.ToLower
        Call PrintRecords(rptname)
    End Sub
    Private Sub PrintRecords(ByVal rptname As String)
        Dim ProcedureName As String
        Dim ReportFileName As String
        Dim whereStr As String

        Dim WhereDsSubWhereStr As String
        Dim ds As New DataSet

        Dim clsCm As New clsCommon
        ' The user's temporary report data is deleted before a new print job fills it.
        Call clsCm.DeleteRptTmpData(pub_UserName)

        PrintThreadId = clsCm.ReleaseThreadLine(PrintThreadId)
        Dim ThreadId As String = clsCm.GetEmptyThreadLine
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        clsCm = Nothing

        ProcedureName = "Print_Ecard"
        ReportFileName = rptname
        whereStr = GetWhereStr()
        ds = New DataSet
        WhereDsSubWhereStr = ""
        ' Under a custom search the WHERE text is dropped. The join condition is passed as
        ' WhereDsSubWhereStr alongside CustWhereDs. Export follows the same rule.
        If CustWhereDs.Tables.Count > 0 Then
            whereStr = ""
            ds = CustWhereDs
            WhereDsSubWhereStr = "A.empid=B.empid and B.deptcode=C.code "
        End If

        Try
            Dim ClsObj As New clsPrintDataThread
            With ClsObj
                .m_procedureName = ProcedureName
                .m_whereStr = whereStr
                .m_whereDs = ds
                .m_WhereDsSubWhereStr = WhereDsSubWhereStr
                .m_reportfilename = ReportFileName
                .m_ThreadId = ThreadId
            End With

            Dim MyThread As New Threading.Thread(AddressOf ClsObj.PrintData)
            PrintThreadId = ThreadId

            AddHandler ClsObj.ProcessComplete_PrintData, AddressOf ProcessCompletePrint

            MyThread.Start()

            ' Print stays disabled until Timer1_Tick sees this slot finish.
            t_menu_record_Print.Enabled = False
            s_menu_print.Enabled = False
            Timer1.Enabled = True

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try

    End Sub

    Private Sub ProcessCompletePrint(ByVal ErrMessage As String, ByVal ds As DataSet, ByVal ReportFileName As String, ByVal ThreadId As Integer)

        ' A message starting with N means failure. Otherwise the DataSet and report name are put
        ' in globals. The slot is marked finished last, so Timer1_Tick only reads pub_tmpDs after
        ' it has been set.
        If Strings.Left(ErrMessage, 1) = "N" Then
            pub_tmpDs = New DataSet
            MsgBox(ErrMessage.ToString)
        Else
            pub_tmpDs = New DataSet
            pub_tmpDs = ds
            pub_tmpRptName = ReportFileName
        End If
        ThreadIsBegin(ThreadId) = False

    End Sub

    ''' <summary>
    ''' Opens a non-modal frmShowReport for a finished print job and clears the flag.
    ''' </summary>
    Private Sub PrintReport()
        If IsPrintRec Then
            Dim showForm As New frmShowReport
            showForm.Show()
            IsPrintRec = False
        End If
    End Sub

    Private Sub t_menu_record_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Export.Click
        Call ExportRecords()
    End Sub
    Private Sub s_menu_export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_export.Click
        Call ExportRecords()
    End Sub
    Private Sub ExportRecords()
        ' The export uses ViewSQLStr, so a view must be chosen. Its columns follow the current
        ' view.
        If Len(txtCustView.Text) = 0 Then
            MsgBox("请选择要导出的模板格式！")
            Exit Sub
        End If

        pub_tmpValue = ""
        frmAskSavePath.ShowDialog()
        ' frmAskSavePath fills pub_tmpValue with the target path. An empty value means cancel.
        If Len(pub_tmpValue) > 0 Then
            Dim ProcedureName As String
            Dim filename As String
            Dim whereStr As String
            Dim orderKey As String
            Dim WhereDsSubWhereStr As String

            Dim ds As New DataSet

            Dim clsCm As New clsCommon
            ExportThreadId = clsCm.ReleaseThreadLine(ExportThreadId)
            Dim ThreadId As String = clsCm.GetEmptyThreadLine
            If Len(ThreadId) = 0 Then
                MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
                Exit Sub
            End If
            clsCm = Nothing

            filename = pub_tmpValue

            orderKey = "A.cardtime,B.deptcode,B.workno"
            whereStr = GetWhereStr()
            ds = New DataSet
            WhereDsSubWhereStr = ""
            If CustWhereDs.Tables.Count > 0 Then
                whereStr = ""
                ds = CustWhereDs
                WhereDsSubWhereStr = "A.empid=B.empid and B.deptcode=C.code "
            End If

            Try
                Dim ClsObj As New clsExportDataThread
                With ClsObj
                    .m_tbNameStr = "ecard as A,employee as B,dept as C"
                    .m_whereStr = whereStr
                    .m_whereDs = ds
                    .m_WhereDsSubWhereStr = WhereDsSubWhereStr
                    .m_SQLStr = ViewSQLStr
                    .m_groupKey = ""
                    .m_orderKey = orderKey
                    .m_filename = filename
                    .m_ThreadId = ThreadId
                    .m_ExportDs = New DataSet
                End With

                Dim MyThread As New Threading.Thread(AddressOf ClsObj.ExportDsToExcel)
                ExportThreadId = ThreadId

                AddHandler ClsObj.ProcessComplete_ExportData, AddressOf ProcessComplete
                MyThread.Start()

                Timer1.Enabled = True

            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Marks the export slot as finished and shows the worker's message, whether it reports success
    ''' or failure.
    ''' </summary>
    Private Sub ProcessComplete(ByVal ErrMessage As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        MsgBox(ErrMessage.ToString)
    End Sub
    Private Sub m_guide_CardCnt_Click(ByVal sender As Object, ByVal e As EventArgs) Handles m_guide_CardCnt.Click
        Dim myFrmCardCnt As New frmCardCnt
        myFrmCardCnt.Show()
    End Sub

    Private Sub m_guide_unNormal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles m_guide_unNormal.Click
        Dim myFrmunNormalCardList As New frmUnNormalCardList
        myFrmunNormalCardList.Show()
    End Sub
    Private Sub m_guide_CardAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles m_guide_CardAdd.Click
        Dim myFrmCardCntAdd As New frmCardCntAdd
        myFrmCardCntAdd.Show()
    End Sub

    Private Sub m_help_HelpTopic_Click(ByVal sender As Object, ByVal e As EventArgs) Handles m_help_HelpTopic.Click

    End Sub
    Private Sub m_help_AboutJXC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_AboutHr.Click
        Dim aboutForm As New frmAboutHR
        aboutForm.Show()
    End Sub
    Private Sub m_help_OnlineHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_OnlineHelp.Click
        System.Diagnostics.Process.Start("http://www.vendor.example")
    End Sub

    ''' <summary>
    ''' Disables navigation, print and the toolbar export while a query runs. SetMenuStatus turns
    ''' them back on.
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
    ''' Rules: with no records all navigation is off; page 1 turns off Top and Previous; the last
    ''' page turns off Next and Last; a single page turns off all four. Print and export are on only
    ''' when records exist.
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

        ' A 0 in the fourth character of the rights string turns print and export off, whatever
        ' the record count.
        If Mid(RightStr, 4, 1) = 0 Then
            t_menu_record_Print.Enabled = False
            t_menu_record_Export.Enabled = False
            s_menu_print.Enabled = False
            s_menu_export.Enabled = False
        End If

    End Sub

    Private Sub GV_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.RowEnter
        Dim newRowNeeded As Boolean = GV.Rows(e.RowIndex).IsNewRow
        Try
            If Not newRowNeeded Then
                ' Stores the hidden column 0 value of the entered row for GV_DoubleClick.
                mSeqId = GV.Rows(e.RowIndex).Cells(0).Value
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' Any cell whose text parses as zero is shown blank, for example a work number of 0. Nonzero
    ''' values in columns whose field name ends in WORKDAY, WORKDAY1, WORKDAY2, LEAVE or ABSENTEEISM
    ''' are rounded to pub_ChkDotLen decimals, for example 3.14159 becomes 3.14 with 2 decimals.
    ''' Errors are swallowed so formatting never interrupts painting.
    ''' </summary>
    Private Sub GV_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles GV.CellFormatting
        Dim J As Int32 = e.ColumnIndex
        Dim tmpDot As Int32 = pub_ChkDotLen
        Dim TempStr As String

        Try
            TempStr = e.Value & ""
            If IsNumeric(TempStr) Then
                If Val(TempStr) = 0 Then
                    e.Value = ""
                Else
                    If Strings.Right(UCase(FieldArr(J)), 8) = "WORKDAY1" Then
                        e.Value = Math.Round(e.Value, tmpDot)

                    End If
                    If Strings.Right(UCase(FieldArr(J)), 8) = "WORKDAY2" Then
                        e.Value = Math.Round(e.Value, tmpDot)

                    End If
                    If Strings.Right(UCase(FieldArr(J)), 7) = "WORKDAY" Then
                        e.Value = Math.Round(e.Value, tmpDot)

                    End If
                    If Strings.Right(UCase(FieldArr(J)), 5) = "LEAVE" Then
                        e.Value = Math.Round(e.Value, tmpDot)

                    End If
                    If Strings.Right(UCase(FieldArr(J)), 11) = "ABSENTEEISM" Then
                        e.Value = Math.Round(e.Value, tmpDot)

                    End If
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtCustView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustView.GotFocus
        ' The view list is loaded on first focus and again after the view editor closes.
        If Not IsGetCustView Then
            Call RefreshUserCustView()
        End If
    End Sub
    Private Sub txtCustView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustView.SelectedIndexChanged
        Try
            If Len(txtCustView.Text) > 0 Then
                CustViewName = txtCustView.Text
                ' A view change clears the grid and refetches the current page, without
                ' recounting, under the new layout. An emptied box is set back to the current view
                ' name.
                If OldCustViewName <> CustViewName Then
                    ReadyChangeColumns = False
                    If CustViewName = dftCustViewName Then
                        Call GetDefaultView()
                    Else
                        Call ResetCustView()
                    End If

                    GV.DataSource = Nothing
                    Call GetGridList()
                    Exit Sub
                End If
            Else
                txtCustView.Text = CustViewName
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub

    Private Sub getDefaultCustView(ByVal tableid As String)
        Try
            Dim clsCm As New clsCommon
            Dim TempViewName As String = ""
            ' The returned name is the saved default view for this table. If it is empty, the
            ' built-in layout set in Load stays in place.
            TempViewName = clsCm.GetDefaultCustViewName(tableid, False)
            clsCm = Nothing

            If Len(TempViewName) > 0 Then
                txtCustView.Text = TempViewName
                CustViewName = TempViewName
                Call ResetCustView()
                GV.DataSource = Nothing
                Call GetGridList()
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub ResetCustView()
        Try
            Dim I As Int32
            IsReset = True
            Dim ClsObj As New clsCommon
            ' The copy loop below reads pub_tmpFieldArr, pub_tmpWidthArr and pub_tmpAlignArr
            ' immediately after this call returns the view's column list.
            ViewSQLStr = ClsObj.GetCustViewSQLStr(CustViewName, 3)

            ' All three arrays take their length from pub_tmpWidthArr after GetCustViewSQLStr.
            ' Entries 0 to 2 are set here, and the rest are copied from index 3 on.
            Dim J As Int32 = pub_tmpWidthArr.Length - 1

            ReDim FieldArr(J)
            ReDim WidthArr(J)
            ReDim AlignArr(J)

            I = 0
            ' Entries 0 to 2 of FieldArr are left empty, so DealGridList's selitem rule does not
            ' hide any column in a custom view.
            WidthArr(0) = 50
            WidthArr(1) = 30
            WidthArr(2) = 5 ' seq: the column's minimum width, which .NET gives it in place of an empty one
            AlignArr(1) = DataGridViewContentAlignment.MiddleCenter
            For I = 3 To J
                FieldArr(I) = pub_tmpFieldArr(I)
                WidthArr(I) = pub_tmpWidthArr(I)
                AlignArr(I) = pub_tmpAlignArr(I)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the view editor for this table, then forces the view list to reload so new or renamed
    ''' views appear.
    ''' </summary>
    Private Sub picSelCustView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSelCustView.Click
        pub_tmpValue = "ecard"
        pub_tmpId = ""
        frmCustView.ShowDialog()
        IsGetCustView = False
        Call RefreshUserCustView()
        txtCustView.Focus()
    End Sub

    Private Sub RefreshUserCustView()
        Dim tmpClass As New clsProcessTree
        ' Fills the combo from this table's custview rows, ordered by seqid, and then appends the
        ' built-in view name at the end.
        tmpClass.AssignComBomList("custview", "viewname as descn", "viewtable='ecard' and isfilterheader=0", "seqid", txtCustView, txtCustView.Text)
        txtCustView.Items.Add(dftCustViewName)
        IsGetCustView = True
        tmpClass = Nothing
    End Sub
    Private Sub ReSetColumnsSequence()
        ' Further column events are ignored while this save runs. ProcessCompleteGridviewColumns
        ' turns them back on. Timer1_Tick does not track this thread.
        ReadyChangeColumns = False

        Dim ClsObj As New clsProcessGridViewColumns
        With ClsObj
            .m_ViewName = txtCustView.Text
            .m_ViewTable = "ecard"
            .m_GridView = GV
            .m_UserId = mUserId
            .m_Password = mPassword
        End With
        Dim MyThread As New Threading.Thread(AddressOf ClsObj.SetColumnsSequence)


        AddHandler ClsObj.ProcessComplete_GridviewColumns, AddressOf ProcessCompleteGridviewColumns
        MyThread.Start()
    End Sub
    Private Sub ProcessCompleteGridviewColumns(ByVal ErrMessage As String)
        If ErrMessage <> "OK" Then
            MsgBox(ErrMessage)
        End If
        ReadyChangeColumns = True
    End Sub

    ''' <summary>
    ''' Each tick checks all four slots on its own. For count and page jobs it takes the DataSet,
    ''' puts an empty one in the slot, unlocks it and clears the id before processing the result. A
    ''' fetch started by DealPageCount therefore gets a fresh id, and the timer keeps running.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Len(PageCountThreadId) > 0 Then
            picProgress.Visible = True
            If ThreadIsBegin(PageCountThreadId) = False AndAlso PageCountThreadId > "" Then
                tmpDs = ThreadDs(PageCountThreadId)
                ThreadDs(PageCountThreadId) = New DataSet
                ThreadIsLock(PageCountThreadId) = False
                PageCountThreadId = ""
                Call DealPageCount(tmpDs)
            End If
        End If

        If Len(ItemDtThreadId) > 0 Then
            picProgress.Visible = True
            If ThreadIsBegin(ItemDtThreadId) = False Then
                tmpDs = ThreadDs(ItemDtThreadId)
                ThreadDs(ItemDtThreadId) = New DataSet
                ThreadIsLock(ItemDtThreadId) = False
                ItemDtThreadId = ""
                Call DealGridList(tmpDs)

            End If
        End If

        If Len(ExportThreadId) > 0 Then
            picProgress.Visible = True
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
                ' The report window opens only when the print result has rows. Print is turned
                ' back on either way.
                If pub_tmpDs.Tables.Count > 0 Then
                    If pub_tmpDs.Tables(0).Rows.Count > 0 And IsPrintRec = False Then
                        IsPrintRec = True
                        Call PrintReport()
                    End If
                End If
                t_menu_record_Print.Enabled = True
                s_menu_print.Enabled = True
            End If
        End If

        ' The timer and the progress picture stop only when no job of any of the four kinds is
        ' pending.
        If Len(PageCountThreadId) = 0 And Len(ItemDtThreadId) = 0 And Len(ExportThreadId) = 0 And Len(PrintThreadId) = 0 Then
            Timer1.Enabled = False
            picProgress.Visible = False
        End If

    End Sub


End Class
