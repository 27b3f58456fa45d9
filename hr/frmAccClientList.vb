' Lists client payable and receivable entries from accclient joined to client, one page at a time,
' with date, name, bill-type and keyword filters, column totals, report printing and export. Each
' query runs on a background worker: GetPageCount starts a count, and Timer1_Tick polls the shared
' ThreadIsBegin/ThreadDs arrays for each pending thread id. When the count arrives, DealPageCount
' works out the pages and starts GetGridList and SumAmount, whose results go to DealGridList and
' DealSumAmount the same way. The filter comes from GetWhereStr, unless CustWhereDs holds custom
' search criteria, which then replace the form's filter fields. The select list and the
' FieldArr/AlignArr/WidthArr column layout must be set by GetDefaultView or ResetCustView before a
' page is loaded.
Option Explicit On
Public Class frmAccClientList
    '***************
    Dim mPage As Integer = 1
    ''' <summary>
    ''' Rows per page. It must stay positive, because CountPageSize divides by it; the Validated
    ''' handler of txtPerPage keeps typed values above zero.
    ''' </summary>
    Dim mPageSize As Integer = 40
    ''' <summary>
    ''' Number of pages, the ceiling of mTotRec / mPageSize. It is 0 when nothing matches, and
    ''' SetMenuStatus then disables all page navigation.
    ''' </summary>
    Dim mPageCount As Integer = 0
    ''' <summary>
    ''' Row count returned by the latest count query. SetMenuStatus uses it to decide whether any
    ''' record actions are enabled.
    ''' </summary>
    Dim mTotRec As Integer = 0
    ''' <summary>
    ''' Page number kept across a refresh: txtGo_GotFocus stores the typed page here, and
    ''' DealPageCount returns to it when IsGoOldPage is set and the page still exists.
    ''' </summary>
    Dim OldPage As Integer = 0
    Dim IsGoOldPage As Boolean = False
    ''' <summary>
    ''' True once RefreshUserCustView has filled txtCustView, so giving it focus again does not
    ''' reload the view list.
    ''' </summary>
    Dim IsGetCustView As Boolean = False
    ''' <summary>
    ''' CustViewName is the view chosen now, and OldCustViewName is the view whose layout GV last
    ''' showed. A view switch rebuilds the layout only when the two differ.
    ''' </summary>
    Dim CustViewName As String = ""
    Dim OldCustViewName As String = ""
    ''' <summary>
    ''' The built-in view name. Choosing it restores GetDefaultView instead of loading a saved view.
    ''' </summary>
    Dim dftCustViewName As String = "默认视图"
    ''' <summary>
    ''' Select list sent to the page query and the export. It names only the columns from index 3
    ''' on; layout entries 0 to 2 describe the leading columns of the returned table, and
    ''' GV_CellEnter reads column 0 as the row's seqid.
    ''' </summary>
    Dim ViewSQLStr As String = ""
    ''' <summary>
    ''' Holds the dataset Timer1_Tick takes from ThreadDs before passing it to a Deal method.
    ''' GetPageCount and SumAmount declare a local of the same name that hides this field.
    ''' </summary>
    Dim tmpDs As DataSet = New DataSet
    '***********************************************************
    Dim RightStr As String = ""
    ''' <summary>
    ''' Layout arrays, indexed by column position in the returned table. FieldArr picks the rounding
    ''' in GV_CellFormatting, and AlignArr/WidthArr are applied by DealGridList. They are stored as
    ''' strings and converted back when assigned to Alignment and Width.
    ''' </summary>
    Dim FieldArr() As String
    Dim AlignArr() As String
    Dim WidthArr() As String
    ''' <summary>
    ''' Set whenever the layout arrays are rebuilt. DealGridList applies alignment and width only
    ''' while it is True and then clears it, so a user's resizing survives page changes.
    ''' </summary>
    Dim IsReset As Boolean = True
    ''' <summary>
    ''' Stays False until Form_Load has filled its combo boxes, so the change events raised
    ''' meanwhile do not start queries.
    ''' </summary>
    Dim IsReady As Boolean = False
    ''' <summary>
    ''' Gates GV_ColumnsChanged so that moves or resizes caused by loading data are not saved as the
    ''' user's layout. It is False while a page loads and while a layout save runs.
    ''' </summary>
    Dim ReadyChangeColumns As Boolean = False
    ''' <summary>
    ''' Criteria from frmCustSearch. While it holds any table, GetWhereStr returns only the join
    ''' condition, and these criteria go to the workers through m_whereDs instead. btnFind_Click
    ''' empties it again.
    ''' </summary>
    Dim CustWhereDs As DataSet = New DataSet
    Dim OldValue As String = ""
    Dim CurrentRowIndex As Integer = 0
    Dim CurrentColIndex As Integer = 0
    ''' <summary>
    ''' seqid of the row last entered in GV. ShowBillDt does nothing while it is empty, and
    ''' GetGridList clears it on every load so a stale id from another page is not used.
    ''' </summary>
    Dim CurrentSeqId As String = ""
    ''' <summary>
    ''' One id per kind of background job. An empty string means no job of that kind is pending.
    ''' Each start first releases the previous id of its kind, so Timer1_Tick only picks up the
    ''' newest request.
    ''' </summary>
    Dim PageCountThreadId As String = ""
    Dim OrderDtThreadId As String = ""
    Dim SumThreadId As String = ""
    Dim PrintThreadId As String = ""
    Dim ExportThreadId As String = ""
    ''' <summary>
    ''' Set while a report window is being opened, so one print result does not open frmShowReport
    ''' twice.
    ''' </summary>
    Dim IsPrintRec As Boolean = False
    ''' <summary>
    ''' Credentials copied when the form is created and handed to the column-layout saver in
    ''' ReSetColumnsSequence.
    ''' </summary>
    Dim mUserId As String = pub_UserName
    Dim mPassword As String = pub_Password
    '定义全局变量
    Dim DatePos As Integer = 1
    ''' <summary>
    ''' Checks rights, fills the option lists, sets the default date range and page size, and
    ''' installs the default layout. Only then does it set IsReady, build the print menus, apply the
    ''' user's saved default view if there is one, and start the first count.
    ''' </summary>
    Private Sub frmAccClientList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim clc As clsLoginChecking = New clsLoginChecking
        RightStr = clc.GetUserRight("recpay", True)

        ' An empty permission string means the user has no access to this module, so the form is
        ' disposed before any query starts.
        If Len(RightStr) = 0 Then
            Me.Dispose()
            Exit Sub
        End If

        clc = Nothing
        txtBillType.Items.Add("所有账单")
        txtBillType.Items.Add("未付款单")
        txtBillType.Items.Add("已付款单")
        txtBillType.Items.Add("未收款单")
        txtBillType.Items.Add("已收款单")
        txtBillType.Text = "所有款单"

        ' First day of the current month: on the 15th, AddDays(1 - 15) moves back 14 days to the
        ' 1st. Together with the next line the range runs from the month's start to today.
        txtDateFm.Text = DateTime.Now.Date.AddDays(1 - DateTime.Now.Day)
        txtDateTo.Text = DateTime.Now.Date

        txtPerPage.Items.Add("30")
        txtPerPage.Items.Add("40")
        txtPerPage.Items.Add("60")
        txtPerPage.Items.Add("80")
        ' IsReady is still False here, so any change event this raises returns without querying.
        txtPerPage.Text = 40
        '设定栏目显示
        '*********************************************************
        GetDefaultView()
        '*********************************************************
        '设定客户自定义视图显示
        CustViewName = dftCustViewName
        OldCustViewName = dftCustViewName
        txtCustView.Items.Add(CustViewName)
        txtCustView.Text = CustViewName
        ' From here on the change handlers of txtPerPage, txtGo and txtCustView may start queries.
        IsReady = True
        '生成打印菜单
        IniReportList("accclient")
        '尝试获取加载用户默认的工作视图
        getDefaultCustView("accclient")
        GetPageCount()
    End Sub

    ''' <summary>
    ''' Builds the built-in view. It sets a 13-column select list and 16-entry layout arrays: the
    ''' three leading columns (seqid, selection, seq) plus the 13 selected ones. It then marks the
    ''' layout for reapplication.
    ''' </summary>
    Private Sub GetDefaultView()
        Try
            ViewSQLStr = "A.code as '客户编号'," & _
            "A.shortname as '客户名称', " & _
            "convert(nvarchar(10),A.accdate,120) as '发生日期', " & _
            "A.descn as '摘要内容', " & _
            "A.accpay as '应付', " & _
            "A.accpayed as '已付', " & _
            "(A.accpay-A.accpayed) as '应付结余', " & _
            "A.accrec as '应收', " & _
            "A.accreced as '已收', " & _
            "(A.accrec-A.accreced) as '应收结余', " & _
            "(datediff(d,A.accdate,getdate())) as '账龄/天', " & _
             "A.coin as '币种', " & _
            "A.paymode as '结算方式' "
            ' ReDim 15 gives 16 slots, indexes 0 to 15, matching 3 leading columns plus 13
            ' selected ones.
            ReDim FieldArr(15)
            FieldArr(0) = "A.seqid"
            FieldArr(1) = "selitem"
            FieldArr(2) = "seq"
            FieldArr(3) = "A.code"
            FieldArr(4) = "A.shortname"
            FieldArr(5) = "A.accdate"
            FieldArr(6) = "A.descn"
            FieldArr(7) = "A.accpay"
            FieldArr(8) = "A.accpayed"
            ' Entries such as A.paybal, A.recbal and A.age stand for computed expressions in the
            ' select list. They are used here only for their suffix in GV_CellFormatting.
            FieldArr(9) = "A.paybal"
            FieldArr(10) = "A.accrec"
            FieldArr(11) = "A.accreced"
            FieldArr(12) = "A.recbal"
            FieldArr(13) = "A.age"
            FieldArr(14) = "A.coin"
            FieldArr(15) = "A.paymode"

            ReDim AlignArr(15)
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
            AlignArr(11) = DataGridViewContentAlignment.MiddleRight
            AlignArr(12) = DataGridViewContentAlignment.MiddleRight
            AlignArr(13) = DataGridViewContentAlignment.MiddleRight
            AlignArr(14) = DataGridViewContentAlignment.MiddleCenter
            AlignArr(15) = DataGridViewContentAlignment.MiddleLeft

            ReDim WidthArr(15)
            ' Narrow width for column 0, which DealGridList hides anyway.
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
            WidthArr(10) = 78
            WidthArr(11) = 85
            WidthArr(12) = 85
            WidthArr(13) = 72
            WidthArr(14) = 55
            WidthArr(15) = 80

            ' Clearing DataSource and setting IsReset makes the next DealGridList rebind and
            ' restyle every column from these arrays.
            IsReset = True
            GV.DataSource = Nothing
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' A listed size was picked. The numeric text converts implicitly to mPageSize, and a recount
    ''' follows because the page count depends on the size.
    ''' </summary>
    Private Sub txtPerPage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPerPage.SelectedIndexChanged
        If Not IsReady Then Exit Sub
        If Len(txtPerPage.Text) > 0 Then
            mPageSize = txtPerPage.Text
            GetPageCount()
        End If
    End Sub

    ''' <summary>
    ''' Cleans up a typed page size: non-numeric text falls back to the current size, and a changed
    ''' number is normalized, written back and followed by a recount.
    ''' </summary>
    Private Sub txtPerPage_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPerPage.Validated
        If Not IsNumeric(txtPerPage.Text) Then txtPerPage.Text = mPageSize
        If Len(txtPerPage.Text) > 0 Then
            ' String-to-number comparison: "40" against 40 counts as equal, so retyping the
            ' current size does nothing.
            If txtPerPage.Text <> mPageSize Then
                ' Non-numeric text was restored above. A number is made positive and rounded, so
                ' "-25.6" becomes 26; a result of 0 keeps the previous size.
                If Math.Abs(Math.Round(Val(txtPerPage.Text), 0)) > 0 Then mPageSize = Math.Abs(Math.Round(Val(txtPerPage.Text), 0))
                ' Writes the value actually in use back into the box, so it never shows a size
                ' other than mPageSize.
                txtPerPage.Text = mPageSize
                GetPageCount()
            End If
        Else
            txtPerPage.Text = mPageSize
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the page list 1..mPageCount on every focus, so it matches the latest count. A typed
    ''' page is kept only if it lies within that range; for example "5" with 3 pages is not written
    ''' back.
    ''' </summary>
    Private Sub txtGo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGo.GotFocus
        Dim i As Integer = 0
        If mPageCount > 0 Then
            If Len(txtGo.Text) > 0 AndAlso IsNumeric(txtGo.Text) Then
                OldPage = txtGo.Text
            End If
            txtGo.Items.Clear()
            For i = 1 To mPageCount
                txtGo.Items.Add(i)
            Next
            If OldPage > 0 And OldPage <= mPageCount Then
                txtGo.Text = OldPage
            End If
            OldPage = 0
        End If
    End Sub

    ''' <summary>
    ''' Jumps to the chosen page only when it differs from mPage. Since GetPageStatus writes mPage
    ''' back into txtGo, that echo compares equal and does not reload.
    ''' </summary>
    Private Sub txtGo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGo.SelectedIndexChanged
        If Not IsReady Then Exit Sub
        If Len(txtGo.Text) > 0 Then
            If txtGo.Text <> mPage Then
                mPage = txtGo.Text
                GetGridList()
                GetPageStatus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Counts matching rows on a background worker. The result is not handled here: Timer1_Tick
    ''' passes it to DealPageCount once the worker has finished.
    ''' </summary>
    Private Sub GetPageCount()
        Dim clc As clsCommon = New clsCommon
        ' Releases the id of any earlier count, so an unfinished count is no longer tracked once a
        ' new one starts.
        PageCountThreadId = clc.ReleaseThreadLine(PageCountThreadId)
        Dim tbnamestr As String
        Dim SQLstr As String
        Dim ThreadId As String = clc.GetEmptyThreadLine
        ' An empty id means no free thread line is available, so nothing is started.
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！")
            Exit Sub
        End If

        clc = Nothing
        tbnamestr = "accclient as A,client as B"
        ' Count query over the same join and filter as the page query, so the page total matches
        ' the rows that can be listed.
        SQLstr = "count(*) as totrec"
        '**********************************************************
        Dim WhereStr As String = GetWhereStr()
        Dim tmpDs As DataSet = New DataSet
        Try
            Dim ThreadMdl As New clsCommonDataSet

            ThreadMdl.m_tbNameStr = tbnamestr
            ThreadMdl.m_whereStr = WhereStr
            ' Custom criteria travel separately from the where string. When CustWhereDs has
            ' tables, WhereStr holds only the join.
            ThreadMdl.m_whereDs = CustWhereDs
            ThreadMdl.m_SQLStr = SQLstr
            ThreadMdl.m_orderKey = ""
            ThreadMdl.m_ThreadId = ThreadId
            Dim ThreadStart As System.Threading.ThreadStart = AddressOf ThreadMdl.ProcessGetSQLDatasetWithCustWhereDs
            Dim DealThread As System.Threading.Thread = New System.Threading.Thread(ThreadStart)
            ' The id is recorded before the thread starts, so Timer1_Tick can watch this job from
            ' its first tick.
            PageCountThreadId = ThreadId
            ' The handler is attached before Start, so a worker that finishes at once still raises
            ' an event someone is listening to.
            AddHandler ThreadMdl.ProcessComplete_GetSQLDataSetWithCustWhereDs, AddressOf ProcessCompleteGetPageCount
            DealThread.Start()
            ' Timer1 does the polling. Timer1_Tick turns itself off when no job of any kind is
            ' pending.
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' Raised by the worker when it is done. Clearing ThreadIsBegin is the signal Timer1_Tick waits
    ''' for; any result other than "OK" is shown to the user.
    ''' </summary>
    Private Sub ProcessCompleteGetPageCount(ByVal ret As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        If ret.ToString <> "OK" Then MsgBox(ret.ToString)
    End Sub

    ''' <summary>
    ''' Takes the count, recomputes pages (which resets to page 1), optionally returns to OldPage,
    ''' then starts the page load and the totals.
    ''' </summary>
    Private Sub DealPageCount(ByVal ds As DataSet)
        If ds.Tables.Count > 0 Then
            ' A count(*) query without grouping always yields exactly one row, so Rows(0) is read
            ' directly.
            mTotRec = ds.Tables(0).Rows(0).Item("totrec")
        Else
            mTotRec = 0
            MsgBox("出错啦！无法返回表!")
        End If
        CountPageSize()
        ' Returns to the saved page only if the new count still reaches it; otherwise the list
        ' stays on page 1 from CountPageSize.
        If IsGoOldPage Then
            IsGoOldPage = False
            If OldPage <= mPageCount Then
                mPage = OldPage
            End If
            GetPageStatus()
        End If
        OldPage = 0
        ' The page and the totals are queried only after the count, so both use the page size and
        ' filter that the count used.
        GetGridList()

        SumAmount()
    End Sub

    ''' <summary>
    ''' Totals the amount columns on a background worker over the same filter as the count. The
    ''' totals therefore cover every matching row, not just the shown page. The result reaches
    ''' DealSumAmount through Timer1_Tick.
    ''' </summary>
    Private Sub SumAmount()
        Dim clc As clsCommon = New clsCommon
        SumThreadId = clc.ReleaseThreadLine(SumThreadId)
        Dim tbnamestr As String
        Dim SQLstr As String
        Dim ThreadId As String = clc.GetEmptyThreadLine
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！")
            Exit Sub
        End If

        clc = Nothing
        tbnamestr = "accclient as A,client as B"
        ' Balances are summed as differences per row, so totpaybal equals totaccpay minus
        ' totaccpayed over the same rows.
        SQLstr = "sum(A.accpay) as totaccpay,sum(accpayed) as totaccpayed,sum(A.accpay-A.accpayed) as totpaybal,sum(A.accrec) as totaccrec,sum(accreced) as totaccreced,sum(A.accrec-A.accreced) as totrecbal"
        '**********************************************************
        Dim WhereStr As String = GetWhereStr()
        Dim tmpDs As DataSet = New DataSet
        Try
            Dim ThreadMdl As New clsCommonDataSet

            ThreadMdl.m_tbNameStr = tbnamestr
            ThreadMdl.m_whereStr = WhereStr
            ThreadMdl.m_whereDs = CustWhereDs
            ThreadMdl.m_SQLStr = SQLstr
            ThreadMdl.m_orderKey = ""
            ThreadMdl.m_ThreadId = ThreadId
            Dim ThreadStart As System.Threading.ThreadStart = AddressOf ThreadMdl.ProcessGetSQLDatasetWithCustWhereDs
            Dim DealThread As System.Threading.Thread = New System.Threading.Thread(ThreadStart)
            SumThreadId = ThreadId
            AddHandler ThreadMdl.ProcessComplete_GetSQLDataSetWithCustWhereDs, AddressOf ProcessCompleteSumAmount
            DealThread.Start()
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    Private Sub ProcessCompleteSumAmount(ByVal ret As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        If ret.ToString <> "OK" Then MsgBox(ret.ToString)
    End Sub

    ''' <summary>
    ''' Shows the totals rounded to pub_AmtDotLen places. A sum over no rows is NULL; appending ""
    ''' turns it into an empty string, which Val reads as 0.
    ''' </summary>
    Private Sub DealSumAmount(ByVal ds As DataSet)
        Dim DotLen As Integer = pub_DotLen
        Dim AmtDotLen As Integer = pub_AmtDotLen
        Try
            If ds.Tables.Count > 0 Then
                If ds.Tables(0).Rows.Count > 0 Then
                    txtTotAccPay.Text = Math.Round(Val(ds.Tables(0).Rows(0).Item("totaccpay") & ""), AmtDotLen)
                    txtTotAccPayed.Text = Math.Round(Val(ds.Tables(0).Rows(0).Item("totaccpayed") & ""), AmtDotLen)
                    txtTotPayBal.Text = Math.Round(Val(ds.Tables(0).Rows(0).Item("totpaybal") & ""), AmtDotLen)
                    txtTotAccRec.Text = Math.Round(Val(ds.Tables(0).Rows(0).Item("totaccrec") & ""), AmtDotLen)
                    txtTotAccReced.Text = Math.Round(Val(ds.Tables(0).Rows(0).Item("totaccreced") & ""), AmtDotLen)
                    txtTotRecBal.Text = Math.Round(Val(ds.Tables(0).Rows(0).Item("totrecbal") & ""), AmtDotLen)
                    ' The net balance comes from the rounded totals already on screen: a
                    ' receivable balance of 1200.50 and a payable balance of 300.25 show 900.25.
                    txtTotAccBal.Text = Math.Round(Val(txtTotRecBal.Text & "") - Val(txtTotPayBal.Text & ""), AmtDotLen)
                End If
            Else
                MsgBox("出错啦！无法进行统计总数!")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Resets to page 1 and computes the page count by rounding up. For example, 85 rows at 40 per
    ''' page gives 85/40 = 2.125, Fix gives 2, and the remainder adds a third page. 80 rows gives
    ''' exactly 2.0 and stays at 2.
    ''' </summary>
    Private Sub CountPageSize()
        mPage = 1
        mPageCount = 0
        txtGo.Text = ""
        lblPage.Text = ""
        lblTotPage.Text = ""
        lblTotRec.Text = ""
        ' With no rows mPageCount stays 0 and mPage stays 1, and SetMenuStatus then disables
        ' navigation.
        If mTotRec > 0 Then '有记录
            Dim pages As Integer = Fix(mTotRec / mPageSize)
            If (mTotRec / mPageSize) > pages Then
                pages = pages + 1
            End If
            mPageCount = pages
        End If
        GetPageStatus()
    End Sub

    ''' <summary>
    ''' Shows the current page, the page total and the row count, then updates which menu items are
    ''' available.
    ''' </summary>
    Private Sub GetPageStatus()
        lblPage.Text = mPage & "页"
        txtGo.Text = mPage
        lblTotPage.Text = mPageCount & "页"
        lblTotRec.Text = mTotRec & "张账单"
        SetMenuStatus()
    End Sub

    ''' <summary>
    ''' Drops any custom criteria, so GetWhereStr builds the filter from the form's fields again,
    ''' and recounts.
    ''' </summary>
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        '已过滤客户时，恢复过滤为所有客户
        CustWhereDs = New DataSet
        GetPageCount()
    End Sub

    Private Sub btnFindSwitch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindSwitch.Click
        panFind.Visible = True
    End Sub

    ''' <summary>
    ''' Loads page mPage of mPageSize rows on a background worker, ordered by client code and then
    ''' date. Timer1_Tick passes the result to DealGridList.
    ''' </summary>
    Private Sub GetGridList()
        Dim clc As clsCommon = New clsCommon
        OrderDtThreadId = clc.ReleaseThreadLine(OrderDtThreadId)
        Dim GridStr As String
        Dim tbnamestr As String
        Dim ThreadId As String = clc.GetEmptyThreadLine
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！")
            Exit Sub
        End If
        clc = Nothing
        ' With custom criteria in force the filter panel no longer applies, so it is hidden.
        If CustWhereDs.Tables.Count > 0 Then panFind.Visible = False
        CurrentSeqId = ""
        ' Column events during the reload must not be saved; DealGridList turns saving back on.
        ReadyChangeColumns = False
        tbnamestr = "accclient as A,client as B"
        '**********************************************************
        Dim WhereStr As String = GetWhereStr()

        ' Export uses the same ordering, so an exported file lists rows in the order they appear
        ' on the pages.
        GridStr = "A.code,A.accdate"
        tmpDs = New DataSet
        Try
            Dim ThreadMdl As New clsProcessPageSizeDataSet

            ThreadMdl.m_tbNameStr = tbnamestr
            ThreadMdl.m_whereStr = WhereStr             '已使用
            ThreadMdl.m_whereDs = CustWhereDs           '已使用
            ThreadMdl.m_ViewSQLStr = ViewSQLStr
            ThreadMdl.m_orderKey = GridStr
            ThreadMdl.m_Page = mPage.ToString
            ThreadMdl.m_PageSize = mPageSize.ToString
            ThreadMdl.m_ThreadId = ThreadId
            Dim ThreadStart As System.Threading.ThreadStart = AddressOf ThreadMdl.ProcessGetPageDataset_SeqId
            Dim DealThread As System.Threading.Thread = New System.Threading.Thread(ThreadStart)
            OrderDtThreadId = ThreadId
            AddHandler ThreadMdl.ProcessComplete_GetPageDataSet_SeqId, AddressOf ProcessCompleteGridList
            DealThread.Start()
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' Worker completion: clearing ThreadIsBegin lets Timer1_Tick collect the page; any result
    ''' other than "OK" is shown.
    ''' </summary>
    Private Sub ProcessCompleteGridList(ByVal ret As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        If ret.ToString <> "OK" Then MsgBox(ret.ToString)
    End Sub

    ''' <summary>
    ''' Binds the first returned table to GV and hides column 0, which carries the seqid. It applies
    ''' the layout arrays only after a layout change. Finally it records the shown view and turns
    ''' column saving back on.
    ''' </summary>
    Private Sub DealGridList(ByVal ds As DataSet)
        If ds.Tables.Count > 0 Then
            GV.DataSource = ds.Tables(0)
            GV.AllowUserToAddRows = False
            GV.Columns(0).Visible = False

            ' A "0" in position 2 of the permission string makes the whole listing read-only.
            If (Mid(RightStr, 2, 1)) = 0 Then
                GV.ReadOnly = True
            End If

            ' The loop runs over AlignArr.Length, so the returned table must have at least as many
            ' columns as the layout arrays.
            If IsReset Then
                IsReset = False
                Dim i As Integer = 0
                For i = 0 To AlignArr.Length - 1
                    GV.Columns(i).DefaultCellStyle.Alignment = AlignArr(i)
                    GV.Columns(i).Width = WidthArr(i)
                    ' Only column 1 stays editable. The select-all menu items and DealClientRec
                    ' pass column index 1 to the clsCommon selection helpers.
                    If i <> 1 Then GV.Columns(i).ReadOnly = True
                Next

            End If
        Else
            MsgBox("无法返回数据表信息", MsgBoxStyle.Question, "信息提示")
        End If
        ds = Nothing
        ' Marks this view as the one shown, so choosing it again in txtCustView does not rebuild
        ' the layout.
        OldCustViewName = CustViewName
        ReadyChangeColumns = True
    End Sub

    ''' <summary>
    ''' Builds the SQL filter shared by the count, totals, page, print and export queries. It always
    ''' starts with the accclient-to-client join on code. It returns only that join while custom
    ''' criteria are active; otherwise it ANDs the date, name, bill-type and keyword conditions.
    ''' Single quotes in user text are doubled before being placed in literals.
    ''' </summary>
    Function GetWhereStr() As String
        Dim WhereStr As String
        Dim shortNameLike As String
        Dim shortNameKey As String
        Dim billType As String
        Dim findkey1 As String

        Dim Field As String = ""

        WhereStr = "A.code=B.code"  '20091204
        If CustWhereDs.Tables.Count > 0 Then Return WhereStr
        '******************************************************
        Field = "A.accdate"
        ' Both dates give an inclusive between; a single date gives an open-ended >= or <=; no
        ' date adds nothing.
        If Len(txtDateFm.Text) > 0 And Len(txtDateTo.Text) > 0 Then
            If Len(WhereStr) > 0 Then WhereStr = WhereStr & " and "
            WhereStr = WhereStr & "" & Field & " between '" & Replace(txtDateFm.Text, "'", "''") & "' and '" & Replace(txtDateTo.Text, "'", "''") & "'"
        Else
            If Len(txtDateFm.Text) > 0 Then
                If Len(WhereStr) > 0 Then WhereStr = WhereStr & " and "
                WhereStr = WhereStr & "" & Field & ">='" & Replace(txtDateFm.Text, "'", "''") & "'"
            End If
            If Len(txtDateTo.Text) > 0 Then
                If Len(WhereStr) > 0 Then WhereStr = WhereStr & " and "
                WhereStr = WhereStr & "" & Field & "<='" & Replace(txtDateTo.Text, "'", "''") & "'"
            End If
        End If

        ' The name box matches either an exact client code or a part of the short name: "ab" adds
        ' (A.code='ab' or A.shortname like '%ab%').
        shortNameKey = Replace(txtShortName.Text, "'", "''")
        If Len(shortNameKey) > 0 Then
            shortNameLike = "%" & shortNameKey & "%"
            If Len(WhereStr) > 0 Then WhereStr = WhereStr & " and "
            WhereStr = WhereStr & "(A.code='" & shortNameKey & "' or A.shortname like '" & shortNameLike & "')"
        End If

        ' Each bill-type case needs a nonzero amount on its side and then a remaining balance that
        ' is either nonzero or zero. Any text that matches no case, including the initial one,
        ' adds no condition.
        billType = txtBillType.Text
        Select Case billType
            Case "未付款单"
                If Len(WhereStr) > 0 Then WhereStr = WhereStr & " and "
                WhereStr = WhereStr & "(A.accpay<>0 and (A.accpay-A.accpayed<>0))"
            Case "已付款单"
                If Len(WhereStr) > 0 Then WhereStr = WhereStr & " and "
                WhereStr = WhereStr & "(A.accpay<>0 and (A.accpay-A.accpayed=0))"
            Case "未收款单"
                If Len(WhereStr) > 0 Then WhereStr = WhereStr & " and "
                WhereStr = WhereStr & "(A.accrec<>0 and (A.accrec-A.accreced<>0))"
            Case "已收款单"
                If Len(WhereStr) > 0 Then WhereStr = WhereStr & " and "
                WhereStr = WhereStr & "(A.accrec<>0 and (A.accrec-A.accreced=0))"
        End Select

        findkey1 = Replace(txtFind.Text, "'", "''")
        Dim key1 As String = ""
        Dim key2 As String = ""
        If Len(findkey1) > 0 Then
            If Len(WhereStr) > 0 Then WhereStr = WhereStr & " and "
            ' Text with a space is split at the first space into two keywords, and both must match
            ' one of the six columns. For example, "abc  12" gives key1 "abc" and key2 "12",
            ' because LTrim drops the extra space. "abc x y" gives key2 "x y", used as one
            ' pattern.
            If InStr(1, findkey1, " ") > 0 Then

                key1 = Microsoft.VisualBasic.Left(findkey1, InStr(1, findkey1, " ") - 1)
                key2 = LTrim(Microsoft.VisualBasic.Right(findkey1, Len(findkey1) - Len(key1) - 1))

                key1 = "%" & key1 & "%"
                key2 = "%" & key2 & "%"

                WhereStr = WhereStr & "((A.code like '" & key1 & "' or " & _
                    " A.shortname like '" & key1 & "' or A.invoice like '" & key1 & "' or " & _
                    "A.ticketno like '" & key1 & "' or " & _
                    "A.paymode like '" & key1 & "' or " & _
                    "A.descn like '" & key1 & "')"

                WhereStr = WhereStr & " and "
                WhereStr = WhereStr & "(A.code like '" & key2 & "' or " & _
                    " A.shortname like '" & key2 & "' or A.invoice like '" & key2 & "' or " & _
                    "A.ticketno like '" & key2 & "' or " & _
                    "A.paymode like '" & key2 & "' or " & _
                    "A.descn like '" & key2 & "'))"
            Else
                ' A single keyword matches any one of code, short name, invoice, ticket number,
                ' payment mode or description.
                key1 = "%" & findkey1 & "%"

                WhereStr = WhereStr & "(A.code like '" & key1 & "' or " & _
                    " A.shortname like '" & key1 & "' or A.invoice like '" & key1 & "' or " & _
                    "A.ticketno like '" & key1 & "' or " & _
                    "A.paymode like '" & key1 & "' or " & _
                    "A.descn like '" & key1 & "')"
            End If
        End If


        Return WhereStr
    End Function

    ''' <summary>
    ''' Fires on column reorder or resize. The layout is saved only when ReadyChangeColumns allows
    ''' it, so changes made while loading are ignored.
    ''' </summary>
    Private Sub GV_ColumnsChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles GV.ColumnDisplayIndexChanged, GV.ColumnWidthChanged
        If ReadyChangeColumns = True Then ReSetColumnsSequence()
    End Sub

    ''' <summary>
    ''' Records the entered cell's value and position, and the row's seqid from hidden column 0,
    ''' which ShowBillDt and the edit menus use.
    ''' </summary>
    Private Sub GV_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.CellEnter
        Try
            OldValue = GV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString
            ' The index is passed through a string and converted back to Integer on assignment.
            CurrentRowIndex = e.RowIndex.ToString
            CurrentColIndex = e.ColumnIndex.ToString
            CurrentSeqId = GV.Rows(CurrentRowIndex).Cells(0).Value.ToString
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' Double-click opens the detail of the row last entered.
    ''' </summary>
    Private Sub GV_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GV.DoubleClick
        ShowBillDt()
    End Sub

    ''' <summary>
    ''' Shows numeric zeros as blank and rounds nonzero values by the column's FieldArr suffix. An
    ''' AGE suffix rounds to pub_DotLen; the six amount suffixes round to pub_AmtDotLen, so 12.3456
    ''' with 2 places shows 12.35. Any exception is swallowed, which leaves that cell's value
    ''' unformatted.
    ''' </summary>
    Private Sub GV_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles GV.CellFormatting
        Dim col As Integer = e.ColumnIndex
        Dim DotLen As Integer = pub_DotLen
        Dim AmtDotLen As Integer = pub_AmtDotLen
        Dim PrcDotLen As Integer = pub_PriceDotLen
        Dim tmpstr As String
        Try
            tmpstr = e.Value & ""
            If IsNumeric(tmpstr) Then
                If Val(tmpstr) = 0 Then
                    e.Value = ""
                Else
                    ' Matching is by suffix, so a custom-view field whose name ends in one of
                    ' these words is rounded the same way.
                    If Microsoft.VisualBasic.Right(UCase(FieldArr(col)), 3) = "AGE" Then
                        e.Value = Math.Round(e.Value, DotLen)
                    End If
                    If Microsoft.VisualBasic.Right(UCase(FieldArr(col)), 6) = "ACCPAY" Then
                        e.Value = Math.Round(e.Value, AmtDotLen)
                    End If
                    If Microsoft.VisualBasic.Right(UCase(FieldArr(col)), 8) = "ACCPAYED" Then
                        e.Value = Math.Round(e.Value, AmtDotLen)
                    End If

                    If Microsoft.VisualBasic.Right(UCase(FieldArr(col)), 6) = "PAYBAL" Then
                        e.Value = Math.Round(e.Value, AmtDotLen)
                    End If
                    If Microsoft.VisualBasic.Right(UCase(FieldArr(col)), 6) = "ACCREC" Then
                        e.Value = Math.Round(e.Value, AmtDotLen)
                    End If
                    If Microsoft.VisualBasic.Right(UCase(FieldArr(col)), 8) = "ACCRECED" Then
                        e.Value = Math.Round(e.Value, AmtDotLen)
                    End If
                    If Microsoft.VisualBasic.Right(UCase(FieldArr(col)), 6) = "RECBAL" Then
                        e.Value = Math.Round(e.Value, AmtDotLen)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub t_menu_file_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_File_add.Click
        DealClientRec()
    End Sub

    Private Sub s_menu_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_add.Click
        DealClientRec()
    End Sub
    ''' <summary>
    ''' Takes the first selected row's id, asks for confirmation and opens frmClientPay modally with
    ''' the id in pub_tmpId. Afterwards it clears pub_tmpId and reloads the current page to show the
    ''' updated amounts.
    ''' </summary>
    Private Sub DealClientRec()
        Dim clc As clsCommon = New clsCommon
        Dim mySelectId As String = clc.GetGVSelection(GV, 1, 0)  '只取第一个选中项
        clc = Nothing

        If Len(mySelectId) = 0 Then
            MsgBox("没有选择付款对象！")
            Exit Sub
        End If
        If MsgBox("确定付款处理吗？（注：选项中有多个客户，系统只处理第一个选项对应客户）", vbYesNo, "信息提示") = vbNo Then Exit Sub

        ' The add menu stays disabled while the dialog is open and is enabled again after the
        ' reload starts.
        t_menu_File_add.Enabled = False
        pub_tmpId = mySelectId
        frmClientPay.ShowDialog()
        pub_tmpId = ""
        GetGridList()
        t_menu_File_add.Enabled = True
    End Sub

    Private Sub t_menu_file_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_File_edit.Click
        ShowBillDt()
    End Sub

    Private Sub s_menu_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_edit.Click
        ShowBillDt()
    End Sub

    ''' <summary>
    ''' Passes the entered row's seqid to frmClientPayListDt through pub_tmpId. It does nothing
    ''' until a row has been entered since the last page load.
    ''' </summary>
    Private Sub ShowBillDt()
        If Len(CurrentSeqId) > 0 Then
            pub_tmpId = CurrentSeqId
            frmClientPayListDt.ShowDialog()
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
    ''' Opens frmCustSearch with the current criteria in pub_tmpDs for table accclient. The returned
    ''' criteria are adopted only if pub_tmpId is still non-empty after the dialog closes. They then
    ''' replace the form's filters and a recount follows.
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
    ''' The page labels are updated before the load starts, so they show the target page at once.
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

    ''' <summary>
    ''' Steps back one page, never below page 1.
    ''' </summary>
    Private Sub t_menu_record_preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Preview.Click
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

    ''' <summary>
    ''' Steps forward, clamped to the last page: on page 3 of 3 the step gives 4, which is set back
    ''' to 3.
    ''' </summary>
    Private Sub t_menu_record_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Next.Click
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

    ''' <summary>
    ''' Reports are chosen from the dropdown entries built by IniReportList, so a click on the
    ''' parent item does nothing.
    ''' </summary>
    Private Sub t_menu_record_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Print.Click
    End Sub

    Private Sub s_menu_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_print.Click
    End Sub

    ''' <summary>
    ''' Gets the report list for the given target and puts the same entries into both print menus.
    ''' </summary>
    Private Sub IniReportList(ByVal TargetName As String)
        Dim clc As clsCommon = New clsCommon
        Dim tmpds As DataSet = New DataSet
        tmpds = clc.GetReportFileDs(TargetName)
        GenReportDropDownMenu(t_menu_record_Print, tmpds)
        GenReportDropDownMenu(s_menu_print, tmpds)
        clc = Nothing
        tmpds = Nothing
    End Sub

    ''' <summary>
    ''' Adds one dropdown entry per row, captioned from its RptName column and routed to
    ''' doReportMenuClick. It appends without clearing, so a second call would duplicate the
    ''' entries.
    ''' </summary>
    Public Sub GenReportDropDownMenu(ByVal menu_name As ToolStripMenuItem, ByVal ds As DataSet)
        Dim i As Integer = 0
        Dim cnt As Integer = 0
        Dim RefItem As String = ""
        Dim tlist As ToolStripMenuItem

        Try
            If ds.Tables.Count > 0 Then
                cnt = ds.Tables(0).Rows.Count - 1
                For i = 0 To cnt
                    RefItem = ds.Tables(0).Rows(i).Item("RptName") & ""
                    tlist = New ToolStripMenuItem(RefItem, Nothing, AddressOf doReportMenuClick)
                    menu_name.DropDownItems.Add(tlist)
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ds = Nothing
    End Sub

    Private Sub doReportMenuClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim tmpstr As String
        ' ToString of a menu item returns its text, so the report name is the caption in lower
        ' case.
        tmpstr = sender.ToString.ToLower
        PrintRecords(tmpstr)
    End Sub

    ''' <summary>
    ''' Runs the Print_AccClient procedure on a background worker for the chosen report. Without
    ''' custom criteria, the form filter is prefixed with the client-to-area join on alias C. With
    ''' custom criteria, both joins move into WhereDsSubWhereStr and the where string is emptied.
    ''' </summary>
    Private Sub PrintRecords(ByVal rptname As String)
        Dim clc As clsCommon = New clsCommon
        Dim ThreadId As String
        Dim ProcedureName As String
        Dim reportfilename As String
        Dim WhereDs As DataSet
        Dim WhereDsSubWhereStr As String

        PrintThreadId = clc.ReleaseThreadLine(PrintThreadId)
        ThreadId = clc.GetEmptyThreadLine
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！")
            Exit Sub
        End If
        ProcedureName = "Print_AccClient"
        reportfilename = rptname
        Dim WhereStr As String = GetWhereStr()
        WhereStr = "B.areacode=C.code and " & WhereStr
        WhereDs = New DataSet
        WhereDsSubWhereStr = ""
        If CustWhereDs.Tables.Count > 0 Then
            WhereStr = ""
            WhereDs = CustWhereDs
            WhereDsSubWhereStr = "A.code=B.code and B.areacode=C.code "
        End If
        Try
            Dim ThreadMdl As New clsPrintDataThread
            ThreadMdl.m_procedureName = ProcedureName
            ThreadMdl.m_whereStr = WhereStr
            ThreadMdl.m_whereDs = WhereDs
            ThreadMdl.m_WhereDsSubWhereStr = WhereDsSubWhereStr
            ThreadMdl.m_reportfilename = reportfilename
            ThreadMdl.m_ThreadId = ThreadId
            Dim ThreadStart As System.Threading.ThreadStart = AddressOf ThreadMdl.PrintData
            Dim DealThread As System.Threading.Thread = New System.Threading.Thread(ThreadStart)
            PrintThreadId = ThreadId
            AddHandler ThreadMdl.ProcessComplete_PrintData, AddressOf ProcessCompletePrint
            DealThread.Start()
            ' Both print menus stay disabled until Timer1_Tick sees the job finish.
            t_menu_record_Print.Enabled = False
            s_menu_print.Enabled = False
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' Raised by the print worker. A result starting with "N" is shown as an error and leaves
    ''' pub_tmpDs empty; otherwise the data and report name go into pub_tmpDs and pub_tmpRptName for
    ''' frmShowReport.
    ''' </summary>
    Private Sub ProcessCompletePrint(ByVal ret As String, ByVal ds As DataSet, ByVal ReportFileName As String, ByVal ThreadId As Integer)
        If Microsoft.VisualBasic.Left(ret, 1) = "N" Then
            pub_tmpDs = New DataSet
            MsgBox(ret.ToString)
        Else
            pub_tmpDs = New DataSet
            pub_tmpDs = ds
            pub_tmpRptName = ReportFileName
        End If
        ' ThreadIsBegin is cleared last, so by the time Timer1_Tick sees the job as finished,
        ' pub_tmpDs already holds its data.
        ThreadIsBegin(ThreadId) = False
    End Sub

    ''' <summary>
    ''' Opens the report window without blocking and then clears IsPrintRec, so a later print can
    ''' open one again.
    ''' </summary>
    Private Sub PrintReport()
        If IsPrintRec Then
            Dim frm As New frmShowReport
            frm.Show()
            IsPrintRec = False
        End If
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
    ''' Asks frmAskSavePath for a file path, which comes back in pub_tmpValue; an empty value means
    ''' nothing is exported. The worker gets the same table, select list, filter, criteria and
    ''' ordering as the page query, but no page or page size.
    ''' </summary>
    Private Sub ExportRecords()

        pub_tmpValue = ""
        frmAskSavePath.ShowDialog()
        If Len(pub_tmpValue) > 0 Then
            Dim clc As clsCommon = New clsCommon
            Dim p_filename As String
            Dim OrderKeyStr As String
            Dim tbnamestr As String
            Dim WhereStr As String
            Dim ThreadId As String

            ExportThreadId = clc.ReleaseThreadLine(ExportThreadId)
            ThreadId = clc.GetEmptyThreadLine
            If Len(ThreadId) = 0 Then
                MsgBox("线程已用尽，请稍候再试！")
                Exit Sub
            End If
            clc = Nothing
            p_filename = pub_tmpValue
            OrderKeyStr = "A.code,A.accdate"
            tbnamestr = "accclient as A,client as B"
            WhereStr = GetWhereStr()
            Try
                Dim ThreadMdl As New clsExportDataThread
                ThreadMdl.m_tbNameStr = tbnamestr
                ThreadMdl.m_whereStr = WhereStr
                ThreadMdl.m_whereDs = CustWhereDs
                ThreadMdl.m_SQLStr = ViewSQLStr
                ThreadMdl.m_groupKey = ""
                ThreadMdl.m_orderKey = OrderKeyStr
                ThreadMdl.m_filename = p_filename
                ThreadMdl.m_ThreadId = ThreadId
                ThreadMdl.m_ExportDs = New DataSet
                Dim ThreadStart As System.Threading.ThreadStart = AddressOf ThreadMdl.ExportDsToExcel
                Dim DealThread As System.Threading.Thread = New System.Threading.Thread(ThreadStart)
                ExportThreadId = ThreadId
                AddHandler ThreadMdl.ProcessComplete_ExportData, AddressOf ProcessComplete
                DealThread.Start()
                ' Both export menus stay disabled until Timer1_Tick sees the job finish.
                t_menu_record_Export.Enabled = False
                s_menu_export.Enabled = False
                Timer1.Enabled = True
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Export completion always shows the worker's message, on success as well as on failure.
    ''' </summary>
    Private Sub ProcessComplete(ByVal ret As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        MsgBox(ret.ToString)
    End Sub

    ''' <summary>
    ''' Column 1 is the editable selection column, and both menu items set or clear it for the rows
    ''' handed to clsCommon.SetGvSelection.
    ''' </summary>
    Private Sub t_menu_record_selAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_selAll.Click
        Dim clc As clsCommon = New clsCommon
        clc.SetGvSelection(GV, 1, True)
        clc = Nothing
    End Sub

    Private Sub t_menu_record_deSelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_deSelAll.Click
        Dim clc As clsCommon = New clsCommon
        clc.SetGvSelection(GV, 1, False)
        clc = Nothing
    End Sub

    Private Sub m_help_HelpTopic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_HelpTopic.Click

    End Sub

    Private Sub m_help_AboutJXC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_AboutJXC.Click
        Dim frm As New frmAboutHR
        frm.Show()
    End Sub

    Private Sub m_help_OnlineHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_OnlineHelp.Click
        System.Diagnostics.Process.Start("http://www.product-help.example")
    End Sub

    ''' <summary>
    ''' Disables the record actions first, then enables them for a non-empty result. It turns off
    ''' first/previous on page 1 and next/last on the last page. For example, page 1 of 1 disables
    ''' all four page moves. The permission checks come last, so they override everything above.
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
        '对权限操作限制
        If (Mid(RightStr, 2, 1)) = 0 Then
            t_menu_File_add.Enabled = False
            s_menu_add.Enabled = False
        End If
        If (Mid(RightStr, 4, 1)) = 0 Then
            t_menu_record_Print.Enabled = False
            t_menu_record_Export.Enabled = False

            s_menu_print.Enabled = False
            s_menu_export.Enabled = False
        End If


    End Sub

    ''' <summary>
    ''' Shows the shared calendar beside the from-date box, so a picked date goes into that box.
    ''' </summary>
    Private Sub txtDateFm_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDateFm.GotFocus
        GetDateValue(1)
    End Sub

    ''' <summary>
    ''' Normalizes typed text with clsCommon.GetDateFormat, so GetWhereStr puts the result into its
    ''' date literals.
    ''' </summary>
    Private Sub txtDateFm_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateFm.Validated
        If Len(txtDateFm.Text) > 0 Then
            Dim clc As clsCommon = New clsCommon
            txtDateFm.Text = clc.GetDateFormat(txtDateFm.Text)
            clc = Nothing
        End If
    End Sub

    Private Sub txtDateTo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDateTo.GotFocus
        GetDateValue(2)
    End Sub

    Private Sub txtDateTo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateTo.Validated
        If Len(txtDateTo.Text) > 0 Then
            Dim clc As clsCommon = New clsCommon
            txtDateTo.Text = clc.GetDateFormat(txtDateTo.Text)
            clc = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Moves the calendar to a fixed spot next to the requested box and records which box it fills.
    ''' </summary>
    Private Sub GetDateValue(ByVal mDatePos As Integer)
        If mDatePos = 1 Then
            Calendar.Top = 80
            Calendar.Left = 230
        Else
            Calendar.Top = 80
            Calendar.Left = 320
        End If
        DatePos = mDatePos
        Calendar.Visible = True
    End Sub

    ''' <summary>
    ''' Writes the picked date into the box recorded in DatePos and hides the calendar.
    ''' </summary>
    Private Sub Calendar_DateSelected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles Calendar.DateSelected
        If DatePos = 1 Then
            txtDateFm.Text = Calendar.SelectionStart.Date
        Else
            txtDateTo.Text = Calendar.SelectionStart.Date
        End If
        Calendar.Visible = False
    End Sub

    ''' <summary>
    ''' Leaving the calendar with the mouse closes it without changing either date.
    ''' </summary>
    Private Sub Calendar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendar.MouseLeave
        Calendar.Visible = False
    End Sub


    ''' <summary>
    ''' Loads the saved view names only the first time the box gets focus, or after
    ''' picSelCustView_Click clears IsGetCustView.
    ''' </summary>
    Private Sub txtCustView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustView.GotFocus
        If Not IsGetCustView Then
            RefreshUserCustView()
        End If
    End Sub

    ''' <summary>
    ''' On a real change of view it installs either the built-in layout or the saved one and reloads
    ''' the current page. There is no recount, since the filter is unchanged. Empty text is replaced
    ''' by the current view name.
    ''' </summary>
    Private Sub txtCustView_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustView.SelectedIndexChanged
        '*********************************************************************
        'OldCustViewName   起动默认视图
        'CustViewName      刷新视图中取值
        '*********************************************************************
        Try
            ' Column events from the rebinding must not be saved into the newly chosen view;
            ' DealGridList turns saving back on.
            ReadyChangeColumns = False
            If Len(txtCustView.Text) > 0 Then
                CustViewName = txtCustView.Text
                If OldCustViewName <> CustViewName Then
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
    ''' Looks up the user's saved default view for the table. If there is one, it shows its name,
    ''' builds its layout and loads the page with it; otherwise the built-in view stays.
    ''' </summary>
    Private Sub getDefaultCustView(ByVal tableid As String)
        Try
            Dim clc As clsCommon = New clsCommon
            Dim viewName As String = clc.GetDefaultCustViewName(tableid, True)
            clc = Nothing
            If Len(viewName) > 0 Then
                txtCustView.Text = viewName
                CustViewName = viewName
                ResetCustView()
                GV.DataSource = Nothing
                GetGridList()
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    '重组视图字段及宽度
    Private Sub ResetCustView()
        ' Sets IsReset so the next DealGridList reapplies widths. The arrays take the length of
        ' pub_tmpWidthArr, read right after GetCustViewSQLStr. Entries from 3 on are copied from
        ' the pub_tmp arrays, and columns 0 to 2 get fixed widths here.
        Try
            Dim orilen As Integer
            Dim i As Integer
            IsReset = True
            Dim clc As clsCommon = New clsCommon
            ViewSQLStr = clc.GetCustViewSQLStr(CustViewName, 3)
            orilen = pub_tmpWidthArr.Length - 1
            ReDim FieldArr(orilen)
            ReDim WidthArr(orilen)
            ReDim AlignArr(orilen)
            i = 0
            WidthArr(0) = 50
            WidthArr(1) = 30
            WidthArr(2) = 5 ' seq: the column's minimum width, which .NET gives it in place of an empty one
            AlignArr(1) = DataGridViewContentAlignment.MiddleCenter
            ' Copies the saved layout from index 3 on: 10 width entries give an upper bound of 9,
            ' so indexes 3 to 9 hold 7 view columns.
            For i = 3 To orilen
                FieldArr(i) = pub_tmpFieldArr(i)
                WidthArr(i) = pub_tmpWidthArr(i)
                AlignArr(i) = pub_tmpAlignArr(i)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Opens frmCustView for the accclient table with pub_tmpId "0". Afterwards it reloads the view
    ''' list, which may have changed, and returns focus to txtCustView.
    ''' </summary>
    Private Sub picSelCustView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSelCustView.Click
        pub_tmpValue = "accclient"
        pub_tmpId = "0"  '自定义视图
        frmCustView.ShowDialog()
        IsGetCustView = False
        RefreshUserCustView()
        txtCustView.Focus()     '设定焦点
    End Sub

    ''' <summary>
    ''' Fills txtCustView from the custview rows for accclient whose isfilterheader is 0, ordered by
    ''' seqid, keeping the current text. The built-in view name is added after them, and the list is
    ''' marked as loaded.
    ''' </summary>
    Private Sub RefreshUserCustView()
        Dim clp As clsProcessTree = New clsProcessTree
        clp.AssignComBomList("custview", "viewname as descn", "viewtable='accclient' and isfilterheader=0", "seqid", txtCustView, txtCustView.Text)
        txtCustView.Items.Add(dftCustViewName)
        IsGetCustView = True
        clp = Nothing
    End Sub


    ''' <summary>
    ''' Saves GV's current column order and widths under the shown view name and the user's
    ''' credentials, on a thread that Timer1_Tick does not track. Saving stays off until the worker
    ''' reports back, so further column events meanwhile do not start more saves.
    ''' </summary>
    Private Sub ReSetColumnsSequence()
        ReadyChangeColumns = False

        Dim cg As clsProcessGridViewColumns = New clsProcessGridViewColumns
        cg.m_ViewName = txtCustView.Text
        cg.m_ViewTable = "accclient"
        cg.m_GridView = GV
        cg.m_UserId = mUserId
        cg.m_Password = mPassword
        Dim ThreadStart As System.Threading.ThreadStart = AddressOf cg.SetColumnsSequence
        Dim DealThread As System.Threading.Thread = New System.Threading.Thread(ThreadStart)
        '注册服务事件
        AddHandler cg.ProcessComplete_GridviewColumns, AddressOf ProcessCompleteGridviewColumns
        DealThread.Start()
    End Sub

    ''' <summary>
    ''' Raised when the layout save ends. It reports any result other than "OK" and turns saving
    ''' back on.
    ''' </summary>
    Private Sub ProcessCompleteGridviewColumns(ByVal ret As String)
        If ret <> "OK" Then MsgBox(ret)
        ReadyChangeColumns = True
    End Sub
    ''' <summary>
    ''' Polls every pending job. For count, page and totals, once the worker has cleared
    ''' ThreadIsBegin it takes the dataset from ThreadDs, resets and unlocks that slot, clears the
    ''' id and then handles the data. Export and print only unlock their slot and re-enable their
    ''' menus; print also opens the report when it returned rows.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Len(PageCountThreadId) > 0 Then
            picProgress.Visible = True
            If Not ThreadIsBegin(PageCountThreadId) AndAlso PageCountThreadId > "" Then
                tmpDs = ThreadDs(PageCountThreadId)
                ' The slot gets a fresh dataset and is unlocked, so it can be handed out again.
                ThreadDs(PageCountThreadId) = New DataSet
                ThreadIsLock(PageCountThreadId) = False
                ' The id is cleared before DealPageCount runs, because DealPageCount starts the
                ' page and totals jobs, and those set ids of their own.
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

        If Len(SumThreadId) > 0 Then
            picProgress.Visible = True
            If Not ThreadIsBegin(SumThreadId) AndAlso SumThreadId > "" Then
                tmpDs = ThreadDs(SumThreadId)
                ThreadDs(SumThreadId) = New DataSet
                ThreadIsLock(SumThreadId) = False
                SumThreadId = ""
                DealSumAmount(tmpDs)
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
                ' Print results come through pub_tmpDs, set in ProcessCompletePrint, not through
                ' ThreadDs. An empty result opens no window.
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
        ' With no job of any kind pending, polling stops and the progress picture is hidden until
        ' the next job starts.
        If Len(PageCountThreadId) = 0 And Len(OrderDtThreadId) = 0 And Len(SumThreadId) = 0 And Len(ExportThreadId) = 0 And Len(PrintThreadId) = 0 Then
            Timer1.Enabled = False
            picProgress.Visible = False
        End If
    End Sub

    Private Sub GV_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.CellContentClick

    End Sub
End Class
