''' <summary>
''' Shows client payable bills from accclient joined to client, one page at a time, with payable,
''' paid and balance totals, plus filtering, saved column views, report printing and spreadsheet
''' export. The filter panel or a custom search dataset feeds GetWhereStr, and that WHERE text is
''' shared by the count, page, sum, print and export requests. Each request runs on a worker thread
''' that takes a slot from a shared pool, and Timer1_Tick polls those slots on the UI thread and
''' hands finished datasets to the Deal routines. DealPageCount drives the usual chain: it sets the
''' page count, then starts the page load and the sum request. The parallel arrays FieldArr,
''' AlignArr and WidthArr describe the current view's columns by position, and the first three
''' positions are reserved.
''' </summary>
Public Class frmClientPayList
    ''' <summary>
    ''' One-based page number. CountPageSize resets it to 1 whenever a new record count arrives, and
    ''' the navigation handlers clamp it against mPageCount.
    ''' </summary>
    Private mPage As Integer = 1      '目前页数
    Private mPageSize As Integer = 40 '每页数
    ''' <summary>
    ''' Derived from mTotRec and mPageSize in CountPageSize. Both mPageCount and mTotRec stay 0
    ''' until the first count request completes.
    ''' </summary>
    Private mPageCount As Integer = 0 '总页数
    Private mTotRec As Integer = 0    '总记录数
    ''' <summary>
    ''' Page number to return to. DealPageCount uses it only when IsGoOldPage is set and the number
    ''' does not exceed the new page count, and it clears the value afterwards in every case.
    ''' </summary>
    Private OldPage As Integer = 0    '跳转页次
    Private IsGoOldPage As Boolean = False  '是否恢复原页次
    ''' <summary>
    ''' Set once RefreshUserCustView has filled txtCustView, so focusing the box does not reload the
    ''' list again. picSelCustView_Click clears it after the views are edited.
    ''' </summary>
    Private IsGetCustView As Boolean = False       '是否已取用户视图
    Private CustViewName As String = ""            '用户视图
    ''' <summary>
    ''' DealGridList copies CustViewName here after each load, so txtCustView_SelectedIndexChanged
    ''' rebuilds columns only when a different view is picked.
    ''' </summary>
    Private OldCustViewName As String = ""         '老的视图名称
    Private dftCustViewName As String = "默认视图" '缺省视图
    ''' <summary>
    ''' Select list for the page query and the export, holding the view's display columns.
    ''' GetDefaultView builds it by hand and ResetCustView fetches it for a saved view.
    ''' </summary>
    Private ViewSQLStr As String = ""              '视图SQL属性
    ''' <summary>
    ''' Receives each finished dataset in Timer1_Tick just before the slot in ThreadDs is replaced
    ''' with an empty one.
    ''' </summary>
    Private tmpDs As New DataSet
    ''' <summary>
    ''' Read by character position. A 0 in position 2 makes GV read-only and disables adding, and a
    ''' 0 in position 4 disables print and export. An empty string means no access, and the form
    ''' disposes itself on load.
    ''' </summary>
    Private RightStr As String = ""          '用户权限
    ''' <summary>
    ''' The three arrays are indexed by GV column position. DealGridList applies alignment and width
    ''' from them, and GV_CellFormatting checks the ending of each FieldArr entry.
    ''' </summary>
    Private FieldArr() As String             '选择字段
    Private AlignArr() As String             '字段对齐
    Private WidthArr() As String             '字段宽度
    ''' <summary>
    ''' When True, the next DealGridList applies AlignArr and WidthArr and then clears the flag.
    ''' Column settings are therefore applied once per view change, not on every page.
    ''' </summary>
    Private IsReset As Boolean = True       '是否重置列
    Private IsReady As Boolean = False      '窗体初始化完成标志
    ''' <summary>
    ''' Gates GV_ColumnsChanged. It is False while columns are being rebuilt or a layout save is
    ''' running, so those column events are not saved as user changes.
    ''' </summary>
    Private ReadyChangeColumns As Boolean = False '是否准备修改网格列
    ''' <summary>
    ''' Conditions from the custom search form. While it holds any table, GetWhereStr ignores the
    ''' filter panel, and print and export pass this dataset instead.
    ''' </summary>
    Private CustWhereDs As New DataSet     '自定义查询条件
    Private OldValue As String = ""               '网格中原值
    Private CurrentRowIndex As Integer = 0        '网格行指标
    Private CurrentColIndex As Integer = 0        '网格列指标
    ''' <summary>
    ''' Set by GV_CellEnter from the hidden column 0 of the current row. ShowBillDt passes it to the
    ''' detail form.
    ''' </summary>
    Private CurrentSeqId As String = ""           '网格记录序号ID
    Private CurrentCode As String = ""            '客户代码

    ''' <summary>
    ''' Each of these five fields holds the pool slot id of an outstanding request, or is empty when
    ''' none is pending. Timer1_Tick watches every non-empty one and clears it when its slot is no
    ''' longer marked as running.
    ''' </summary>
    Private PageCountThreadId As String = ""      '统计页数线程
    Private OrderDtThreadId As String = ""        '分页数据线程
    Private SumThreadId As String = ""            '统计线程
    Private PrintThreadId As String = ""          '打印线程
    Private ExportThreadId As String = ""          '导出线程
    ''' <summary>
    ''' Guards against opening a second report window while PrintReport is running.
    ''' </summary>
    Private IsPrintRec As Boolean = False         '是否打印报表
    Private mUserId As String = pub_UserName      '操作员ID
    Private mPassword As String = pub_Password    '操作员密码
    ''' <summary>
    ''' Which date box the calendar fills: 1 for txtDateFm, any other value for txtDateTo.
    ''' </summary>
    Private DatePos As Integer = 1
    ''' <summary>
    ''' Column positions used by GV_CellEnter and ShowBillDt. GetDefaultView sets them, and the view
    ''' layouts keep code and name at positions 3 and 4.
    ''' </summary>
    Private SeqidColIdx As Integer = 0               '序号行数
    Private CodeColIdx As Integer = 0                '代码行数
    Private ShortNameColIdx As Integer = 0           '名称行数
    ''' <summary>
    ''' Checks the user's rights before anything else, then sets the filter defaults and loads the
    ''' report list and the user's default view. The first record count is requested last.
    ''' </summary>
    Private Sub frmClientPayList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim aUserLogin As New clsLoginChecking

        '判断是否有权限
        RightStr = aUserLogin.GetUserRight("accpay", True)
        ' No rights string means no access, so the form disposes itself before any query is built.
        If Len(RightStr) = 0 Then
            Me.Dispose()
            Exit Sub
        End If
        aUserLogin = Nothing

        ' Only these three bill types are offered here. GetWhereStr maps each one to a
        ' payable-balance condition, and the first adds no condition at all.
        txtBillType.Items.Add("所有账单")
        txtBillType.Items.Add("未付款单")
        txtBillType.Items.Add("已付款单")
        txtBillType.Text = "未付款单"

        ' Sets the first day of the current month. For example, on the 17th, AddDays(1 - 17) goes
        ' back 16 days to the 1st.
        txtDateFm.Text = Date.Now.Date.AddDays(1 - Date.Now.Day)
        txtDateTo.Text = Date.Now.Date

        txtPerPage.Items.Add("30")
        txtPerPage.Items.Add("40")
        txtPerPage.Items.Add("60")
        txtPerPage.Items.Add("80")
        ' IsReady is still False at this point, so any selection event raised by setting the text
        ' exits without starting a count.
        txtPerPage.Text = 40
        ' Sets the default column layout before the view box is filled, so a grid load is never
        ' started with empty arrays.
        GetDefaultView()
        '先读取默认用户视图到下拉框
        CustViewName = dftCustViewName
        OldCustViewName = dftCustViewName
        txtCustView.Items.Add(CustViewName)
        txtCustView.Text = CustViewName
        ' From here on, page-size and page-jump changes trigger queries.
        IsReady = True
        IniReportList("accclient")
        ' If the user has a saved default view, this replaces the layout and starts a page load.
        ' GetPageCount then still runs and chains its own page load and sums.
        getDefaultCustView("accclient")
        GetPageCount()
    End Sub
    ''' <summary>
    ''' Builds the built-in view: ten display columns in ViewSQLStr, plus the three leading columns
    ''' that the page query adds. It then sets the 13-entry arrays and marks GV for a column reset.
    ''' </summary>
    Private Sub GetDefaultView()
        Try
            '设置默认视图的SQL语句，注意：视图前面三项是固定的，不能更改，因为程序代码中用到
            ViewSQLStr = "A.code as '客户编号',A.shortname as '客户名称', " & _
                         "convert(nvarchar(10),A.accdate,120) as '发生日期', " & _
                         "A.descn as '摘要内容', " & _
                         "A.accpay as '应付', " & _
                         "A.accpayed as '已付', " & _
                         "(A.accpay-A.accpayed) as '结余', " & _
                         "(datediff(d,A.accdate,getdate())) as '账龄/天', " & _
                         "A.coin as '币种', " & _
                         "A.paymode as '结算方式' "
            ' Thirteen entries line up with GV positions: three leading columns followed by the
            ' ten in ViewSQLStr, in the same order.
            ReDim FieldArr(12)
            FieldArr(0) = "A.seqid"
            FieldArr(1) = "selitem"
            FieldArr(2) = "seq"
            FieldArr(3) = "A.code"
            FieldArr(4) = "A.shortname"
            FieldArr(5) = "A.accdate"
            FieldArr(6) = "A.descn"
            FieldArr(7) = "A.accpay"
            FieldArr(8) = "A.accpayed"
            ' The balance and age columns are computed in the SQL. Their entries here matter only
            ' for the suffix test in GV_CellFormatting, where "ACCBAL" picks amount rounding and
            ' "AGE" picks DotLen rounding.
            FieldArr(9) = "A.accbal"
            FieldArr(10) = "A.age"
            FieldArr(11) = "A.coin"
            FieldArr(12) = "A.paymode"

            ' Code sits at position 3 because positions 0 to 2 are taken by the leading columns.
            ' ShowBillDt relies on these indexes to choose which form to open.
            SeqidColIdx = 0
            CodeColIdx = 3
            ShortNameColIdx = 4
            '显示对齐初始化
            '设置列对齐用,16--靠左 32--居中 64--靠右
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
            '列宽度初始化
            ReDim WidthArr(12)
            ' Column 0 is hidden in DealGridList, so its width has no visible effect.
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
            ' Clearing the DataSource makes the next bind build fresh columns, which DealGridList
            ' then styles because IsReset is True.
            IsReset = True
            GV.DataSource = Nothing
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' A new page size changes the page count, so a full recount runs, which restarts at page 1 and
    ''' reloads the totals.
    ''' </summary>
    Private Sub txtPerPage_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPerPage.SelectedIndexChanged
        If Not IsReady Then Exit Sub
        If Len(txtPerPage.Text) > 0 Then
            mPageSize = CInt(txtPerPage.Text)
            GetPageCount()
        End If
    End Sub
    ''' <summary>
    ''' Normalises typed input to a whole, positive page size. For example, "-25.6" rounds to -26,
    ''' and Abs makes it 26. "0.4" rounds to 0, which leaves mPageSize unchanged while the text is
    ''' reset to it. Non-numeric text falls back to the current size. A recount runs only when the
    ''' typed value differs from mPageSize.
    ''' </summary>
    Private Sub txtPerPage_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPerPage.Validated
        If Not IsNumeric(txtPerPage.Text) Then txtPerPage.Text = mPageSize
        If Len(txtPerPage.Text) > 0 Then
            If CDbl(txtPerPage.Text) <> mPageSize Then
                If Math.Round(Val(txtPerPage.Text), 0) <> 0 Then mPageSize = Math.Abs(Math.Round(Val(txtPerPage.Text), 0))
                txtPerPage.Text = mPageSize
                GetPageCount()
            End If
        Else
            txtPerPage.Text = mPageSize
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the drop-down list as 1 to mPageCount each time the box gains focus. Clearing the
    ''' items also clears the text, so the current entry is saved in OldPage and put back only if it
    ''' is still a valid page.
    ''' </summary>
    Private Sub txtGo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGo.GotFocus
        If mPageCount > 0 Then
            If Len(txtGo.Text) > 0 AndAlso IsNumeric(txtGo.Text) Then OldPage = txtGo.Text
            txtGo.Items.Clear()
            Dim m As Integer = 0
            For m = 1 To mPageCount
                txtGo.Items.Add(m)
            Next
            If OldPage > 0 And OldPage <= mPageCount Then
                txtGo.Text = OldPage
            End If
            OldPage = 0
        End If
    End Sub
    ''' <summary>
    ''' Jumps only when the chosen number differs from the current page, which avoids a reload when
    ''' GetPageStatus writes the same page back into the box.
    ''' </summary>
    Private Sub txtGo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGo.SelectedIndexChanged
        If Not IsReady Then Exit Sub
        If Len(txtGo.Text) > 0 Then
            If CDbl(txtGo.Text) <> mPage Then
                mPage = txtGo.Text
                GetGridList()
                '显示当前状况
                GetPageStatus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Starts a background count of the rows matching the current filter. The result is not handled
    ''' here: Timer1_Tick picks it up from the thread slot and passes it to DealPageCount.
    ''' </summary>
    Private Sub GetPageCount()
        Dim clsObj As New clsCommon
        '首先释放线程
        PageCountThreadId = clsObj.ReleaseThreadLine(PageCountThreadId)
        '从线程池寻找可用线程
        Dim ThreadId As String = clsObj.GetEmptyThreadLine()
        ' An empty id means every pool slot is busy. The request is dropped with a message, and
        ' PageCountThreadId is left as ReleaseThreadLine returned it.
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        clsObj = Nothing
        Dim tbNameStr As String = "accclient as A,client as B"
        Dim SQLStr As String = "count(*) as totrec"
        Dim WhereStr As String = GetWhereStr()
        Dim tmpDs As New DataSet
        Try
            Dim clsObject As New clsCommonDataSet
            clsObject.m_tbNameStr = tbNameStr
            clsObject.m_whereStr = WhereStr
            clsObject.m_whereDs = CustWhereDs
            clsObject.m_SQLStr = SQLStr
            clsObject.m_orderKey = ""
            clsObject.m_ThreadId = ThreadId
            Dim getDsThread As New Threading.Thread(AddressOf clsObject.ProcessGetSQLDatasetWithCustWhereDs)

            ' The id is stored before the thread starts, and the completion handler is attached
            ' before Start. This way neither a fast finish nor the Timer can miss the request.
            PageCountThreadId = ThreadId
            AddHandler clsObject.ProcessComplete_GetSQLDataSetWithCustWhereDs, AddressOf ProcessCompleteGetPageCount
            getDsThread.Start()
            ' Enabling the timer starts polling. Timer1_Tick turns it off once all five request
            ' ids are empty.
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub
    ''' <summary>
    ''' Marks the slot as finished so Timer1_Tick can collect it, and shows any result other than
    ''' "OK". It does not touch the dataset itself.
    ''' </summary>
    Private Sub ProcessCompleteGetPageCount(ByVal ProcessResult As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        If ProcessResult.ToString <> "OK" Then
            MsgBox(ProcessResult.ToString)
        End If
    End Sub
    ''' <summary>
    ''' Called from Timer1_Tick with the count dataset. It resets paging through CountPageSize,
    ''' optionally restores OldPage, then starts the page load and the sums. Every new filter
    ''' therefore refreshes all three.
    ''' </summary>
    Private Sub DealPageCount(ByVal ds As DataSet)
        If ds.Tables.Count > 0 Then
            ' The count query returns a single row whose totrec column holds the number of
            ' matching bills.
            mTotRec = ds.Tables(0).Rows(0).Item("totrec")
        Else
            mTotRec = 0
            MsgBox("出错啦！无法返回表!")
        End If
        CountPageSize()
        If IsGoOldPage Then
            IsGoOldPage = False
            If OldPage <= mPageCount Then mPage = OldPage
            GetPageStatus()
        End If
        OldPage = 0
        GetGridList()
        SumAmount()
    End Sub
    ''' <summary>
    ''' Same request pattern as GetPageCount, but it sums the payable, paid and balance amounts
    ''' under the same WHERE text. DealSumAmount receives the result from Timer1_Tick.
    ''' </summary>
    Private Sub SumAmount()
        Dim clsObj As New clsCommon
        '首先释放线程
        SumThreadId = clsObj.ReleaseThreadLine(SumThreadId)
        '从线程池寻找可用线程
        Dim ThreadId As String = clsObj.GetEmptyThreadLine()
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        clsObj = Nothing
        Dim tbNameStr As String = "accclient as A,client as B"
        Dim SQLStr As String = "sum(A.accpay) as totaccpay," & _
                               "sum(accpayed) as totaccpayed," & _
                               "sum(A.accpay-A.accpayed) as totaccbal"

        Dim WhereStr As String = GetWhereStr()
        Dim tmpDs As New DataSet
        Try
            Dim clsObject As New clsCommonDataSet
            clsObject.m_tbNameStr = tbNameStr
            clsObject.m_whereStr = WhereStr
            clsObject.m_whereDs = CustWhereDs
            clsObject.m_SQLStr = SQLStr
            clsObject.m_orderKey = ""
            clsObject.m_ThreadId = ThreadId
            Dim getDsThread As New Threading.Thread(AddressOf clsObject.ProcessGetSQLDatasetWithCustWhereDs)

            SumThreadId = ThreadId
            AddHandler clsObject.ProcessComplete_GetSQLDataSetWithCustWhereDs, AddressOf ProcessCompleteSumAmount
            getDsThread.Start()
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
    ''' <summary>
    ''' Fills the three total boxes, rounded to the amount precision. A sum over no rows comes back
    ''' as a database null, which appends to "" and goes through Val to 0.
    ''' </summary>
    Private Sub DealSumAmount(ByVal ds As DataSet)
        '金额取小数点
        Dim DotLen As Integer = pub_DotLen
        Dim AmtDotLen As Integer = pub_AmtDotLen
        Try
            If ds.Tables.Count > 0 Then
                If ds.Tables(0).Rows.Count > 0 Then
                    txtTotAccPay.Text = Math.Round(Val(ds.Tables(0).Rows(0).Item("totaccpay") & ""), AmtDotLen)
                    txtTotAccPayed.Text = Math.Round(Val(ds.Tables(0).Rows(0).Item("totaccpayed") & ""), AmtDotLen)
                    txtTotAccBal.Text = Math.Round(Val(ds.Tables(0).Rows(0).Item("totaccbal") & ""), AmtDotLen)
                End If
            Else
                MsgBox("出错啦！无法进行统计总数!")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Recomputes the page count as a ceiling division. For example, 85 records at 40 per page
    ''' gives Fix(2.125) = 2, and 2.125 &gt; 2 raises it to 3. 80 records give exactly 2. With no
    ''' records, the page count stays 0.
    ''' </summary>
    Private Sub CountPageSize()
        mPage = 1
        mPageCount = 0
        txtGo.Text = ""
        lblPage.Text = ""
        lblTotPage.Text = ""
        lblTotRec.Text = ""
        If mTotRec > 0 Then
            Dim mCount As Integer = Fix(mTotRec / mPageSize)
            If mTotRec / mPageSize > mCount Then mCount = mCount + 1
            mPageCount = mCount
        End If
        GetPageStatus()
    End Sub
    ''' <summary>
    ''' Shows the current page, page count and record count, and re-evaluates which menu items are
    ''' enabled. It must run after any change to mPage or mTotRec.
    ''' </summary>
    Private Sub GetPageStatus()
        lblPage.Text = mPage & "页"
        txtGo.Text = mPage
        lblTotPage.Text = mPageCount & "页"
        lblTotRec.Text = mTotRec & "张账单"
        SetMenuStatus()
    End Sub
    ''' <summary>
    ''' Discarding the custom search dataset makes GetWhereStr build conditions from the filter
    ''' panel again.
    ''' </summary>
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        CustWhereDs = New DataSet
        GetPageCount()
    End Sub
    Private Sub btnFindSwitch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindSwitch.Click
        panFind.Visible = True
    End Sub
    ''' <summary>
    ''' Requests one page of rows on a worker thread, using ViewSQLStr as the column list and A.code
    ''' then A.accdate as the sort. Timer1_Tick passes the result to DealGridList.
    ''' </summary>
    Private Sub GetGridList()
        Dim clsObj As New clsCommon
        '首先释放线程
        OrderDtThreadId = clsObj.ReleaseThreadLine(OrderDtThreadId)
        '从线程池寻找可用线程
        Dim ThreadId As String = clsObj.GetEmptyThreadLine()
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        clsObj = Nothing
        ' Custom search conditions override the panel, so the panel is hidden while they are in
        ' force.
        If CustWhereDs.Tables.Count > 0 Then panFind.Visible = False
        CurrentSeqId = ""
        ' Column events are ignored until DealGridList has bound and styled the new page.
        ReadyChangeColumns = False
        Dim tbNameStr As String = "accclient as A,client as B"
        Dim WhereStr As String = GetWhereStr()
        Dim OrderStr As String = "A.code,A.accdate"
        Dim tmpDs As New DataSet
        Try
            Dim clsObject As New clsProcessPageSizeDataSet
            clsObject.m_tbNameStr = tbNameStr
            clsObject.m_whereStr = WhereStr
            clsObject.m_whereDs = CustWhereDs
            clsObject.m_ViewSQLStr = ViewSQLStr
            clsObject.m_orderKey = OrderStr
            clsObject.m_Page = mPage.ToString
            clsObject.m_PageSize = mPageSize.ToString
            clsObject.m_ThreadId = ThreadId
            Dim getDsThread As New Threading.Thread(AddressOf clsObject.ProcessGetPageDataset_SeqId)
            '启动线程前先做好标记
            OrderDtThreadId = ThreadId
            AddHandler clsObject.ProcessComplete_GetPageDataSet_SeqId, AddressOf ProcessCompleteGridList
            getDsThread.Start()
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub
    ''' <summary>
    ''' Flags the page request's slot as finished and shows any result other than "OK". Timer1_Tick
    ''' then collects the dataset.
    ''' </summary>
    Private Sub ProcessCompleteGridList(ByVal ProcessResult As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        If ProcessResult.ToString <> "OK" Then
            MsgBox(ProcessResult.ToString)
        End If
    End Sub
    ''' <summary>
    ''' Binds the page, hides the seqid column and, once per view change, applies alignment and
    ''' widths from the arrays. Every column except position 1, the selection column, is made
    ''' read-only.
    ''' </summary>
    Private Sub DealGridList(ByVal ds As DataSet)
        If ds.Tables.Count > 0 Then
            GV.DataSource = ds.Tables(0)
            GV.AllowUserToAddRows = False
            GV.Columns(0).Visible = False

            ' A 0 in the second rights position makes the whole of GV read-only, including the
            ' selection column.
            If CDbl(Mid(RightStr, 2, 1)) = 0 Then
                GV.ReadOnly = True
            End If
            If IsReset Then
                IsReset = False
                Dim m As Integer = 0
                ' The loop runs to AlignArr's length, so the bound table must have at least that
                ' many columns.
                For m = 0 To AlignArr.Length - 1
                    GV.Columns(m).DefaultCellStyle.Alignment = AlignArr(m)
                    GV.Columns(m).Width = WidthArr(m)
                    If m <> 1 Then
                        GV.Columns(m).ReadOnly = True
                    End If
                Next
            End If
        Else
            MsgBox("无法返回数据表信息", MsgBoxStyle.Question, "信息提示")
        End If
        ds = Nothing
        ' Recording the applied view here lets the view box tell a real view change from a
        ' reselection of the current one.
        OldCustViewName = CustViewName
        ReadyChangeColumns = True
    End Sub
    '获取WHERE语句
    Public Function GetWhereStr() As String
        Dim tmpStr As String = "A.code=B.code and A.accpay<>0"
        Dim FmDate As String = ""
        Dim ToDate As String = ""
        Dim LookupStr As String = ""
        Dim mBillType As String = ""

        ' While custom search conditions exist, only the join and the non-zero-payable test are
        ' returned. The caller passes CustWhereDs alongside, and the panel fields are ignored.
        If CustWhereDs.Tables.Count > 0 Then Return tmpStr
        Dim DateFieldName As String = "A.accdate"
        ' With both dates, "between" includes both ends. With only one date, a single >= or <=
        ' bound is used. Single quotes are doubled so the text stays inside the SQL literal.
        If Len(txtDateFm.Text) > 0 And Len(txtDateTo.Text) > 0 Then
            If Len(tmpStr) > 0 Then tmpStr = tmpStr & " and "
            tmpStr &= "" & DateFieldName & " between '" & Replace(txtDateFm.Text, "'", "''") & "' and '" & Replace(txtDateTo.Text, "'", "''") & "'"
        Else
            If Len(txtDateFm.Text) > 0 Then
                If Len(tmpStr) > 0 Then tmpStr = tmpStr & " and "
                tmpStr &= "" & DateFieldName & ">='" & Replace(txtDateFm.Text, "'", "''") & "'"
            End If
            If Len(txtDateTo.Text) > 0 Then
                If Len(tmpStr) > 0 Then tmpStr = tmpStr & " and "
                tmpStr &= "" & DateFieldName & "<='" & Replace(txtDateTo.Text, "'", "''") & "'"
            End If
        End If
        ' Matches the text either exactly as a client code or anywhere in the client short name.
        Dim CodeStr As String = Replace(txtShortName.Text, "'", "''")
        If Len(CodeStr) > 0 Then
            Dim custcode As String = "%" & CodeStr & "%"
            If Len(tmpStr) > 0 Then tmpStr = tmpStr & " and "
            tmpStr &= "(A.code='" & CodeStr & "' or A.shortname like '" & custcode & "')"
        End If
        mBillType = txtBillType.Text

        ' "未付款单" keeps bills whose payable is not yet fully paid, and "已付款单" keeps those whose
        ' payable equals the paid amount. "所有账单" matches no case and adds nothing.
        Select Case mBillType
            Case "未付款单"
                If Len(tmpStr) > 0 Then tmpStr = tmpStr & " and "
                tmpStr &= "(A.accpay<>0 and (A.accpay-A.accpayed<>0))"
            Case "已付款单"
                If Len(tmpStr) > 0 Then tmpStr = tmpStr & " and "
                tmpStr &= "(A.accpay<>0 and (A.accpay-A.accpayed=0))"
            Case "未收款单"
                If Len(tmpStr) > 0 Then tmpStr = tmpStr & " and "
                tmpStr &= "(A.accrec<>0 and (A.accrec-A.accreced<>0))"
            Case "已收款单"
                If Len(tmpStr) > 0 Then tmpStr = tmpStr & " and "
                tmpStr &= "(A.accrec<>0 and (A.accrec-A.accreced=0))"
        End Select
        ' Splits the keyword only at its first space, and each part must match at least one of six
        ' columns. For example, "abc  def" gives "%abc%" and, after LTrim, "%def%". "a b c" gives
        ' "%a%" and "%b c%". Without a space, one part is matched the same way.
        LookupStr = Replace(txtFind.Text, "'", "''")
        Dim str1 As String = ""
        Dim str2 As String = ""
        If Len(LookupStr) > 0 Then
            If Len(tmpStr) > 0 Then tmpStr = tmpStr & " and "
            If InStr(1, LookupStr, " ") > 0 Then
                str1 = Strings.Left(LookupStr, InStr(1, LookupStr, " ") - 1)
                str2 = LTrim(Strings.Right(LookupStr, Len(LookupStr) - Len(str1) - 1))
                str1 = "%" & str1 & "%"
                str2 = "%" & str2 & "%"
                tmpStr &= "((A.code like '" & str1 & "' or  A.shortname like '" & str1 & "' or A.invoice like '" & str1 & "' or A.ticketno like '" & str1 & "' or A.paymode like '" & str1 & "' or A.descn like '" & str1 & "')"
                tmpStr &= " and "
                tmpStr &= "(A.code like '" & str2 & "' or  A.shortname like '" & str2 & "' or A.invoice like '" & str2 & "' or A.ticketno like '" & str2 & "' or A.paymode like '" & str2 & "' or A.descn like '" & str2 & "'))"
            Else
                str1 = "%" & LookupStr & "%"
                tmpStr &= "(A.code like '" & str1 & "' or  A.shortname like '" & str1 & "' or A.invoice like '" & str1 & "' or A.ticketno like '" & str1 & "' or A.paymode like '" & str1 & "' or A.descn like '" & str1 & "')"
            End If
        End If
        Return tmpStr
    End Function
    ''' <summary>
    ''' Saves the new column order or width for the current view whenever the user moves or resizes
    ''' a column. Events raised while columns are being rebuilt are skipped through
    ''' ReadyChangeColumns.
    ''' </summary>
    Private Sub GV_ColumnsChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles GV.ColumnDisplayIndexChanged, GV.ColumnWidthChanged
        If ReadyChangeColumns = True Then ReSetColumnsSequence()
    End Sub

    ''' <summary>
    ''' Records the cell's original value, its position, and the row's seqid and client code. The
    ''' edit and double-click actions then work on the last cell entered.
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
    ''' <summary>
    ''' Opens the client record or the bill detail, depending on which column was entered last.
    ''' </summary>
    Private Sub GV_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GV.DoubleClick
        ShowBillDt()
    End Sub
    ''' <summary>
    ''' Display-only formatting. A numeric zero shows as blank, and non-zero numbers are rounded
    ''' according to how their FieldArr entry ends.
    ''' </summary>
    Private Sub GV_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles GV.CellFormatting
        Dim mCol As Integer = e.ColumnIndex
        '金额取小数点
        Dim DotLen As Integer = pub_DotLen
        Dim AmtDotLen As Integer = pub_AmtDotLen
        Dim PriceDotLen As Integer = pub_PriceDotLen
        Dim FirstStr As String
        Try
            FirstStr = e.Value & ""
            If IsNumeric(FirstStr) Then
                If Val(FirstStr) = 0 Then
                    e.Value = ""
                Else
                    '判断是否金额数据
                    If Strings.Right(UCase(FieldArr(mCol)), 3) = "AGE" Then
                        e.Value = Math.Round(e.Value, DotLen)
                    End If
                    If Strings.Right(UCase(FieldArr(mCol)), 6) = "ACCPAY" Then
                        e.Value = Math.Round(e.Value, AmtDotLen)
                    End If
                    If Strings.Right(UCase(FieldArr(mCol)), 8) = "ACCPAYED" Then
                        e.Value = Math.Round(e.Value, AmtDotLen)
                    End If
                    If Strings.Right(UCase(FieldArr(mCol)), 6) = "ACCBAL" Then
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
    ''' Takes the rows ticked in column 1, reads their values from column 0, and opens the payment
    ''' form through pub_tmpId after the user confirms.
    ''' </summary>
    Private Sub DealClientRec()
        '取当前的记录
        Dim clsObj As New clsCommon
        Dim RecStr As String = clsObj.GetGVSelection(GV, 1, 0)
        clsObj = Nothing
        If Len(RecStr) = 0 Then
            MsgBox("没有选择付款对象！")
            Exit Sub
        End If
        If MsgBox("确定付款处理吗？（注：选项中有多个客户，系统只处理第一个选项对应客户）", MsgBoxStyle.YesNo, "信息提示") = MsgBoxResult.No Then Exit Sub
        '显示出款对象选择窗体
        t_menu_File_add.Enabled = False
        pub_tmpId = RecStr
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
    ''' If the last cell entered was in the code or name column, the client form opens with the
    ''' client code. Otherwise the bill detail form opens with the row's seqid. pub_tmpId is emptied
    ''' afterwards so the next form does not inherit it.
    ''' </summary>
    Private Sub ShowBillDt()
        If CurrentColIndex = CodeColIdx Or CurrentColIndex = ShortNameColIdx Then
            pub_tmpId = ""
            pub_tmpOdrNo = CurrentCode
            frmClientAdd.ShowDialog()
        Else
            pub_tmpId = CurrentSeqId
            pub_tmpOdrNo = ""
            frmClientPayListDt.ShowDialog()
        End If
        pub_tmpId = ""
    End Sub
    Private Sub s_menu_close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles s_menu_close.Click
        Me.Dispose()
    End Sub
    Private Sub s_menu_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_search.Click
        CustSearchRecords()
    End Sub
    Private Sub t_menu_record_Search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Search.Click
        CustSearchRecords()
    End Sub
    ''' <summary>
    ''' Passes the current conditions to the search form through the shared pub_tmpDs, using the
    ''' same DataSet object as CustWhereDs.
    ''' </summary>
    Private Sub CustSearchRecords()
        pub_tmpId = "accclient"
        pub_IsSearchHeader = False
        pub_tmpDs = New DataSet
        pub_tmpDs = CustWhereDs
        frmCustSearch.ShowDialog()
        ' The search form must empty pub_tmpId to signal cancel. Any non-empty value, including
        ' "accclient" set above, is taken as confirmation and triggers a recount with the returned
        ' conditions.
        If Len(pub_tmpId) > 0 Then
            CustWhereDs = pub_tmpDs
            panFind.Visible = False
            GetPageCount()
        End If
    End Sub
    ''' <summary>
    ''' Each navigation handler changes mPage first, then updates the labels and menus, then fetches
    ''' that page. The record count is not queried again.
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
    ''' Steps back one page, with a floor of page 1.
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
    ''' Steps forward one page, capped at mPageCount.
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
    ''' <summary>
    ''' Jumps straight to the last page, so mPage takes mPageCount.
    ''' </summary>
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
    ''' Loads the report definitions for the given target and adds one entry per report under both
    ''' print menus.
    ''' </summary>
    Private Sub IniReportList(ByVal TargetName As String)
        Dim PubObject As New clsCommon
        Dim tmpDs As New DataSet
        tmpDs = PubObject.GetReportFileDs(TargetName)
        '刷新下拉菜单
        GenReportDropDownMenu(t_menu_record_Print, tmpDs)
        GenReportDropDownMenu(s_menu_print, tmpDs)
        PubObject = Nothing
        tmpDs = Nothing
    End Sub
    ''' <summary>
    ''' Creates one menu item per row, using the RptName column as its text. Every item shares
    ''' doReportMenuClick. Items are only ever added here, never removed.
    ''' </summary>
    Public Sub GenReportDropDownMenu(ByVal menu_name As ToolStripMenuItem, ByVal ds As DataSet)
        Dim m As Integer
        Dim rows As Integer
        Dim ReportName As String
        Dim mnuItem As ToolStripMenuItem
        Try
            If ds.Tables.Count > 0 Then
                rows = ds.Tables(0).Rows.Count - 1
                m = 0
                ReportName = ""
                For m = 0 To rows
                    ReportName = ds.Tables(0).Rows(m).Item("RptName") & ""
                    mnuItem = New ToolStripMenuItem(ReportName, Nothing, AddressOf doReportMenuClick)
                    menu_name.DropDownItems.Add(mnuItem)
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ds = Nothing
    End Sub
    ''' <summary>
    ''' The item's text is lower-cased and used as the report file name.
    ''' </summary>
    Private Sub doReportMenuClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim tmpStr As String = LCase(sender.ToString)
        PrintRecords(tmpStr)
    End Sub
    ''' <summary>
    ''' Runs the report procedure on a worker thread with either the panel WHERE text or the custom
    ''' conditions. The print menus stay disabled until Timer1_Tick sees the thread finish.
    ''' </summary>
    Private Sub PrintRecords(ByVal rptname As String)
        '首先释放线程
        Dim clsObj As New clsCommon
        PrintThreadId = clsObj.ReleaseThreadLine(PrintThreadId)
        '从线程池寻找可用线程
        Dim ThreadId As String = clsObj.GetEmptyThreadLine()
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        Dim procedureName As String = "Print_AccClient"
        Dim reportfilename As String = rptname

        Dim WhereStr As String = GetWhereStr()
        ' Table C is joined through the client's area code, so this condition is added ahead of
        ' the usual WHERE text.
        WhereStr = "B.areacode=C.code and " & WhereStr
        Dim PrintDs As New DataSet
        Dim WhereDsSubWhereStr As String = ""
        ' With custom conditions, the plain WHERE text is dropped. The dataset is passed together
        ' with the join conditions it needs.
        If CustWhereDs.Tables.Count > 0 Then
            WhereStr = ""
            PrintDs = CustWhereDs
            WhereDsSubWhereStr = "A.code=B.code and B.areacode=C.code "
        End If
        Try
            Dim clsObject As New clsPrintDataThread
            clsObject.m_procedureName = procedureName
            clsObject.m_whereStr = WhereStr
            clsObject.m_whereDs = PrintDs
            clsObject.m_WhereDsSubWhereStr = WhereDsSubWhereStr
            clsObject.m_reportfilename = reportfilename
            clsObject.m_ThreadId = ThreadId
            Dim PrintThread As New Threading.Thread(AddressOf clsObject.PrintData)
            PrintThreadId = ThreadId
            AddHandler clsObject.ProcessComplete_PrintData, AddressOf ProcessCompletePrint
            PrintThread.Start()
            t_menu_record_Print.Enabled = False
            s_menu_print.Enabled = False

            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub
    ''' <summary>
    ''' A result that starts with "N" is treated as an error and leaves pub_tmpDs empty. Otherwise
    ''' the data and report name are placed in the shared variables that frmShowReport reads when
    ''' Timer1_Tick opens it.
    ''' </summary>
    Private Sub ProcessCompletePrint(ByVal ErrStr As String, ByVal ds As DataSet, ByVal ReportFileName As String, ByVal ThreadId As Integer)
        If Strings.Left(ErrStr, 1) = "N" Then
            pub_tmpDs = New DataSet
            MsgBox(ErrStr.ToString)
        Else
            pub_tmpDs = New DataSet
            pub_tmpDs = ds
            pub_tmpRptName = ReportFileName
        End If
        ThreadIsBegin(ThreadId) = False
    End Sub
    ''' <summary>
    ''' Opens the report window once and clears the flag. Timer1_Tick sets the flag just before
    ''' calling this.
    ''' </summary>
    Private Sub PrintReport()
        If IsPrintRec Then
            Dim frmShow As New frmShowReport
            frmShow.Show()
            IsPrintRec = False
        End If
    End Sub
    '导航菜单
    Private Sub m_guide_recpay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_recpay.Click
        ' Opens the receivables and payables list as a separate, non-modal window.
        Dim frmRPList As New frmAccClientList
        frmRPList.Show()
    End Sub
    Private Sub m_guide_PaymentHis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_PaymentHis.Click

    End Sub
    Private Sub m_guide_AccRpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_AccRpt.Click

    End Sub
    '导出数据到EXCEL
    Private Sub t_menu_record_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Export.Click
        ExportRecords()
    End Sub
    Private Sub s_menu_export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_export.Click
        ExportRecords()
    End Sub
    ''' <summary>
    ''' Asks for a save path through pub_tmpValue, where empty means cancel, then exports every
    ''' matching row with the current view's columns on a worker thread.
    ''' </summary>
    Private Sub ExportRecords()
        Dim filename As String = ""
        pub_tmpValue = ""
        frmAskSavePath.ShowDialog()
        If Len(pub_tmpValue) = 0 Then Exit Sub
        Dim WhereStr As String
        Dim OrderStr As String
        '首先释放线程
        Dim clsObj As New clsCommon
        ExportThreadId = clsObj.ReleaseThreadLine(ExportThreadId)
        '从线程池寻找可用线程
        Dim ThreadId As String = clsObj.GetEmptyThreadLine()
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        clsObj = Nothing
        filename = pub_tmpValue

        OrderStr = "A.code,A.accdate"

        WhereStr = GetWhereStr()
        Try
            Dim clsObject As New clsExportDataThread
            clsObject.m_tbNameStr = "accclient as A,client as B"
            clsObject.m_whereStr = WhereStr
            clsObject.m_whereDs = CustWhereDs
            clsObject.m_SQLStr = ViewSQLStr
            clsObject.m_groupKey = ""
            ' Uses the same sort as the page query, so the exported rows come out in the order
            ' shown on screen.
            clsObject.m_orderKey = OrderStr
            clsObject.m_filename = filename
            clsObject.m_ThreadId = ThreadId
            clsObject.m_ExportDs = New DataSet
            Dim exportDsThread As New Threading.Thread(AddressOf clsObject.ExportDsToExcel)
            ExportThreadId = ThreadId
            AddHandler clsObject.ProcessComplete_ExportData, AddressOf ProcessComplete
            exportDsThread.Start()
            ' Both export menus stay disabled until Timer1_Tick sees the slot finish.
            t_menu_record_Export.Enabled = False
            s_menu_export.Enabled = False

            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub
    ''' <summary>
    ''' Shows the export result text whether it succeeded or failed, and frees the slot for
    ''' Timer1_Tick.
    ''' </summary>
    Private Sub ProcessComplete(ByVal ErrStr As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        MsgBox(ErrStr.ToString)
    End Sub
    '设置选择状态
    Private Sub t_menu_record_selAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_selAll.Click
        Dim clsObject As New clsCommon
        ' Ticks or clears column 1, the selection column, on every row.
        clsObject.SetGvSelection(GV, 1, True)
        clsObject = Nothing
    End Sub
    Private Sub t_menu_record_deSelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_deSelAll.Click
        Dim clsObject As New clsCommon
        clsObject.SetGvSelection(GV, 1, False)
        clsObject = Nothing
    End Sub
    '帮助
    Private Sub m_help_HelpTopic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_HelpTopic.Click
    End Sub

    Private Sub m_help_AboutJXC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_AboutJXC.Click
        Dim tmp As New frmAboutHR
        tmp.Show()
    End Sub

    Private Sub m_help_OnlineHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_OnlineHelp.Click
        ' Opens the online help page in the system's default handler.
        Call Process.Start("http://www.vendor.example")
    End Sub

    ''' <summary>
    ''' Disables everything that depends on data, then turns items back on according to the record
    ''' count and the current page. Rights are applied last, so they override the paging rules.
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

            ' On page 1, first and previous are disabled. On the last page, next and last are
            ' disabled. A single page disables all four.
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
        ' A 0 in the second rights position removes adding, and a 0 in the fourth removes print
        ' and export, whatever the record count.
        If CDbl(Mid(RightStr, 2, 1)) = 0 Then
            t_menu_File_add.Enabled = False
            s_menu_add.Enabled = False
        End If
        If CDbl(Mid(RightStr, 4, 1)) = 0 Then
            t_menu_record_Print.Enabled = False
            t_menu_record_Export.Enabled = False

            s_menu_print.Enabled = False
            s_menu_export.Enabled = False
        End If

    End Sub
    Private Sub txtDateFm_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateFm.GotFocus
        ' Shows the calendar next to the field that gained focus.
        GetDateValue(1)
    End Sub
    Private Sub txtDateFm_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateFm.Validated
        If Len(txtDateFm.Text) > 0 Then
            Dim clsObject As New clsCommon
            ' Rewrites the typed date into the format that GetDateFormat produces, before the text
            ' is used in a query.
            txtDateFm.Text = clsObject.GetDateFormat(txtDateFm.Text)
            clsObject = Nothing
        End If
    End Sub
    Private Sub txtDateTo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateTo.GotFocus
        GetDateValue(2)
    End Sub
    Private Sub txtDateTo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateTo.Validated
        If Len(txtDateTo.Text) > 0 Then
            Dim clsObject As New clsCommon
            txtDateTo.Text = clsObject.GetDateFormat(txtDateTo.Text)
            clsObject = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Places the calendar under the from-date box (position 1) or the to-date box, and remembers
    ''' which box should receive the picked date.
    ''' </summary>
    Private Sub GetDateValue(ByVal mDatePos As Integer)
        '显示日历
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
    Private Sub Calendar_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles Calendar.DateSelected
        If DatePos = 1 Then
            txtDateFm.Text = Calendar.SelectionStart.Date
        Else
            txtDateTo.Text = Calendar.SelectionStart.Date
        End If
        Calendar.Visible = False
    End Sub
    Private Sub Calendar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendar.MouseLeave
        ' Leaving the calendar with the mouse hides it without changing either date.
        Calendar.Visible = False
    End Sub
    Private Sub txtCustView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustView.GotFocus
        ' Loads the saved view list only on the first focus, or again after views have been
        ' edited.
        If Not IsGetCustView Then
            RefreshUserCustView()
        End If
    End Sub
    ''' <summary>
    ''' Changing to another view rebuilds the arrays, either built-in or saved, clears the binding
    ''' and reloads the current page. Column-save events are suspended until DealGridList finishes.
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
                    GetGridList()
                End If
            Else
                ' An empty choice is not allowed, so the box goes back to the current view name.
                txtCustView.Text = CustViewName
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Applies the user's saved default view for the table, if one exists, and loads a page with
    ''' it. If none exists, the built-in view from GetDefaultView stays.
    ''' </summary>
    Private Sub getDefaultCustView(ByVal tableid As String)
        Try
            Dim clsObject As New clsCommon
            Dim ViewName As String = clsObject.GetDefaultCustViewName(tableid, True)
            clsObject = Nothing
            If Len(ViewName) > 0 Then
                txtCustView.Text = ViewName
                CustViewName = ViewName
                ResetCustView()
                GV.DataSource = Nothing
                GetGridList()
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Loads a saved view's select list, then copies the shared column arrays from position 3 on.
    ''' Positions 0 to 2 are the fixed leading columns, and their sizes and the selection column's
    ''' alignment are set here.
    ''' </summary>
    Private Sub ResetCustView()
        Try
            IsReset = True
            Dim clsCommon As New clsCommon
            ViewSQLStr = clsCommon.GetCustViewSQLStr(CustViewName, 3)
            '从数组中读取共用的视图属性
            Dim myMaxId As Integer = pub_tmpWidthArr.Length - 1
            ReDim FieldArr(myMaxId)
            ReDim WidthArr(myMaxId)
            ReDim AlignArr(myMaxId)
            Dim m As Integer = 0
            WidthArr(0) = 50
            WidthArr(1) = 30
            WidthArr(2) = 5 ' seq: the column's minimum width, which .NET gives it in place of an empty one
            AlignArr(1) = DataGridViewContentAlignment.MiddleCenter
            For m = 3 To myMaxId
                FieldArr(m) = pub_tmpFieldArr(m)
                WidthArr(m) = pub_tmpWidthArr(m)
                AlignArr(m) = pub_tmpAlignArr(m)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the view manager for this table. Afterwards the view list is reloaded and focus
    ''' returns to the view box so a changed view can be picked.
    ''' </summary>
    Private Sub picSelCustView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSelCustView.Click
        pub_tmpValue = "accclient"
        pub_tmpId = "0"
        frmCustView.ShowDialog()
        IsGetCustView = False
        RefreshUserCustView()
        txtCustView.Focus()
    End Sub
    ''' <summary>
    ''' Fills the view box with the user's saved views for this table, then appends the built-in
    ''' default name as the last entry.
    ''' </summary>
    Private Sub RefreshUserCustView()
        Dim clsObject As New clsProcessTree
        clsObject.AssignComBomList("custview", "viewname as descn", "viewtable='accclient' and isfilterheader=0", "seqid", txtCustView, txtCustView.Text)
        txtCustView.Items.Add(dftCustViewName)
        IsGetCustView = True
        clsObject = Nothing
    End Sub
    ''' <summary>
    ''' Saves GV's current column order and widths under the selected view on a worker thread.
    ''' Further column events are ignored until the completion handler runs.
    ''' </summary>
    Private Sub ReSetColumnsSequence()
        ReadyChangeColumns = False
        Dim clsObject As New clsProcessGridViewColumns
        clsObject.m_ViewName = txtCustView.Text
        clsObject.m_ViewTable = "accclient"
        clsObject.m_GridView = GV
        clsObject.m_UserId = mUserId
        clsObject.m_Password = mPassword
        Dim procThread As New Threading.Thread(AddressOf clsObject.SetColumnsSequence)
        AddHandler clsObject.ProcessComplete_GridviewColumns, AddressOf ProcessCompleteGridviewColumns
        procThread.Start()
    End Sub
    ''' <summary>
    ''' Reports any save failure, then lets column changes be recorded again.
    ''' </summary>
    Private Sub ProcessCompleteGridviewColumns(ByVal ErrStr As String)
        If ErrStr <> "OK" Then
            MsgBox(ErrStr)
        End If
        ReadyChangeColumns = True
    End Sub

    ''' <summary>
    ''' Runs on the UI thread and checks each pending request. For a finished slot, it takes the
    ''' dataset, resets and unlocks the slot, clears the id, and then calls the matching Deal
    ''' routine, which may start new requests.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        '取分页记录统计数
        If Len(PageCountThreadId) > 0 Then
            picProgress.Visible = True
            If Not ThreadIsBegin(PageCountThreadId) Then
                If PageCountThreadId > "" Then
                    tmpDs = ThreadDs(PageCountThreadId)
                    ThreadDs(PageCountThreadId) = New DataSet
                    ThreadIsLock(PageCountThreadId) = False
                    ' The id is cleared before DealPageCount runs, so a later request started from
                    ' there cannot be confused with this one.
                    PageCountThreadId = ""
                    DealPageCount(tmpDs)
                End If
            End If
        End If

        '取分页数据
        If Len(OrderDtThreadId) > 0 Then
            picProgress.Visible = True
            If Not ThreadIsBegin(OrderDtThreadId) Then
                If OrderDtThreadId > "" Then
                    tmpDs = ThreadDs(OrderDtThreadId)
                    ThreadDs(OrderDtThreadId) = New DataSet
                    ThreadIsLock(OrderDtThreadId) = False
                    OrderDtThreadId = ""
                    DealGridList(tmpDs)
                End If
            End If

        End If
        If Len(SumThreadId) > 0 Then
            picProgress.Visible = True
            If Not ThreadIsBegin(SumThreadId) Then
                If SumThreadId > "" Then
                    tmpDs = ThreadDs(SumThreadId)
                    ThreadDs(SumThreadId) = New DataSet
                    ThreadIsLock(SumThreadId) = False
                    SumThreadId = ""
                    DealSumAmount(tmpDs)
                End If
            End If
        End If

        ' Export leaves no dataset to process, so finishing only frees the slot and re-enables the
        ' export menus.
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
                ' The report window opens only if the print worker returned at least one row and
                ' no report is already being shown.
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

        ' Polling and the progress picture stop only when all five request ids are empty.
        If Len(PageCountThreadId) = 0 And Len(OrderDtThreadId) = 0 And Len(SumThreadId) = 0 And Len(ExportThreadId) = 0 And Len(PrintThreadId) = 0 Then
            Timer1.Enabled = False
            picProgress.Visible = False
        End If
    End Sub
    Private Sub GV_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.CellContentClick
    End Sub
End Class
