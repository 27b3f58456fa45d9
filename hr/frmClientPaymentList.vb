Imports System.Threading
''' <summary>
''' Lists rows of accclienthis joined to client by code, one page at a time. Each query runs on its
''' own worker thread and only reports completion. Timer1_Tick polls the shared per-thread slots and
''' passes finished results to the matching Deal method on the form's thread. So every Get method
''' just starts work, and its results are applied later.
''' </summary>
Public Class frmClientPaymentList
    ''' <summary>
    ''' The current page number, starting at 1. CountPageSize resets it to 1 after every recount,
    ''' and the navigation handlers clamp it to between 1 and mPageCount.
    ''' </summary>
    Private mPage As Integer = 1
    Private mPageSize As Integer = 40
    ''' <summary>
    ''' Stays 0 when the count query returns no rows. SetMenuStatus then disables all navigation.
    ''' </summary>
    Private mPageCount As Integer = 0
    Private mTotRec As Integer = 0
    ''' <summary>
    ''' OldPage and IsGoOldPage let an approve or delete refresh return to the page the user was on.
    ''' DealPageCount restores OldPage only if it still exists after the recount, then clears both.
    ''' </summary>
    Private OldPage As Integer = 0
    Private IsGoOldPage As Boolean = False
    ''' <summary>
    ''' Set once the view list has been loaded, so focusing the view box does not query it again.
    ''' picSelCustView_Click clears it after the view editor closes.
    ''' </summary>
    Private IsGetCustView As Boolean = False
    Private CustViewName As String = ""
    ''' <summary>
    ''' Updated only at the end of DealGridList. Reselecting the view that is already shown
    ''' therefore triggers no reload.
    ''' </summary>
    Private OldCustViewName As String = ""
    Private dftCustViewName As String = "默认视图"
    ''' <summary>
    ''' The select list sent to the paging and export workers. It is replaced by GetDefaultView or
    ''' ResetCustView when the view changes.
    ''' </summary>
    Private ViewSQLStr As String = ""
    Private tmpDs As New DataSet
    ''' <summary>
    ''' A permission string read one character at a time. Position 2 gates grid editing, 3 delete, 4
    ''' print and export, and 5 approve. A "0" in a position turns that feature off.
    ''' </summary>
    Private RightStr As String = ""

    ''' <summary>
    ''' Indexed by grid column position. GV_CellFormatting uses FieldArr to pick which columns to
    ''' round, and DealGridList applies the width and alignment arrays.
    ''' </summary>
    Private FieldArr() As String
    Private AlignArr() As String
    Private WidthArr() As String
    ''' <summary>
    ''' When true, the next DealGridList applies widths, alignments and read-only flags once, then
    ''' clears it.
    ''' </summary>
    Private IsReset As Boolean = True
    ''' <summary>
    ''' False until Load has filled its controls. This keeps txtPerPage and txtGo handlers from
    ''' firing queries while defaults are being set.
    ''' </summary>
    Private IsReady As Boolean = False
    ''' <summary>
    ''' Guards GV_ColumnsChanged. It is off while the grid is rebinding or a layout save is running,
    ''' so those column changes are not saved as user edits.
    ''' </summary>
    Private ReadyChangeColumns As Boolean = False
    ''' <summary>
    ''' When this holds any table, the form is in advanced-search mode. GetWhereStr then returns
    ''' only the join, and the dataset itself carries the conditions to the workers.
    ''' </summary>
    Private CustWhereDs As New DataSet
    Private OldValue As String = ""

    ''' <summary>
    ''' Filled by GV_CellEnter. ShowBillDt uses these to decide what to open and with which key.
    ''' </summary>
    Private CurrentRowIndex As Integer = 0
    Private CurrentColIndex As Integer = 0
    Private CurrentSeqId As String = ""
    Private CurrentCode As String = ""

    ''' <summary>
    ''' Each holds the slot id of an outstanding worker, or an empty string when none is running.
    ''' Timer1_Tick checks every non-empty one and stops itself once all six are empty.
    ''' </summary>
    Private ApproveThreadId As String = ""
    Private PageCountThreadId As String = ""
    Private OrderDtThreadId As String = ""
    Private SumThreadId As String = ""
    Private PrintThreadId As String = ""
    Private ExportThreadId As String = ""
    ''' <summary>
    ''' Set when a print result is ready. It keeps the tick from opening a second report window for
    ''' the same result.
    ''' </summary>
    Private IsPrintRec As Boolean = False

    ''' <summary>
    ''' Copied from the shared login values when the form is created. They are passed to the delete
    ''' service and to the column-layout saver.
    ''' </summary>
    Dim mUserId As String = pub_UserName
    Dim mPassword As String = pub_Password
    ''' <summary>
    ''' 1 means the calendar is filling the from-date box; any other value means the to-date box.
    ''' </summary>
    Dim DatePos As Integer = 1
    ''' <summary>
    ''' Grid column positions for the row id, client code and short name. Only GetDefaultView
    ''' assigns them, so custom views keep 0, 8 and 9.
    ''' </summary>
    Dim SeqidColidx As Integer = 0
    Dim CodeColIdx As Integer = 0
    Dim ShortNameColIdx As Integer = 0

    Private Sub frmClientPaymentList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim lc As New clsLoginChecking
        ' An empty rights string means the user has no access to this list. The form disposes
        ' itself before any control is filled.
        RightStr = lc.GetUserRight("recpay", True)
        If Len(RightStr) = 0 Then
            Me.Dispose()
            Exit Sub
        End If
        lc = Nothing

        ' The first entry means no filter. GetWhereStr matches the other two by their exact text
        ' to add a nonzero-amount condition.
        txtBillType.Items.Add("所有记录")
        txtBillType.Items.Add("收款记录")
        txtBillType.Items.Add("付款记录")
        txtBillType.Text = "所有记录"

        ' Subtracting (day - 1) days gives the first of the current month. On the 17th, for
        ' example, it adds -16 days.
        txtDateFm.Text = DateTime.Now.Date.AddDays(1 - System.DateTime.Now.Day)
        txtDateTo.Text = DateTime.Now.Date

        txtPerPage.Items.Add("30")
        txtPerPage.Items.Add("40")
        txtPerPage.Items.Add("60")
        txtPerPage.Items.Add("80")
        ' Set while IsReady is still false, so the SelectedIndexChanged handler does not start a
        ' count here.
        txtPerPage.Text = 40

        GetDefaultView()
        CustViewName = dftCustViewName
        OldCustViewName = dftCustViewName
        txtCustView.Items.Add(CustViewName)
        txtCustView.Text = CustViewName

        ' Set before the report menus and stored views are loaded. A default custom view found by
        ' getDefaultCustView can then start a grid load straight away.
        IsReady = True
        IniReportList("accclienthis")
        getDefaultCustView("accclienthis")
        ' The first count also triggers the first grid page and the totals, through DealPageCount.
        GetPageCount()
    End Sub

    ''' <summary>
    ''' Restores the built-in column set: select list, field map, widths and alignments. It also
    ''' clears the grid so the next bind rebuilds its columns.
    ''' </summary>
    Private Sub GetDefaultView()
        Try
            ' The aliases become grid column headers. FieldArr places three entries ahead of these
            ' eleven columns: the id, a selection column and a sequence column. These line up with
            ' grid columns 0 to 2, which DealGridList and GV_CellEnter treat that way.
            ViewSQLStr = "convert(nvarchar(10),A.accdate,120) as '发生日期', " & _
                        "A.formnumber as '凭证单号', " & _
                        "A.accpay as '应付金额', " & _
                        "A.accrec as '应收金额', " & _
                        "A.insuamount as '对充金额', " & _
                        "A.code as '客户编号', " & _
                        "B.shortname as '往来客户', " & _
                        "A.accuser as '操作员', " & _
                        "A.remk as '备注', " & _
                        "A.appdate as '批核日期', " & _
                        "A.appuser as '批核人'"
            ReDim FieldArr(14)
            FieldArr(0) = "A.seqid"
            FieldArr(1) = "selitem"
            FieldArr(2) = "seq"
            FieldArr(3) = "A.accdate"
            FieldArr(4) = "A.formnumber"
            FieldArr(5) = "A.accpay"
            FieldArr(6) = "A.accrec"
            FieldArr(7) = "A.insuamount"
            FieldArr(8) = "A.code"
            FieldArr(9) = "B.shortname"
            FieldArr(10) = "A.accuser"
            FieldArr(11) = "A.remk"
            FieldArr(12) = "A.appdate"
            FieldArr(13) = "A.appuser"
            ' These must match the FieldArr positions of A.seqid, A.code and B.shortname.
            ' ShowBillDt and GV_CellEnter read cells by these indexes.
            SeqidColidx = 0
            CodeColIdx = 8
            ShortNameColIdx = 9
            ReDim AlignArr(13)
            AlignArr(0) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(1) = DataGridViewContentAlignment.MiddleCenter
            AlignArr(2) = DataGridViewContentAlignment.MiddleCenter
            AlignArr(3) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(4) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(5) = DataGridViewContentAlignment.MiddleRight
            AlignArr(6) = DataGridViewContentAlignment.MiddleRight
            AlignArr(7) = DataGridViewContentAlignment.MiddleRight
            AlignArr(8) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(9) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(10) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(11) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(12) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(13) = DataGridViewContentAlignment.MiddleLeft

            ReDim WidthArr(13)
            ' Column 0 holds the row id, which DealGridList hides, so its width hardly matters.
            WidthArr(0) = 5
            WidthArr(1) = 40
            WidthArr(2) = 40
            WidthArr(3) = 78
            WidthArr(4) = 80
            WidthArr(5) = 80
            WidthArr(6) = 80
            WidthArr(7) = 80
            WidthArr(8) = 80
            WidthArr(9) = 120
            WidthArr(10) = 80
            WidthArr(11) = 150
            WidthArr(12) = 78
            WidthArr(13) = 80

            ' Together with clearing DataSource, this makes the next DealGridList rebuild the
            ' columns and reapply this layout.
            IsReset = True

            GV.DataSource = Nothing

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Changing the page size changes the page count, so a full recount runs rather than just a
    ''' page reload.
    ''' </summary>
    Private Sub txtPerPage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPerPage.SelectedIndexChanged
        If Not IsReady Then Exit Sub

        If Len(txtPerPage.Text) > 0 Then
            mPageSize = txtPerPage.Text
            GetPageCount()
        End If
    End Sub

    ''' <summary>
    ''' Typed values are cleaned when the box loses focus. For example, "-25.6" rounds to -26 and is
    ''' stored as 26. A value that rounds to 0, such as "0.4", is replaced by the previous size.
    ''' </summary>
    Private Sub txtPerPage_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPerPage.Validated
        If Not IsNumeric(txtPerPage.Text) Then
            txtPerPage.Text = mPageSize
        End If
        If Len(txtPerPage.Text) > 0 AndAlso Math.Round(Val(txtPerPage.Text), 0) <> 0 Then
            If txtPerPage.Text <> mPageSize Then
                mPageSize = Math.Abs(Math.Round(Val(txtPerPage.Text), 0))
                txtPerPage.Text = mPageSize
                GetPageCount()
            End If
        Else
            txtPerPage.Text = mPageSize
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the page list 1..mPageCount each time the box gains focus, because the page count
    ''' may have changed since the last visit. The typed page is kept only if it is still in range.
    ''' </summary>
    Private Sub txtGo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGo.GotFocus
        If mPageCount > 0 Then
            If Len(txtGo.Text) > 0 AndAlso IsNumeric(txtGo.Text) Then
                OldPage = CInt(txtGo.Text)
            End If
            txtGo.Items.Clear()
            Dim I As Integer = 0
            For I = 1 To mPageCount
                txtGo.Items.Add(I)
            Next I
            If OldPage > 0 And OldPage <= mPageCount Then
                txtGo.Text = OldPage
            End If
            OldPage = 0
        End If
    End Sub

    ''' <summary>
    ''' Jumping to a page reloads only that page; the record count is not recomputed.
    ''' </summary>
    Private Sub txtGo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGo.SelectedIndexChanged
        If Not IsReady Then Exit Sub

        If Len(txtGo.Text) > 0 AndAlso txtGo.Text <> mPage Then
            mPage = txtGo.Text
            GetGridList()
            GetPageStatus()
        End If
    End Sub

    ''' <summary>
    ''' Starts the record count for the current filter. A previous count still in flight has its
    ''' slot released first, so only the newest count is collected.
    ''' </summary>
    Private Sub GetPageCount()
        Dim cmd As New clsCommon
        PageCountThreadId = cmd.ReleaseThreadLine(PageCountThreadId)
        Dim ThreadId As String = cmd.GetEmptyThreadLine()
        ' An empty id means every shared worker slot is busy. Nothing is started, and the user is
        ' asked to retry.
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        cmd = Nothing
        ' Both tables are listed here, but the join condition A.code=B.code always comes from
        ' GetWhereStr.
        Dim tbname As String = "accclienthis as A,client as B"
        Dim SQLStr As String = "count(*) as totrec"
        Dim WhereStr As String = GetWhereStr()

        Dim ds As New DataSet
        Try
            Dim cmdata As New clsCommonDataSet
            cmdata.m_tbNameStr = tbname
            cmdata.m_whereStr = WhereStr
            cmdata.m_whereDs = CustWhereDs
            cmdata.m_SQLStr = SQLStr
            cmdata.m_orderKey = ""
            cmdata.m_ThreadId = ThreadId
            Dim cmThread As New Thread(AddressOf cmdata.ProcessGetSQLDatasetWithCustWhereDs)
            PageCountThreadId = ThreadId
            AddHandler cmdata.ProcessComplete_GetSQLDataSetWithCustWhereDs, AddressOf ProcessCompleteGetPageCount
            cmThread.Start()
            ' The timer is what notices the worker has finished; without it, DealPageCount would
            ' never run.
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try

    End Sub

    ''' <summary>
    ''' Completion handlers only mark the slot as finished and report failures. The dataset stays in
    ''' the slot until Timer1_Tick takes it.
    ''' </summary>
    Private Sub ProcessCompleteGetPageCount(ByVal Success As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        If Success.ToString <> "OK" Then
            MsgBox(Success.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Applies the count, restores the remembered page when requested, and then starts the page
    ''' load and the totals for the same filter.
    ''' </summary>
    Private Sub DealPageCount(ByVal ds As DataSet)
        If ds.Tables.Count > 0 Then
            mTotRec = ds.Tables(0).Rows(0).Item("totrec")
        Else
            mTotRec = 0
            MsgBox("出错啦！无法返回表!")
        End If
        ' CountPageSize sets mPage back to 1. The remembered page is restored after it, not
        ' before.
        CountPageSize()
        If IsGoOldPage Then
            IsGoOldPage = False
            ' If a delete shrinks five pages to four, OldPage 5 fails this test and the view stays
            ' on page 1.
            If OldPage <= mPageCount Then
                mPage = OldPage
            End If
            GetPageStatus()
        End If
        OldPage = 0
        ' Loading the grid and the sums only after the count keeps mPage within the new page
        ' range.
        GetGridList()
        SumAmount()
    End Sub

    ''' <summary>
    ''' Starts the sum of payable, receivable and offset amounts over the whole filter, not just the
    ''' shown page. It uses the same slot handling as GetPageCount.
    ''' </summary>
    Private Sub SumAmount()
        Dim cmd As New clsCommon
        SumThreadId = cmd.ReleaseThreadLine(SumThreadId)
        Dim ThreadId As String = cmd.GetEmptyThreadLine()
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        cmd = Nothing
        Dim tbname As String = "accclienthis as A,client as B"
        Dim SQLStr As String = "sum(A.accpay) as totaccpay,sum(A.accrec) as totaccrec,sum(A.insuamount) as totinsuamount"
        Dim WhereStr As String = GetWhereStr()

        Dim ds As New DataSet
        Try
            Dim cmdata As New clsCommonDataSet
            cmdata.m_tbNameStr = tbname
            cmdata.m_whereStr = WhereStr
            cmdata.m_whereDs = CustWhereDs
            cmdata.m_SQLStr = SQLStr
            cmdata.m_orderKey = ""
            cmdata.m_ThreadId = ThreadId
            Dim cmThread As New Thread(AddressOf cmdata.ProcessGetSQLDatasetWithCustWhereDs)
            SumThreadId = ThreadId
            AddHandler cmdata.ProcessComplete_GetSQLDataSetWithCustWhereDs, AddressOf ProcessCompleteSumAmount
            cmThread.Start()
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    Private Sub ProcessCompleteSumAmount(ByVal Success As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        If Success.ToString <> "OK" Then
            MsgBox(Success.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Writes the three totals rounded to the amount precision. An empty result table leaves the
    ''' previous totals on screen.
    ''' </summary>
    Private Sub DealSumAmount(ByVal ds As DataSet)
        Dim mDotLen As Integer = pub_DotLen
        Dim mAmtDot As Integer = pub_AmtDotLen
        Try
            If ds.Tables.Count > 0 Then
                If ds.Tables(0).Rows.Count > 0 Then
                    ' Appending "" turns a DBNull sum, which happens when no rows match, into an
                    ' empty string. Val then reads that as 0.
                    txtTotAccRec.Text = Math.Round(Val(ds.Tables(0).Rows(0).Item("totaccrec") & ""), mAmtDot)
                    txtTotAccPay.Text = Math.Round(Val(ds.Tables(0).Rows(0).Item("totaccpay") & ""), mAmtDot)
                    txtTotInsuAmount.Text = Math.Round(Val(ds.Tables(0).Rows(0).Item("totinsuamount") & ""), mAmtDot)
                End If
            Else
                MsgBox("出错啦！无法进行统计总数!")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Computes the page count as a ceiling. With 85 records and 40 per page, 85/40 = 2.125, Fix
    ''' gives 2, and 2.125 &gt; 2 makes it 3. With 80 records the quotient equals 2, so it stays 2.
    ''' </summary>
    Private Sub CountPageSize()
        mPage = 1
        mPageCount = 0
        txtGo.Text = ""
        lblPage.Text = ""
        lblTotPage.Text = ""
        lblTotRec.Text = ""
        If mTotRec > 0 Then
            Dim tmpMod As Integer = Fix(mTotRec / mPageSize)
            If (mTotRec / mPageSize) > tmpMod Then
                tmpMod = tmpMod + 1
            End If
            mPageCount = tmpMod
        End If
        GetPageStatus()
    End Sub

    ''' <summary>
    ''' Refreshes the page labels and the go-to box, then recomputes which menus are enabled, since
    ''' these depend on mPage and mPageCount.
    ''' </summary>
    Private Sub GetPageStatus()
        lblPage.Text = mPage & "页"
        txtGo.Text = mPage
        lblTotPage.Text = mPageCount & "页"
        lblTotRec.Text = mTotRec & "张账单"
        SetMenuStatus()
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' Discards any advanced-search conditions so the quick-filter fields on the form apply
        ' again.
        CustWhereDs = New DataSet
        GetPageCount()

    End Sub

    Private Sub btnFindSwitch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindSwitch.Click
        panFind.Visible = True
    End Sub

    ''' <summary>
    ''' Starts loading one page of rows, ordered by client code then date. Any earlier page load
    ''' still pending has its slot released, so only the latest page request is displayed.
    ''' </summary>
    Private Sub GetGridList()
        Dim cmd As New clsCommon
        OrderDtThreadId = cmd.ReleaseThreadLine(OrderDtThreadId)
        Dim ThreadId As String = cmd.GetEmptyThreadLine()
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        cmd = Nothing
        ' Hides the quick-filter panel in advanced-search mode, because its fields are ignored
        ' there.
        If CustWhereDs.Tables.Count > 0 Then
            panFind.Visible = False
        End If
        ' The old row id would not match the new rows, so it is cleared until a cell is entered
        ' again.
        CurrentSeqId = ""
        ' Column events raised while the new data binds must not be saved as user layout changes.
        ' DealGridList turns this back on.
        ReadyChangeColumns = False
        Dim tbname As String = "accclienthis as A,client as B"
        Dim WhereStr As String = GetWhereStr()
        Dim OrderKey As String = "A.code,A.accdate"
        Dim ds As New DataSet
        Try
            Dim cmdata As New clsProcessPageSizeDataSet
            cmdata.m_tbNameStr = tbname
            cmdata.m_whereStr = WhereStr
            cmdata.m_whereDs = CustWhereDs
            cmdata.m_ViewSQLStr = ViewSQLStr
            cmdata.m_orderKey = OrderKey
            cmdata.m_Page = mPage.ToString
            cmdata.m_PageSize = mPageSize.ToString
            cmdata.m_ThreadId = ThreadId
            Dim cmThread As New Thread(AddressOf cmdata.ProcessGetPageDataset_SeqId)
            OrderDtThreadId = ThreadId
            AddHandler cmdata.ProcessComplete_GetPageDataSet_SeqId, AddressOf ProcessCompleteGridList
            cmThread.Start()
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    Private Sub ProcessCompleteGridList(ByVal Success As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        If Success.ToString <> "OK" Then
            MsgBox(Success.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Binds the page returned by the worker and hides the id column. When IsReset is set, it also
    ''' applies the current view's widths and alignments.
    ''' </summary>
    Private Sub DealGridList(ByVal ds As DataSet)
        If ds.Tables.Count > 0 Then
            GV.DataSource = ds.Tables(0)
            GV.AllowUserToAddRows = False
            GV.Columns(0).Visible = False
            ' A "0" in rights position 2 makes the whole grid read-only, including the selection
            ' column.
            If Mid(RightStr, 2, 1) = 0 Then
                GV.ReadOnly = True
            End If
            ' The loop runs over AlignArr's length, so every column up to that index must exist in
            ' the bound table.
            If IsReset Then
                IsReset = False
                Dim I As Integer = 0
                For I = 0 To AlignArr.Length - 1
                    GV.Columns(I).DefaultCellStyle.Alignment = AlignArr(I)
                    GV.Columns(I).Width = WidthArr(I)
                    ' Column 1 is the selection column and stays editable, so rows can be ticked
                    ' for approve or delete.
                    If I <> 1 Then
                        GV.Columns(I).ReadOnly = True
                    End If
                Next I
            End If
        Else
            MsgBox("无法返回数据表信息", MsgBoxStyle.Question, "信息提示")
        End If
        ds = Nothing
        ' Marks this view as loaded, so choosing it again in txtCustView does not reload.
        OldCustViewName = CustViewName
        ReadyChangeColumns = True
    End Sub

    ''' <summary>
    ''' Builds the SQL filter text from the quick-filter fields. Single quotes in user input are
    ''' doubled before being placed inside quoted literals. In advanced-search mode only the join is
    ''' returned.
    ''' </summary>
    Public Function GetWhereStr() As String
        Dim WhereStr As String = "A.code=B.code"
        If CustWhereDs.Tables.Count > 0 Then
            Return WhereStr
        End If
        Dim FieldName As String = ""

        FieldName = "A.accdate"
        ' With both dates it uses BETWEEN, which includes both ends. With only one date it uses a
        ' single >= or <= bound. With neither, there is no date condition.
        If Len(txtDateFm.Text) > 0 And Len(txtDateTo.Text) > 0 Then
            If Len(WhereStr) > 0 Then
                WhereStr = WhereStr & " and "
            End If
            WhereStr = WhereStr & "" & FieldName & " between '" & Replace(txtDateFm.Text, "'", "''") & "' and '" & Replace(txtDateTo.Text, "'", "''") & "'"
        Else
            If Len(txtDateFm.Text) > 0 Then
                If Len(WhereStr) > 0 Then
                    WhereStr = WhereStr & " and "
                End If
                WhereStr = WhereStr & "" & FieldName & ">='" & Replace(txtDateFm.Text, "'", "''") & "'"
            End If
            If Len(txtDateTo.Text) > 0 Then
                If Len(WhereStr) > 0 Then
                    WhereStr = WhereStr & " and "
                End If
                WhereStr = WhereStr & "" & FieldName & "<='" & Replace(txtDateTo.Text, "'", "''") & "'"
            End If
        End If

        Dim BillType As String = txtBillType.Text
        ' The receipt filter keeps rows with a nonzero A.accrec, and the payment filter keeps rows
        ' with a nonzero A.accpay. Any other text adds nothing.
        Select Case BillType
            Case "收款记录"
                If Len(WhereStr) > 0 Then
                    WhereStr = WhereStr & " and "
                End If
                WhereStr = WhereStr & "A.accrec<>0"
            Case "付款记录"
                If Len(WhereStr) > 0 Then
                    WhereStr = WhereStr & " and "
                End If
                WhereStr = WhereStr & "A.accpay<>0"
        End Select

        Dim SearchKey As String = ""
        SearchKey = Replace(txtShortName.Text, "'", "''")
        If Len(SearchKey) > 0 Then
            Dim SearchShortName As String = "%" & SearchKey & "%"
            If Len(WhereStr) > 0 Then
                WhereStr = WhereStr & " and "
            End If
            ' The client box matches either an exact client code or any short name containing the
            ' text.
            WhereStr = WhereStr & "(A.code='" & SearchKey & "' or B.shortname like '" & SearchShortName & "')"
        End If

        SearchKey = Replace(txtFind.Text, "'", "''")
        Dim SearchKeyFm As String = ""
        Dim SearchKeyTo As String = ""
        If Len(SearchKey) > 0 Then
            If Len(WhereStr) > 0 Then
                WhereStr = WhereStr & " and "
            End If
            ' A space splits the free-text search into two terms that must both match, each in any
            ' of four columns. For example, "ab  cd" gives "%ab%" and, after LTrim, "%cd%".
            ' Without a space, one term is matched in the same four columns.
            If InStr(1, SearchKey, " ") > 0 Then
                SearchKeyFm = Microsoft.VisualBasic.Left(SearchKey, InStr(1, SearchKey, " ") - 1)
                SearchKeyTo = LTrim(Microsoft.VisualBasic.Right(SearchKey, Len(SearchKey) - Len(SearchKeyFm) - 1))
                SearchKeyFm = "%" & SearchKeyFm & "%"
                SearchKeyTo = "%" & SearchKeyTo & "%"
                WhereStr = WhereStr & "((A.code like '" & SearchKeyFm & "' or " & _
                            " B.shortname like '" & SearchKeyFm & "' or " & _
                            "A.formnumber like '" & SearchKeyFm & "' or " & _
                            "A.paymode like '" & SearchKeyFm & "')"
                WhereStr = WhereStr & " and "
                WhereStr = WhereStr & "(A.code like '" & SearchKeyTo & "' or " & _
                            " B.shortname like '" & SearchKeyTo & "' or " & _
                            "A.formnumber like '" & SearchKeyTo & "' or " & _
                            "A.paymode like '" & SearchKeyTo & "'))"
            Else
                SearchKeyFm = "%" & SearchKey & "%"
                WhereStr = WhereStr & "(A.code like '" & SearchKeyFm & "' or " & _
                            " B.shortname like '" & SearchKeyFm & "' or " & _
                            "A.formnumber like '" & SearchKeyFm & "' or " & _
                            "A.paymode like '" & SearchKeyFm & "')"
            End If
        End If
        Return WhereStr
    End Function

    ''' <summary>
    ''' Saves the user's column order and width changes for the current view, but only when no bind
    ''' or earlier save is in progress.
    ''' </summary>
    Private Sub GV_ColumnsChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles GV.ColumnDisplayIndexChanged, GV.ColumnWidthChanged
        If ReadyChangeColumns = True Then ReSetColumnsSequence()
    End Sub

    ''' <summary>
    ''' Records the cell the user entered, plus the row id and client code from the fixed column
    ''' indexes. ShowBillDt relies on these values.
    ''' </summary>
    Private Sub GV_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.CellEnter
        Try
            OldValue = GV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString
            CurrentRowIndex = e.RowIndex.ToString
            CurrentColIndex = e.ColumnIndex.ToString

            CurrentSeqId = GV.Rows(CurrentRowIndex).Cells(SeqidColidx).Value.ToString
            CurrentCode = GV.Rows(CurrentRowIndex).Cells(CodeColIdx).Value.ToString
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    Private Sub GV_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GV.DoubleClick
        ShowBillDt()
    End Sub

    ''' <summary>
    ''' Display-only formatting. Numeric zero is shown as blank, and columns whose FieldArr name
    ''' ends in ACCPAY, ACCREC or AMOUNT are rounded to the amount precision. So A.insuamount is
    ''' rounded too. Any error leaves the cell as bound.
    ''' </summary>
    Private Sub GV_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles GV.CellFormatting
        Dim SelCol As Integer = e.ColumnIndex
        Dim mDotLen As Integer = pub_DotLen
        Dim mAmtDot As Integer = pub_AmtDotLen
        Dim mPriceDot As Integer = pub_PriceDotLen
        Dim tmpValue As String
        Try
            tmpValue = e.Value & ""
            If IsNumeric(tmpValue) Then
                If Val(tmpValue) = 0 Then
                    e.Value = ""
                Else
                    If Microsoft.VisualBasic.Right(UCase(FieldArr(SelCol)), 6) = "ACCPAY" Then
                        e.Value = Math.Round(e.Value, mAmtDot)
                    End If
                    If Microsoft.VisualBasic.Right(UCase(FieldArr(SelCol)), 6) = "ACCREC" Then
                        e.Value = Math.Round(e.Value, mAmtDot)
                    End If
                    If Microsoft.VisualBasic.Right(UCase(FieldArr(SelCol)), 6) = "AMOUNT" Then
                        e.Value = Math.Round(e.Value, mAmtDot)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub t_menu_file_approve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_File_approve.Click
        ApproveClientPayment()
    End Sub

    Private Sub s_menu_approve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_approve.Click
        ApproveClientPayment()
    End Sub

    ''' <summary>
    ''' Starts approving the rows picked through GetGVSelection, which reads grid columns 1 and 0.
    ''' Approval runs on a worker thread, and its outcome arrives through Timer1_Tick to
    ''' DealApprove.
    ''' </summary>
    Private Sub ApproveClientPayment()
        Dim cmd As New clsCommon
        Dim SeqID As String = cmd.GetGVSelection(GV, 1, 0)
        If Len(SeqID) = 0 Then
            MsgBox("没有选择要批核的对象！")
            Exit Sub
        End If

        ' The old slot is released and a new one taken before the user confirms. That is why the
        ' cancel path must release the new slot itself.
        ApproveThreadId = cmd.ReleaseThreadLine(ApproveThreadId)
        Dim ThreadId As String = cmd.GetEmptyThreadLine()
        cmd = Nothing
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If

        Dim FormId As String = "clientpayment"
        If MsgBox("确定批核当前选择范围内的结账记录吗?", MsgBoxStyle.YesNo, "信息提示") = MsgBoxResult.No Then
            Dim rc As New clsCommon
            rc.ReleaseThreadLine(ThreadId)
            Exit Sub
        End If
        Try
            Dim cmdata As New clsProcessApprove
            cmdata.m_OdrStr = SeqID
            cmdata.m_FormId = FormId
            cmdata.m_ThreadId = ThreadId
            Dim cmThread As New Thread(AddressOf cmdata.ProcessApproveOrder)
            ApproveThreadId = ThreadId
            AddHandler cmdata.ProcessComplete_Approve, AddressOf ProcessCompleteApprove
            cmThread.Start()
            ' Both approve menus stay disabled until DealApprove either refreshes the list or
            ' calls SetMenuStatus.
            t_menu_File_approve.Enabled = False
            s_menu_approve.Enabled = False
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' Approval returns text rather than a dataset, so the result is parked in ThreadStr for the
    ''' tick to read.
    ''' </summary>
    Private Sub ProcessCompleteApprove(ByVal Success As String, ByVal ThreadId As Integer)
        ThreadStr(ThreadId) = Success.ToString
        ThreadIsBegin(ThreadId) = False
    End Sub

    ''' <summary>
    ''' A result starting with "y" or "Y" counts as success. The list is then recounted and returned
    ''' to the current page. Any other text is shown as the error.
    ''' </summary>
    Private Sub DealApprove(ByVal ApproveStr As String)
        If UCase(Microsoft.VisualBasic.Left(ApproveStr, 1)) = "Y" Then
            MsgBox("结账记录已批核", MsgBoxStyle.Information, "信息提示")
            OldPage = mPage
            IsGoOldPage = True
            GetPageCount()
        Else
            MsgBox(ApproveStr, MsgBoxStyle.Information, "信息提示")
            SetMenuStatus()
        End If
    End Sub

    Private Sub s_menu_dt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_dt.Click
        ShowBillDt()
    End Sub

    Private Sub t_menu_file_dt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_file_dt.Click
        ShowBillDt()
    End Sub

    ''' <summary>
    ''' Double-clicking the client code or short name column opens the client form for that code.
    ''' Any other column opens the detail form for the row id. pub_tmpId is cleared afterwards so
    ''' the next dialog does not inherit it.
    ''' </summary>
    Private Sub ShowBillDt()
        If CurrentColIndex = CodeColIdx Or CurrentColIndex = ShortNameColIdx Then
            pub_tmpId = ""
            pub_tmpOdrNo = CurrentCode
            frmClientAdd.ShowDialog()
        Else
            pub_tmpId = CurrentSeqId
            pub_tmpOdrNo = ""
            frmClientPaymentListDt.ShowDialog()
        End If
        pub_tmpId = ""
    End Sub

    Private Sub t_menu_file_del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_File_del.Click
        DeleteClientPayment()
    End Sub

    Private Sub s_menu_del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_del.Click
        DeleteClientPayment()
    End Sub

    ''' <summary>
    ''' Deletes the picked rows by loading deleteservice.dll from pub_DllPath and calling
    ''' DeleteData.DeleteFormOrder through reflection. The call is synchronous, unlike approve.
    ''' </summary>
    Private Sub DeleteClientPayment()
        Dim cmd As New clsCommon
        Dim SeqID As String = cmd.GetGVSelection(GV, 1, 0)
        cmd = Nothing
        If Len(SeqID) = 0 Then
            MsgBox("没有选择要删除的对象！")
            Exit Sub
        End If
        If MsgBox("确定删除当前选择范围内的结账记录吗?", MsgBoxStyle.YesNo, "信息提示") = MsgBoxResult.No Then
            Exit Sub
        End If
        Try
            Dim FormId As String = "clientpayment"
            Dim SeqIds As String = SeqID
            Dim assemblyFile As String = pub_DllPath & "deleteservice.dll"
            Dim assembly As Reflection.Assembly = Reflection.Assembly.LoadFrom(assemblyFile)
            Dim mType As Type = assembly.GetType("DeleteData")
            Dim mObject As Object = Activator.CreateInstance(mType)
            Dim mInfo As Reflection.MethodInfo = mType.GetMethod("DeleteFormOrder")
            ' The argument order must match DeleteFormOrder's parameters: user, password, form id,
            ' and the id string.
            Dim params2() As Object = {mUserId, mPassword, FormId, SeqIds}
            Dim retStr As String = mInfo.Invoke(mObject, params2)
            ' Only the exact text "OK" counts as success. Anything else is shown to the user, and
            ' the list is left unchanged.
            If retStr = "OK" Then
                CurrentSeqId = ""
                MsgBox("结账记录已删除", MsgBoxStyle.Information, "信息提示")
                OldPage = mPage
                IsGoOldPage = True
                GetPageCount()
            Else
                MsgBox(retStr, MsgBoxStyle.Information, "信息提示")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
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
    ''' Opens the advanced-search dialog, seeded with the current conditions through pub_tmpDs. An
    ''' empty pub_tmpId on return is treated as cancel, which keeps the old conditions and skips the
    ''' recount.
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
    ''' Page moves update the labels first, so the new page number shows while the rows load in the
    ''' background.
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
    ''' Moving back from page 1 stays on page 1.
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
    ''' Moving forward is capped at the last page. From page 3 of 3, the page becomes 4 and is set
    ''' back to 3.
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
    ''' Jumps to mPageCount, which is 0 when there are no records. SetMenuStatus disables this item
    ''' in that case.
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
    ''' Builds the print drop-downs from the report list registered for accclienthis. Both the
    ''' toolbar and the context menu get the same entries.
    ''' </summary>
    Private Sub IniReportList(ByVal TargetName As String)
        Dim cmd As New clsCommon
        Dim tblds As New DataSet
        tblds = cmd.GetReportFileDs(TargetName)
        GenReportDropDownMenu(t_menu_record_Print, tblds)
        GenReportDropDownMenu(s_menu_print, tblds)
        cmd = Nothing
        tblds = Nothing
    End Sub

    ''' <summary>
    ''' Adds one menu item per row's RptName. Each item is wired to doReportMenuClick.
    ''' </summary>
    Public Sub GenReportDropDownMenu(ByVal menu_name As ToolStripMenuItem, ByVal ds As DataSet)
        Try
            If ds.Tables.Count > 0 Then
                Dim Icount As Integer = ds.Tables(0).Rows.Count - 1
                Dim I As Integer = 0
                Dim RptName As String = ""
                For I = 0 To Icount
                    RptName = ds.Tables(0).Rows(I).Item("RptName") & ""
                    Dim ToolStripItems As New ToolStripMenuItem(RptName, Nothing, AddressOf doReportMenuClick)
                    menu_name.DropDownItems.Add(ToolStripItems)
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ds = Nothing
    End Sub

    ''' <summary>
    ''' A ToolStripMenuItem's ToString returns its text, so the report name is the menu caption,
    ''' lowercased.
    ''' </summary>
    Private Sub doReportMenuClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim rptname As String = sender.ToString.ToLower
        PrintRecords(rptname)
    End Sub

    ''' <summary>
    ''' Starts the print data fetch through the Print_AccClientHis procedure. The report window
    ''' opens later from Timer1_Tick, once the data is back.
    ''' </summary>
    Private Sub PrintRecords(ByVal rptname As String)
        Dim cmd As New clsCommon
        PrintThreadId = cmd.ReleaseThreadLine(PrintThreadId)
        Dim ThreadId As String = cmd.GetEmptyThreadLine()
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        Dim ProcedureName As String = "Print_AccClientHis"
        Dim ReportFileName As String = rptname
        Dim WhereStr As String = GetWhereStr()
        Dim WhereDs As DataSet = New DataSet
        Dim WhereDsSubWhereStr As String = ""
        ' In advanced-search mode the plain filter is dropped. The conditions dataset is passed
        ' instead, along with a join text that also links B.areacode to a third table C.
        If CustWhereDs.Tables.Count > 0 Then
            WhereStr = ""
            WhereDs = CustWhereDs
            WhereDsSubWhereStr = "A.code=B.code and B.areacode=C.code "
        End If
        Try
            Dim prdata As New clsPrintDataThread
            prdata.m_procedureName = ProcedureName
            prdata.m_whereStr = WhereStr
            prdata.m_whereDs = WhereDs
            prdata.m_WhereDsSubWhereStr = WhereDsSubWhereStr
            prdata.m_reportfilename = ReportFileName
            prdata.m_ThreadId = ThreadId
            Dim prThread As New Thread(AddressOf prdata.PrintData)
            PrintThreadId = ThreadId
            AddHandler prdata.ProcessComplete_PrintData, AddressOf ProcessCompletePrint
            prThread.Start()
            t_menu_record_Print.Enabled = False
            s_menu_print.Enabled = False
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' A result starting with "N" is a failure and leaves pub_tmpDs empty. Otherwise the data and
    ''' report name are left in shared globals for the report form.
    ''' </summary>
    Private Sub ProcessCompletePrint(ByVal Success As String, ByVal ds As DataSet, ByVal ReportFileName As String, ByVal ThreadId As Integer)
        If Microsoft.VisualBasic.Left(Success, 1) = "N" Then
            pub_tmpDs = New DataSet
            MsgBox(Success.ToString)
        Else
            pub_tmpDs = New DataSet
            pub_tmpDs = ds
            pub_tmpRptName = ReportFileName
        End If
        ThreadIsBegin(ThreadId) = False
    End Sub

    ''' <summary>
    ''' Opens the report viewer once per print result. It then clears the flag so the next print can
    ''' open its own window.
    ''' </summary>
    Private Sub PrintReport()
        If IsPrintRec Then
            Dim newfrm As New frmShowReport
            newfrm.Show()
            IsPrintRec = False
        End If
    End Sub

    Private Sub m_guide_recpay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_recpay.Click
        Dim newfrm As New frmAccClientList
        newfrm.Show()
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
    ''' frmAskSavePath returns the chosen file in pub_tmpValue; an empty value means the user
    ''' cancelled. The export uses the whole filter and the current view's select list, not just the
    ''' shown page.
    ''' </summary>
    Private Sub ExportRecords()
        pub_tmpValue = ""
        frmAskSavePath.ShowDialog()
        If Len(pub_tmpValue) > 0 Then
            Dim cmd As New clsCommon
            ExportThreadId = cmd.ReleaseThreadLine(ExportThreadId)
            Dim ThreadId As String = cmd.GetEmptyThreadLine()
            If Len(ThreadId) = 0 Then
                MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
                Exit Sub
            End If
            cmd = Nothing
            Dim FileName As String = pub_tmpValue
            Dim OrderKey As String = "A.code,A.accdate"
            Dim WhereStr As String = GetWhereStr()
            Try
                Dim epdata As New clsExportDataThread
                epdata.m_tbNameStr = "accclienthis as A,client as B"
                epdata.m_whereStr = WhereStr
                epdata.m_whereDs = CustWhereDs
                epdata.m_SQLStr = ViewSQLStr
                epdata.m_groupKey = ""
                epdata.m_orderKey = OrderKey
                epdata.m_filename = FileName
                epdata.m_ThreadId = ThreadId
                epdata.m_ExportDs = New DataSet
                Dim epThread As New Thread(AddressOf epdata.ExportDsToExcel)
                ExportThreadId = ThreadId
                AddHandler epdata.ProcessComplete_ExportData, AddressOf ProcessComplete
                epThread.Start()
                t_menu_record_Export.Enabled = False
                s_menu_export.Enabled = False
                Timer1.Enabled = True
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Export completion always shows its result text, whether it succeeded or failed.
    ''' </summary>
    Private Sub ProcessComplete(ByVal Success As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        MsgBox(Success.ToString)
    End Sub

    ''' <summary>
    ''' Ticks or unticks the selection column (column 1) on every row of the current page.
    ''' </summary>
    Private Sub t_menu_record_selAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_selAll.Click
        Dim cmd As New clsCommon
        cmd.SetGvSelection(GV, 1, True)
        cmd = Nothing
    End Sub

    Private Sub t_menu_record_deSelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_deSelAll.Click
        Dim cmd As New clsCommon
        cmd.SetGvSelection(GV, 1, False)
        cmd = Nothing
    End Sub

    Private Sub m_help_HelpTopic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_HelpTopic.Click

    End Sub

    Private Sub m_help_AboutJXC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_AboutJXC.Click
        Dim newfrm As New frmAboutHR
        newfrm.Show()
    End Sub

    Private Sub m_help_OnlineHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_OnlineHelp.Click
        System.Diagnostics.Process.Start("http://www.help.example")
    End Sub

    ''' <summary>
    ''' Recomputes the enabled state of every menu item. Action items start disabled and are enabled
    ''' only when there are records. Navigation is then limited by the current page, and the rights
    ''' string has the last word.
    ''' </summary>
    Private Sub SetMenuStatus()
        t_menu_File_approve.Enabled = False
        t_menu_File_del.Enabled = False
        t_menu_record_Print.Enabled = False
        t_menu_record_Export.Enabled = False

        s_menu_approve.Enabled = False
        s_menu_del.Enabled = False
        s_menu_print.Enabled = False
        s_menu_export.Enabled = False

        If mTotRec > 0 Then
            t_menu_File_approve.Enabled = True
            t_menu_File_del.Enabled = True
            t_menu_record_Print.Enabled = True
            t_menu_record_Export.Enabled = True

            t_menu_record_Top.Enabled = True
            t_menu_record_Preview.Enabled = True
            t_menu_record_Next.Enabled = True
            t_menu_record_Last.Enabled = True

            s_menu_approve.Enabled = True
            s_menu_del.Enabled = True
            s_menu_print.Enabled = True
            s_menu_export.Enabled = True

            s_menu_top.Enabled = True
            s_menu_preview.Enabled = True
            s_menu_next.Enabled = True
            s_menu_last.Enabled = True

            ' On page 1 the first and previous items are disabled. On the last page the next and
            ' last items are disabled. A single page disables all four.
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

        ' These checks run last, so a missing right overrides any enabling done above.
        If Mid(RightStr, 3, 1) = 0 Then
            t_menu_File_del.Enabled = False
            s_menu_del.Enabled = False
        End If

        If Mid(RightStr, 4, 1) = 0 Then
            t_menu_record_Print.Enabled = False
            t_menu_record_Export.Enabled = False
            s_menu_print.Enabled = False
            s_menu_export.Enabled = False
        End If

        If Mid(RightStr, 5, 1) = 0 Then
            t_menu_File_approve.Enabled = False
            s_menu_approve.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Showing the calendar on focus lets a date be picked with the mouse. The box can still be
    ''' typed into and is normalised by GetDateFormat on validation.
    ''' </summary>
    Private Sub txtDateFm_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateFm.GotFocus
        GetDateValue(1)
    End Sub

    Private Sub txtDateFm_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateFm.Validated
        If Len(txtDateFm.Text) > 0 Then
            Dim cmd As New clsCommon
            txtDateFm.Text = cmd.GetDateFormat(txtDateFm.Text)
            cmd = Nothing
        End If
    End Sub

    Private Sub txtDateTo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateTo.GotFocus
        GetDateValue(2)
    End Sub

    Private Sub txtDateTo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateTo.Validated
        If Len(txtDateTo.Text) > 0 Then
            Dim cmd As New clsCommon
            txtDateTo.Text = cmd.GetDateFormat(txtDateTo.Text)
            cmd = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Places the shared calendar under the from-date box (position 1) or the to-date box (position
    ''' 2). It remembers which box is being filled for Calendar_DateSelected.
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
    ''' Fills only the box recorded in DatePos and hides the calendar. Picking a date starts no
    ''' search until Find is pressed.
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

    Private Sub txtCustView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustView.GotFocus
        If Not IsGetCustView Then
            RefreshUserCustView()
        End If
    End Sub

    ''' <summary>
    ''' Switching to a different view reloads the column set and then the current page. The record
    ''' count is not rerun, because the filter has not changed. An emptied box is put back to the
    ''' current view name.
    ''' </summary>
    Private Sub txtCustView_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustView.SelectedIndexChanged
        Try
            If Len(txtCustView.Text) > 0 Then
                CustViewName = txtCustView.Text
                If OldCustViewName <> CustViewName Then
                    ReadyChangeColumns = False
                    ' The default view name is handled in code by GetDefaultView. Every other name
                    ' is looked up as a stored custom view.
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
    ''' If the user has a stored default view for this table, it is applied and a grid load starts.
    ''' With none, the built-in view from Load remains.
    ''' </summary>
    Private Sub getDefaultCustView(ByVal tableid As String)
        Try
            Dim cm As New clsCommon
            Dim newCustViewName As String = cm.GetDefaultCustViewName(tableid, True)
            cm = Nothing
            If Len(newCustViewName) > 0 Then
                txtCustView.Text = newCustViewName
                CustViewName = newCustViewName
                ResetCustView()
                GV.DataSource = Nothing
                GetGridList()
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Loads a stored view's select list. The arrays are sized from pub_tmpWidthArr, read right
    ''' after GetCustViewSQLStr. Positions 0 to 2 are set by this form, and the rest are copied from
    ''' the shared pub_tmp arrays.
    ''' </summary>
    Private Sub ResetCustView()
        Try
            IsReset = True
            Dim customview As New clsCommon
            ViewSQLStr = customview.GetCustViewSQLStr(CustViewName, 3)
            Dim UBnd As Integer = pub_tmpWidthArr.Length - 1
            ReDim FieldArr(UBnd), WidthArr(UBnd), AlignArr(UBnd)

            Dim I As Integer = 0
            WidthArr(0) = 50
            WidthArr(1) = 30
            WidthArr(2) = 5 ' seq: the column's minimum width, which .NET gives it in place of an empty one
            AlignArr(1) = DataGridViewContentAlignment.MiddleCenter
            ' Copying starts at 3, leaving FieldArr entries 0 to 2 empty. GV_CellFormatting
            ' therefore never rounds those columns.
            For I = 3 To UBnd
                FieldArr(I) = pub_tmpFieldArr(I)
                WidthArr(I) = pub_tmpWidthArr(I)
                AlignArr(I) = pub_tmpAlignArr(I)
            Next I
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the view editor for this table. It then forces the view list to reload, because views
    ''' may have been added or removed.
    ''' </summary>
    Private Sub picSelCustView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSelCustView.Click
        pub_tmpValue = "accclienthis"
        pub_tmpId = "0"
        frmCustView.ShowDialog()
        IsGetCustView = False
        RefreshUserCustView()
        txtCustView.Focus()
    End Sub

    ''' <summary>
    ''' Refills the view list from the custview table with this table's views, excluding
    ''' header-filter views. The built-in default name is appended at the end.
    ''' </summary>
    Private Sub RefreshUserCustView()
        Dim treeview As New clsProcessTree
        treeview.AssignComBomList("custview", "viewname as descn", "viewtable='accclienthis' and isfilterheader=0", "seqid", txtCustView, txtCustView.Text)
        txtCustView.Items.Add(dftCustViewName)
        IsGetCustView = True
        treeview = Nothing
    End Sub

    ''' <summary>
    ''' Saves the grid's current column order and widths for the selected view on a worker thread.
    ''' New saves are blocked until the completion handler turns ReadyChangeColumns back on.
    ''' </summary>
    Private Sub ReSetColumnsSequence()
        ReadyChangeColumns = False
        Dim cls As New clsProcessGridViewColumns
        cls.m_ViewName = txtCustView.Text
        cls.m_ViewTable = "accclienthis"
        cls.m_GridView = GV
        cls.m_UserId = mUserId
        cls.m_Password = mPassword
        Dim pwThread As New Thread(AddressOf cls.SetColumnsSequence)
        AddHandler cls.ProcessComplete_GridviewColumns, AddressOf ProcessCompleteGridviewColumns
        pwThread.Start()
    End Sub

    Private Sub ProcessCompleteGridviewColumns(ByVal Success As String)
        If Success <> "OK" Then
            MsgBox(Success)
        End If
        ReadyChangeColumns = True
    End Sub

    ''' <summary>
    ''' Polls every outstanding worker. For each one that has finished, it takes the result, resets
    ''' and unlocks the shared slot, clears the id, and calls the matching Deal method. The progress
    ''' picture stays visible while any id is set.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Len(PageCountThreadId) > 0 Then
            picProgress.Visible = True
            If Not ThreadIsBegin(PageCountThreadId) Then
                If PageCountThreadId > "" Then
                    tmpDs = ThreadDs(PageCountThreadId)
                    ThreadDs(PageCountThreadId) = New DataSet
                    ThreadIsLock(PageCountThreadId) = False
                    ' The id is cleared before DealPageCount runs, because DealPageCount starts
                    ' new grid and sum requests. Those set their own ids, which the checks below
                    ' may pick up on this tick or the next.
                    PageCountThreadId = ""

                    DealPageCount(tmpDs)

                End If
            End If
        End If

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

        ' Approval results are read from ThreadStr, not ThreadDs, because that worker returns
        ' text.
        If Len(ApproveThreadId) > 0 Then
            picProgress.Visible = True
            If Not ThreadIsBegin(ApproveThreadId) Then
                Dim ApproveStr As String = ThreadStr(ApproveThreadId)
                ThreadIsLock(ApproveThreadId) = False
                ApproveThreadId = ""
                DealApprove(ApproveStr)
            End If
        End If

        ' Export needs only its menus re-enabled here, since its completion handler has already
        ' shown the result.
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
                ' The report opens only when the print data has rows and no report from this
                ' result is already pending.
                If pub_tmpDs.Tables.Count > 0 AndAlso pub_tmpDs.Tables(0).Rows.Count > 0 And Not IsPrintRec Then
                    IsPrintRec = True
                    PrintReport()
                End If
                t_menu_record_Print.Enabled = True
                s_menu_print.Enabled = True
            End If
        End If
        ' The timer and the progress picture stop only when all six request ids are empty.
        If Len(PageCountThreadId) = 0 And Len(OrderDtThreadId) = 0 And Len(SumThreadId) = 0 And Len(ApproveThreadId) = 0 _
            And Len(ExportThreadId) = 0 And Len(PrintThreadId) = 0 Then
            Timer1.Enabled = False
            picProgress.Visible = False
        End If
    End Sub

    Private Sub GV_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.CellContentClick

    End Sub

End Class
