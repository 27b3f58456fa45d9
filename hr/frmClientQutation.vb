''' <summary>
''' Lists clients one page at a time and, for the client row entered, loads that client's price
''' quotations into QutationGV with quote, retail, cost and margin columns. Each query runs on a
''' worker thread. Its thread line id comes from GetEmptyThreadLine and is kept in one of five id
''' fields, and Timer1_Tick polls those fields, hands each finished DataSet to the matching Deal
''' method and stops once all are empty. Load checks rights, has GetDefaultView define the columns
''' and then starts GetPageCount, whose result flows through DealPageCount, CountPageSize,
''' GetGridList and DealGridList. GetWhereStr builds the filter shared by the count, page, print and
''' export queries.
''' </summary>
Public Class frmClientQutation
    ''' <summary>
    ''' Current page, 1-based. CountPageSize resets it to 1, and the navigation handlers move it
    ''' while holding it between 1 and mPageCount.
    ''' </summary>
    Dim mPage As Integer = 1
    ''' <summary>
    ''' Rows per page. CountPageSize divides by it and GetGridList sends it to the page query as a
    ''' string.
    ''' </summary>
    Dim mPageSize As Integer = 25
    ''' <summary>
    ''' Set by CountPageSize to the rounded-up quotient of mTotRec and mPageSize. It stays 0 when
    ''' the count is zero.
    ''' </summary>
    Dim mPageCount As Integer = 0
    ''' <summary>
    ''' Total matching clients, taken from the totrec column by DealPageCount. SetMenuStatus enables
    ''' navigation, print and export only when it is above zero.
    ''' </summary>
    Dim mTotRec As Integer = 0

    ''' <summary>
    ''' Seqid of the client row last entered. ShowClientDt passes it to frmClientAdd through
    ''' pub_tmpId.
    ''' </summary>
    Dim CurrentClientSeqId As String = ""
    ''' <summary>
    ''' Grid column positions that GV_RowEnter reads cells by. GetDefaultView sets them to match the
    ''' FieldArr positions of seqid, code and shortname.
    ''' </summary>
    Dim ClientSeqIdColIdx As Integer = 0
    Dim CodeColIdx As Integer = 0
    Dim ShortNameColIdx As Integer = 0
    ''' <summary>
    ''' Code whose quotations were last requested. GV_RowEnter reloads QutationGV only when the
    ''' entered row's code differs from it.
    ''' </summary>
    Dim OldCode As String = ""
    ''' <summary>
    ''' Code of the client row last entered, which GetQutationList filters clientprice on.
    ''' GetGridList blanks it before each page load.
    ''' </summary>
    Dim CurrentCode As String = ""
    ''' <summary>
    ''' Select list for the client page and the export, with display aliases. It is built by
    ''' GetDefaultView.
    ''' </summary>
    Dim ViewSQLStr As String = ""
    Dim mTagCode As String = ""
    ''' <summary>
    ''' Area code and name picked from the tree. A non-empty mAreaCode adds a prefix match on
    ''' A.areacode in GetWhereStr.
    ''' </summary>
    Dim mAreaCode As String = ""
    Dim mAreaName As String = ""
    ''' <summary>
    ''' Row index of the last entered QutationGV cell, stored as a string. QutationGv_DoubleClick
    ''' converts it back to index the rows.
    ''' </summary>
    Dim CurrentRow As String = ""
    ''' <summary>
    ''' Column of A.seqid in QutationGV, whose value the double-click passes on as pub_tmpId.
    ''' </summary>
    Dim SeqIdColIdx As Integer = 0

    ''' <summary>
    ''' DataSet taken out of ThreadDs by Timer1_Tick just before it is handed to a Deal method.
    ''' </summary>
    Dim tmpDs As New DataSet
    ''' <summary>
    ''' Rights string for "clientprice". Load closes the form when it is empty, and SetMenuStatus
    ''' reads its fourth character to gate print and export.
    ''' </summary>
    Dim RightStr As String = ""

    ''' <summary>
    ''' Per-column definitions for the client grid, aligned by index with AlignArr and WidthArr.
    ''' DealGridList applies AlignArr and WidthArr to grid columns at the same positions.
    ''' </summary>
    Dim FieldArr() As String
    Dim AlignArr() As String
    Dim WidthArr() As String

    ''' <summary>
    ''' True makes the next DealGridList apply the alignment and width arrays once, after which it
    ''' is cleared. GetDefaultView sets it again.
    ''' </summary>
    Dim IsReset As Boolean = True

    ''' <summary>
    ''' Column definitions for QutationGV, one entry per bound column. QutationGv_CellFormatting
    ''' reads DtFieldArr by column index to decide which values to round.
    ''' </summary>
    Dim DtFieldArr() As String
    Dim DtAlignArr() As String
    Dim DtWidthArr() As String

    Dim IsReady As Boolean = False

    Dim ReadyChangeColumns As Boolean = False

    ''' <summary>
    ''' Optional condition set passed to the queries as m_whereDs. btnFind_Click resets it to an
    ''' empty DataSet. When it holds tables, GetGridList hides panFind, and print and export send it
    ''' in place of the GetWhereStr text.
    ''' </summary>
    Dim CustWhereDs As New DataSet

    ''' <summary>
    ''' Each id is non-empty only while its job is outstanding. Timer1_Tick polls them, and the next
    ''' request of the same kind first hands the old id to ReleaseThreadLine.
    ''' </summary>
    Dim PageCountThreadId As String = ""
    Dim OnhandThreadId As String = ""
    Dim QutationThreadId As String = ""
    ''' <summary>
    ''' The quotation load is tracked by this flag rather than by ThreadIsBegin. It is set before
    ''' the thread starts and cleared by ProcessCompleteGetQutationList.
    ''' </summary>
    Dim isStartQutationThreadId As Boolean = False
    ''' <summary>
    ''' Loader of the most recent quotation request, kept so that its completion handler can be
    ''' detached when a newer request starts.
    ''' </summary>
    Dim QutationObj As clsCommonDataSet
    Dim PrintThreadId As String = ""
    Dim ExportThreadId As String = ""

    ''' <summary>
    ''' Guards PrintReport so that one report window opens per finished print job.
    ''' </summary>
    Dim IsPrintRec As Boolean = False

    Dim mUserId As String = pub_UserName
    Dim mPassword As String = pub_Password

    ''' <summary>
    ''' Startup order matters. The rights check runs first, then the column setup, the report menus,
    ''' and last the asynchronous count that fills the grid.
    ''' </summary>
    Private Sub frmClientQutation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim tmpObj As New clsLoginChecking
        RightStr = tmpObj.GetUserRight("clientprice", True)
        ' Without any right for "clientprice" the form is disposed before any control is filled.
        If Len(RightStr) = 0 Then
            Me.Dispose()
            Exit Sub
        End If
        tmpObj = Nothing

        ' Page-size choices offered in txtPerPage. The initial text of 25 matches the initial
        ' mPageSize.
        txtPerPage.Items.Add("25")
        txtPerPage.Items.Add("30")
        txtPerPage.Items.Add("40")
        txtPerPage.Items.Add("60")
        txtPerPage.Items.Add("80")
        txtPerPage.Text = 25

        ' GetDefaultView has to run before GetPageCount, because DealGridList reads AlignArr,
        ' WidthArr and IsReset when the first page arrives.
        GetDefaultView()

        IsReady = True

        IniReportList("clientprice")

        ' Only starts the count. The grid is filled later, when Timer1_Tick sees the count thread
        ' finish.
        GetPageCount()
    End Sub

    ''' <summary>
    ''' Defines the four displayed client columns in ViewSQLStr and seven styled grid positions.
    ''' DealGridList walks all seven indexes, so the bound page table must have at least seven
    ''' columns, seqid first.
    ''' </summary>
    Private Sub GetDefaultView()
        Try
            ViewSQLStr = "A.code as '客户编号', A.shortname as '客户名称', A.clienttype as '客户类型', " & _
                         "B.Area as '区域'"

            ReDim FieldArr(6)
            FieldArr(0) = "A.seqid"
            FieldArr(1) = "selitem"
            FieldArr(2) = "seq"
            FieldArr(3) = "A.code"
            FieldArr(4) = "A.shortname"
            FieldArr(5) = "A.clienttype"
            FieldArr(6) = "B.area"

            ' Indexes 0, 3 and 4 are the FieldArr positions of A.seqid, A.code and A.shortname.
            ' Keep them in step if FieldArr is reordered.
            ClientSeqIdColIdx = 0
            CodeColIdx = 3
            ShortNameColIdx = 4

            ' The arrays are String, so the enum values are stored as their numeric text and
            ' converted back when DealGridList assigns them.
            ReDim AlignArr(6)
            AlignArr(0) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(1) = DataGridViewContentAlignment.MiddleCenter
            AlignArr(2) = DataGridViewContentAlignment.MiddleCenter
            AlignArr(3) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(4) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(5) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(6) = DataGridViewContentAlignment.MiddleLeft

            ReDim WidthArr(6)
            ' The narrowest width Mono takes (5) goes with the seqid column, which DealGridList hides.
            WidthArr(0) = 5
            WidthArr(1) = 40
            WidthArr(2) = 45
            WidthArr(3) = 80
            WidthArr(4) = 120
            WidthArr(5) = 80
            WidthArr(6) = 60

            ' Forces the next DealGridList to reapply styles for the column set defined here.
            IsReset = True

            GV.DataSource = Nothing
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub txtPerPage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPerPage.SelectedIndexChanged


    End Sub

    Private Sub txtPerPage_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPerPage.Validated

    End Sub

    Private Sub txtGo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGo.GotFocus

    End Sub

    Private Sub txtGo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGo.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Starts a background count of matching clients with the current filter. The result returns
    ''' through Timer1_Tick to DealPageCount.
    ''' </summary>
    Private Sub GetPageCount()
        Dim tbNameStr As String
        Dim SQLStr As String
        Dim whereStr As String
        Dim ds As DataSet

        Dim tmpCommon As New clsCommon
        ' The previous count's id is handed to ReleaseThreadLine before a new one is requested,
        ' and its return replaces it.
        PageCountThreadId = tmpCommon.ReleaseThreadLine(PageCountThreadId)
        Dim ThreadId As String = tmpCommon.GetEmptyThreadLine
        ' An empty id means GetEmptyThreadLine had none free, so no query is started.
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        tmpCommon = Nothing

        ' Comma join of client and area. The join condition itself comes from GetWhereStr.
        tbNameStr = "client as A,area as B"
        SQLStr = "count(*) as totrec"

        whereStr = GetWhereStr()


        ds = New DataSet

        Try
            Dim tmpObj As New clsCommonDataSet
            tmpObj.m_tbNameStr = tbNameStr
            tmpObj.m_whereStr = whereStr
            tmpObj.m_whereDs = CustWhereDs
            tmpObj.m_SQLStr = SQLStr
            tmpObj.m_orderKey = ""
            tmpObj.m_ThreadId = ThreadId

            Dim ProcessWEBInfo As New System.Threading.Thread(AddressOf tmpObj.ProcessGetSQLDatasetWithCustWhereDs)

            ' The id is recorded before Start, so the timer knows to watch this job.
            PageCountThreadId = ThreadId
            ' The handler is attached before Start, so the completion event cannot fire before
            ' anyone listens.
            AddHandler tmpObj.ProcessComplete_GetSQLDataSetWithCustWhereDs, AddressOf ProcessCompleteGetPageCount
            ProcessWEBInfo.Start()

            picProgress.Left = GV.Left + 100
            Timer1.Enabled = True

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try

    End Sub

    ''' <summary>
    ''' Clearing ThreadIsBegin is the signal Timer1_Tick waits for before it reads ThreadDs for this
    ''' id.
    ''' </summary>
    Private Sub ProcessCompleteGetPageCount(ByVal Status As String, ByVal ThreadId As Integer)

        mdlPublic.ThreadIsBegin(ThreadId) = False

        If Not Status.ToString = "OK" Then
            MsgBox(Status.ToString)
        End If

    End Sub

    ''' <summary>
    ''' Reads totrec from the first row of the first table. A missing table is reported and counted
    ''' as zero, and the page setup still runs.
    ''' </summary>
    Private Sub DealPageCount(ByVal ds As DataSet)
        Try
            If ds.Tables.Count > 0 Then
                mTotRec = ds.Tables(0).Rows(0)("totrec")
            Else
                mTotRec = 0
                MsgBox("出错啦！无法返回表!")
            End If
            CountPageSize()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Restarts paging at page 1, computes the page count, refreshes the labels and menus, and then
    ''' loads the first page.
    ''' </summary>
    Private Sub CountPageSize()
        Dim PageCount As Integer

        mPage = 1
        mPageCount = 0
        lblPage.Text = ""
        txtGo.Text = ""
        lblTotPage.Text = ""
        lblTotRec.Text = ""

        If mTotRec > 0 Then
            ' Rounded-up division. For 51 records and 25 per page, 51/25 = 2.04, Fix gives 2, and
            ' 2.04 > 2 makes it 3 pages. For 50 records, 2.0 is not above 2, so it stays 2.
            PageCount = Fix((mTotRec) / mPageSize)
            If ((mTotRec) / mPageSize > PageCount) Then
                PageCount = PageCount + 1
            End If

            mPageCount = PageCount
        End If
        ' The labels and menus are updated before the asynchronous page load is started.
        GetPageStatus()
        GetGridList()
    End Sub

    ''' <summary>
    ''' Shows the page and record figures and recomputes which menu items are enabled from mPage,
    ''' mPageCount and mTotRec.
    ''' </summary>
    Private Sub GetPageStatus()
        lblPage.Text = mPage & "页"
        txtGo.Text = mPage
        lblTotPage.Text = mPageCount & "页"
        lblTotRec.Text = mTotRec & "条记录"

        SetMenuStatus()
    End Sub

    ''' <summary>
    ''' Drops any custom condition set so that the text filters apply. It then recounts, which also
    ''' returns to page 1.
    ''' </summary>
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        CustWhereDs = New DataSet
        GetPageCount()
    End Sub

    ''' <summary>
    ''' Requests page mPage of the client list with the current filter, ordered by area code and
    ''' then client code. DealGridList binds the result once Timer1_Tick sees the thread finish.
    ''' </summary>
    Private Sub GetGridList()
        Dim OrderStr As String
        Dim whereStr As String
        Dim tbNameStr As String
        Dim ds As DataSet

        Dim tmpCommon As New clsCommon
        OnhandThreadId = tmpCommon.ReleaseThreadLine(OnhandThreadId)
        Dim ThreadId As String = tmpCommon.GetEmptyThreadLine
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        tmpCommon = Nothing

        ' With a custom condition set active, panFind is hidden.
        If CustWhereDs.Tables.Count > 0 Then
            panFind.Visible = False
        End If

        ' Blanked so that the first row entered after rebinding sets it again.
        CurrentCode = ""
        ReadyChangeColumns = False

        tbNameStr = "Client as A,Area as B"

        whereStr = GetWhereStr()
        OrderStr = "A.areacode,A.code"

        ds = New DataSet

        Try
            Dim tmpObj As New clsProcessPageSizeDataSet
            tmpObj.m_tbNameStr = tbNameStr
            tmpObj.m_whereStr = whereStr
            tmpObj.m_whereDs = CustWhereDs
            tmpObj.m_ViewSQLStr = ViewSQLStr
            tmpObj.m_orderKey = OrderStr
            tmpObj.m_Page = mPage.ToString
            tmpObj.m_PageSize = mPageSize.ToString
            tmpObj.m_ThreadId = ThreadId

            Dim ProcessWEBInfo As New System.Threading.Thread(AddressOf tmpObj.ProcessGetPageDataset_SeqId)

            AddHandler tmpObj.ProcessComplete_GetPageDataSet_SeqId, AddressOf ProcessCompleteGridList
            ProcessWEBInfo.Start()

            ' This id is assigned after Start, whereas GetPageCount assigns its id before Start.
            OnhandThreadId = ThreadId

            Timer1.Enabled = True

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' Clearing ThreadIsBegin lets Timer1_Tick collect this page from ThreadDs.
    ''' </summary>
    Private Sub ProcessCompleteGridList(ByVal Status As String, ByVal ThreadId As Integer)
        mdlPublic.ThreadIsBegin(ThreadId) = False

        If Not Status.ToString = "OK" Then
            MsgBox(Status.ToString)
        End If
    End Sub
    ''' <summary>
    ''' Binds the page table to GV. Columns 0 and 1 (seqid and selitem in FieldArr) are hidden and
    ''' column 1 is frozen. Alignment and width are applied only on the first bind after
    ''' GetDefaultView.
    ''' </summary>
    Private Sub DealGridList(ByVal ds As DataSet)

        If ds.Tables.Count > 0 Then
            GV.DataSource = ds.Tables(0)
            GV.AllowUserToAddRows = False
            GV.Columns(1).Frozen = True

            GV.Columns(0).Visible = False
            GV.Columns(1).Visible = False

            If IsReset Then
                IsReset = False
                Dim i As Integer = 0
                ' The loop runs over AlignArr's length, indexes 0 to 6. WidthArr must be at least
                ' as long and the table must have that many columns.
                While i <= AlignArr.Length - 1
                    GV.Columns(i).DefaultCellStyle.Alignment = AlignArr(i)
                    GV.Columns(i).Width = WidthArr(i)
                    i = i + 1
                End While
                GV.RowHeadersWidth = 22
            End If
        Else
            MsgBox("无法返回数据表信息", MsgBoxStyle.Question, "信息提示")
        End If

        ds = Nothing

        ReadyChangeColumns = True

    End Sub

    ''' <summary>
    ''' Builds the WHERE text without the keyword. The client-area join always comes first, then an
    ''' optional area prefix, an exact client type, and a free-text search. Single quotes are
    ''' doubled in every user value.
    ''' </summary>
    Public Function GetWhereStr() As String
        Dim AreaLen As Integer = 0
        Dim CondStr As String

        Dim Find, Find1, Find2 As String

        ' Because the join is always present, each later filter is added with a leading " and ".
        CondStr = "A.areacode=B.code"


        ' Prefix match on area codes. For mAreaCode "0102" this adds left(A.areacode, 4)='0102',
        ' which matches that area and any code beginning with it.
        If Len(mAreaCode) > 0 Then
            If Len(CondStr) > 0 Then CondStr = CondStr & " and "
            AreaLen = Len(mAreaCode)
            CondStr = CondStr & "left(A.areacode, " & AreaLen & ")='" & Replace(mAreaCode, "'", "''") & "'"
        End If

        If Len(txtClientType.Text) > 0 Then
            If Len(CondStr) > 0 Then CondStr = CondStr & " and "
            CondStr = CondStr + "A.clienttype='" & Replace(txtClientType.Text, "'", "''") & "'"
        End If


        ' Quotes are doubled before the space test, so the split below works on the escaped text.
        Find = Replace(txtFind.Text, "'", "''")

        Find1 = ""
        Find2 = ""

        If Len(Find) > 0 Then
            If Len(CondStr) > 0 Then CondStr = CondStr & " and "
            ' Only the first space splits the text. "abc  def" gives Find1 "abc" and Find2 =
            ' LTrim(Right(text, 8-3-1)) = "def". "a b c" gives "a" and "b c", and "b c" is matched
            ' as one phrase.
            If InStr(1, Find, " ") > 0 Then
                Find1 = Microsoft.VisualBasic.Left(Find, InStr(1, Find, " ") - 1)
                Find2 = LTrim(Microsoft.VisualBasic.Right(Find, Len(Find) - Len(Find1) - 1))

                Find1 = "%" & Find1 & "%"
                Find2 = "%" & Find2 & "%"

                ' Each term must match at least one of the seven columns. The two term groups are
                ' joined with "and" and wrapped in an outer pair of parentheses.
                CondStr = CondStr & "((A.Code like '" & Find1 & "' or " & _
                   " A.shortname like '" & Find1 & "' or " & _
                   "A.coname like '" & Find1 & "' or " & _
                   "A.address like '" & Find1 & "' or " & _
                   "A.contact like '" & Find1 & "' or " & _
                   "A.phone like '" & Find1 & "' or " & _
                   "B.area like '" & Find1 & "')"

                CondStr = CondStr & " and "

                CondStr = CondStr & "(A.Code like '" & Find2 & "' or " & _
                   " A.shortname like '" & Find2 & "' or " & _
                   "A.coname like '" & Find2 & "' or " & _
                   "A.address like '" & Find2 & "' or " & _
                   "A.contact like '" & Find2 & "' or " & _
                   "A.phone like '" & Find2 & "' or " & _
                   "B.area like '" & Find2 & "'))"

            Else
                ' A single term is wrapped in % wildcards and matched against the same seven
                ' columns.
                Find1 = "%" & Find & "%"

                CondStr = CondStr & "(A.Code like '" & Find1 & "' or " & _
                   " A.shortname like '" & Find1 & "' or " & _
                   "A.coname like '" & Find1 & "' or " & _
                   "A.address like '" & Find1 & "' or " & _
                   "A.contact like '" & Find1 & "' or " & _
                   "A.phone like '" & Find1 & "' or " & _
                   "B.area like '" & Find1 & "')"

            End If
        End If

        Return CondStr

    End Function

    ''' <summary>
    ''' Starts a background load of the quotation lines of CurrentCode, joined to inventory and
    ''' cost. DealQutationListDt binds the result once the completion handler clears
    ''' isStartQutationThreadId.
    ''' </summary>
    Private Sub GetQutationList()
        Dim OrderStr As String
        Dim SQLStr As String
        Dim TbNameStr As String
        Dim ds As DataSet

        ' OldCode is recorded before the thread-id check. Even if no thread is free, re-entering
        ' the same client does not request the load again.
        OldCode = CurrentCode

        Dim tmpCommon As New clsCommon
        QutationThreadId = tmpCommon.ReleaseThreadLine(QutationThreadId)
        Dim ThreadId As String = tmpCommon.GetEmptyThreadLine
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        tmpCommon = Nothing


        SQLStr = ""
        TbNameStr = ""

        Dim whereStr As String = ""

        ' The blank '顺序' column becomes column 1, and QutationGv_CellFormatting fills it with the
        ' row number.
        SQLStr = "A.seqid,'' as '顺序', " & _
            "A.itemno as '商品编号', " & _
            "B.descn as '商品名称', " & _
            "A.price as '报价', " & _
            "A.unit as '单位', " & _
            "B.retailB as '当前零售价', " & _
            "D.price as '成本价', " & _
            "(A.price-D.price) as '利润差'"

        TbNameStr = "clientprice as A," & "inventory as B," & _
                    "InvCost as D"

        OrderStr = ""

        OrderStr = "B.typecode,B.itemno"

        ' The quoted unit may match either the unit or the units column of inventory. The cost row
        ' must have the same item and the same unit as the quote.
        whereStr = "A.itemno=B.itemno and " & _
                   "(A.unit=B.unit or A.unit=B.units) and " & _
                   "A.itemno=D.itemno and " & _
                   "A.unit=D.unit"

        whereStr = whereStr & " and A.code='" & Replace(CurrentCode, "'", "''") & "'"


        ' Indexed like the bound columns. Entries ending in PRICE or RETAILB are rounded in
        ' CellFormatting, and gainprice ends in PRICE too, so the margin is rounded as well.
        ReDim DtFieldArr(8)
        DtFieldArr(0) = "A.seqid"
        DtFieldArr(1) = "seq"
        DtFieldArr(2) = "A.itemno"
        DtFieldArr(3) = "B.descn"
        DtFieldArr(4) = "A.price"
        DtFieldArr(5) = "A.unit"
        DtFieldArr(6) = "B.retailB"
        DtFieldArr(7) = "D.price"
        DtFieldArr(8) = "gainprice"

        SeqIdColIdx = 0

        ReDim DtAlignArr(8)
        DtAlignArr(0) = DataGridViewContentAlignment.MiddleLeft
        DtAlignArr(1) = DataGridViewContentAlignment.MiddleCenter
        DtAlignArr(2) = DataGridViewContentAlignment.MiddleLeft
        DtAlignArr(3) = DataGridViewContentAlignment.MiddleLeft
        DtAlignArr(4) = DataGridViewContentAlignment.MiddleRight
        DtAlignArr(5) = DataGridViewContentAlignment.MiddleCenter
        DtAlignArr(6) = DataGridViewContentAlignment.MiddleRight
        DtAlignArr(7) = DataGridViewContentAlignment.MiddleRight
        DtAlignArr(8) = DataGridViewContentAlignment.MiddleRight

        ReDim DtWidthArr(8)
        ' The width of 5 goes with the seqid column, which DealQutationListDt hides.
        DtWidthArr(0) = 5
        DtWidthArr(1) = 40
        DtWidthArr(2) = 100
        DtWidthArr(3) = 180
        DtWidthArr(4) = 100
        DtWidthArr(5) = 55
        DtWidthArr(6) = 100
        DtWidthArr(7) = 100
        DtWidthArr(8) = 100


        ds = New DataSet

        Try
            Dim tmpObj As New clsCommonDataSet
            tmpObj.m_tbNameStr = TbNameStr
            tmpObj.m_whereStr = whereStr
            tmpObj.m_orderKey = OrderStr
            tmpObj.m_SQLStr = SQLStr
            tmpObj.m_ThreadId = ThreadId

            Dim ProcessWEBInfo As New System.Threading.Thread(AddressOf tmpObj.ProcessGetSQLDataset)

            QutationThreadId = ThreadId
            ' The flag is set before Start. Timer1_Tick waits for the completion handler to reset
            ' it.
            isStartQutationThreadId = True

            ' A load still running for the previous client no longer clears the flag of this one.
            If QutationObj IsNot Nothing Then RemoveHandler QutationObj.ProcessComplete_GetSQLDataSet, AddressOf ProcessCompleteGetQutationList
            ' QutationObj now refers to the newest loader, so only its completion resets
            ' isStartQutationThreadId.
            QutationObj = tmpObj
            AddHandler tmpObj.ProcessComplete_GetSQLDataSet, AddressOf ProcessCompleteGetQutationList
            ProcessWEBInfo.Start()

            Timer1.Enabled = True

            picProgress.Left = GV.Left + 500
            picProgress.Visible = True

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub


    ''' <summary>
    ''' Only resets the flag that Timer1_Tick checks for the quotation job, and reports any status
    ''' other than "OK".
    ''' </summary>
    Private Sub ProcessCompleteGetQutationList(ByVal Status As String, ByVal ThreadId As Integer)
        isStartQutationThreadId = False

        If Not Status.ToString = "OK" Then
            MsgBox(Status.ToString)
        End If

    End Sub

    ''' <summary>
    ''' Binds the quotation table, hides seqid and styles all nine columns on every bind, then
    ''' updates the line count. An empty Tables collection leaves the grid as it was.
    ''' </summary>
    Private Sub DealQutationListDt(ByVal ds As DataSet)
        Dim i As Integer = 0

        Try
            QutationThreadId = ""

            QutationGV.AllowUserToAddRows = False
            QutationGV.AllowUserToDeleteRows = False

            If ds.Tables.Count > 0 Then
                QutationGV.DataSource = ds.Tables(0)

                QutationGV.Columns(0).Visible = False


                i = 0
                ' Walks the nine DtAlignArr entries. DtWidthArr and the bound table must have at
                ' least as many.
                While i <= DtAlignArr.Length - 1
                    QutationGV.Columns(i).DefaultCellStyle.Alignment = DtAlignArr(i)
                    QutationGV.Columns(i).Width = DtWidthArr(i)
                    i = i + 1
                End While

                QutationGV.RowHeadersWidth = 22
            Else
                MsgBox("33无法返回数据表信息", MsgBoxStyle.Question, "信息提示")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
        ds.Dispose()
        ds = Nothing

        SumQutationList()

    End Sub

    ''' <summary>
    ''' Shows the number of quotation lines. AllowUserToAddRows is False, so Rows.Count has no
    ''' new-row placeholder, and the -1 and +1 cancel out.
    ''' </summary>
    Private Sub SumQutationList()
        Dim i As Integer
        Dim TotRec As Integer = 0

        i = 0
        Try
            txtTotInRec.Text = ""

            TotRec = QutationGV.Rows.Count - 1
            txtTotInRec.Text = TotRec + 1

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the area tree each time the drop-down opens and then positions tvPanel with
    ''' DealTVPositions.
    ''' </summary>
    Private Sub txtArea_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtArea.DropDown
        Dim tmpProcessTree As New clsProcessTree

        GetTreeViewList()
        tmpProcessTree.DealTVPositions(tvPanel, 69, 91, 180, 300)

        tmpProcessTree = Nothing
    End Sub

    ''' <summary>
    ''' Fills tv from the area table, with code as the key and area as the text, ordered by seq.
    ''' </summary>
    Private Sub GetTreeViewList()
        Dim TargetFieldStr As String
        Dim TargetTbName As String
        Dim tmpProcessTree As clsProcessTree

        tv.Nodes.Clear()

        TargetFieldStr = "code,area as descn"
        TargetTbName = "area"

        tmpProcessTree = New clsProcessTree
        tmpProcessTree.ReturnTreeViewNodeList(tv, TargetTbName, TargetFieldStr, "", "", "seq")

        tvPanel.Focus()
    End Sub

    ''' <summary>
    ''' Loads the children of the selected area on demand, using the node's Tag as the parent code.
    ''' </summary>
    Private Sub TV_AfterSelect_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tv.AfterSelect
        Dim value As String
        Dim TargetFieldStr As String
        Dim TargetTbName As String
        Dim tmpProcessTree As New clsProcessTree

        value = ""
        TargetFieldStr = "code,area as descn"
        TargetTbName = "area"

        Try
            value = e.Node.Tag.ToString
            If mTagCode <> value Then
                ' The existing children are cleared first, so selecting a node again does not add
                ' duplicates.
                tv.SelectedNode.Nodes.Clear()
                tmpProcessTree.ReturnTreeViewLeafNodeList(tv, TargetTbName, TargetFieldStr, value, "", "", "seq")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try

    End Sub

    ''' <summary>
    ''' Takes the selected node's Tag as the area code and its Text as the name. With no selected
    ''' node the exception is caught and shown.
    ''' </summary>
    Private Sub lblOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOk.Click
        Dim ItemCode As String = ""
        Dim ItemName As String = ""


        Try
            ItemCode = CStr(tv.SelectedNode.Tag)
            ItemName = tv.SelectedNode.Text
            tvPanel.Visible = False

            AssignDropDownValue(ItemCode, ItemName)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click
        tvPanel.Visible = False
    End Sub

    Private Sub AssignDropDownValue(ByVal Code As String, ByVal Name As String)

        txtArea.Text = Name
        mAreaCode = Code
        mAreaName = Name

    End Sub

    ''' <summary>
    ''' Typed text cannot set the area. Clearing the box removes the area filter, and any other text
    ''' is replaced by the last picked name.
    ''' </summary>
    Private Sub txtArea_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtArea.Validated
        If Len(txtArea.Text) = 0 Then
            mAreaCode = ""
            mAreaName = ""
        Else
            txtArea.Text = mAreaName
        End If
    End Sub

    Private Sub txtClientType_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtClientType.GotFocus
        Dim tmpProcessTree As New clsProcessTree
        ' Refills the client-type list from the clienttype table each time the box gets focus,
        ' keeping the current text.
        tmpProcessTree.AssignComBomList("clienttype", "code,type as descn", "type>=''", "code", txtClientType, txtClientType.Text)
        tmpProcessTree = Nothing
    End Sub

    Private Sub s_menu_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_close.Click
        Me.Dispose()
    End Sub

    Private Sub s_menu_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_add.Click
        ' pub_tmpId is blanked before opening the edit form. QutationGv_DoubleClick passes a seqid
        ' through the same variable instead.
        pub_tmpId = ""
        frmClientQutationEdit.ShowDialog()
    End Sub

    Private Sub t_menu_record_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_add.Click

    End Sub

    Private Sub t_menu_record_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_edit.Click

    End Sub

    Private Sub s_menu_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_edit.Click

    End Sub

    Private Sub t_menu_record_del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_del.Click

    End Sub

    Private Sub s_menu_del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_del.Click

    End Sub

    ''' <summary>
    ''' Opens the client form for the entered row through pub_tmpId and blanks it after the modal
    ''' dialog closes. Nothing happens before any row has been entered.
    ''' </summary>
    Private Sub ShowClientDt()
        If Len(CurrentClientSeqId) > 0 Then
            pub_tmpId = CurrentClientSeqId
            frmClientAdd.ShowDialog()
            pub_tmpId = ""
        End If
    End Sub

    Private Sub t_menu_record_top_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Top.Click
        ' Paging only changes mPage and reloads. mTotRec and mPageCount keep the values from the
        ' last count.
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
        ' Steps back one page, never below page 1.
        mPage = mPage - 1
        If mPage < 1 Then mPage = 1
        GetPageStatus()
        GetGridList()
    End Sub

    Private Sub s_menu_preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_preview.Click
        mPage = mPage - 1
        If mPage < 1 Then mPage = 1
        GetPageStatus()
        GetGridList()
    End Sub

    Private Sub t_menu_record_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Next.Click
        ' Steps forward one page, held at mPageCount. On page 3 of 3, mPage becomes 4 and is set
        ' back to 3.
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
    ''' Fetches the report list for the given target and adds the same entries under both print
    ''' menus.
    ''' </summary>
    Private Sub IniReportList(ByVal TargetName As String)

        Dim tmpObj As New clsCommon
        Dim ds As New DataSet

        ds = tmpObj.GetReportFileDs(TargetName)
        GenReportDropDownMenu(t_menu_record_Print, ds)
        GenReportDropDownMenu(s_menu_print, ds)


        tmpObj = Nothing
        ds = Nothing

    End Sub

    ''' <summary>
    ''' Adds one item per row, labelled with RptName. Appending "" turns a DBNull into an empty
    ''' label, and every item shares doReportMenuClick.
    ''' </summary>
    Sub GenReportDropDownMenu(ByVal menu_name As ToolStripMenuItem, ByVal ds As DataSet)
        Dim RptCount As Integer
        Dim i As Integer
        Dim RptName As String
        Dim tmpDropDownMenu As ToolStripMenuItem
        Try
            If ds.Tables.Count > 0 Then
                RptCount = ds.Tables(0).Rows.Count - 1

                i = 0
                RptName = ""
                While i <= RptCount
                    RptName = ds.Tables(0).Rows(i)("RptName") & ""

                    tmpDropDownMenu = New ToolStripMenuItem(RptName, Nothing, AddressOf doReportMenuClick)
                    menu_name.DropDownItems.Add(tmpDropDownMenu)

                    i = i + 1
                End While
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ds = Nothing
    End Sub

    Private Sub doReportMenuClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' ToolStripMenuItem.ToString returns its text, so the lower-cased report name becomes the
        ' report file name.
        Dim ReportName As String = sender.ToString.ToLower
        PrintRecords(ReportName)
    End Sub

    ''' <summary>
    ''' Starts Print_ClientPrice with the current filter on a worker thread and disables the print
    ''' menus. Timer1_Tick opens the report when data arrives.
    ''' </summary>
    Private Sub PrintRecords(ByVal rptname As String)
        Dim ProcedureName As String
        Dim reportfilename As String
        Dim tmpCommon As New clsCommon
        PrintThreadId = tmpCommon.ReleaseThreadLine(PrintThreadId)
        Dim ThreadId As String = tmpCommon.GetEmptyThreadLine
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If

        ProcedureName = "Print_ClientPrice"
        reportfilename = rptname

        Dim whereStr As String
        Dim whereDs As DataSet
        Dim SubWhereStr As String

        whereStr = GetWhereStr()
        whereDs = New DataSet
        SubWhereStr = ""


        ' With a custom condition set, the text filter is dropped and only the join condition is
        ' sent, as SubWhereStr, next to the DataSet.
        If CustWhereDs.Tables.Count > 0 Then
            whereStr = ""
            whereDs = CustWhereDs
            SubWhereStr = "A.areacode=B.code "
        End If

        Try
            Dim tmpObj As New clsPrintDataThread

            tmpObj.m_procedureName = ProcedureName
            tmpObj.m_whereStr = whereStr
            tmpObj.m_whereDs = whereDs
            tmpObj.m_WhereDsSubWhereStr = SubWhereStr
            tmpObj.m_reportfilename = reportfilename
            tmpObj.m_ThreadId = ThreadId

            Dim ProcessPrint As New System.Threading.Thread(AddressOf tmpObj.PrintData)

            PrintThreadId = ThreadId
            AddHandler tmpObj.ProcessComplete_PrintData, AddressOf ProcessCompletePrint
            ProcessPrint.Start()

            t_menu_record_Print.Enabled = False
            s_menu_print.Enabled = False

            Timer1.Enabled = True

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' A status beginning with "N" counts as failure. pub_tmpDs is then set to an empty DataSet, so
    ''' Timer1_Tick finds no rows and opens no report.
    ''' </summary>
    Private Sub ProcessCompletePrint(ByVal Status As String, ByVal ds As DataSet, ByVal ReportFileName As String, ByVal ThreadId As Integer)

        If Strings.Left(Status, 1) = "N" Then
            pub_tmpDs = New DataSet
            MsgBox(Status.ToString)
        Else
            pub_tmpDs = New DataSet
            pub_tmpDs = ds
            pub_tmpRptName = ReportFileName
        End If

        ' ThreadIsBegin is cleared only after pub_tmpDs and pub_tmpRptName are set, so the timer
        ' never reads them before they are ready.
        mdlPublic.ThreadIsBegin(ThreadId) = False

    End Sub

    ''' <summary>
    ''' Opens frmShowReport once per flagged print job, then clears the flag.
    ''' </summary>
    Private Sub PrintReport()
        If IsPrintRec Then
            Dim tmpForm As New frmShowReport
            tmpForm.Show()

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
    ''' Asks for a target path through frmAskSavePath, which returns it in pub_tmpValue. An empty
    ''' value stops the export. Otherwise the full filtered client list, in ViewSQLStr columns, goes
    ''' to ExportDsToExcel on a worker thread.
    ''' </summary>
    Private Sub ExportRecords()
        Dim filename As String

        pub_tmpValue = ""

        frmAskSavePath.ShowDialog()

        If Len(pub_tmpValue) > 0 Then
            Dim tmpCommon As New clsCommon
            ExportThreadId = tmpCommon.ReleaseThreadLine(ExportThreadId)
            Dim ThreadId As String = tmpCommon.GetEmptyThreadLine
            If Len(ThreadId) = 0 Then
                MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
                Exit Sub
            End If

            tmpCommon = Nothing

            filename = pub_tmpValue

            Dim OrderStr As String
            OrderStr = "A.areacode,A.code"

            Dim whereStr As String
            Dim whereDs As DataSet
            Dim SubWhereStr As String

            whereStr = GetWhereStr()
            whereDs = New DataSet
            SubWhereStr = ""


            ' The same rule as in PrintRecords: a custom condition set replaces the text filter,
            ' and the join is passed separately.
            If CustWhereDs.Tables.Count > 0 Then
                whereStr = ""
                whereDs = CustWhereDs
                SubWhereStr = "A.areacode=B.code "
            End If

            Try
                Dim tmpObj As New clsExportDataThread
                tmpObj.m_tbNameStr = "client as A,area as B"
                tmpObj.m_whereStr = whereStr
                tmpObj.m_whereDs = whereDs
                tmpObj.m_WhereDsSubWhereStr = SubWhereStr
                tmpObj.m_SQLStr = ViewSQLStr
                tmpObj.m_groupKey = ""
                tmpObj.m_orderKey = OrderStr
                tmpObj.m_filename = filename
                tmpObj.m_ThreadId = ThreadId
                tmpObj.m_ExportDs = New DataSet

                Dim ProcessWEBInfo As New System.Threading.Thread(AddressOf tmpObj.ExportDsToExcel)

                ExportThreadId = ThreadId
                AddHandler tmpObj.ProcessComplete_ExportData, AddressOf ProcessComplete
                ProcessWEBInfo.Start()
                Timer1.Enabled = True

            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
            End Try


        End If

    End Sub

    ''' <summary>
    ''' Export completion always shows the returned status, whether it succeeded or failed.
    ''' </summary>
    Private Sub ProcessComplete(ByVal Status As String, ByVal ThreadId As Integer)

        mdlPublic.ThreadIsBegin(ThreadId) = False

        MsgBox(Status.ToString)

    End Sub

    Private Sub m_guide_Ship_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_Ship.Click
        Dim tmpForm As New frmShipList
        tmpForm.Show()
    End Sub

    Private Sub m_guide_ShipList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_ShipList.Click
        Dim tmpForm As New frmShipList
        tmpForm.Show()
    End Sub

    Private Sub m_guide_ShipRpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_ShipRpt.Click
        Dim tmpForm As New frmShipRpt
        tmpForm.Show()
    End Sub

    Private Sub m_help_HelpTopic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_HelpTopic.Click

    End Sub

    Private Sub m_help_AboutJXC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_AboutJXC.Click
        Dim tmpForm As New frmAboutHR
        tmpForm.Show()
    End Sub

    Private Sub m_help_OnlineHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_OnlineHelp.Click
        System.Diagnostics.Process.Start("http://www.help.example")

    End Sub

    ''' <summary>
    ''' Starts from everything disabled, enables navigation, print and export only when there are
    ''' records, and then trims by page position and user rights. With mPage = 1 and mPageCount = 1,
    ''' all navigation stays off while print and export stay on.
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

        ' A fourth rights character of 0 withdraws print and export, whatever the record count.
        If Mid(RightStr, 4, 1) = 0 Then
            t_menu_record_Print.Enabled = False
            t_menu_record_Export.Enabled = False
            s_menu_print.Enabled = False
            s_menu_export.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Records the entered client's seqid, code and short name, and loads its quotations when the
    ''' code differs from OldCode.
    ''' </summary>
    Private Sub GV_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.RowEnter
        Dim newrowneeded As Boolean = GV.Rows(e.RowIndex).IsNewRow

        Try
            If Not newrowneeded Then
                CurrentClientSeqId = GV.Rows(e.RowIndex).Cells(ClientSeqIdColIdx).Value
                CurrentCode = GV.Rows(e.RowIndex).Cells(CodeColIdx).Value
                lblShortName.Text = GV.Rows(e.RowIndex).Cells(ShortNameColIdx).Value

                If CurrentCode <> OldCode Then
                    GetQutationList()
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    Private Sub GV_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GV.DoubleClick
        ShowClientDt()
    End Sub

    Private Sub QutationGv_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles QutationGV.CellEnter
        CurrentRow = e.RowIndex
    End Sub

    ''' <summary>
    ''' Numeric zeros are shown blank, and price, retailB and margin values are rounded to
    ''' pub_PriceDotLen places. For 12.3456 with 2 places, 12.35 is shown. Column 1 always shows the
    ''' 1-based row number.
    ''' </summary>
    Private Sub QutationGv_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles QutationGV.CellFormatting
        Dim i As Integer = 0
        Dim tmpStr As String = ""

        i = e.ColumnIndex
        Dim dotlen As Integer = pub_DotLen
        Dim AmtDotLen As Integer = pub_AmtDotLen
        Dim PriceDotLen As Integer = pub_PriceDotLen

        Try
            tmpStr = e.Value & ""

            If IsNumeric(tmpStr) Then
                If Val(tmpStr) = 0 Then
                    e.Value = ""
                Else
                    If Strings.Right(UCase(DtFieldArr(i)), 7) = "RETAILB" Then
                        e.Value = Math.Round(e.Value, PriceDotLen)
                    End If

                    If Strings.Right(UCase(DtFieldArr(i)), 5) = "PRICE" Then
                        e.Value = Math.Round(e.Value, PriceDotLen)
                    End If
                End If
            End If

            ' Column 1 holds the blank '顺序' text, which is not numeric, so it skips the rounding
            ' and gets the row number.
            If e.ColumnIndex = 1 Then
                e.Value = e.RowIndex + 1
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the edit form for the quotation line at CurrentRow, passing its seqid in pub_tmpId,
    ''' and blanks it afterwards. Errors are ignored.
    ''' </summary>
    Private Sub QutationGv_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles QutationGV.DoubleClick
        Dim tmpSeqId As String
        Try
            tmpSeqId = QutationGV.Rows(CurrentRow).Cells(SeqIdColIdx).Value & ""

            pub_tmpId = tmpSeqId
            pub_tmpValue = ""
            frmClientQutationEdit.ShowDialog()
            pub_tmpId = ""
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' For each outstanding job whose thread is done, takes its DataSet out of ThreadDs, leaves a
    ''' fresh DataSet in its place, unlocks the line, blanks the id and then processes the result.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        If Len(PageCountThreadId) > 0 Then
            picProgress.Visible = True
            picProgress.Top = GV.Top + 100

            If ThreadIsBegin(PageCountThreadId) = False AndAlso PageCountThreadId > "" Then
                tmpDs = ThreadDs(PageCountThreadId)
                ThreadDs(PageCountThreadId) = New DataSet
                ThreadIsLock(PageCountThreadId) = False

                ' The id is blanked before DealPageCount, because that call starts GetGridList,
                ' which sets OnhandThreadId. The next block can then collect that job on a later
                ' tick.
                PageCountThreadId = ""
                DealPageCount(tmpDs)
            End If
        End If

        If Len(OnhandThreadId) > 0 Then
            picProgress.Visible = True
            If ThreadIsBegin(OnhandThreadId) = False AndAlso OnhandThreadId > "" Then
                tmpDs = ThreadDs(OnhandThreadId)
                ThreadDs(OnhandThreadId) = New DataSet
                ThreadIsLock(OnhandThreadId) = False

                OnhandThreadId = ""

                DealGridList(tmpDs)
            End If
        End If

        If Len(QutationThreadId) > 0 Then
            picProgress.Visible = True
            ' The quotation job finishes when its completion handler resets the flag, not when
            ' ThreadIsBegin changes.
            If isStartQutationThreadId = False Then
                tmpDs = ThreadDs(QutationThreadId)
                ThreadDs(QutationThreadId) = New DataSet
                ThreadIsLock(QutationThreadId) = False

                QutationThreadId = ""

                DealQutationListDt(tmpDs)
            End If
        End If

        If Len(ExportThreadId) > 0 Then
            picProgress.Visible = True
            ' Export returns no data here. The line is only unlocked and the id released.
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

                ' A report opens only when the print job returned at least one row and no report
                ' is already pending.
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

        ' With no job outstanding, polling stops and the progress image is hidden.
        If Len(PageCountThreadId) = 0 And Len(OnhandThreadId) = 0 And Len(QutationThreadId) = 0 And Len(ExportThreadId) = 0 And Len(PrintThreadId) = 0 Then
            Timer1.Enabled = False
            picProgress.Visible = False
        End If

    End Sub


End Class
