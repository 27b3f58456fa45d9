''' <summary>
''' Lists cash and bank accounts a page at a time, with filters on date range, account type and
''' keywords, or on a custom search dataset, and with user-selectable column views. Queries run on
''' worker threads. Each request stores its slot id in one of the *ThreadId fields and enables
''' Timer1, and each completion handler clears ThreadIsBegin for its slot. Timer1_Tick polls those
''' flags, takes results from ThreadDs and passes them to the Deal* methods. A fresh search runs
''' GetPageCount, then DealPageCount, which starts GetGridList and SumAmount. RightStr, read at
''' load, decides which menus SetMenuStatus enables and whether GV can be edited.
''' </summary>
Public Class frmCashBankList
    ''' <summary>
    ''' Current page, 1-based. CountPageSize resets it to 1 after every recount, and the navigation
    ''' handlers keep it between 1 and mPageCount.
    ''' </summary>
    Private mPage As Integer = 1
    ''' <summary>
    ''' Rows per page. It starts at 40 to match the initial txtPerPage text and changes only through
    ''' the txtPerPage handlers.
    ''' </summary>
    Private mPageSize As Integer = 40
    ''' <summary>
    ''' Number of pages for mTotRec at mPageSize, or 0 when there are no records.
    ''' </summary>
    Private mPageCount As Integer = 0
    Private mTotRec As Integer = 0
    ''' <summary>
    ''' Page to return to after a recount. DeleteOrder and txtGo_GotFocus set it, and DealPageCount
    ''' resets it to 0.
    ''' </summary>
    Private OldPage As Integer = 0
    ''' <summary>
    ''' Tells DealPageCount to restore OldPage instead of staying on page 1; set only after a
    ''' successful delete.
    ''' </summary>
    Private IsGoOldPage As Boolean = False
    ''' <summary>
    ''' Set once the view list has been loaded from the custview table, so focusing txtCustView does
    ''' not reload it every time.
    ''' </summary>
    Private IsGetCustView As Boolean = False
    Private CustViewName As String = ""
    Private OldCustViewName As String = ""
    ''' <summary>
    ''' Name under which the built-in column layout from GetDefaultView appears in txtCustView.
    ''' </summary>
    Private dftCustViewName As String = "默认视图"
    ''' <summary>
    ''' Select list of display columns passed to the paging and export threads; GetDefaultView or
    ''' ResetCustView replaces it.
    ''' </summary>
    Private ViewSQLStr As String = ""
    Private tmpDs As New DataSet
    Private RightStr As String = ""
    '----------------------------------------------
    Private FieldArr As String()
    ''' <summary>
    ''' AlignArr and WidthArr run parallel to FieldArr and are indexed by GV column position.
    ''' DealGridList applies them only when IsReset is True.
    ''' </summary>
    Private AlignArr As String()
    Private WidthArr As String()
    Private IsReset As Boolean = True
    ''' <summary>
    ''' Stays False until Load has filled the combo boxes, so SelectedIndexChanged events raised
    ''' during setup do not start queries.
    ''' </summary>
    Private IsReady As Boolean = False
    ''' <summary>
    ''' Gates the saving of column layout. It is False while data is rebinding or a save is running,
    ''' so width or order changes made then are not sent to ReSetColumnsSequence.
    ''' </summary>
    Private ReadyChangeColumns As Boolean = False
    ''' <summary>
    ''' Custom search conditions from frmCustSearch. When it has any table, GetWhereStr returns an
    ''' empty clause and the threads filter by this dataset alone.
    ''' </summary>
    Dim CustWhereDs As New DataSet
    Private OldValue As String = ""
    Private CurrentRowIndex As Integer = 0
    Private CurrentColIndex As Integer = 0
    ''' <summary>
    ''' Key of the row last entered in GV. Edit requires it, and every grid reload clears it.
    ''' </summary>
    Private CurrentSeqId As String = ""
    '----------------------------------------------
    Private PageCountThreadId As String = ""
    Private OrderDtThreadId As String = ""
    Private SumThreadId As String = ""
    Private PrintThreadId As String = ""
    Private ExportThreadId As String = ""
    Dim IsPrintRec As Boolean = False
    Private mUserId As String = pub_UserName
    Private mPassword As String = pub_Password
    ''' <summary>
    ''' Which date box the calendar popup fills: 1 for txtDateFm, anything else for txtDateTo.
    ''' </summary>
    Dim DatePos As Integer = 1
    ''' <summary>
    ''' GV column that holds the row key read in GV_CellEnter.
    ''' </summary>
    Private SeqidColIdx As Integer = 0
    '-------------------------------------------------------
    Private Sub frmCashBankList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim clc As New clsLoginChecking
        RightStr = clc.GetUserRight("bank", True)
        If Len(RightStr) = 0 Then
            Me.Dispose()
            Exit Sub
        End If
        clc = Nothing

        txtBankType.Items.Add("所有类型")
        txtBankType.Items.Add("现金类")
        txtBankType.Items.Add("银行存款类")
        txtBankType.Text = "所有类型"
        txtDateFm.Text = ""
        txtDateTo.Text = Date.Now.Date
        txtPerPage.Items.Add("20")
        txtPerPage.Items.Add("40")
        txtPerPage.Items.Add("60")
        txtPerPage.Items.Add("80")
        ' Same value as the mPageSize default. Because IsReady is still False, this does not
        ' trigger a recount.
        txtPerPage.Text = 40

        ' Loads the built-in layout first, so the arrays are filled even if no user default view
        ' exists. getDefaultCustView may then replace them.
        Call GetDefaultView()

        CustViewName = dftCustViewName
        OldCustViewName = dftCustViewName
        txtCustView.Items.Add(CustViewName)
        txtCustView.Text = CustViewName
        ' From here on, changes to the combo boxes start queries.
        IsReady = True
        Call IniReportList("bank")
        ' If the user has a default view, the grid is fetched once here, and again when
        ' GetPageCount finishes.
        Call getDefaultCustView("bank")
        Call GetPageCount()

    End Sub

    ''' <summary>
    ''' Builds the built-in layout. It holds seven display columns in ViewSQLStr, and ten-entry
    ''' parallel arrays whose first three entries are seqid, selitem and seq. That keeps
    ''' FieldArr(colIdx) in line with GV column colIdx in GV_CellFormatting and DealGridList.
    ''' </summary>
    Private Sub GetDefaultView()
        Try
            ViewSQLStr = "A.banktype as '账号类别', A.bankname as '账号名称', A.fullname as '全称', A.billno as '银行账号', convert(nvarchar(10),A.createdate,120) as '开户日期', A.baseamount as '开户金额', A.amount as '余额' "
            ReDim FieldArr(9)
            FieldArr(0) = "A.seqid" : FieldArr(1) = "selitem" : FieldArr(2) = "seq"
            FieldArr(3) = "A.banktype" : FieldArr(4) = "A.bankname" : FieldArr(5) = "A.fullname" : FieldArr(6) = "A.billno"
            FieldArr(7) = "A.createdate" : FieldArr(8) = "A.baseamount" : FieldArr(9) = "A.amount"
            SeqidColIdx = 0
            ReDim AlignArr(9)
            AlignArr(0) = DataGridViewContentAlignment.MiddleLeft : AlignArr(1) = DataGridViewContentAlignment.MiddleCenter : AlignArr(2) = DataGridViewContentAlignment.MiddleCenter : AlignArr(3) = DataGridViewContentAlignment.MiddleLeft : AlignArr(4) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(5) = DataGridViewContentAlignment.MiddleLeft : AlignArr(6) = DataGridViewContentAlignment.MiddleLeft : AlignArr(7) = DataGridViewContentAlignment.MiddleLeft : AlignArr(8) = DataGridViewContentAlignment.MiddleRight : AlignArr(9) = DataGridViewContentAlignment.MiddleRight
            ReDim WidthArr(9)
            WidthArr(0) = 5 : WidthArr(1) = 40 : WidthArr(2) = 40 : WidthArr(3) = 78 : WidthArr(4) = 120
            WidthArr(5) = 150 : WidthArr(6) = 150 : WidthArr(7) = 78 : WidthArr(8) = 80 : WidthArr(9) = 80
            ' Makes the next DealGridList apply these widths and alignments, and clears GV so the
            ' columns of the old layout are not reused.
            IsReset = True
            GV.DataSource = Nothing
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' A size picked from the list takes effect at once. The recount sends the user back to page 1.
    ''' </summary>
    Private Sub txtPerPage_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPerPage.SelectedIndexChanged
        If IsReady = False Then
            Exit Sub
        End If
        If Len(txtPerPage.Text) > 0 Then
            mPageSize = CInt(txtPerPage.Text)
            Call GetPageCount()
        End If
    End Sub


    ''' <summary>
    ''' Typed sizes are checked when the box loses focus. Non-numeric text reverts to mPageSize.
    ''' Otherwise the value is rounded and made positive, so "-25.6" becomes 26. A value that rounds
    ''' below 1, such as "0.4", keeps the old size. Math.Round rounds halves to even, so "2.5" gives
    ''' 2.
    ''' </summary>
    Private Sub txtPerPage_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPerPage.Validated
        If IsNumeric(txtPerPage.Text) = False Then
            txtPerPage.Text = mPageSize
        End If
        If Len(txtPerPage.Text) > 0 Then
            ' Recounts only when the size actually changed.
            If txtPerPage.Text <> mPageSize Then
                If Math.Abs(Math.Round(Val(txtPerPage.Text), 0)) >= 1 Then mPageSize = Math.Abs(Math.Round(Val(txtPerPage.Text), 0))
                txtPerPage.Text = mPageSize
                Call GetPageCount()
            End If
        Else
            txtPerPage.Text = mPageSize
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the page list 1..mPageCount each time the box gets focus, because the page count
    ''' changes after every search. The page number shown before the rebuild is put back if it is
    ''' still in range.
    ''' </summary>
    Private Sub txtGo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGo.GotFocus
        If mPageCount > 0 Then
            If Len(txtGo.Text) > 0 AndAlso IsNumeric(txtGo.Text) Then
                OldPage = CInt(txtGo.Text)
            End If
            txtGo.Items.Clear()
            Dim idx As Integer = 0
            For idx = 1 To mPageCount
                txtGo.Items.Add(idx)
            Next

            If OldPage > 0 And OldPage <= mPageCount Then txtGo.Text = OldPage
            OldPage = 0
        End If
    End Sub

    Private Sub txtGo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGo.SelectedIndexChanged
        If IsReady = False Then
            Exit Sub
        End If
        If Len(txtGo.Text) > 0 Then
            ' When the box already shows the current page, as after GetPageStatus writes it, no
            ' second fetch is started.
            If txtGo.Text = mPage Then
                Exit Sub
            Else
                mPage = CInt(txtGo.Text)
                Call GetGridList()
                Call GetPageStatus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts the record count for the current filter on a worker thread. When Timer1 sees that
    ''' thread finish, it calls DealPageCount, which goes on to load the grid and the totals.
    ''' </summary>
    Private Sub GetPageCount()
        Dim PageCountDs As DataSet
        Dim clc As New clsCommon
        ' The slot held by the previous count goes through ReleaseThreadLine before a new slot is
        ' requested. An empty id from GetEmptyThreadLine means no slot is free, and nothing
        ' starts.
        PageCountThreadId = clc.ReleaseThreadLine(PageCountThreadId)
        Dim rtnSQLStr, tbNameStr As String
        Dim ThreadId As String = clc.GetEmptyThreadLine()
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        clc = Nothing
        tbNameStr = "bank as A"
        rtnSQLStr = "count(*) as totrec"
        Dim whereStr As String = GetWhereStr()
        PageCountDs = New DataSet
        Try
            Dim clsdata As New clsCommonDataSet
            clsdata.m_tbNameStr = tbNameStr
            clsdata.m_whereStr = whereStr
            clsdata.m_whereDs = CustWhereDs
            clsdata.m_SQLStr = rtnSQLStr
            clsdata.m_orderKey = ""
            clsdata.m_ThreadId = ThreadId
            Dim Countthread As New Threading.Thread(AddressOf clsdata.ProcessGetSQLDatasetWithCustWhereDs)
            ' The completion handler is attached before Start, so a quick finish still clears
            ' ThreadIsBegin. Timer1 waits on that flag.
            AddHandler clsdata.ProcessComplete_GetSQLDataSetWithCustWhereDs, AddressOf ProcessCompleteGetPageCount
            PageCountThreadId = ThreadId
            Countthread.Start()
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try

    End Sub

    ''' <summary>
    ''' Only marks the slot finished and reports failures. Timer1_Tick reads the data from ThreadDs.
    ''' </summary>
    Private Sub ProcessCompleteGetPageCount(ByVal ProcessResult As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        If ProcessResult.ToString <> "OK" Then
            MsgBox(ProcessResult.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Takes totrec from the first row. A count query returns one row even when nothing matches, so
    ''' 0 records still arrives as a row.
    ''' </summary>
    Private Sub DealPageCount(ByVal ds As DataSet)
        If ds.Tables.Count > 0 Then
            mTotRec = ds.Tables(0).Rows(0)("totrec")
        Else
            mTotRec = 0
            MsgBox("出错啦！无法返回表!")
        End If
        Call CountPageSize()
        ' After a delete, returns to the page the user was on if it still exists. Otherwise stays
        ' on page 1, which CountPageSize just set. For example, deleting on page 3 of 3 so that 2
        ' pages remain leaves the user on page 1.
        If IsGoOldPage = True Then
            IsGoOldPage = False
            If OldPage <= mPageCount Then mPage = OldPage
            Call GetPageStatus()
        End If
        OldPage = 0
        ' Grid and totals are requested only after the count is known, so they use the page that
        ' has just been settled.
        Call GetGridList()
        Call SumAmount()
    End Sub

    ''' <summary>
    ''' Sums opening and current balances for the same filter as the count and the grid. The totals
    ''' cover every matching row, not just the current page.
    ''' </summary>
    Private Sub SumAmount()
        Dim sumDs As DataSet
        Dim clc As New clsCommon
        SumThreadId = clc.ReleaseThreadLine(SumThreadId)
        Dim rtnSQLStr, tbNameStr As String
        Dim ThreadId As String = clc.GetEmptyThreadLine()
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        clc = Nothing
        tbNameStr = "bank as A"
        rtnSQLStr = "sum(A.baseamount) as totbaseamount,sum(amount) as totamount"
        Dim whereStr As String = GetWhereStr()
        sumDs = New DataSet
        Try
            Dim clsdata As New clsCommonDataSet
            clsdata.m_tbNameStr = tbNameStr
            clsdata.m_whereStr = whereStr
            clsdata.m_whereDs = CustWhereDs
            clsdata.m_SQLStr = rtnSQLStr
            clsdata.m_orderKey = ""
            clsdata.m_ThreadId = ThreadId
            Dim Countthread As New Threading.Thread(AddressOf clsdata.ProcessGetSQLDatasetWithCustWhereDs)
            SumThreadId = ThreadId
            AddHandler clsdata.ProcessComplete_GetSQLDataSetWithCustWhereDs, AddressOf ProcessCompleteSumAmount
            Countthread.Start()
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
    ''' Adding "" before Val turns a DBNull sum, which is returned when no rows match, into 0, so
    ''' the total boxes show 0 instead of raising an error.
    ''' </summary>
    Private Sub DealSumAmount(ByVal ds As DataSet)
        Dim dotlen As Integer = pub_AmtDotLen
        Try
            If ds.Tables.Count > 0 Then
                If ds.Tables(0).Rows.Count > 0 Then
                    txtTotBaseAmount.Text = Math.Round(Val(ds.Tables(0).Rows(0)("totbaseamount") & ""), dotlen)
                    txtTotAmount.Text = Math.Round(Val(ds.Tables(0).Rows(0)("totamount") & ""), dotlen)
                End If
            Else
                MsgBox("出错啦！无法进行统计总数!")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Page count is the ceiling of mTotRec / mPageSize. For example, 95 records at 40 per page
    ''' gives Fix(2.375) = 2, and since 2.375 &gt; 2 the count becomes 3. With 0 records, mPageCount
    ''' stays 0 while mPage is still 1.
    ''' </summary>
    Private Sub CountPageSize()
        mPage = 1
        mPageCount = 0
        txtGo.Text = "" : lblPage.Text = "" : lblTotPage.Text = "" : lblTotRec.Text = ""
        If mTotRec > 0 Then
            Dim pcnt As Integer = Fix(mTotRec / mPageSize)
            If (mTotRec / mPageSize) > pcnt Then pcnt = pcnt + 1
            mPageCount = pcnt
        End If
        Call GetPageStatus()
    End Sub

    ''' <summary>
    ''' Writes the page labels and refreshes the menus. Call it after every change to mPage or
    ''' mPageCount.
    ''' </summary>
    Private Sub GetPageStatus()
        lblPage.Text = mPage & "页" : txtGo.Text = mPage
        lblTotPage.Text = mPageCount & "页" : lblTotRec.Text = mTotRec & "条记录"
        Call SetMenuStatus()
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' A new empty dataset switches GetWhereStr back to the form's filter fields in place of
        ' any earlier custom search.
        CustWhereDs = New DataSet
        Call GetPageCount()
    End Sub

    Private Sub btnFindSwitch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindSwitch.Click
        panFind.Visible = True
    End Sub

    '获取表格数据
    Private Sub GetGridList()
        ' Requests page mPage of mPageSize rows in the current view, ordered by createdate.
        ' DealGridList binds the result once Timer1 sees the thread finish.
        Dim tbNameStr, rtnSQLStr As String
        Dim OdrDtDs As DataSet = New DataSet
        Dim clc As New clsCommon
        OrderDtThreadId = clc.ReleaseThreadLine(OrderDtThreadId)
        Dim ThreadId As String = clc.GetEmptyThreadLine()
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        clc = Nothing
        ' Hides the quick-search panel while a custom search is in force, because its fields are
        ' ignored then.
        If CustWhereDs.Tables.Count > 0 Then panFind.Visible = False
        CurrentSeqId = ""
        ' Column events raised while the new data binds must not be saved as a layout change;
        ' DealGridList turns saving back on.
        ReadyChangeColumns = False
        tbNameStr = "bank as A"
        Dim whereStr As String = GetWhereStr()
        rtnSQLStr = "A.createdate"
        OdrDtDs = New DataSet
        Try
            Dim pgClass As New clsProcessPageSizeDataSet
            pgClass.m_tbNameStr = tbNameStr
            pgClass.m_whereStr = whereStr
            pgClass.m_whereDs = CustWhereDs
            pgClass.m_ViewSQLStr = ViewSQLStr
            pgClass.m_orderKey = rtnSQLStr
            pgClass.m_Page = mPage.ToString
            pgClass.m_PageSize = mPageSize.ToString
            pgClass.m_ThreadId = ThreadId
            Dim getpagethread As New System.Threading.Thread(AddressOf pgClass.ProcessGetPageDataset_SeqId)
            OrderDtThreadId = ThreadId
            AddHandler pgClass.ProcessComplete_GetPageDataSet_SeqId, AddressOf ProcessCompleteGridList
            getpagethread.Start()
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
    ''' Binds the fetched page to GV and hides column 0, which holds the key. If the second
    ''' character of RightStr is 0, all of GV is read-only.
    ''' </summary>
    Private Sub DealGridList(ByVal ds As DataSet)
        If ds.Tables.Count > 0 Then
            GV.DataSource = ds.Tables(0) : GV.AllowUserToAddRows = False
            GV.Columns(0).Visible = False
            If Mid(RightStr, 2, 1) = 0 Then
                GV.ReadOnly = True
            End If
            ' Widths and alignments are applied only after a layout change, so user resizing
            ' survives paging within the same view. Every column except 1 is read-only, so only
            ' column 1 takes user input.
            If IsReset = True Then
                IsReset = False
                Dim idx As Integer = 0
                For idx = 0 To AlignArr.Length - 1
                    GV.Columns(idx).DefaultCellStyle.Alignment = CInt(AlignArr(idx))
                    GV.Columns(idx).Width = CInt(WidthArr(idx))
                    If idx <> 1 Then
                        GV.Columns(idx).ReadOnly = True
                    End If
                Next
            End If
        Else
            MsgBox("无法返回数据表信息", MsgBoxStyle.Question, "信息提示")
        End If
        ds = Nothing
        ' Records which view is now displayed, so choosing it again in txtCustView does not
        ' trigger a reload.
        OldCustViewName = CustViewName
        ReadyChangeColumns = True
    End Sub

    ''' <summary>
    ''' Builds the SQL WHERE text from the form's fields, joining each condition with " and ".
    ''' Single quotes in user text are doubled. It returns "" when a custom search dataset is in
    ''' force, and it never returns an empty clause otherwise.
    ''' </summary>
    Function GetWhereStr() As String
        Dim rtnstr As String = ""
        If CustWhereDs.Tables.Count > 0 Then
            Return rtnstr
        End If
        Dim DateField As String = "A.createdate"
        ' Both dates give a between range, and one date gives an open-ended bound. Dates are sent
        ' as the text that txtDate*_Validated formatted.
        If Len(txtDateFm.Text) > 0 And Len(txtDateTo.Text) > 0 Then
            If Len(rtnstr) > 0 Then
                rtnstr = rtnstr & " and " : End If
            rtnstr = rtnstr & "" & DateField & " between '" & Replace(txtDateFm.Text, "'", "''") & "' and '" & Replace(txtDateTo.Text, "'", "''") & "'"
        Else
            If Len(txtDateFm.Text) > 0 Then
                If Len(rtnstr) > 0 Then
                    rtnstr = rtnstr & " and " : End If
                rtnstr = rtnstr & "" & DateField & ">='" & Replace(txtDateFm.Text, "'", "''") & "'"
            End If
            If Len(txtDateTo.Text) > 0 Then
                If Len(rtnstr) > 0 Then
                    rtnstr = rtnstr & " and " : End If
                rtnstr = rtnstr & "" & DateField & "<='" & Replace(txtDateTo.Text, "'", "''") & "'"
            End If
        End If
        Dim csname As String = txtBankType.Text
        ' Only the two specific account types add a condition. The all-types entry, or any other
        ' text, leaves the type unfiltered.
        Select Case csname
            Case "现金类"
                If Len(rtnstr) > 0 Then
                    rtnstr = rtnstr & " and " : End If
                rtnstr = rtnstr & "A.banktype='现金类'"
            Case "银行存款类"
                If Len(rtnstr) > 0 Then
                    rtnstr = rtnstr & " and " : End If
                rtnstr = rtnstr & "A.banktype='银行存款类'"
        End Select
        Dim source As String = txtFind.Text
        Dim keyvaluea, keyvalueb As String
        keyvaluea = ""
        keyvalueb = ""
        If Len(source) > 0 Then
            If Len(rtnstr) > 0 Then
                rtnstr = rtnstr & " and " : End If
            ' Text is split at the first space into two terms, and a row must match both terms,
            ' each in bankname, fullname or billno. For example, "abc  def" gives "%abc%" and
            ' "%def%" after LTrim. "a b c" gives "a" and "b c".
            If InStr(1, source, " ") > 0 Then
                keyvaluea = Microsoft.VisualBasic.Left(source, InStr(1, source, " ") - 1)
                keyvalueb = LTrim(Microsoft.VisualBasic.Right(source, Len(source) - Len(keyvaluea) - 1))
                keyvaluea = "%" & Replace(keyvaluea, "'", "''") & "%" : keyvalueb = "%" & Replace(keyvalueb, "'", "''") & "%"
                rtnstr = rtnstr & "((A.bankname like '" & keyvaluea & "' or  A.fullname like '" & keyvaluea & "' or A.billno like '" & keyvaluea & "')"
                rtnstr = rtnstr & " and " : rtnstr = rtnstr & "(A.bankname like '" & keyvalueb & "' or  A.fullname like '" & keyvalueb & "' or A.billno like '" & keyvalueb & "'))"
            Else
                keyvaluea = "%" & Replace(source, "'", "''") & "%"
                rtnstr = rtnstr & "(A.bankname like '" & keyvaluea & "' or  A.fullname like '" & keyvaluea & "' or A.billno like '" & keyvaluea & "')"
            End If
        End If
        ' Falls back to a fixed condition on bankname, so callers always get a clause to put after
        ' WHERE.
        If Len(rtnstr) = 0 Then rtnstr = "A.bankname>=''"
        Return rtnstr
    End Function

    ''' <summary>
    ''' User reordering or resizing of columns is saved for the current view, but only when
    ''' ReadyChangeColumns allows it.
    ''' </summary>
    Private Sub GV_ColumnsChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles GV.ColumnDisplayIndexChanged, GV.ColumnWidthChanged
        If ReadyChangeColumns = True Then ReSetColumnsSequence()
    End Sub

    ''' <summary>
    ''' Remembers the entered cell and its row key. EditCashBank uses that key, and any exception
    ''' here is reported rather than stopping navigation.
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
        Call EditCashBank("edit")
    End Sub

    ''' <summary>
    ''' Hides numeric zeros. It rounds the values in columns whose FieldArr name ends in AMOUNT, in
    ''' any case, to pub_AmtDotLen places. For example, A.baseamount and A.amount qualify. Any
    ''' exception leaves the value as it was.
    ''' </summary>
    Private Sub GV_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles GV.CellFormatting
        Dim colIdx As Integer = e.ColumnIndex
        Dim qtyDotLen As Integer = pub_DotLen
        Dim amtDotLen As Integer = pub_AmtDotLen
        Dim priceDotLen As Integer = pub_PriceDotLen
        Try
            Dim cellValue As String = e.Value & ""
            If IsNumeric(cellValue) Then
                If Val(cellValue) = 0 Then
                    e.Value = ""
                Else
                    If Microsoft.VisualBasic.Right(UCase(FieldArr(colIdx)), 6) = "AMOUNT" Then
                        e.Value = Math.Round(e.Value, amtDotLen)
                    End If
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub


    '弹出输入窗体
    Private Sub t_menu_file_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_File_add.Click
        Call EditCashBank("add")
    End Sub

    Private Sub s_menu_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_add.Click
        Call EditCashBank("add")
    End Sub

    Private Sub s_menu_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_edit.Click
        Call EditCashBank("edit")
    End Sub

    Private Sub t_menu_file_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_file_edit.Click
        Call EditCashBank("edit")
    End Sub

    ''' <summary>
    ''' Clears pub_tmpSeqId once the dialog closes, so a later add does not see the previous row
    ''' key.
    ''' </summary>
    Private Sub EditCashBank(ByVal actStr As String)
        ' Edit opens only once a grid row has been entered; add always opens. The dialog
        ' reads the row and the action from pub_tmpSeqId and pub_tmpValue.
        If Len(CurrentSeqId) > 0 Or actStr = "add" Then
            pub_tmpSeqId = CurrentSeqId : pub_tmpOdrNo = ""
            pub_tmpValue = actStr
            frmCashBankAdd.ShowDialog()
            pub_tmpSeqId = ""
        End If
    End Sub

    Private Sub t_menu_file_Del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_file_Del.Click
        Call DeleteOrder()
    End Sub

    Private Sub s_menu_del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_del.Click
        Call DeleteOrder()
    End Sub

    ''' <summary>
    ''' Deletes every row GV reports as selected, through the DeleteFormOrder method of the
    ''' DeleteData type in deleteservice.dll. The method is called with the user, the password, the
    ''' table name and the key string. A return of "OK" means success, and anything else is shown as
    ''' the error.
    ''' </summary>
    Private Sub DeleteOrder()
        Dim clc As New clsCommon
        Dim delStr As String = clc.GetGVSelection(GV, 1, 0)
        clc = Nothing
        If Len(delStr) = 0 Then
            MsgBox("没有选择要删除的对象！")
            Exit Sub
        End If
        If MsgBox("确定删除当前选择范围内的现金银行信息吗?", MsgBoxStyle.YesNo, "信息提示") = MsgBoxResult.No Then Exit Sub
        Try
            Dim tbnameStr, delSeqIdStr, dllFullPath As String
            Dim dllAssm As System.Reflection.Assembly
            Dim paras() As Object
            Dim rtnStr As String
            Dim newobj As Object
            Dim newtype As Type
            Dim othermethod As System.Reflection.MethodInfo
            tbnameStr = "bank" : delSeqIdStr = delStr
            dllFullPath = pub_DllPath + "deleteservice.dll"
            dllAssm = System.Reflection.Assembly.LoadFrom(dllFullPath)
            newtype = dllAssm.GetType("DeleteData")
            newobj = System.Activator.CreateInstance(newtype)
            othermethod = newtype.GetMethod("DeleteFormOrder")
            ReDim paras(3)
            paras(0) = mUserId
            paras(1) = mPassword
            paras(2) = tbnameStr
            paras(3) = delSeqIdStr
            rtnStr = othermethod.Invoke(newobj, paras)
            If rtnStr = "OK" Then
                CurrentSeqId = ""
                MsgBox("现金银行信息已删除", MsgBoxStyle.Information, "信息提示")
                ' Recounts and tries to stay on the current page; DealPageCount decides whether
                ' that page still exists.
                OldPage = mPage : IsGoOldPage = True
                Call GetPageCount()
            Else
                MsgBox(rtnStr, MsgBoxStyle.Information, "信息提示")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try

    End Sub

    Private Sub t_menu_File_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_File_Close.Click
        Me.Dispose()
    End Sub

    Private Sub s_menu_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_close.Click
        Me.Dispose()
    End Sub

    Private Sub s_menu_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_search.Click
        Call CustSearchRecords()
    End Sub

    Private Sub t_menu_record_Search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Search.Click
        Call CustSearchRecords()
    End Sub

    ''' <summary>
    ''' Hands the current custom conditions to frmCustSearch through pub_tmpDs. When the dialog
    ''' leaves pub_tmpId non-empty, its pub_tmpDs becomes the new filter and a full recount runs.
    ''' </summary>
    Private Sub CustSearchRecords()

        pub_tmpId = "bank"
        pub_IsSearchHeader = False
        pub_tmpDs = New DataSet
        pub_tmpDs = CustWhereDs
        frmCustSearch.ShowDialog()
        If Len(pub_tmpId) > 0 Then
            CustWhereDs = pub_tmpDs
            panFind.Visible = False
            Call GetPageCount()
        End If
    End Sub

    Private Sub t_menu_record_top_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Top.Click
        mPage = 1 : Call GetPageStatus() : Call GetGridList()
    End Sub

    Private Sub s_menu_top_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_top.Click
        mPage = 1 : Call GetPageStatus() : Call GetGridList()
    End Sub

    Private Sub t_menu_record_preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Preview.Click
        ' Previous page stops at 1, and next page stops at mPageCount. SetMenuStatus also disables
        ' these items at either end.
        mPage = mPage - 1 : If mPage < 1 Then mPage = 1
        Call GetPageStatus() : Call GetGridList()
    End Sub

    Private Sub s_menu_preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_preview.Click
        mPage = mPage - 1 : If mPage < 1 Then mPage = 1
        Call GetPageStatus() : Call GetGridList()
    End Sub

    Private Sub t_menu_record_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Next.Click
        mPage = mPage + 1 : If mPage >= mPageCount Then mPage = mPageCount
        Call GetPageStatus() : Call GetGridList()
    End Sub

    Private Sub s_menu_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_next.Click
        mPage = mPage + 1 : If mPage >= mPageCount Then mPage = mPageCount
        Call GetPageStatus() : Call GetGridList()
    End Sub

    Private Sub t_menu_record_last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Last.Click
        mPage = mPageCount
        Call GetPageStatus() : Call GetGridList()
    End Sub

    Private Sub s_menu_last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_last.Click
        mPage = mPageCount
        Call GetPageStatus() : Call GetGridList()
    End Sub

    Private Sub t_menu_record_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Print.Click
    End Sub

    Private Sub s_menu_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_print.Click
    End Sub

    ''' <summary>
    ''' Fills both print menus from the report list that clsCommon.GetReportFileDs returns for this
    ''' target.
    ''' </summary>
    Private Sub IniReportList(ByVal TargetName As String)

        Dim rptDs As DataSet
        Dim cls As New clsCommon
        rptDs = New DataSet
        rptDs = cls.GetReportFileDs(TargetName)
        Call GenReportDropDownMenu(t_menu_record_Print, rptDs)
        Call GenReportDropDownMenu(s_menu_print, rptDs)
        cls = Nothing
        rptDs = Nothing

    End Sub

    ''' <summary>
    ''' Adds one item per RptName row, all routed to doReportMenuClick. With no table, the menu gets
    ''' no entries.
    ''' </summary>
    Sub GenReportDropDownMenu(ByVal menu_name As System.Windows.Forms.ToolStripMenuItem, ByVal ds As DataSet)
        Dim rowcnt As Integer
        Dim rowidx As Integer
        Dim rptName As String
        Dim menuItem As System.Windows.Forms.ToolStripMenuItem
        Try


            If ds.Tables.Count > 0 Then
                rowcnt = ds.Tables(0).Rows.Count - 1
                rowidx = 0
                rptName = ""
                For rowidx = 0 To rowcnt
                    rptName = ds.Tables(0).Rows(rowidx)("RptName") & ""
                    menuItem = New System.Windows.Forms.ToolStripMenuItem(rptName, Nothing, AddressOf doReportMenuClick)
                    menu_name.DropDownItems.Add(menuItem)
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ds = Nothing

    End Sub
    Private Sub doReportMenuClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' A ToolStripMenuItem's ToString returns its text, so the lower-cased report name is used
        ' as the report file name.
        Dim rptname As String = sender.ToString.ToLower
        Call PrintRecords(rptname)
    End Sub

    '打印订单信息
    Private Sub PrintRecords(ByVal rptname As String)
        Dim procedureName, reportFileName As String
        Dim clc As New clsCommon
        PrintThreadId = clc.ReleaseThreadLine(PrintThreadId)
        Dim ThreadId As String = clc.GetEmptyThreadLine()
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        clc = Nothing

        procedureName = "Print_Bank" : reportFileName = rptname
        Dim whereStr As String = GetWhereStr()
        Dim whereDs As DataSet = New DataSet
        Dim whereSubStr As String = ""
        If CustWhereDs.Tables.Count > 0 Then
            whereStr = "" : whereDs = CustWhereDs : whereSubStr = ""
        End If

        Try
            Dim clsdata As New clsPrintDataThread
            clsdata.m_procedureName = procedureName : clsdata.m_whereStr = whereStr : clsdata.m_whereDs = whereDs
            clsdata.m_WhereDsSubWhereStr = whereSubStr
            clsdata.m_reportfilename = reportFileName
            clsdata.m_ThreadId = ThreadId
            Dim Printthread As New Threading.Thread(AddressOf clsdata.PrintData)
            PrintThreadId = ThreadId
            AddHandler clsdata.ProcessComplete_PrintData, AddressOf ProcessCompletePrint
            Printthread.Start() : t_menu_record_Print.Enabled = False : s_menu_print.Enabled = False : Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub
    ''' <summary>
    ''' A result starting with "N" is reported as failure. Otherwise the data and report name are
    ''' left in pub_tmpDs and pub_tmpRptName for frmShowReport. ThreadIsBegin is cleared last, so
    ''' Timer1 never sees the slot finished before pub_tmpDs is set.
    ''' </summary>
    Private Sub ProcessCompletePrint(ByVal ProcessResult As String, ByVal ds As DataSet, ByVal ReportFileName As String, ByVal ThreadId As Integer)
        If Microsoft.VisualBasic.Left(ProcessResult, 1) = "N" Then
            pub_tmpDs = New DataSet
            MsgBox(ProcessResult.ToString)
        Else
            pub_tmpDs = New DataSet
            pub_tmpDs = ds
            pub_tmpRptName = ReportFileName
        End If
        ThreadIsBegin(ThreadId) = False
    End Sub
    ''' <summary>
    ''' IsPrintRec keeps one finished print job from opening more than one report window.
    ''' </summary>
    Private Sub PrintReport()
        If IsPrintRec = True Then
            Dim newf As New frmShowReport
            newf.Show()
            IsPrintRec = False
        End If
    End Sub
    Private Sub m_guide_recpay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_recpay.Click
        Dim newf As New frmAccClientList
        newf.Show()
    End Sub
    Private Sub m_guide_PaymentHis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_PaymentHis.Click
    End Sub
    Private Sub m_guide_AccRpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_AccRpt.Click
    End Sub

    Private Sub t_menu_record_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Export.Click
        Call ExportRecords()
    End Sub

    Private Sub s_menu_export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_export.Click
        Call ExportRecords()
    End Sub

    ''' <summary>
    ''' frmAskSavePath returns the chosen file in pub_tmpValue, and an empty value means the user
    ''' cancelled. The export uses the same view, filter and ordering as the grid, without paging.
    ''' </summary>
    Private Sub ExportRecords()
        pub_tmpValue = ""
        frmAskSavePath.ShowDialog()
        If Len(pub_tmpValue) > 0 Then
            Dim clc As New clsCommon
            ExportThreadId = clc.ReleaseThreadLine(ExportThreadId)
            Dim ThreadId As String = clc.GetEmptyThreadLine()
            If Len(ThreadId) = 0 Then
                MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
                Exit Sub
            End If
            clc = Nothing
            Dim filename As String = pub_tmpValue
            Dim rtnSQLStr As String = "A.createdate"
            Dim whereStr As String = GetWhereStr()
            Try
                Dim clsdata As New clsExportDataThread
                clsdata.m_tbNameStr = "bank as A" : clsdata.m_whereStr = whereStr : clsdata.m_whereDs = CustWhereDs : clsdata.m_SQLStr = ViewSQLStr
                clsdata.m_groupKey = ""
                clsdata.m_orderKey = rtnSQLStr : clsdata.m_filename = filename
                clsdata.m_ThreadId = ThreadId
                clsdata.m_ExportDs = New DataSet
                Dim Exportthread As New Threading.Thread(AddressOf clsdata.ExportDsToExcel)
                ExportThreadId = ThreadId
                AddHandler clsdata.ProcessComplete_ExportData, AddressOf ProcessComplete
                Exportthread.Start()

                t_menu_record_Export.Enabled = False : s_menu_export.Enabled = False
                Timer1.Enabled = True
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Shows the export result whether it succeeded or not. Timer1 re-enables the export menus.
    ''' </summary>
    Private Sub ProcessComplete(ByVal ProcessResult As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        MsgBox(ProcessResult.ToString)
    End Sub
    '全选
    Private Sub t_menu_record_selAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_selAll.Click
        Dim clc As New clsCommon
        clc.SetGvSelection(GV, 1, True)
        clc = Nothing

    End Sub
    '全不选
    Private Sub t_menu_record_deSelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_deSelAll.Click
        Dim clc As New clsCommon
        clc.SetGvSelection(GV, 1, False)
        clc = Nothing

    End Sub

    Private Sub m_help_HelpTopic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_HelpTopic.Click

    End Sub

    Private Sub m_help_AboutJXC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_AboutJXC.Click
        Dim newform As New frmAboutHR
        newform.Show()
    End Sub

    Private Sub m_help_OnlineHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_OnlineHelp.Click
        System.Diagnostics.Process.Start("http://www.helpcenter.example")
    End Sub

    ''' <summary>
    ''' Disables everything first, then enables items by record count, page position and rights. The
    ''' second, third and fourth characters of RightStr control add/edit, delete, and print/export.
    ''' For example, a single page has mPage = 1 = mPageCount, so all four navigation items stay
    ''' disabled. With no records, only add can be enabled.
    ''' </summary>
    Private Sub SetMenuStatus()
        t_menu_File_add.Enabled = False : t_menu_file_edit.Enabled = False : t_menu_file_Del.Enabled = False
        t_menu_record_Top.Enabled = False : t_menu_record_Preview.Enabled = False : t_menu_record_Next.Enabled = False
        t_menu_record_Last.Enabled = False : t_menu_record_selAll.Enabled = False : t_menu_record_deSelAll.Enabled = False
        t_menu_record_Print.Enabled = False : t_menu_record_Export.Enabled = False
        s_menu_add.Enabled = False : s_menu_edit.Enabled = False : s_menu_del.Enabled = False : s_menu_top.Enabled = False
        s_menu_preview.Enabled = False : s_menu_next.Enabled = False : s_menu_last.Enabled = False : s_menu_print.Enabled = False
        s_menu_export.Enabled = False
        If mTotRec > 0 Then
            t_menu_record_Top.Enabled = True : t_menu_record_Preview.Enabled = True : t_menu_record_Next.Enabled = True
            t_menu_record_Last.Enabled = True : t_menu_record_selAll.Enabled = True : t_menu_record_deSelAll.Enabled = True
            s_menu_top.Enabled = True : s_menu_preview.Enabled = True : s_menu_next.Enabled = True : s_menu_last.Enabled = True
            If mPage = 1 Then
                t_menu_record_Top.Enabled = False : s_menu_top.Enabled = False
                t_menu_record_Preview.Enabled = False : s_menu_preview.Enabled = False
            End If
            If mPage = mPageCount Then
                t_menu_record_Next.Enabled = False : s_menu_next.Enabled = False
                t_menu_record_Last.Enabled = False : s_menu_last.Enabled = False
            End If
            If Mid(RightStr, 2, 1) = 1 Then
                t_menu_File_add.Enabled = True : s_menu_add.Enabled = True : t_menu_file_edit.Enabled = True : s_menu_edit.Enabled = True
            End If
            If Mid(RightStr, 3, 1) = 1 Then
                t_menu_file_Del.Enabled = True : s_menu_del.Enabled = True
            End If
            If Mid(RightStr, 4, 1) = 1 Then
                t_menu_record_Print.Enabled = True : t_menu_record_Export.Enabled = True
                s_menu_print.Enabled = True : s_menu_export.Enabled = True
            End If
        Else
            If Mid(RightStr, 2, 1) = 1 Then
                t_menu_File_add.Enabled = True : s_menu_add.Enabled = True
            End If
        End If
    End Sub
    Private Sub txtDateFm_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateFm.GotFocus
        Call GetDateValue(1)
    End Sub

    ''' <summary>
    ''' Normalizes typed dates through clsCommon.GetDateFormat, so GetWhereStr builds its range from
    ''' formatted text.
    ''' </summary>
    Private Sub txtDateFm_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateFm.Validated
        If Len(txtDateFm.Text) > 0 Then
            Dim clc As New clsCommon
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
    ''' Places the shared calendar beside the box that got focus and records which box its pick
    ''' should fill.
    ''' </summary>
    Private Sub GetDateValue(ByVal mDatePos As Integer)
        If mDatePos = 1 Then
            Calendar.Top = 80 : Calendar.Left = 230
        Else
            Calendar.Top = 80 : Calendar.Left = 320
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
        Calendar.Visible = False
    End Sub

    Private Sub txtCustView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustView.GotFocus
        If IsGetCustView = False Then
            Call RefreshUserCustView()
        End If
    End Sub


    ''' <summary>
    ''' Switching views rebuilds the layout arrays and fetches the current page again, with no
    ''' recount. ReadyChangeColumns stays False so the rebinding is not saved as a user layout. An
    ''' empty choice reverts to the current view name.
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
    ''' Applies the user's saved default view for the table, if one exists; otherwise the built-in
    ''' layout from GetDefaultView stays.
    ''' </summary>
    Private Sub getDefaultCustView(ByVal tableid As String)
        Try
            Dim clc As New clsCommon
            Dim dftViewName As String = clc.GetDefaultCustViewName(tableid, True)
            clc = Nothing
            If Len(dftViewName) > 0 Then
                txtCustView.Text = dftViewName
                CustViewName = dftViewName
                Call ResetCustView()
                GV.DataSource = Nothing
                Call GetGridList()
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the select list for the chosen view. Positions 0–2 of the layout arrays get fixed
    ''' values, and the rest are copied from the pub_tmp*Arr arrays from index 3 on. IsReset makes
    ''' DealGridList apply them.
    ''' </summary>
    Private Sub ResetCustView()
        Try
            IsReset = True
            Dim clc As New clsCommon
            ViewSQLStr = clc.GetCustViewSQLStr(CustViewName, 3)
            Dim tmpLen As Integer = pub_tmpWidthArr.Length - 1
            ReDim FieldArr(tmpLen) : ReDim WidthArr(tmpLen) : ReDim AlignArr(tmpLen)
            Dim i As Integer = 0
            WidthArr(0) = 50 : WidthArr(1) = 30 : AlignArr(1) = DataGridViewContentAlignment.MiddleCenter : WidthArr(2) = 5 ' seq: the column's minimum width, which .NET gives it in place of an empty one
            For i = 3 To tmpLen
                FieldArr(i) = pub_tmpFieldArr(i)
                WidthArr(i) = pub_tmpWidthArr(i)
                AlignArr(i) = pub_tmpAlignArr(i)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' After the view-management dialog closes, the view list is reloaded unconditionally, since
    ''' views may have been added or removed.
    ''' </summary>
    Private Sub picSelCustView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSelCustView.Click
        pub_tmpValue = "bank" : pub_tmpId = "0"
        frmCustView.ShowDialog()
        IsGetCustView = False
        Call RefreshUserCustView()
        txtCustView.Focus()
    End Sub

    ''' <summary>
    ''' Fills txtCustView with the names of saved bank views, excluding filter-header views, keeping
    ''' the current text. The built-in view name is then added after them.
    ''' </summary>
    Private Sub RefreshUserCustView()
        Dim proTree As New clsProcessTree
        proTree.AssignComBomList("custview", "viewname as descn", "viewtable='bank' and isfilterheader=0", "seqid", txtCustView, txtCustView.Text)
        txtCustView.Items.Add(dftCustViewName)
        IsGetCustView = True
        proTree = Nothing
    End Sub

    ''' <summary>
    ''' Saves column order and widths for the current view on a worker thread. Saving stays off
    ''' until ProcessCompleteGridviewColumns turns it back on, so changes made during a save are not
    ''' queued.
    ''' </summary>
    Private Sub ReSetColumnsSequence()
        ReadyChangeColumns = False
        Dim pc As New clsProcessGridViewColumns
        pc.m_ViewName = txtCustView.Text
        pc.m_ViewTable = "bank"
        pc.m_GridView = GV
        pc.m_UserId = mUserId
        pc.m_Password = mPassword
        Dim pccThd As New System.Threading.Thread(AddressOf pc.SetColumnsSequence)
        AddHandler pc.ProcessComplete_GridviewColumns, AddressOf ProcessCompleteGridviewColumns
        pccThd.Start()
    End Sub
    Private Sub ProcessCompleteGridviewColumns(ByVal ProcessStr As String)
        If ProcessStr <> "OK" Then
            MsgBox(ProcessStr)
        End If
        ReadyChangeColumns = True
    End Sub
    ''' <summary>
    ''' Checks each outstanding request. When its slot is no longer busy, the handler takes the
    ''' result from ThreadDs, resets the slot, clears the id and hands the data on. Deal* calls may
    ''' start new requests, which later ticks pick up. The timer stops once no id is left.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        '返回记录总数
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
        '过滤数据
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
        '统计金额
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
        '导出excel
        If Len(ExportThreadId) > 0 Then
            picProgress.Visible = True
            If ThreadIsBegin(ExportThreadId) = False Then
                ThreadIsLock(ExportThreadId) = False
                ExportThreadId = ""
                t_menu_record_Export.Enabled = True : s_menu_export.Enabled = True
            End If
        End If
        '打印
        If Len(PrintThreadId) > 0 Then
            picProgress.Visible = True
            If ThreadIsBegin(PrintThreadId) = False Then
                ThreadIsLock(PrintThreadId) = False
                PrintThreadId = ""
                ' Opens the report only when the print thread returned rows; an empty result just
                ' re-enables the menus.
                If pub_tmpDs.Tables.Count > 0 Then
                    If pub_tmpDs.Tables(0).Rows.Count > 0 And IsPrintRec = False Then
                        IsPrintRec = True : PrintReport()
                    End If
                End If
                t_menu_record_Print.Enabled = True : s_menu_print.Enabled = True
            End If
        End If

        If Len(PageCountThreadId) = 0 And Len(OrderDtThreadId) = 0 And Len(SumThreadId) = 0 And Len(ExportThreadId) = 0 And Len(PrintThreadId) = 0 Then
            Timer1.Enabled = False : picProgress.Visible = False
        End If

    End Sub

End Class
