' Shows a client's receivable bills as a paged, filterable grid, with page totals, printing, Excel
' export and saved column layouts. Every query runs on a background thread. GetPageCount,
' GetGridList, SumAmount, PrintRecords and ExportRecords each take a free thread slot from
' clsCommon and store its id in their own field, then enable Timer1. Timer1_Tick polls
' ThreadIsBegin for each id; when a job has finished, it takes the ThreadDs result, frees the slot
' and hands the data to the matching Deal method on the form's thread. A new filter runs
' GetPageCount, then DealPageCount, which fetches the grid page and then the totals. The filter
' comes from GetWhereStr, or from CustWhereDs when an advanced search is active.
Imports System.Math

Public Class frmClientRecList
    ''' <summary>
    ''' Paging state: mPage is the 1-based page shown, mPageSize the rows per page, and mPageCount
    ''' and mTotRec are set from the count query by DealPageCount and CountPageSize.
    ''' </summary>
    Dim mPage As integer = 1
    Dim mPageSize As integer = 40
    Dim mPageCount As integer = 0
    Dim mTotRec As integer = 0
    ''' <summary>
    ''' OldPage holds a page number typed into txtGo so it can be put back after the page list is
    ''' rebuilt; when IsGoOldPage is set, DealPageCount also returns to it if it is still within
    ''' range.
    ''' </summary>
    Dim OldPage As Integer = 0
    Dim IsGoOldPage As Boolean = False
    ''' <summary>
    ''' The saved-view list is loaded into txtCustView only once; picSelCustView_Click clears this
    ''' flag so the next refresh picks up edits.
    ''' </summary>
    Dim IsGetCustView As Boolean = False
    Dim CustViewName As String = ""
    Dim OldCustViewName As String = ""
    ''' <summary>
    ''' Name of the built-in layout that GetDefaultView builds. Choosing this name in txtCustView
    ''' rebuilds that layout instead of loading a saved view.
    ''' </summary>
    Dim dftCustViewName As String = "默认视图"
    ''' <summary>
    ''' Select list shared by the page query and the export, so both return the same columns.
    ''' </summary>
    Dim ViewSQLStr As String = ""
    ''' <summary>
    ''' Receives each finished job's DataSet in Timer1_Tick before it is passed to a Deal method.
    ''' </summary>
    Dim tmpDs As New DataSet
    ''' <summary>
    ''' Permission digits from clsLoginChecking: an empty string closes the form, character 2 equal
    ''' to 0 makes the grid read-only and disables adding, and character 4 equal to 0 disables print
    ''' and export.
    ''' </summary>
    Dim RightStr As String = ""
    ''' <summary>
    ''' Per-column layout indexed by grid column position; GV_CellFormatting also reads the FieldArr
    ''' names to pick a rounding rule.
    ''' </summary>
    Dim FieldArr() As String
    Dim AlignArr() As String
    Dim WidthArr() As String
    ''' <summary>
    ''' When True, the next DealGridList applies AlignArr and WidthArr to the grid columns and then
    ''' clears the flag, so user resizing is not overwritten on every page change.
    ''' </summary>
    Dim IsReset As Boolean = True
    ''' <summary>
    ''' Stays False during Load so that filling the combo boxes does not fire page-size or page-jump
    ''' queries.
    ''' </summary>
    Dim IsReady As Boolean = False
    ''' <summary>
    ''' Guards layout saving in GV_ColumnsChanged; it is False while the grid is being rebound, so
    ''' column changes made by binding are not saved as user choices.
    ''' </summary>
    Dim ReadyChangeColumns As Boolean = False
    ''' <summary>
    ''' Conditions from the advanced search form. When this DataSet has tables, GetWhereStr ignores
    ''' the filter boxes and the queries receive the conditions through m_whereDs.
    ''' </summary>
    Dim CustWhereDs As New DataSet
    Dim OldValue As String = ""
    ''' <summary>
    ''' Position and keys of the cell last entered, set by GV_CellEnter and read by ShowBillDt to
    ''' decide which detail form to open.
    ''' </summary>
    Dim CurrentRowIndex As Integer = 0
    Dim CurrentColIndex As Integer = 0
    Dim CurrentSeqId As String = ""
    Dim CurrentCode As String = ""
    ''' <summary>
    ''' One thread-slot id per kind of background job. An empty string means no job of that kind is
    ''' pending, and Timer1 stops only when all five are empty.
    ''' </summary>
    Dim PageCountThreadId As String = ""
    Dim OrderDtThreadId As String = ""
    Dim SumThreadId As String = ""
    Dim PrintThreadId As String = ""
    Dim ExportThreadId As String = ""
    ''' <summary>
    ''' Set just before frmShowReport is opened and cleared right after, so one finished print job
    ''' opens only one viewer.
    ''' </summary>
    Dim IsPrintRec As Boolean = False
    ''' <summary>
    ''' Credentials captured when the form is created and passed to the background layout save in
    ''' ReSetColumnsSequence.
    ''' </summary>
    Dim mUserId As String = pub_UserName
    Dim mPassword As String = pub_Password
    ''' <summary>
    ''' Which date box the calendar fills: 1 for txtDateFm, any other value for txtDateTo.
    ''' </summary>
    Dim DatePos As Integer = 1
    ''' <summary>
    ''' Grid positions of the seqid, code and short-name columns, matching the default layout's
    ''' slots 0, 3 and 4.
    ''' </summary>
    Dim SeqidColIdx As Integer = 0
    Dim CodeColIdx As Integer = 0
    Dim ShortNameColIdx As Integer = 0

    ''' <summary>
    ''' Permission is checked first; the filter controls, the default layout and the report menus
    ''' are set up next; the saved default view is applied; and the record count is fetched last.
    ''' </summary>
    Private Sub frmClientRecList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim aUserLogin As New clsLoginChecking
        RightStr = aUserLogin.GetUserRight("accrec", True)
        ' An empty rights string means the user may not open this module, so the form is disposed
        ' before any query starts.
        If Len(RightStr) = 0 Then
            Me.Dispose()
            Exit Sub
        End If
        aUserLogin = Nothing
        txtBillType.Items.Add("所有账单")
        txtBillType.Items.Add("未收款单")
        txtBillType.Items.Add("已收款单")
        txtBillType.Text = "未收款单"

        ' Gives the first day of the current month: on day 17, AddDays(1 - 17) moves back 16 days
        ' to day 1.
        txtDateFm.Text = Date.Now.Date.AddDays(1 - Date.Now.Day)
        txtDateTo.Text = Date.Now.Date
        txtPerPage.Items.Add("30")
        txtPerPage.Items.Add("40")
        txtPerPage.Items.Add("60")
        txtPerPage.Items.Add("80")
        ' Matches the initial mPageSize of 40, so the box and the field agree before IsReady
        ' enables the change handlers.
        txtPerPage.Text = 40
        Call GetDefaultView()
        CustViewName = dftCustViewName
        OldCustViewName = dftCustViewName
        txtCustView.Items.Add(CustViewName)
        txtCustView.Text = CustViewName
        ' Set only after the combo boxes are filled, so their change events above did nothing.
        IsReady = True
        Call IniReportList("accclient")
        ' When the user has a saved default view, this replaces the layout and starts a page
        ' fetch. GetPageCount then starts the count, and the count's result fetches the page again
        ' along with the totals.
        Call getDefaultCustView("accclient")
        Call GetPageCount()
    End Sub

    Private Sub GetDefaultView()
        Try

            ' The balance is accrec - accpay - (accreced - accpayed): with 1000 receivable, 400
            ' received and nothing payable, it is 600. The age is the number of days from accdate
            ' to today's server date.
            ViewSQLStr = "A.code as '客户编号',A.shortname as '客户名称', convert(nvarchar(10),A.accdate,120) as '发生日期', A.descn as '摘要内容', A.accrec as '应收', A.accreced as '已收', (A.accrec-A.accpay-(A.accreced-A.accpayed)) as '结余', (datediff(d,A.accdate,getdate())) as '账龄/天', A.coin as '币种', A.paymode as '结算方式' "
            ' The arrays have 13 slots: A.seqid, selitem and seq come before the ten select-list
            ' columns, so grid column i lines up with slot i. A.accbal and A.age are names only;
            ' the select list computes those values, and GV_CellFormatting uses just the name
            ' endings.
            ReDim FieldArr(12)
            FieldArr(0) = "A.seqid"
            FieldArr(1) = "selitem"
            FieldArr(2) = "seq"
            FieldArr(3) = "A.code"
            FieldArr(4) = "A.shortname"
            FieldArr(5) = "A.accdate"
            FieldArr(6) = "A.descn"
            FieldArr(7) = "A.accrec"
            FieldArr(8) = "A.accreced"
            FieldArr(9) = "A.accbal"
            FieldArr(10) = "A.age"
            FieldArr(11) = "A.coin"
            FieldArr(12) = "A.paymode"
            ' These indexes are valid for this layout only; ResetCustView leaves them as they are.
            SeqidColIdx = 0
            CodeColIdx = 3
            ShortNameColIdx = 4
            ReDim AlignArr(12)
            AlignArr(0) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(1) = DataGridViewContentAlignment.MiddleCenter
            AlignArr(2) = DataGridViewContentAlignment.MiddleCenter
            AlignArr(3) = DataGridViewContentAlignment.MiddleCenter
            AlignArr(4) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(5) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(6) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(7) = DataGridViewContentAlignment.MiddleRight
            AlignArr(8) = DataGridViewContentAlignment.MiddleRight
            AlignArr(9) = DataGridViewContentAlignment.MiddleRight
            AlignArr(10) = DataGridViewContentAlignment.MiddleRight
            AlignArr(11) = DataGridViewContentAlignment.MiddleCenter
            AlignArr(12) = DataGridViewContentAlignment.MiddleLeft
            ReDim WidthArr(12)
            WidthArr(0) = 5
            WidthArr(1) = 40
            WidthArr(2) = 40
            WidthArr(3) = 78
            WidthArr(4) = 95
            WidthArr(5) = 85
            WidthArr(6) = 250
            WidthArr(7) = 78
            WidthArr(8) = 85
            WidthArr(9) = 85
            WidthArr(10) = 72
            WidthArr(11) = 55
            WidthArr(12) = 80
            IsReset = True
            ' Unbinding the grid means the next DealGridList builds fresh columns, and IsReset
            ' makes it apply this layout to them.
            GV.DataSource = Nothing
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Picking a size from the list runs a new count, and CountPageSize then resets the view to
    ''' page 1.
    ''' </summary>
    Private Sub txtPerPage_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPerPage.SelectedIndexChanged
        If Not IsReady Then Exit Sub
        If Len(txtPerPage.Text) > 0 Then
            mPageSize = txtPerPage.Text
            Call GetPageCount()
        End If
    End Sub

    ''' <summary>
    ''' Handles typed sizes. Non-numeric text reverts to the current size. A number is rounded with
    ''' Math.Round's round-half-to-even rule and made positive, so "-25.6" gives 26 and "2.5" gives
    ''' 2. A result below 1, such as from "0.3", keeps the old size, and the box is rewritten to
    ''' show it.
    ''' </summary>
    Private Sub txtPerPage_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPerPage.Validated
        If Not IsNumeric(txtPerPage.Text) Then txtPerPage.Text = mPageSize
        If Len(txtPerPage.Text) > 0 Then
            If txtPerPage.Text <> mPageSize Then
                If Abs([Round](Val(txtPerPage.Text), 0)) >= 1 Then mPageSize = Abs([Round](Val(txtPerPage.Text), 0))
                txtPerPage.Text = mPageSize
                Call GetPageCount()
            End If
        Else
            txtPerPage.Text = mPageSize
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the drop-down with pages 1 to mPageCount each time the box gets focus. The typed
    ''' page is saved first and put back afterwards only if it lies within that range.
    ''' </summary>
    Private Sub txtGo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGo.GotFocus
        If mPageCount > 0 Then
            If Len(txtGo.Text) > 0 AndAlso IsNumeric(txtGo.Text) Then OldPage = txtGo.Text
            txtGo.Items.Clear()
            Dim i As Integer = 0
            For i = 1 To mPageCount
                txtGo.Items.Add(i)
            Next
            If OldPage > 0 And OldPage <= mPageCount Then
                txtGo.Text = OldPage
            End If
            OldPage = 0
        End If
    End Sub

    Private Sub txtGo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGo.SelectedIndexChanged
        If Not IsReady Then Exit Sub
        If Len(txtGo.Text) > 0 Then
            ' Besides skipping a needless fetch, this check stops a loop: GetPageStatus writes
            ' mPage back into txtGo, which can raise this event again with the same value.
            If txtGo.Text <> mPage Then
                mPage = txtGo.Text
                Call GetGridList()
                Call GetPageStatus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Counts the matching bills. The slot from any earlier count is released before a new one is
    ''' requested; when no slot is free, the user is told and nothing is queued.
    ''' </summary>
    Private Sub GetPageCount()
        Dim Cf As New clsCommon
        PageCountThreadId = Cf.ReleaseThreadLine(PageCountThreadId)
        Dim ThreadId As String = Cf.GetEmptyThreadLine

        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        Cf = Nothing
        Dim tbNameStr, ColNameStr As String
        tbNameStr = "accclient as A,client as B"
        ColNameStr = "count(*) as totrec"
        Dim aWhereStr As String = GetWhereStr()
        Dim aDs As New DataSet
        Try
            Dim cds As New clsCommonDataSet
            cds.m_tbNameStr = tbNameStr
            cds.m_whereStr = aWhereStr
            cds.m_whereDs = CustWhereDs
            cds.m_SQLStr = ColNameStr
            cds.m_orderKey = ""
            cds.m_ThreadId = ThreadId
            Dim t As New System.Threading.Thread(AddressOf cds.ProcessGetSQLDatasetWithCustWhereDs)
            ' The id is stored before the thread starts so that Timer1 is already watching the
            ' slot when the job finishes.
            PageCountThreadId = ThreadId
            ' The completion handler is attached before Start so that a fast job cannot finish
            ' before anyone is listening.
            AddHandler cds.ProcessComplete_GetSQLDataSetWithCustWhereDs, AddressOf ProcessCompleteGetPageCount
            t.Start()
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' Only marks the slot as finished; Timer1_Tick collects the DataSet and calls DealPageCount.
    ''' Any result other than "OK" is shown to the user.
    ''' </summary>
    Private Sub ProcessCompleteGetPageCount(ByVal ProcessResult As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        If ProcessResult.ToString <> "OK" Then
            MsgBox(ProcessResult.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Reads totrec from the first row of the first table; with no table, the total becomes 0 and
    ''' the user is told. In both cases the pages are recounted, and the grid page and then the
    ''' totals are refetched.
    ''' </summary>
    Private Sub DealPageCount(ByVal ds As DataSet)
        If ds.Tables.Count > 0 Then
            mTotRec = ds.Tables(0).Rows(0)("totrec")
        Else
            mTotRec = 0
            MsgBox("出错啦！无法返回表!")
        End If
        Call CountPageSize()
        If IsGoOldPage Then
            IsGoOldPage = False
            ' Returns to the remembered page only if it still exists after the recount; otherwise
            ' CountPageSize's page 1 stands.
            If OldPage <= mPageCount Then mPage = OldPage
            Call GetPageStatus()
        End If
        OldPage = 0
        Call GetGridList()
        Call SumAmount()
    End Sub

    ''' <summary>
    ''' Same slot pattern as GetPageCount, using the same tables and filter, but it returns sums for
    ''' the total boxes instead of a count.
    ''' </summary>
    Private Sub SumAmount()
        Dim Cf As New clsCommon
        SumThreadId = Cf.ReleaseThreadLine(SumThreadId)
        Dim ThreadId As String = Cf.GetEmptyThreadLine

        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If

        Cf = Nothing
        Dim tbNameStr, ColNameStr As String
        tbNameStr = "accclient as A,client as B"
        ' totaccbal uses the same balance expression as the grid's balance column, so the total
        ' matches the sum of that column over all pages.
        ColNameStr = "sum(A.accrec) as totaccrec,sum(accreced) as totaccreced,sum(A.accrec-A.accpay-(A.accreced-A.accpayed)) as totaccbal"
        Dim aWhereStr As String = GetWhereStr()
        Dim aDs As New DataSet
        Try
            Dim cds As New clsCommonDataSet
            cds.m_tbNameStr = tbNameStr
            cds.m_whereStr = aWhereStr
            cds.m_whereDs = CustWhereDs
            cds.m_SQLStr = ColNameStr
            cds.m_orderKey = ""
            cds.m_ThreadId = ThreadId
            Dim t As New System.Threading.Thread(AddressOf cds.ProcessGetSQLDatasetWithCustWhereDs)
            SumThreadId = ThreadId
            AddHandler cds.ProcessComplete_GetSQLDataSetWithCustWhereDs, AddressOf ProcessCompleteSumAmount
            t.Start()
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    Private Sub ProcessCompleteSumAmount(ByVal ProcessResult As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        If ProcessResult.ToString <> "OK" Then
            MsgBox(ProcessResult.ToString)
        End If
    End Sub

    Private Sub DealSumAmount(ByVal ds As DataSet)
        ' The rounding below uses mAmtDotLen, which holds pub_AmtDotLen. Joining the value with ""
        ' before Val turns a null sum, when no bill matches, into 0.
        Dim mDotLen As Integer = pub_DotLen
        Dim mAmtDotLen As Integer = pub_AmtDotLen
        Try
            If ds.Tables.Count > 0 Then
                ' An empty result table leaves the previous totals in the boxes; only a missing
                ' table is reported.
                If ds.Tables(0).Rows.Count > 0 Then
                    txtTotAccRec.Text = [Round](Val(ds.Tables(0).Rows(0)("totaccrec") & ""), mAmtDotLen)
                    txtTotAccReced.Text = [Round](Val(ds.Tables(0).Rows(0)("totaccreced") & ""), mAmtDotLen)
                    txtTotAccBal.Text = [Round](Val(ds.Tables(0).Rows(0)("totaccbal") & ""), mAmtDotLen)
                End If
            Else
                MsgBox("出错啦！无法进行统计总数!")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Always resets to page 1 and computes the page count by rounding up. With 85 records and 40
    ''' per page, Fix(2.125) gives 2, and because 2.125 &gt; 2 the count becomes 3; with 80 records
    ''' it stays 2. With 0 records, mPageCount stays 0.
    ''' </summary>
    Private Sub CountPageSize()
        mPage = 1
        mPageCount = 0
        txtGo.Text = ""
        lblPage.Text = ""
        lblTotPage.Text = ""
        lblTotRec.Text = ""
        If mTotRec > 0 Then
            Dim n As Integer = Fix(mTotRec / mPageSize)
            If (mTotRec / mPageSize) > n Then n = n + 1
            mPageCount = n
        End If
        Call GetPageStatus()
    End Sub

    ''' <summary>
    ''' Writes the current page, page count and record count to the labels and txtGo, then sets
    ''' which menus are enabled for this position.
    ''' </summary>
    Private Sub GetPageStatus()
        lblPage.Text = mPage & "页"
        txtGo.Text = mPage
        lblTotPage.Text = mPageCount & "页"
        lblTotRec.Text = mTotRec & "张账单"
        Call SetMenuStatus()
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' An empty DataSet drops any advanced search, so GetWhereStr goes back to the form's
        ' filter boxes.
        CustWhereDs = New DataSet
        Call GetPageCount()
    End Sub

    Private Sub btnFindSwitch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindSwitch.Click
        panFind.Visible = True
    End Sub

    ''' <summary>
    ''' Fetches one page, ordered by code then date, through clsProcessPageSizeDataSet, using the
    ''' current view's select list.
    ''' </summary>
    Private Sub GetGridList()
        Dim Cf As New clsCommon
        OrderDtThreadId = Cf.ReleaseThreadLine(OrderDtThreadId)
        Dim ThreadId As String = Cf.GetEmptyThreadLine

        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        Cf = Nothing
        ' The simple filter panel is hidden while an advanced search is active, because its boxes
        ' are ignored then.
        If CustWhereDs.Tables.Count > 0 Then panFind.Visible = False
        ' Cleared so that a row from the previous page cannot be opened until a cell is entered
        ' again.
        CurrentSeqId = ""
        ' Layout saving stays off until DealGridList finishes binding the new page.
        ReadyChangeColumns = False
        Dim tbNameStr As String = "accclient as A,client as B"
        Dim aWhereStr As String = GetWhereStr()
        Dim OrderStr As String = "A.code,A.accdate"
        Dim aDs As New DataSet
        Try
            Dim cds As New clsProcessPageSizeDataSet
            cds.m_tbNameStr = tbNameStr
            cds.m_whereStr = aWhereStr
            cds.m_whereDs = CustWhereDs
            cds.m_ViewSQLStr = ViewSQLStr
            cds.m_orderKey = OrderStr
            cds.m_Page = mPage.ToString
            cds.m_PageSize = mPageSize.ToString
            cds.m_ThreadId = ThreadId
            Dim t As New System.Threading.Thread(AddressOf cds.ProcessGetPageDataset_SeqId)
            OrderDtThreadId = ThreadId
            AddHandler cds.ProcessComplete_GetPageDataSet_SeqId, AddressOf ProcessCompleteGridList
            t.Start()
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    Private Sub ProcessCompleteGridList(ByVal ProcessResult As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        If ProcessResult.ToString <> "OK" Then
            MsgBox(ProcessResult.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Binds the page and hides column 0, the seqid. The grid becomes read-only when rights
    ''' character 2 is 0.
    ''' </summary>
    Private Sub DealGridList(ByVal ds As DataSet)
        If ds.Tables.Count > 0 Then
            GV.DataSource = ds.Tables(0)
            GV.AllowUserToAddRows = False
            GV.Columns(0).Visible = False
            If Mid(RightStr, 2, 1) = 0 Then GV.ReadOnly = True
            ' The layout loop expects at least as many grid columns as AlignArr has slots. Every
            ' column except 1 is made read-only, so only the selection column can be edited;
            ' DealClientRec and the select-all menus read that column.
            If IsReset Then
                IsReset = False
                Dim i As Integer = 0
                For i = 0 To AlignArr.Length - 1
                    GV.Columns(i).DefaultCellStyle.Alignment = AlignArr(i)
                    GV.Columns(i).Width = WidthArr(i)
                    If i <> 1 Then GV.Columns(i).ReadOnly = True
                Next
            End If
        Else
            MsgBox("无法返回数据表信息", MsgBoxStyle.Question, "信息提示")
        End If
        ds = Nothing
        ' Records which view is now bound, so txtCustView_SelectedIndexChanged reloads only on a
        ' real change.
        OldCustViewName = CustViewName
        ' Binding is done, so the user's column moves and resizes are saved from now on.
        ReadyChangeColumns = True
    End Sub

    ''' <summary>
    ''' Builds the SQL condition from the filter boxes, always starting with the join of A to B on
    ''' code and non-zero receivables. When an advanced search is active, only that base is returned
    ''' and the conditions travel separately in CustWhereDs.
    ''' </summary>
    Function GetWhereStr() As String
        Dim tmpStr As String = "A.code=B.code and A.accrec<>0"
        If CustWhereDs.Tables.Count > 0 Then Return tmpStr
        Dim DateColName As String = "A.accdate"
        ' Single quotes are doubled so that text typed into a box stays inside its SQL string
        ' literal.
        Dim dDateFm As String = Replace(txtDateFm.Text, "'", "''")
        Dim dDateTo As String = Replace(txtDateTo.Text, "'", "''")
        ' With both dates, a between clause is used; with only one, a single bound is applied, for
        ' example A.accdate<='<to>' when only txtDateTo is filled.
        If Len(txtDateFm.Text) > 0 And Len(txtDateTo.Text) > 0 Then
            If Len(tmpStr) > 0 Then tmpStr = tmpStr + " and "
            tmpStr = tmpStr + "" + DateColName + " between '" + dDateFm + "' and '" + dDateTo + "'"
        Else
            If Len(txtDateFm.Text) > 0 Then
                If Len(tmpStr) > 0 Then tmpStr = tmpStr + " and "
                tmpStr = tmpStr + "" + DateColName + ">='" + dDateFm + "'"
            End If
            If Len(txtDateTo.Text) > 0 Then
                If Len(tmpStr) > 0 Then tmpStr = tmpStr + " and "
                tmpStr = tmpStr + "" + DateColName + "<='" + dDateTo + "'"
            End If
        End If

        ' Matches either the exact client code or any short name containing the text: "abc" gives
        ' A.code='abc' or A.shortname like '%abc%'.
        Dim FindStr As String = Replace(txtShortName.Text, "'", "''")
        Dim LikeStr As String = ""
        If Len(FindStr) > 0 Then
            LikeStr = "%" + FindStr + "%"
            If Len(tmpStr) > 0 Then tmpStr = tmpStr + " and "
            tmpStr = tmpStr + "(A.code='" + FindStr + "' or A.shortname like '" + LikeStr + "')"
        End If

        ' Unreceived bills keep rows where accrec - accreced is not 0, and received bills keep
        ' rows where it is 0. The all-bills text matches no case and adds nothing. The two
        ' remaining cases test accpay and accpayed in the same way.
        Dim BillType As String
        BillType = txtBillType.Text
        Select Case BillType
            Case "未付款单"
                If Len(tmpStr) > 0 Then tmpStr = tmpStr + " and "
                tmpStr = tmpStr + "(A.accpay<>0 and (A.accpay-A.accpayed<>0))"
            Case "已付款单"
                If Len(tmpStr) > 0 Then tmpStr = tmpStr + " and "
                tmpStr = tmpStr + "(A.accpay<>0 and (A.accpay-A.accpayed=0))"
            Case "未收款单"
                If Len(tmpStr) > 0 Then tmpStr = tmpStr + " and "
                tmpStr = tmpStr + "(A.accrec<>0 and (A.accrec-A.accreced<>0))"
            Case "已收款单"
                If Len(tmpStr) > 0 Then tmpStr = tmpStr + " and "
                tmpStr = tmpStr + "(A.accrec<>0 and (A.accrec-A.accreced=0))"
        End Select

        Dim LStr As String

        ' Free-text search across code, short name, invoice, ticket number, pay mode and
        ' description. Text with a space splits at the first space into two terms that must both
        ' match, in any of those columns.
        FindStr = Replace(txtFind.Text, "'", "''")
        LStr = ""
        Dim RStr As String = ""
        If Len(FindStr) > 0 Then
            If Len(tmpStr) > 0 Then tmpStr = tmpStr + " and "
            ' For "ab  cd", LStr is "ab". Right takes 6 - 2 - 1 = 3 characters, " cd", and LTrim
            ' leaves "cd". Only the first space splits, so "ab cd ef" searches for "ab" and the
            ' phrase "cd ef".
            If InStr(1, FindStr, " ") > 0 Then
                LStr = Microsoft.VisualBasic.Left(FindStr, InStr(1, FindStr, " ") - 1)
                RStr = LTrim(Microsoft.VisualBasic.Right(FindStr, (Len(FindStr) - Len(LStr) - 1)))
                LStr = "%" + LStr + "%"
                RStr = "%" + RStr + "%"
                tmpStr = tmpStr + "((A.code like '" + LStr + "' or  A.shortname like '" + LStr + "' or A.invoice like '" + LStr + "' or A.ticketno like '" + LStr + "' or A.paymode like '" + LStr + "' or A.descn like '" + LStr + "')"
                tmpStr = tmpStr + " and "
                tmpStr = tmpStr + "(A.code like '" + RStr + "' or  A.shortname like '" + RStr + "' or A.invoice like '" + RStr + "' or A.ticketno like '" + RStr + "' or A.paymode like '" + RStr + "' or A.descn like '" + RStr + "'))"
            Else
                LStr = "%" + FindStr + "%"
                tmpStr = tmpStr + "(A.code like '" + LStr + "' or  A.shortname like '" + LStr + "' or A.invoice like '" + LStr + "' or A.ticketno like '" + LStr + "' or A.paymode like '" + LStr + "' or A.descn like '" + LStr + "')"
            End If
        End If
        Return tmpStr
    End Function

    ''' <summary>
    ''' A column moved or resized by the user starts a background save of the layout under the
    ''' current view name, but only when no rebinding is in progress.
    ''' </summary>
    Private Sub GV_ColumnsChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles GV.ColumnDisplayIndexChanged, GV.ColumnWidthChanged
        If ReadyChangeColumns = True Then ReSetColumnsSequence()
    End Sub

    ''' <summary>
    ''' Records the entered cell's value, position, seqid and client code for ShowBillDt. A cell
    ''' whose Value is Nothing makes ToString throw, and the exception is shown in a message box.
    ''' </summary>
    Private Sub GV_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.CellEnter
        Try
            OldValue = GV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString
            CurrentRowIndex = e.RowIndex.ToString
            CurrentColIndex = e.ColumnIndex.ToString
            CurrentSeqId = GV.Rows(CurrentRowIndex).Cells(SeqidColIdx).Value.ToString
            CurrentCode = GV.Rows(CurrentRowIndex).Cells(CodeColIdx).Value.ToString
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    Private Sub GV_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GV.DoubleClick
        Call ShowBillDt()
    End Sub

    ''' <summary>
    ''' Blanks zero numbers and rounds the age and amount columns by the ending of their FieldArr
    ''' name. Because of those endings, "A.ACCRECED" is caught by the 8-character test and not by
    ''' the 6-character "ACCREC" test. Exceptions are ignored, so the cell keeps whatever e.Value
    ''' held at that point.
    ''' </summary>
    Private Sub GV_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles GV.CellFormatting
        Dim i As Integer = e.ColumnIndex
        Dim mDotLen As Integer = pub_DotLen
        Dim mAmtDotLen As Integer = pub_AmtDotLen
        Dim mPriceDotLen As Integer = pub_PriceDotLen
        Try
            Dim NewValue As String = e.Value & ""
            If IsNumeric(NewValue) Then
                ' A numeric text whose value is 0, such as "0.00", is shown as an empty cell.
                If Val(NewValue) = 0 Then
                    e.Value = ""
                Else
                    If Microsoft.VisualBasic.Right(UCase(FieldArr(i)), 3) = "AGE" Then e.Value = Math.Round(e.Value, mDotLen)
                    If Microsoft.VisualBasic.Right(UCase(FieldArr(i)), 6) = "ACCREC" Then e.Value = Math.Round(e.Value, mAmtDotLen)
                    If Microsoft.VisualBasic.Right(UCase(FieldArr(i)), 8) = "ACCRECED" Then e.Value = Math.Round(e.Value, mAmtDotLen)
                    If Microsoft.VisualBasic.Right(UCase(FieldArr(i)), 6) = "ACCBAL" Then e.Value = Math.Round(e.Value, mAmtDotLen)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub t_menu_file_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_File_add.Click
        Call DealClientRec()
    End Sub

    Private Sub s_menu_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_add.Click
        Call DealClientRec()
    End Sub

    ''' <summary>
    ''' Opens the receipt form for the rows checked in selection column 1. With nothing checked, it
    ''' stops with a message. The selection is passed through pub_tmpId and cleared after the dialog
    ''' closes, and only the current page is refetched afterwards, not the count or the totals.
    ''' </summary>
    Private Sub DealClientRec()
        Dim sId As String
        Dim Cf As New clsCommon
        sId = Cf.GetGVSelection(GV, 1, 0)
        Cf = Nothing
        If Len(sId) = 0 Then
            MsgBox("没有选择收款对象！")
            Exit Sub
        End If
        If MsgBox("确定收款处理吗？（注：选项中有多个客户，系统只处理第一个选项对应客户）", MsgBoxStyle.YesNo, "信息提示") = MsgBoxResult.No Then Exit Sub
        ' Disabled while the modal dialog is open and re-enabled after the refetch has started.
        t_menu_File_add.Enabled = False
        pub_tmpId = sId
        frmClientRec.ShowDialog()
        pub_tmpId = ""
        Call GetGridList()
        t_menu_File_add.Enabled = True
    End Sub

    Private Sub t_menu_file_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_File_edit.Click
        Call ShowBillDt()
    End Sub

    Private Sub s_menu_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_edit.Click
        Call ShowBillDt()
    End Sub

    ''' <summary>
    ''' In the code or short-name column, the client form opens for CurrentCode. In any other
    ''' column, the bill detail form opens for CurrentSeqId. Both rely on GV_CellEnter having run;
    ''' CurrentColIndex starts at 0, which opens the detail form.
    ''' </summary>
    Private Sub ShowBillDt()
        If CurrentColIndex = CodeColIdx Or CurrentColIndex = ShortNameColIdx Then
            pub_tmpId = ""
            pub_tmpOdrNo = CurrentCode
            frmClientAdd.ShowDialog()
        Else
            pub_tmpId = CurrentSeqId
            pub_tmpOdrNo = ""
            frmClientRecListDt.ShowDialog()
        End If
        pub_tmpId = ""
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
    ''' Passes the table name and the current conditions to frmCustSearch through the pub_ globals.
    ''' The search form signals acceptance by leaving pub_tmpId non-empty; its conditions then
    ''' replace CustWhereDs and the count is rerun.
    ''' </summary>
    Private Sub CustSearchRecords()
        pub_tmpId = "accclient"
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
    ''' Each navigation handler sets mPage, updates the labels and menus, and fetches that page
    ''' without recounting.
    ''' </summary>
    Private Sub t_menu_record_top_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Top.Click
        mPage = 1

        Call GetPageStatus()
        Call GetGridList()
    End Sub

    Private Sub s_menu_top_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_Top.Click
        mPage = 1
        Call GetPageStatus()
        Call GetGridList()
    End Sub

    Private Sub t_menu_record_preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Preview.Click
        ' Previous stops at page 1.
        mPage = mPage - 1
        If mPage < 1 Then mPage = 1
        Call GetPageStatus()
        Call GetGridList()
    End Sub

    Private Sub s_menu_preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_Preview.Click
        mPage = mPage - 1
        If mPage < 1 Then mPage = 1
        Call GetPageStatus()
        Call GetGridList()
    End Sub

    Private Sub t_menu_record_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Next.Click
        ' Next stops at mPageCount.
        mPage = mPage + 1
        If mPage >= mPageCount Then mPage = mPageCount
        Call GetPageStatus()
        Call GetGridList()

    End Sub

    Private Sub s_menu_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_Next.Click
        mPage = mPage + 1
        If mPage >= mPageCount Then mPage = mPageCount
        Call GetPageStatus()
        Call GetGridList()
    End Sub

    Private Sub t_menu_record_last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Last.Click
        mPage = mPageCount
        Call GetPageStatus()
        Call GetGridList()
    End Sub

    Private Sub s_menu_last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_Last.Click
        mPage = mPageCount
        Call GetPageStatus()
        Call GetGridList()
    End Sub

    ''' <summary>
    ''' The report items added by GenReportDropDownMenu under this menu do the printing through
    ''' doReportMenuClick.
    ''' </summary>
    Private Sub t_menu_record_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Print.Click
    End Sub

    Private Sub s_menu_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_Print.Click
    End Sub

    ''' <summary>
    ''' Reads the report list for "accclient" once and builds the same items under both print menus.
    ''' </summary>
    Private Sub IniReportList(ByVal TargetName As String)
        Dim Cf As New clsCommon
        Dim ds As New DataSet
        ds = Cf.GetReportFileDs(TargetName)
        GenReportDropDownMenu(t_menu_record_Print, ds)
        GenReportDropDownMenu(s_menu_print, ds)
        Cf = Nothing
        ds = Nothing
    End Sub

    ''' <summary>
    ''' Adds one menu item per row, using the RptName column as its text; every item routes to
    ''' doReportMenuClick.
    ''' </summary>
    Sub GenReportDropDownMenu(ByVal menu_name As System.Windows.Forms.ToolStripMenuItem, ByVal ds As DataSet)
        Try
            If ds.Tables.Count > 0 Then
                Dim iCount As Integer = ds.Tables(0).Rows.Count - 1
                Dim ReportName As String = ""
                Dim i As Integer = 0
                For i = 0 To iCount
                    ReportName = ds.Tables(0).Rows(i)("RptName") & ""
                    Dim ReportItem As New ToolStripMenuItem(ReportName, Nothing, AddressOf Me.doReportMenuClick)
                    menu_name.DropDownItems.Add(ReportItem)
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ds = Nothing
    End Sub

    Private Sub doReportMenuClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A ToolStripMenuItem's ToString returns its text, so the lowercased report name becomes
        ' the report file name.
        Dim reportname As String = sender.ToString.ToLower()
        Call PrintRecords(reportname)
    End Sub

    ''' <summary>
    ''' Print data comes from the Print_AccClient procedure. The condition is prefixed with
    ''' B.areacode=C.code, which joins a third table C.
    ''' </summary>
    Private Sub PrintRecords(ByVal rptname As String)
        Dim Cf As New clsCommon
        PrintThreadId = Cf.ReleaseThreadLine(PrintThreadId)
        Dim ThreadId As String = Cf.GetEmptyThreadLine

        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        Dim tmpProcedureName As String = "Print_AccClient"
        Dim ReportFileName As String = rptname
        Dim aWhereStr As String = GetWhereStr()
        aWhereStr = "B.areacode=C.code and " + aWhereStr
        Dim aDs As New DataSet
        Dim WhereDsSubWhereStr As String = ""
        ' With an advanced search, the text condition is dropped and the conditions go as a
        ' DataSet, together with the join text the print thread needs to link A, B and C.
        If CustWhereDs.Tables.Count > 0 Then
            aWhereStr = ""
            aDs = CustWhereDs
            WhereDsSubWhereStr = "A.code=B.code and B.areacode=C.code "
        End If

        Try
            Dim Prt As New clsPrintDataThread
            Prt.m_procedureName = tmpProcedureName
            Prt.m_whereStr = aWhereStr
            Prt.m_whereDs = aDs
            Prt.m_WhereDsSubWhereStr = WhereDsSubWhereStr
            Prt.m_reportfilename = ReportFileName
            Prt.m_ThreadId = ThreadId
            Dim t As New System.Threading.Thread(AddressOf Prt.PrintData)
            PrintThreadId = ThreadId
            AddHandler Prt.ProcessComplete_PrintData, AddressOf ProcessCompletePrint
            t.Start()
            ' Both print menus stay disabled until Timer1 sees the job finish, which prevents a
            ' second print job from starting meanwhile.
            t_menu_record_Print.Enabled = False
            s_menu_print.Enabled = False
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' A result starting with "N" means failure: the message is shown and pub_tmpDs is emptied so
    ''' that Timer1 opens no viewer. Otherwise the data and report name are left in the globals for
    ''' frmShowReport. The slot is marked finished on both paths.
    ''' </summary>
    Private Sub ProcessCompletePrint(ByVal ProcessResult As String, ByVal ds As DataSet, ByVal ReportFileName As String, ByVal ThreadId As Integer)
        If Microsoft.VisualBasic.Left(ProcessResult, 1) = "N" Then
            pub_tmpDs = New DataSet
            MsgBox(ProcessResult.ToString)
            GoTo processFinish
        Else
            pub_tmpDs = New DataSet
            pub_tmpDs = ds
            pub_tmpRptName = ReportFileName
        End If
processFinish:
        ThreadIsBegin(ThreadId) = False
    End Sub

    ''' <summary>
    ''' Opens one report viewer and clears the flag right away, so the next print job can open its
    ''' own viewer.
    ''' </summary>
    Private Sub PrintReport()
        If IsPrintRec = True Then
            Dim frmShowReport As New frmShowReport
            frmShowReport.Show()
            IsPrintRec = False
        End If
    End Sub

    Private Sub m_guide_recpay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_recpay.Click
        Dim frmAccClientList1 As New frmAccClientList
        frmAccClientList1.Show()
    End Sub

    Private Sub m_guide_PaymentHis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_PaymentHis.Click

    End Sub

    Private Sub m_guide_AccRpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_AccRpt.Click

    End Sub

    Private Sub t_menu_record_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Export.Click
        Call ExportRecords()
    End Sub

    Private Sub s_menu_export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_Export.Click
        Call ExportRecords()
    End Sub

    ''' <summary>
    ''' frmAskSavePath returns the chosen path in pub_tmpValue; an empty value cancels. The export
    ''' uses the grid's tables, filter, view and order but sets no page, and both export menus stay
    ''' disabled until Timer1 sees the job finish.
    ''' </summary>
    Private Sub ExportRecords()
        pub_tmpValue = ""
        frmAskSavePath.ShowDialog()
        If Len(pub_tmpValue) > 0 Then
            Dim Cf As New clsCommon
            ExportThreadId = Cf.ReleaseThreadLine(ExportThreadId)
            Dim ThreadId As String = Cf.GetEmptyThreadLine
            If Len(ThreadId) = 0 Then
                MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
                Exit Sub
            End If
            Cf = Nothing
            Dim gridsave_file, OrderStr As String
            gridsave_file = pub_tmpValue
            OrderStr = "A.code,A.accdate"
            Dim aWhereStr As String
            aWhereStr = GetWhereStr()
            Try
                Dim ExpFile As New clsExportDataThread
                ExpFile.m_tbNameStr = "accclient as A,client as B"
                ExpFile.m_whereStr = aWhereStr
                ExpFile.m_whereDs = CustWhereDs
                ExpFile.m_SQLStr = ViewSQLStr
                ExpFile.m_groupKey = ""
                ExpFile.m_orderKey = OrderStr
                ExpFile.m_filename = gridsave_file
                ExpFile.m_ThreadId = ThreadId
                ExpFile.m_ExportDs = New DataSet
                Dim t As New System.Threading.Thread(AddressOf ExpFile.ExportDsToExcel)
                ExportThreadId = ThreadId
                AddHandler ExpFile.ProcessComplete_ExportData, AddressOf ProcessComplete
                t.Start()
                t_menu_record_Export.Enabled = False
                s_menu_export.Enabled = False
                Timer1.Enabled = True
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Shown for every export result, success or failure, after the slot is marked finished.
    ''' </summary>
    Private Sub ProcessComplete(ByVal ProcessResult As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        MsgBox(ProcessResult.ToString)
    End Sub

    Private Sub t_menu_record_selAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_selAll.Click
        Dim Cf As New clsCommon
        ' Checks or clears the selection box in column 1 of every row; DealClientRec reads from
        ' that same column.
        Cf.SetGvSelection(GV, 1, True)
        Cf = Nothing
    End Sub

    Private Sub t_menu_record_deSelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_deSelAll.Click
        Dim Cf As New clsCommon
        Cf.SetGvSelection(GV, 1, False)
        Cf = Nothing
    End Sub

    Private Sub m_help_HelpTopic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_HelpTopic.Click

    End Sub

    Private Sub m_help_AboutJXC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_AboutJXC.Click
        Dim frmAboutHR1 As New frmAboutHR
        frmAboutHR1.Show()
    End Sub

    Private Sub m_help_OnlineHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_OnlineHelp.Click
        Dim url As String = ""
        url = "http://www.onlinehelp.example"
        System.Diagnostics.Process.Start(url)
    End Sub

    ''' <summary>
    ''' Everything is disabled first, then enabled according to the records and the page. On page 1,
    ''' Top and Previous are off; on the last page, Next and Last are off; with a single page, all
    ''' four are off.
    ''' </summary>
    Private Sub SetMenuStatus()
        t_menu_File_add.Enabled = False
        t_menu_File_edit.Enabled = False
        t_menu_record_Print.Enabled = False
        t_menu_record_Export.Enabled = False
        s_menu_add.Enabled = False
        s_menu_edit.Enabled = False
        s_menu_print.Enabled = False
        s_menu_export.Enabled = False
        If mTotRec > 0 Then
            t_menu_File_add.Enabled = True
            t_menu_File_edit.Enabled = True
            t_menu_record_Print.Enabled = True
            t_menu_record_Export.Enabled = True
            t_menu_record_Top.Enabled = True
            t_menu_record_Preview.Enabled = True
            t_menu_record_Next.Enabled = True
            t_menu_record_Last.Enabled = True
            s_menu_add.Enabled = True
            s_menu_edit.Enabled = True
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
        ' Rights are applied last so they override the paging logic. With character 2 equal to 0,
        ' adding is off; with character 4 equal to 0, printing and exporting are off.
        If Mid(rightStr, 2, 1) = 0 Then
            t_menu_File_add.Enabled = False
            s_menu_add.Enabled = False
        End If
        If Mid(rightStr, 4, 1) = 0 Then
            t_menu_record_Print.Enabled = False
            t_menu_record_Export.Enabled = False
            s_menu_print.Enabled = False
            s_menu_export.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Focus on either date box shows the shared calendar next to it and records which box it will
    ''' fill.
    ''' </summary>
    Private Sub txtDateFm_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateFm.GotFocus
        Call GetDateValue(1)
    End Sub

    ''' <summary>
    ''' A typed date is rewritten in the format clsCommon.GetDateFormat returns; an empty box is
    ''' left empty, which drops that bound from GetWhereStr.
    ''' </summary>
    Private Sub txtDateFm_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateFm.Validated
        If Len(txtDateFm.Text) > 0 Then
            Dim Cf As New clsCommon
            txtDateFm.Text = Cf.GetDateFormat(txtDateFm.Text)
            Cf = Nothing
        End If
    End Sub

    Private Sub txtDateTo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateTo.GotFocus
        Call GetDateValue(2)
    End Sub

    Private Sub txtDateTo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateTo.Validated
        If Len(txtDateTo.Text) > 0 Then
            Dim Cf As New clsCommon
            txtDateTo.Text = Cf.GetDateFormat(txtDateTo.Text)
            Cf = Nothing
        End If
    End Sub

    Private Sub GetDateValue(ByVal mDatePos As Integer)
        If mDatePos = 1 Then
            Me.Calendar.Top = 80
            Me.Calendar.Left = 230
        Else
            Me.Calendar.Top = 80
            Me.Calendar.Left = 320
        End If
        DatePos = mDatePos
        Me.Calendar.Visible = True
    End Sub

    ''' <summary>
    ''' Writes the chosen date into the box recorded in DatePos and hides the calendar.
    ''' </summary>
    Private Sub Calendar_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles Calendar.DateSelected
        If DatePos = 1 Then
            txtDateFm.Text = Calendar.SelectionStart.Date
        Else
            txtDateTo.Text = Calendar.SelectionStart.Date
        End If
        Calendar.Visible = False
    End Sub

    Private Sub Calendar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendar.MouseLeave
        Calendar.Visible = False
    End Sub

    ''' <summary>
    ''' The saved-view list is loaded on first focus, not on form load.
    ''' </summary>
    Private Sub txtCustView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustView.GotFocus
        If Not IsGetCustView Then Call RefreshUserCustView()
    End Sub

    ''' <summary>
    ''' Reloads only when the chosen name differs from the view last bound. The default name
    ''' rebuilds the built-in layout; any other name loads the saved one. The page is then refetched
    ''' without recounting, and clearing the box restores the current name.
    ''' </summary>
    Private Sub txtCustView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustView.SelectedIndexChanged
        Try
            If Len(txtCustView.Text) > 0 Then
                CustViewName = txtCustView.Text
                If OldCustViewName <> CustViewName Then
                    ReadyChangeColumns = False
                    If CustViewName = dftCustViewName Then
                        Call GetDefaultView()
                    Else
                        Call ResetCustView()
                    End If
                    GV.DataSource = Nothing
                    Call GetGridList()
                End If
            Else
                txtCustView.Text = CustViewName
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' When clsCommon returns a saved default view name for this table, that view's layout is
    ''' applied and the page fetched; otherwise the built-in layout stays.
    ''' </summary>
    Private Sub getDefaultCustView(ByVal tableid As String)
        Try
            Dim Cf As New clsCommon
            Dim DftCustView As String = Cf.GetDefaultCustViewName(tableid, True)
            Cf = Nothing
            If Len(DftCustView) > 0 Then
                txtCustView.Text = DftCustView
                CustViewName = DftCustView
                Call ResetCustView()
                GV.DataSource = Nothing
                Call GetGridList()
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' GetCustViewSQLStr returns the select list, and the layout is then read from pub_tmpFieldArr,
    ''' pub_tmpWidthArr and pub_tmpAlignArr, so those arrays must hold this view's layout after the
    ''' call. The arrays are sized by pub_tmpWidthArr: with 8 entries, slots 0 to 7 exist and slots
    ''' 3 to 7 are copied.
    ''' </summary>
    Private Sub ResetCustView()
        Try
            IsReset = True
            Dim Cf As New clsCommon
            ViewSQLStr = Cf.GetCustViewSQLStr(CustViewName, 3)
            Dim i As Integer = 0
            Dim iCount As Integer = pub_tmpWidthArr.Length - 1
            ReDim FieldArr(iCount)
            ReDim WidthArr(iCount)
            ReDim AlignArr(iCount)
            ' Slots 0 to 2 are fixed for every saved view. Slot 1, the selection column, is
            ' centred, and FieldArr stays empty in all three slots.
            For i = 0 To 0
                WidthArr(i) = 50
            Next
            For i = 1 To 1
                WidthArr(i) = 30
                AlignArr(i) = DataGridViewContentAlignment.MiddleCenter
            Next
            WidthArr(2) = 5 ' seq: the column's minimum width, which .NET gives it in place of an empty one
            For i = 3 To iCount
                FieldArr(i) = pub_tmpFieldArr(i)
                WidthArr(i) = pub_tmpWidthArr(i)
                AlignArr(i) = pub_tmpAlignArr(i)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the view manager for this table, then reloads the view list so that added or renamed
    ''' views appear.
    ''' </summary>
    Private Sub picSelCustView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSelCustView.Click
        pub_tmpValue = "accclient"
        pub_tmpId = "0"
        frmCustView.ShowDialog()
        IsGetCustView = False
        Call RefreshUserCustView()
        txtCustView.Focus()
    End Sub

    Private Sub RefreshUserCustView()
        Dim Cf As New clsProcessTree
        ' Fills the combo from the custview rows for this table that have isfilterheader = 0,
        ' ordered by seqid, and keeps the current text. The default name is added afterwards so it
        ' can always be chosen.
        Cf.AssignComBomList("custview", "viewname as descn", "viewtable='accclient' and isfilterheader=0", "seqid", txtCustView, txtCustView.Text)
        txtCustView.Items.Add(dftCustViewName)
        IsGetCustView = True
        Cf = Nothing
    End Sub

    ''' <summary>
    ''' Saving is switched off until the background save reports back, so further column events
    ''' during the save start no second thread. The handler is attached before Start so that a fast
    ''' save is not missed.
    ''' </summary>
    Private Sub ReSetColumnsSequence()
        ReadyChangeColumns = False
        Dim Cf As New clsProcessGridViewColumns
        Cf.m_ViewName = txtCustView.Text
        Cf.m_ViewTable = "accclient"
        Cf.m_GridView = GV
        Cf.m_UserId = mUserId
        Cf.m_Password = mPassword
        Dim t As New System.Threading.Thread(AddressOf Cf.SetColumnsSequence)
        AddHandler Cf.ProcessComplete_GridviewColumns, AddressOf ProcessCompleteGridviewColumns
        t.Start()
    End Sub

    Private Sub ProcessCompleteGridviewColumns(ByVal ProcessResult As String)
        If ProcessResult <> "OK" Then
            MsgBox(ProcessResult)
        End If
        ' Saving is switched back on whether the save succeeded or not.
        ReadyChangeColumns = True
    End Sub

    ''' <summary>
    ''' Polls each pending job. When a data job's slot shows it has finished, its result is taken,
    ''' the slot is given an empty DataSet and unlocked, and the id is cleared before the Deal
    ''' method runs. Clearing first matters because a Deal method may show a message box, whose
    ''' message loop lets this timer tick again.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Len(PageCountThreadId) > 0 Then
            picProgress.Visible = True
            If ThreadIsBegin(PageCountThreadId) = False AndAlso PageCountThreadId > "" Then
                tmpDs = ThreadDs(PageCountThreadId)
                ThreadDs(PageCountThreadId) = New DataSet
                ThreadIsLock(PageCountThreadId) = False
                PageCountThreadId = ""
                ' DealPageCount starts the page and total jobs, which set OrderDtThreadId and
                ' SumThreadId and keep the timer running.
                Call DealPageCount(tmpDs)
            End If
        End If
        If Len(OrderDtThreadId) > 0 Then
            picProgress.Visible = True
            If ThreadIsBegin(OrderDtThreadId) = False AndAlso OrderDtThreadId > "" Then
                tmpDs = ThreadDs(OrderDtThreadId)
                ThreadDs(OrderDtThreadId) = New DataSet
                ThreadIsLock(OrderDtThreadId) = False
                OrderDtThreadId = ""
                Call DealGridList(tmpDs)
            End If
        End If
        If Len(SumThreadId) > 0 Then
            picProgress.Visible = True
            If ThreadIsBegin(SumThreadId) = False AndAlso SumThreadId > "" Then
                tmpDs = ThreadDs(SumThreadId)
                ThreadDs(SumThreadId) = New DataSet
                ThreadIsLock(SumThreadId) = False
                SumThreadId = ""
                Call DealSumAmount(tmpDs)
            End If
        End If
        If Len(ExportThreadId) > 0 Then
            picProgress.Visible = True
            ' Export and print return no DataSet here; the slot is only unlocked and the menus
            ' re-enabled.
            If ThreadIsBegin(ExportThreadId) = False Then
                ThreadIsLock(ExportThreadId) = False
                ExportThreadId = ""
                t_menu_record_Export.Enabled = True
                s_menu_export.Enabled = True
            End If
        End If
        If Len(PrintThreadId) > 0 Then
            picProgress.Visible = True
            If ThreadIsBegin(PrintThreadId) = False Then
                ThreadIsLock(PrintThreadId) = False
                PrintThreadId = ""
                ' The viewer opens only when the print job left at least one row in pub_tmpDs and
                ' no viewer is already being opened.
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
        ' The timer stops and the progress picture hides only when no job of any kind is pending.
        If Len(PageCountThreadId) = 0 And Len(OrderDtThreadId) = 0 And Len(SumThreadId) = 0 And Len(ExportThreadId) = 0 And Len(PrintThreadId) = 0 Then
            Timer1.Enabled = False
            picProgress.Visible = False
        End If
    End Sub

    Private Sub GV_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.CellContentClick

    End Sub

End Class
