''' <summary>
''' Shows a paged, filterable grid of monthly stock balances per item and unit, joined with item and
''' category data, together with column totals, and prints or exports the same selection. Each
''' database request runs on a worker thread that holds a slot id from clsCommon. The completion
''' handler only marks the slot finished. Timer1_Tick polls the slots, takes the result from the
''' shared ThreadDs and passes it to the matching Deal method. A search runs GetPageCount, then
''' DealPageCount, which starts GetGridList and SumAmount. Filters come from GetWhereStr or from the
''' advanced CustWhereDs, and the grid layout comes from the parallel arrays filled by the built-in
''' view or a saved view.
''' </summary>
Public Class frmMonthlyOnhandList
    Private mDeptCode As String = ""
    ''' <summary>
    ''' Current page, counted from 1. CountPageSize resets it to 1, and the navigation handlers
    ''' clamp it to mPageCount.
    ''' </summary>
    Private mPage As Integer = 1
    ''' <summary>
    ''' Rows per page sent to the paged query. Only txtPerPage changes it, and only to a positive
    ''' whole number.
    ''' </summary>
    Private mPageSize As Integer = 25
    ''' <summary>
    ''' Pages needed for mTotRec rows at mPageSize, worked out in CountPageSize. It is 0 when
    ''' nothing matched.
    ''' </summary>
    Private mPageCount As Integer = 0
    ''' <summary>
    ''' Matching row count from the count query, set in DealPageCount. It drives the page count and
    ''' whether paging, print and export are enabled.
    ''' </summary>
    Private mTotRec As Integer = 0
    ''' <summary>
    ''' Value of the hidden column 0 of the row last entered in the grid. Each page request clears
    ''' it.
    ''' </summary>
    Private mSeqId As String = ""

    ''' <summary>
    ''' True once txtCustView holds the saved view names, so focusing the box does not reload them
    ''' every time. picSelCustView_Click clears it to force a reload.
    ''' </summary>
    Private IsGetCustView As Boolean = False
    Private CustViewName As String = ""
    Private OldCustViewName As String = ""
    ''' <summary>
    ''' Name of the built-in layout from GetDefaultView. RefreshUserCustView adds it after the saved
    ''' views, and choosing it restores the built-in arrays instead of loading a saved view.
    ''' </summary>
    Private dftCustViewName As String = "默认视图"
    ''' <summary>
    ''' Select list with display aliases. It is sent to the paged grid query and to the export, and
    ''' is set by GetDefaultView or ResetCustView.
    ''' </summary>
    Private ViewSQLStr As String = ""

    ''' <summary>
    ''' Buffer that Timer1_Tick uses to carry a finished slot's dataset into the Deal methods.
    ''' </summary>
    Private tmpDs As DataSet = New DataSet()
    ''' <summary>
    ''' Rights for this screen. If it is empty the form closes on load, and its fourth character
    ''' gates print and export in SetMenuStatus.
    ''' </summary>
    Private RightStr As String = ""
    Private CostRightStr As String = ""
    ''' <summary>
    ''' True when the first character of the cost right is 1. Without it, load hides lblTotGain and
    ''' txtTotRejQty, and cells whose field ends in PURPRICE or GAIN show stars.
    ''' </summary>
    Private IsInvCost As Boolean = False
    ''' <summary>
    ''' FieldArr, AlignArr and WidthArr are parallel by grid column position: entry i describes
    ''' GV.Columns(i). GV_CellFormatting reads FieldArr, and DealGridList applies the other two.
    ''' </summary>
    Private FieldArr() As String
    Private AlignArr() As String
    Private WidthArr() As String
    ''' <summary>
    ''' When True, the next DealGridList applies AlignArr and WidthArr and then clears the flag.
    ''' Widths the user changes therefore survive paging within one view.
    ''' </summary>
    Private IsReset As Boolean = True
    ''' <summary>
    ''' Set in Load after the per-page box is filled, so the selection handlers ignore changes made
    ''' during setup.
    ''' </summary>
    Private IsReady As Boolean = False
    ''' <summary>
    ''' Guards the grid's column order and width events, so only user changes after binding are
    ''' saved to the view. It is off while a page binds and while a save runs.
    ''' </summary>
    Private ReadyChangeColumns As Boolean = False

    ''' <summary>
    ''' Advanced filter from frmCustSearch. A dataset with no tables means no advanced filter is
    ''' active, and GetWhereStr then applies the quick filter boxes.
    ''' </summary>
    Private CustWhereDs As DataSet = New DataSet

    ''' <summary>
    ''' Each id names the thread slot of a pending request, and an empty id means nothing is
    ''' pending. Timer1_Tick checks all five and turns itself off once every one is empty.
    ''' </summary>
    Private PageCountThreadId As String = ""
    Private ItemDtThreadId As String = ""
    Private SumThreadId As String = ""
    Private PrintThreadId As String = ""
    Private ExportThreadId As String = ""
    Private IsPrintRec As Boolean = False
    ''' <summary>
    ''' Login credentials handed to the column layout saver in ReSetColumnsSequence.
    ''' </summary>
    Private mUserId As String = pub_UserName
    Private mPassword As String = pub_Password

    ''' <summary>
    ''' Table and column used to join the item's category as alias C. They also feed the order key
    ''' and the category tree.
    ''' </summary>
    Private InvTypeTable As String = ""
    Private InvTypeStr As String = ""
    Private MTypeCode As String = ""
    Private mTypeName As String = ""
    Private mTagCode As String = ""
    ''' <summary>
    ''' Brand code chosen in txtBrands. GetWhereStr matches it as a prefix of B.brandscode.
    ''' </summary>
    Private mBrandsCode As String = ""
    Private oldBrandsCode As String = ""
    Private DatePos As Integer = 1

    Private Sub frmMonthlyOnhandList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Rights are read before any control is filled. With no right for this screen the form
        ' disposes itself and nothing else runs.
        Dim [myclass] As clsLoginChecking
        [myclass] = New clsLoginChecking
        RightStr = [myclass].GetUserRight("strinout", True)
        If Len(RightStr) = 0 Then
            Me.Dispose()
            Exit Sub
        End If

        CostRightStr = [myclass].GetUserRight("invcost", False)
        If Len(CostRightStr) > 0 Then
            ' Only the first character of the cost right matters; a 1 turns on cost visibility for
            ' this form.
            If Mid(CostRightStr, 1, 1) = 1 Then
                IsInvCost = True
            End If
        End If
        [myclass] = Nothing

        txtPerPage.Items.Add("25")
        txtPerPage.Items.Add("30")
        txtPerPage.Items.Add("40")
        txtPerPage.Items.Add("60")
        txtPerPage.Items.Add("80")
        ' Setting the text here does not trigger a reload, because IsReady is still False.
        txtPerPage.Text = 25

        txtInvType.Items.Add("产品分类")
        txtInvType.Text = "产品分类"
        ' Only the product category is offered, so the join always goes to invtype through
        ' B.typecode.
        InvTypeTable = "invtype"
        InvTypeStr = "B.typecode"
        Dim myclass1 As clsCommon
        myclass1 = New clsCommon
        ' Preselects a period from monthlyaccperiod, so the first search is limited to that month
        ' through GetWhereStr.
        txtPeriod.Text = myclass1.ReturnValue("monthlyaccperiod", "top 1 period", "period>''")
        myclass1 = Nothing


        ' The built-in layout is loaded first, so the arrays exist even when no saved default view
        ' applies.
        GetDefaultView()
        CustViewName = dftCustViewName
        OldCustViewName = dftCustViewName
        txtCustView.Items.Add(CustViewName)
        txtCustView.Text = CustViewName
        IsReady = True
        If IsInvCost = False Then
            lblTotGain.Visible = False
            txtTotRejQty.Visible = False
        End If

        ' Order matters. First the report menus are built. Then a saved default view may replace
        ' the layout arrays. Last comes the count query, whose result loads the first page and the
        ' totals.
        IniReportList("monthlyonhand")
        getDefaultCustView("monthlyonhand")
        GetPageCount()

    End Sub
    ''' <summary>
    ''' Restores the built-in layout: the select list, 20 field names, alignments and widths. It
    ''' also forces the grid to rebuild its columns on the next bind.
    ''' </summary>
    Private Sub GetDefaultView()
        Try
            ' Each alias becomes a grid header. The current stock column is a subquery that sums
            ' recqty in stronhand for the same item and unit.
            ViewSQLStr = "A.period as '结存年月', A.itemno as '产品编号', B.descn as '产品名称', B.norm as '规格', A.unit as '单位', A.prevonhandqty as '上月结余', A.onhandqty as '当月结存', 现库存=(select sum(recqty) from stronhand as Z where Z.itemno=A.itemno and Z.unit=A.unit), A.purqty as '采购数量', A.grqty as '收货总数量', A.recqty as '其他收货数量', A.rejqty as '退货数量', A.shipqty as '送货数量', A.shiprejqty as '客户退货数量', A.prdinqty as '入库数量', A.mrqty as '出库数量', C.type as '产品类别'"
            ' Positions 0 to 2 describe the leading grid columns; position 0 is the hidden key
            ' that GV_RowEnter reads. From position 3 on, entries follow the select list, and the
            ' suffix of each entry picks the rounding in GV_CellFormatting.
            ReDim FieldArr(19)
            FieldArr(0) = "A.seqid"
            FieldArr(1) = "selitem"
            FieldArr(2) = "seq"
            FieldArr(3) = "A.period"
            FieldArr(4) = "A.itemno"
            FieldArr(5) = "B.descn"
            FieldArr(6) = "B.norm"
            FieldArr(7) = "A.unit"
            FieldArr(8) = "A.prevonhandqty"
            FieldArr(9) = "A.onhandqty"
            FieldArr(10) = "A.nowonhand"
            FieldArr(11) = "A.poqty"
            FieldArr(12) = "A.grqty"
            FieldArr(13) = "A.recqty"
            FieldArr(14) = "A.rejqty"
            FieldArr(15) = "A.shipqty"
            FieldArr(16) = "A.shiprejqty"
            FieldArr(17) = "A.prdinqty"
            FieldArr(18) = "A.mrqty"
            FieldArr(19) = "C.type"


            ReDim AlignArr(19)
            ' AlignArr is a String array, so each enum value is stored as its number text and
            ' converted back when DealGridList assigns it to a column style.
            AlignArr(0) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(1) = DataGridViewContentAlignment.MiddleCenter
            AlignArr(2) = DataGridViewContentAlignment.MiddleCenter
            AlignArr(3) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(4) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(5) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(6) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(7) = DataGridViewContentAlignment.MiddleCenter
            AlignArr(8) = DataGridViewContentAlignment.MiddleRight
            AlignArr(9) = DataGridViewContentAlignment.MiddleRight
            AlignArr(10) = DataGridViewContentAlignment.MiddleRight
            AlignArr(11) = DataGridViewContentAlignment.MiddleRight
            AlignArr(12) = DataGridViewContentAlignment.MiddleRight
            AlignArr(13) = DataGridViewContentAlignment.MiddleRight
            AlignArr(14) = DataGridViewContentAlignment.MiddleRight
            AlignArr(15) = DataGridViewContentAlignment.MiddleRight
            AlignArr(16) = DataGridViewContentAlignment.MiddleRight
            AlignArr(17) = DataGridViewContentAlignment.MiddleRight
            AlignArr(18) = DataGridViewContentAlignment.MiddleRight
            AlignArr(19) = DataGridViewContentAlignment.MiddleLeft

            ReDim WidthArr(19)
            ' Widths are in pixels. Column 0 is hidden after binding, so its width does not show.
            WidthArr(0) = 5
            WidthArr(1) = 50
            WidthArr(2) = 50
            WidthArr(3) = 60
            WidthArr(4) = 100
            WidthArr(5) = 130
            WidthArr(6) = 100
            WidthArr(7) = 55
            WidthArr(8) = 90
            WidthArr(9) = 90
            WidthArr(10) = 90
            WidthArr(11) = 90
            WidthArr(12) = 90
            WidthArr(13) = 90
            WidthArr(14) = 90
            WidthArr(15) = 90
            WidthArr(16) = 90
            WidthArr(17) = 90
            WidthArr(18) = 90
            WidthArr(19) = 90
            ' IsReset makes the next bound page reapply these widths and alignments. Clearing the
            ' data source makes the grid build its columns from the new select list.
            IsReset = True
            GV.DataSource = Nothing

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Picking a size from the list returns to page 1 and reloads the rows. The row count is
    ''' unchanged, so no count query runs.
    ''' </summary>
    Private Sub txtPerPage_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPerPage.SelectedIndexChanged
        If IsReady = False Then
            Exit Sub
        End If

        If Len(txtPerPage.Text) > 0 Then
            mPageSize = txtPerPage.Text
            CountPageSize()
            GetGridList()
        End If
    End Sub
    ''' <summary>
    ''' Checks typed page sizes. Non-numeric text is replaced by the current size. A number is
    ''' rounded and made positive, so "-30.6" becomes 31, and zero leaves the size as it was.
    ''' </summary>
    Private Sub txtPerPage_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPerPage.Validated
        If IsNumeric(txtPerPage.Text) = False Then
            txtPerPage.Text = mPageSize
        End If

        If Len(txtPerPage.Text) > 0 Then
            ' The text is compared with the integer size, so "25" against 25 counts as no change
            ' and nothing reloads.
            If txtPerPage.Text <> mPageSize Then
                If Math.Abs(Math.Round(Val(txtPerPage.Text), 0)) > 0 Then
                    mPageSize = Math.Abs(Math.Round(Val(txtPerPage.Text), 0))
                End If
                txtPerPage.Text = mPageSize
                CountPageSize()
                GetGridList()
            End If
        Else
            txtPerPage.Text = mPageSize
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the page list from 1 to mPageCount each time the box is focused, and keeps a typed
    ''' page number if it is in range. With no pages the list is left untouched.
    ''' </summary>
    Private Sub txtGo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGo.GotFocus
        If mPageCount > 0 Then
            Dim i As Integer
            Dim temp As Integer = 0
            If Len(txtGo.Text) > 0 AndAlso IsNumeric(txtGo.Text) Then
                temp = txtGo.Text
            End If
            txtGo.Items.Clear()

            i = 0
            For i = 1 To mPageCount
                txtGo.Items.Add(i)
            Next
            If temp > 0 And temp <= mPageCount Then
                txtGo.Text = temp
            End If
        End If
    End Sub
    ''' <summary>
    ''' Jumping to a page reloads only the rows; the count and totals stay as they are.
    ''' </summary>
    Private Sub txtGo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGo.SelectedIndexChanged
        If IsReady = False Then
            Exit Sub
        End If

        If Len(txtGo.Text) > 0 Then
            If txtGo.Text <> mPage Then
                mPage = CInt(txtGo.Text)
                GetGridList()
                GetPageStatus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts the background count for the current filter. The previous count's slot id goes to
    ''' ReleaseThreadLine and its return value is kept before a new slot is taken. If no slot is
    ''' free, the user is told to retry and nothing starts.
    ''' </summary>
    Private Sub GetPageCount()
        Dim [myclass] As clsCommon
        [myclass] = New clsCommon

        PageCountThreadId = [myclass].ReleaseThreadLine(PageCountThreadId)

        Dim ThreadId As String
        ThreadId = [myclass].GetEmptyThreadLine()

        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", vbOKOnly + vbInformation, "信息提示")
            Exit Sub
        End If
        [myclass] = Nothing

        Dim tbNameStr As String
        Dim whereStr As String
        Dim SQLStr As String
        ' Navigation, print and toolbar export stay off until the first page has bound and
        ' SetMenuStatus runs.
        DisabledMenuBar()

        tbNameStr = "monthlyacc as A,inventory as B," & InvTypeTable & " as C"
        SQLStr = "count(*) as totrec"
        ' Uses the same tables and filter as the grid query, so the count matches the pages the
        ' grid can show.
        whereStr = GetWhereStr()

        Dim itemds As New DataSet
        Try
            Dim clsMyGenCode As clsCommonDataSet = New clsCommonDataSet
            clsMyGenCode.set_m_tbNameStr = tbNameStr
            clsMyGenCode.set_m_whereStr = whereStr


            clsMyGenCode.set_m_whereDs = CustWhereDs
            clsMyGenCode.set_m_SQLStr = SQLStr
            clsMyGenCode.set_m_orderKey = ""
            clsMyGenCode.set_m_ThreadId = ThreadId
            Dim thdcustview As New System.Threading.Thread(AddressOf clsMyGenCode.ProcessGetSQLDatasetWithCustWhereDs)
            ' The handler is attached and the id stored before Start, so the completion is handled
            ' and Timer1_Tick can pick up the result.
            AddHandler clsMyGenCode.ProcessComplete_GetSQLDataSetWithCustWhereDs, AddressOf ProcessCompleteGetPageCount
            PageCountThreadId = ThreadId
            thdcustview.Start()
            ' The timer keeps polling until this id and every other pending id are cleared.
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question + MsgBoxStyle.OkOnly, "信息提示")
        End Try
    End Sub
    ''' <summary>
    ''' Only marks the slot finished and shows any reply other than OK. Timer1_Tick reads the
    ''' dataset and updates the form.
    ''' </summary>
    Private Sub ProcessCompleteGetPageCount(ByVal ReturnStr As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        If ReturnStr.ToString <> "OK" Then
            MsgBox(ReturnStr.ToString)
        End If
    End Sub
    ''' <summary>
    ''' Takes totrec from the first row of the count result, rebuilds the page counters, and starts
    ''' the first page and the totals. A result with no tables counts as zero rows after a message.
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
        SumAmount()
    End Sub

    ''' <summary>
    ''' Resets to page 1 and rounds the page count up. For 51 rows at 25 per page, 51/25 = 2.04, Fix
    ''' gives 2, and since 2.04 &gt; 2 the count becomes 3. For 50 rows it stays exactly 2.
    ''' </summary>
    Private Sub CountPageSize()
        mPage = 1
        mPageCount = 0
        ' Labels are blanked first, so old figures do not remain when zero rows match.
        lblPage.Text = ""
        txtGo.Text = ""
        lblTotPage.Text = ""
        lblTotRec.Text = ""
        If mTotRec > 0 Then
            Dim temp As Integer = 0
            temp = Fix(mTotRec / mPageSize)
            If mTotRec / mPageSize > temp Then
                temp = temp + 1
            End If
            mPageCount = temp
        End If
        GetPageStatus()

    End Sub

    ''' <summary>
    ''' Shows the page, page count and row count, then disables navigation through DisabledMenuBar.
    ''' The menus come back only when SetMenuStatus runs after the page binds.
    ''' </summary>
    Private Sub GetPageStatus()
        lblPage.Text = mPage & "页"

        txtGo.Text = mPage
        lblTotPage.Text = mPageCount & "页"
        lblTotRec.Text = mTotRec & "条记录"
        DisabledMenuBar()
    End Sub

    ''' <summary>
    ''' The quick search drops any advanced filter, because GetWhereStr ignores the quick filter
    ''' boxes while one is active, and then recounts.
    ''' </summary>
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        CustWhereDs = New DataSet
        GetPageCount()
    End Sub

    Private Sub btnFindSwitch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindSwitch.Click
        panFind.Visible = True
    End Sub
    ''' <summary>
    ''' Requests the current page of rows on a worker thread, using the same slot handling as
    ''' GetPageCount. DealGridList binds the result once Timer1_Tick sees the slot finish.
    ''' </summary>
    Private Sub GetGridList()
        Dim [myclass] As clsCommon
        [myclass] = New clsCommon

        ItemDtThreadId = [myclass].ReleaseThreadLine(ItemDtThreadId)

        Dim ThreadId As String
        ThreadId = [myclass].GetEmptyThreadLine()

        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", vbOKOnly + vbInformation, "信息提示")
            Exit Sub
        End If
        [myclass] = Nothing

        Dim tbNameStr As String
        Dim whereStr As String
        Dim orderKey As String
        ' An active advanced filter hides the quick filter panel.
        If CustWhereDs.Tables.Count > 0 Then
            panFind.Visible = False
        End If

        ' The selected key is cleared and column events are muted until DealGridList rebinds the
        ' grid.
        mSeqId = ""
        ReadyChangeColumns = False
        tbNameStr = "monthlyacc as A,inventory as B," & InvTypeTable & " as C"
        whereStr = GetWhereStr()
        ' Rows are ordered by period, then category code, then item number. The export uses the
        ' same order, so its rows follow the grid pages.
        orderKey = "A.period," & InvTypeStr & ",A.itemno"
        Dim itemds As New DataSet
        Try
            Dim clsMyGenCode As clsProcessPageSizeDataSet = New clsProcessPageSizeDataSet
            clsMyGenCode.set_m_tbNameStr = tbNameStr
            clsMyGenCode.set_m_whereStr = whereStr
            clsMyGenCode.set_m_whereDs = CustWhereDs
            clsMyGenCode.set_m_ViewSQLStr = ViewSQLStr
            clsMyGenCode.set_m_orderKey = orderKey
            clsMyGenCode.set_m_Page = mPage.ToString
            clsMyGenCode.set_m_PageSize = mPageSize.ToString
            clsMyGenCode.set_m_ThreadId = ThreadId
            Dim thdcustview As New System.Threading.Thread(AddressOf clsMyGenCode.ProcessGetPageDataset_SeqId)
            ItemDtThreadId = ThreadId
            AddHandler clsMyGenCode.ProcessComplete_GetPageDataSet_SeqId, AddressOf ProcessCompleteGridList
            thdcustview.Start()
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question + MsgBoxStyle.OkOnly, "信息提示")
        End Try

    End Sub
    Private Sub ProcessCompleteGridList(ByVal ReturnStr As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False

        If ReturnStr.ToString <> "OK" Then
            MsgBox("sdfsdfsdf=" & ReturnStr.ToString)
        End If

    End Sub
    ''' <summary>
    ''' Binds the page and hides column 0, the key that GV_RowEnter reads. After binding, the
    ''' current view counts as loaded, column events are turned back on, and the menus are updated.
    ''' </summary>
    Private Sub DealGridList(ByVal ds As DataSet)
        If ds.Tables.Count > 0 Then
            GV.DataSource = ds.Tables(0)
            GV.AllowUserToAddRows = False
            GV.ReadOnly = True
            GV.Columns(0).Visible = False
            If IsReset Then
                IsReset = False
                Dim i As Integer = 0
                ' Alignment and width are applied by position for each AlignArr entry, so the grid
                ' must have at least that many columns.
                For i = 0 To AlignArr.Length - 1
                    GV.Columns(i).DefaultCellStyle.Alignment = AlignArr(i)
                    GV.Columns(i).Width = WidthArr(i)
                Next
            End If
            GV.RowHeadersWidth = 22
        Else
            MsgBox("无12131法返回数据表信息", MsgBoxStyle.Question + MsgBoxStyle.OkOnly, "信息提示")
        End If
        ds = Nothing
        OldCustViewName = CustViewName
        ReadyChangeColumns = True
        SetMenuStatus()
    End Sub
    ''' <summary>
    ''' Background query for the totals of the eight movement columns over the whole filtered
    ''' selection, not only the visible page. It uses the same slot handling as the other requests.
    ''' </summary>
    Private Sub SumAmount()
        Dim [myclass] As clsCommon
        [myclass] = New clsCommon

        SumThreadId = [myclass].ReleaseThreadLine(SumThreadId)

        Dim ThreadId As String
        ThreadId = [myclass].GetEmptyThreadLine()

        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", vbOKOnly + vbInformation, "信息提示")
            Exit Sub
        End If
        [myclass] = Nothing

        Dim tbNameStr As String
        Dim whereStr As String
        Dim SQLStr As String

        tbNameStr = "monthlyacc as A,inventory as B," & InvTypeTable & " as C"
        ' Each sum is aliased so DealSumAmount can read it by name from the single result row.
        SQLStr = "sum(A.purqty) as totpurqty, sum(A.grqty) as totgrqty, sum(A.recqty) as totrecqty, sum(A.rejqty) as totrejqty, sum(A.shipqty) as totshipqty, sum(A.shiprejqty) as totshiprejqty, sum(A.prdinqty) as totprdinqty, sum(A.mrqty) as totmrqty"
        whereStr = GetWhereStr()

        Dim myds As New DataSet
        Try
            Dim clsMyGenCode As clsCommonDataSet = New clsCommonDataSet
            clsMyGenCode.set_m_tbNameStr = tbNameStr
            clsMyGenCode.set_m_whereStr = whereStr
            clsMyGenCode.set_m_whereDs = CustWhereDs
            clsMyGenCode.set_m_SQLStr = SQLStr
            clsMyGenCode.set_m_orderKey = ""
            clsMyGenCode.set_m_ThreadId = ThreadId

            Dim thdcustview As New System.Threading.Thread(AddressOf clsMyGenCode.ProcessGetSQLDatasetWithCustWhereDs)
            SumThreadId = ThreadId
            AddHandler clsMyGenCode.ProcessComplete_GetSQLDataSetWithCustWhereDs, AddressOf ProcessCompleteSumAmount
            thdcustview.Start()
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question + MsgBoxStyle.OkOnly, "信息提示")
        End Try

    End Sub
    Private Sub ProcessCompleteSumAmount(ByVal ReturnStr As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        If ReturnStr.ToString <> "OK" Then
            MsgBox(ReturnStr.ToString)
        End If
    End Sub
    ''' <summary>
    ''' Each total is rounded to pub_DotLen decimals; with pub_DotLen 2, a sum of 12.3456 shows as
    ''' 12.35. A null sum becomes 0, because appending "" turns it into an empty string and Val of
    ''' that is 0.
    ''' </summary>
    Private Sub DealSumAmount(ByVal ds As DataSet)
        Dim dotlen, pricelen As Integer
        dotlen = pub_DotLen
        pricelen = pub_AmtDotLen
        Try
            If ds.Tables.Count > 0 Then
                If ds.Tables(0).Rows.Count > 0 Then
                    txtTotPurQty.Text = Math.Round(Val(ds.Tables(0).Rows(0).Item("totpurqty") & ""), dotlen)
                    txtTotGrQty.Text = Math.Round(Val(ds.Tables(0).Rows(0).Item("totgrqty") & ""), dotlen)
                    txtTotRecQty.Text = Math.Round(Val(ds.Tables(0).Rows(0).Item("totrecqty") & ""), dotlen)
                    txtTotRejQty.Text = Math.Round(Val(ds.Tables(0).Rows(0).Item("totrejqty") & ""), dotlen)
                    txtTotShipQty.Text = Math.Round(Val(ds.Tables(0).Rows(0).Item("totshipqty") & ""), dotlen)
                    txtTotShipRejQty.Text = Math.Round(Val(ds.Tables(0).Rows(0).Item("totshiprejqty") & ""), dotlen)
                    txtTotPrdInQty.Text = Math.Round(Val(ds.Tables(0).Rows(0).Item("totprdinqty") & ""), dotlen)
                    txtTotMrQty.Text = Math.Round(Val(ds.Tables(0).Rows(0).Item("totmrqty") & ""), dotlen)
                End If
            Else
                MsgBox("出错啦！无法进行统计总数!")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the SQL condition for the quick filters. The join conditions always come first. When
    ''' an advanced filter is active, only the joins are returned, and the type, brand, period and
    ''' keyword boxes are ignored.
    ''' </summary>
    Function GetWhereStr() As String
        Dim temp As String
        Dim tempCode As String
        Dim temp2 As String
        Dim offset1, offset2 As Integer
        ' The join conditions start the string, so every filter below is appended with " and ".
        ' The category column is compared with C.code.
        GetWhereStr = "A.itemno=B.itemno and " & InvTypeStr & "=C.code "

        If CustWhereDs.Tables.Count > 0 Then
            Exit Function
        End If

        ' The category filter is a prefix match, so code "01" also keeps items whose category code
        ' is "0105". Quotes in the code are doubled for the SQL literal.
        If Len(MTypeCode) > 0 Then
            offset1 = Len(MTypeCode)
            If Len(GetWhereStr) > 0 Then
                GetWhereStr = GetWhereStr & " and "
            End If
            GetWhereStr = GetWhereStr & " left(" & InvTypeStr & "," & offset1 & ")='" & Replace(MTypeCode, "'", "''") & "'"
        End If

        ' The brand filter uses the same prefix rule on B.brandscode.
        If Len(mBrandsCode) > 0 Then
            offset2 = Len(mBrandsCode)
            If Len(GetWhereStr) > 0 Then
                GetWhereStr = GetWhereStr & " and "
            End If
            GetWhereStr = GetWhereStr & " left(B.brandscode," & offset2 & ")='" & Replace(mBrandsCode, "'", "''") & "'"
        End If

        ' The period must match exactly.
        If Len(txtPeriod.Text) > 0 Then GetWhereStr = GetWhereStr & " and A.period='" & Replace(txtPeriod.Text, "'", "''") & "'"

        ' Quotes are doubled before the text is split, so the LIKE patterns below are already
        ' escaped.
        tempCode = Replace(txtFind.Text, "'", "''")
        temp = ""
        temp2 = ""
        If Len(tempCode) > 0 Then
            If Len(GetWhereStr) > 0 Then
                GetWhereStr = GetWhereStr & " and "
            End If

            ' Only the first space splits the text. "red  bolt" gives temp "red" and, after LTrim
            ' of " bolt", temp2 "bolt"; "a b c" keeps "b c" as one pattern. Each word must appear
            ' in one of the five columns.
            If InStr(1, tempCode, " ") > 0 Then
                temp = Strings.Left(tempCode, InStr(1, tempCode, " ") - 1)
                temp2 = LTrim(Strings.Right(tempCode, Len(tempCode) - Len(temp) - 1))
                temp = "%" & temp & "%"
                temp2 = "%" & temp2 & "%"
                GetWhereStr = GetWhereStr & "((A.itemno like '" & temp & "' or  B.descn like '" & temp & "' or B.norm like '" & temp & "' or B.barcode like '" & temp & "' or B.clientmodel like '" & temp & "')"
                GetWhereStr = GetWhereStr & " and "
                GetWhereStr = GetWhereStr & "(A.itemno like '" & temp2 & "' or  B.descn like '" & temp2 & "' or B.norm like '" & temp2 & "' or B.barcode like '" & temp2 & "' or B.clientmodel like '" & temp2 & "'))"
            Else
                ' A single word is searched anywhere in the item number, description, spec,
                ' barcode or client model.
                temp = "%" & tempCode & "%"
                GetWhereStr = GetWhereStr & "(A.itemno like '" & temp & "' or  B.descn like '" & temp & "' or B.norm like '" & temp & "' or B.barcode like '" & temp & "' or B.clientmodel like '" & temp & "')"
            End If



        End If

    End Function


    ''' <summary>
    ''' Only user changes after binding reach the layout saver, because ReadyChangeColumns is off
    ''' while a page binds.
    ''' </summary>
    Private Sub GV_ColumnDisplayIndexChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles GV.ColumnDisplayIndexChanged
        If ReadyChangeColumns Then
            ReSetColumnsSequence()
        End If
    End Sub
    Private Sub GV_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles GV.ColumnWidthChanged
        If ReadyChangeColumns Then
            ReSetColumnsSequence()
        End If
    End Sub

    Private Sub GV_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GV.DoubleClick
        If Len(mSeqId) > 0 Then
            pub_tmpSeqId = mSeqId
            pub_tmpOdrNo = ""
            pub_tmpSeqId = ""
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
    ''' Hands the current advanced filter to frmCustSearch through pub_tmpDs. A non-empty pub_tmpId
    ''' after the dialog counts as acceptance, and the returned dataset becomes the filter. The
    ''' keyword box is cleared because it is ignored while that filter is active.
    ''' </summary>
    Private Sub CustSearchRecords()
        pub_tmpId = "monthlyacc"
        pub_tmpDs = New DataSet
        pub_tmpDs = CustWhereDs
        frmCustSearch.ShowDialog()
        If Len(pub_tmpId) > 0 Then
            CustWhereDs = pub_tmpDs
            txtFind.Text = ""
            GetPageCount()
        End If
    End Sub
    ''' <summary>
    ''' The type box offers one choice, so this resets the join to the product category table.
    ''' </summary>
    Private Sub txtInvType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInvType.SelectedIndexChanged
        InvTypeTable = "invtype"
        InvTypeStr = "B.typecode"
    End Sub

    ''' <summary>
    ''' Rebuilds the category tree each time the list opens, then places the tree panel under
    ''' txtType.
    ''' </summary>
    Private Sub txtType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtType.DropDown
        GetTreeViewList()
        Dim [myclass] As clsProcessTree
        [myclass] = New clsProcessTree
        [myclass].DealTVPositions(tvPanel, txtType.Left, 78, 250, 300)
        [myclass] = Nothing
    End Sub
    Private Sub GetTreeViewList()
        tv.Nodes.Clear()
        Dim fldStr As String
        fldStr = "code,type as descn"
        Dim [myclass] As clsProcessTree
        [myclass] = New clsProcessTree

        ' Top-level nodes come from the category table's code and type fields, ordered by seq.
        [myclass].ReturnTreeViewNodeList(tv, InvTypeTable, fldStr, "", "", "seq")
        tvPanel.Focus()
    End Sub

    ''' <summary>
    ''' Selecting a node replaces its children with ones loaded from the category table, using the
    ''' node's tag as the parent code.
    ''' </summary>
    Private Sub TV_AfterSelect_1(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tv.AfterSelect
        Dim fldStr As String = ""
        Dim [myclass] As clsProcessTree
        [myclass] = New clsProcessTree
        Dim tempCode As String = ""
        Try
            tempCode = e.Node.Tag.ToString
            If mTagCode <> tempCode Then
                fldStr = "code,Type as descn"
                tv.SelectedNode.Nodes.Clear()
                [myclass].ReturnTreeViewLeafNodeList(tv, InvTypeTable, fldStr, tempCode, "", "", "seq")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question + MsgBoxStyle.OkOnly, "信息提示")
        End Try
    End Sub
    ''' <summary>
    ''' Confirming copies the selected node's tag as the category code and its text as the name.
    ''' With no node selected, the exception is shown and the panel stays open.
    ''' </summary>
    Private Sub lblOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOk.Click
        Dim tagText As String = ""
        Dim nodeText As String = ""
        Try
            tagText = tv.SelectedNode.Tag
            nodeText = tv.SelectedNode.Text
            tvPanel.Visible = False
            AssignDropDownValue(tagText, nodeText)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click
        tvPanel.Visible = False
    End Sub
    ''' <summary>
    ''' MTypeCode is what GetWhereStr filters on; the box text is for display only.
    ''' </summary>
    Private Sub AssignDropDownValue(ByVal Code As String, ByVal Name As String)
        txtType.Text = Name
        MTypeCode = Code
        mTypeName = Name
    End Sub

    ''' <summary>
    ''' Clearing the box drops the category filter. Any other typed text is replaced by the last
    ''' chosen name, so only the tree can set a code.
    ''' </summary>
    Private Sub txtType_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtType.Validated
        If Len(txtType.Text) = 0 Then
            MTypeCode = ""
            mTypeName = ""
        Else
            txtType.Text = mTypeName
        End If
    End Sub

    ''' <summary>
    ''' Fills the brand list from brand rows with two-character codes, using the code as the item
    ''' value.
    ''' </summary>
    Private Sub txtBrands_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBrands.GotFocus
        oldBrandsCode = mBrandsCode
        Dim [myclass] As clsProcessTree
        [myclass] = New clsProcessTree
        [myclass].AssignComBomList_ByDataSet("brand", "code as idvalue,code,brand as descn", "len(code)=2", "code", txtBrands, txtBrands.Text)
        [myclass] = Nothing
    End Sub
    ''' <summary>
    ''' SelectedValue holds the brand code. If no item is selected, the exception is shown and the
    ''' previous code stays.
    ''' </summary>
    Private Sub txtBrands_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBrands.Validated
        Try
            If Len(txtBrands.Text) > 0 Then
                mBrandsCode = txtBrands.SelectedValue.ToString
            Else
                mBrandsCode = ""
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the target page before reloading, so GetPageStatus shows it while the rows are still on
    ''' their way.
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
    ''' Steps back one page, never below 1.
    ''' </summary>
    Private Sub t_menu_record_preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Preview.Click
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
    ''' <summary>
    ''' Steps forward one page, never past mPageCount.
    ''' </summary>
    Private Sub t_menu_record_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Next.Click
        mPage = mPage + 1
        If mPage >= mPageCount Then mPage = mPageCount
        GetPageStatus()
        GetGridList()
    End Sub
    Private Sub s_menu_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_next.Click
        mPage = mPage + 1
        If mPage >= mPageCount Then mPage = mPageCount
        GetPageStatus()
        GetGridList()
    End Sub
    ''' <summary>
    ''' Jumps to the last page counted by CountPageSize.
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
    ''' <summary>
    ''' Each guide item opens a separate, non-modal form.
    ''' </summary>
    Private Sub m_guide_Ship_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_OnhandList.Click
        Dim myform As frmShipList
        myform = New frmShipList
        myform.Show()
    End Sub

    Private Sub m_guide_shipsummary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_InOutHis.Click
        Dim myform As frmShipSummaryList
        myform = New frmShipSummaryList
        myform.Show()
    End Sub
    Private Sub m_guide_ShipRpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_Inventory.Click
        Dim myform As frmShipRpt
        myform = New frmShipRpt
        myform.Show()
    End Sub

    Private Sub t_menu_record_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Print.Click
    End Sub
    Private Sub s_menu_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_print.Click
    End Sub
    ''' <summary>
    ''' Report files registered for the target become entries in both print menus, and one click
    ''' handler serves every entry.
    ''' </summary>
    Private Sub IniReportList(ByVal TargetName As String)
        Dim [myclass] As clsCommon
        [myclass] = New clsCommon
        Dim rptds As New DataSet
        rptds = [myclass].GetReportFileDs(TargetName)
        GenReportDropDownMenu(t_menu_record_Print, rptds)
        GenReportDropDownMenu(s_menu_print, rptds)
        [myclass] = Nothing
        rptds = Nothing
    End Sub
    ''' <summary>
    ''' Adds one menu item per row, labelled with RptName. A dataset with no tables leaves the menu
    ''' unchanged.
    ''' </summary>
    Sub GenReportDropDownMenu(ByVal menu_name As ToolStripMenuItem, ByVal ds As DataSet)
        Try
            If ds.Tables.Count > 0 Then
                Dim l As Integer = ds.Tables(0).Rows.Count - 1
                Dim i As Integer = 0
                Dim menutext As String = ""
                Dim newMenu As ToolStripMenuItem
                For i = 0 To l Step 1
                    menutext = ds.Tables(0).Rows(i).Item("RptName") & ""
                    newMenu = New ToolStripMenuItem(menutext, Nothing, New System.EventHandler(AddressOf doReportMenuClick))
                    menu_name.DropDownItems.Add(newMenu)
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ds = Nothing
    End Sub
    ''' <summary>
    ''' A ToolStripMenuItem's ToString returns its text, so the lower-cased label is passed on as
    ''' the report file name.
    ''' </summary>
    Private Sub doReportMenuClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim rptname As String = sender.ToString.ToLower
        PrintRecords(rptname)
    End Sub
    ''' <summary>
    ''' Runs the Print_MonthlyAcc procedure on a worker thread with the current filter and report
    ''' file. Both print menus stay off until Timer1_Tick sees it finish.
    ''' </summary>
    Private Sub PrintRecords(ByVal rptname As String)
        Dim [myclass] As clsCommon
        [myclass] = New clsCommon

        PrintThreadId = [myclass].ReleaseThreadLine(PrintThreadId)

        Dim ThreadId As String
        ThreadId = [myclass].GetEmptyThreadLine()

        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", vbOKOnly + vbInformation, "信息提示")
            Exit Sub
        End If


        Dim ProcedureName As String
        Dim ReportFileName As String
        Dim WhereStr As String
        Dim WhereDs As DataSet
        Dim WhereDsWhereStr As String

        ProcedureName = "Print_MonthlyAcc"
        ReportFileName = rptname

        WhereStr = GetWhereStr()
        WhereDs = New DataSet
        WhereDsWhereStr = ""

        ' With an advanced filter, the plain condition is emptied and the join conditions travel
        ' next to the filter dataset instead. This matches what GetWhereStr returns in that case.
        If CustWhereDs.Tables.Count > 0 Then
            WhereStr = ""
            WhereDs = CustWhereDs
            WhereDsWhereStr = "A.itemno=B.itemno and " & InvTypeStr & "=C.code "
        End If

        Try
            Dim PrintdataThread As clsPrintDataThread = New clsPrintDataThread
            PrintdataThread.set_m_procedureName = ProcedureName
            PrintdataThread.set_m_whereStr = WhereStr
            PrintdataThread.set_m_whereDs = WhereDs
            PrintdataThread.set_m_WhereDsSubWhereStr = WhereDsWhereStr
            PrintdataThread.set_m_reportfilename = ReportFileName
            PrintdataThread.set_m_ThreadId = ThreadId

            Dim thdGetPrintData As New System.Threading.Thread(AddressOf PrintdataThread.PrintData)
            PrintThreadId = ThreadId
            AddHandler PrintdataThread.ProcessComplete_PrintData, AddressOf ProcessCompletePrint
            thdGetPrintData.Start()

            t_menu_record_Print.Enabled = False
            s_menu_print.Enabled = False

            Timer1.Enabled = True

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question + MsgBoxStyle.OkOnly, "信息提示")
        End Try

    End Sub
    ''' <summary>
    ''' A reply starting with N counts as failure and leaves an empty pub_tmpDs, so Timer1_Tick
    ''' opens no report. Otherwise the data and the file name are stored for frmShowReport.
    ''' </summary>
    Private Sub ProcessCompletePrint(ByVal ReturnStr As String, ByVal ds As DataSet, ByVal ReportFileName As String, ByVal ThreadId As Integer)
        If Strings.Left(ReturnStr, 1) = "N" Then
            pub_tmpDs = New DataSet
            MsgBox(ReturnStr.ToString)
        Else
            pub_tmpDs = New DataSet
            pub_tmpDs = ds
            pub_tmpRptName = ReportFileName
        End If

        ThreadIsBegin(ThreadId) = False
    End Sub

    ''' <summary>
    ''' Opens the report viewer for the print that just finished. IsPrintRec is cleared afterwards,
    ''' so the next print can open one again.
    ''' </summary>
    Private Sub PrintReport()
        If IsPrintRec = True Then
            Dim myform As frmShowReport
            myform = New frmShowReport
            myform.Show()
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
    ''' Needs a view name, then asks for a save path through frmAskSavePath; an empty path means
    ''' cancelled. The export uses the grid's tables, select list, filter and order, but without
    ''' paging.
    ''' </summary>
    Private Sub ExportRecords()
        If Len(txtCustView.Text) = 0 Then
            MsgBox("请选择要导出的模板格式！")
            Exit Sub
        End If

        pub_tmpValue = ""
        frmAskSavePath.ShowDialog()
        If Len(pub_tmpValue) > 0 Then
            Dim [myclass] As clsCommon
            [myclass] = New clsCommon

            ExportThreadId = [myclass].ReleaseThreadLine(ExportThreadId)

            Dim ThreadId As String
            ThreadId = [myclass].GetEmptyThreadLine()

            If Len(ThreadId) = 0 Then
                MsgBox("线程已用尽，请稍候再试！", vbOKOnly + vbInformation, "信息提示")
                Exit Sub
            End If
            [myclass] = Nothing

            Dim filename As String
            Dim groupKey, orderKey As String
            filename = pub_tmpValue
            groupKey = ""
            orderKey = "A.period," & InvTypeStr & ",A.itemno"


            Dim WhereStr As String
            Dim WhereDs As DataSet
            Dim WhereDsWhereStr As String

            WhereStr = GetWhereStr()
            WhereDs = New DataSet
            WhereDsWhereStr = ""

            ' The same swap of the plain condition for the advanced filter as in PrintRecords.
            If CustWhereDs.Tables.Count > 0 Then
                WhereStr = ""
                WhereDs = CustWhereDs
                WhereDsWhereStr = "A.itemno=B.itemno and " & InvTypeStr & "=C.code "
            End If
            Try
                Dim exportThread As clsExportDataThread = New clsExportDataThread
                exportThread.set_m_tbNameStr = "monthlyacc as A,inventory as B," & InvTypeTable & " as C"
                exportThread.set_m_whereStr = WhereStr
                exportThread.set_m_whereDs = WhereDs
                exportThread.set_m_WhereDsSubWhereStr = WhereDsWhereStr
                exportThread.set_m_SQLStr = ViewSQLStr
                exportThread.set_m_groupKey = groupKey
                exportThread.set_m_orderKey = orderKey
                exportThread.set_m_filename = filename
                exportThread.set_m_ThreadId = ThreadId
                exportThread.set_m_ExportDs = New DataSet

                Dim thdWithCustExportDataset As New System.Threading.Thread(AddressOf exportThread.ExportDsToExcel)
                ExportThreadId = ThreadId
                AddHandler exportThread.ProcessComplete_ExportData, AddressOf ProcessComplete
                thdWithCustExportDataset.Start()
                Timer1.Enabled = True
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Question + MsgBoxStyle.OkOnly, "信息提示")
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Frees the export slot and always shows the thread's reply, whether success or error.
    ''' </summary>
    Private Sub ProcessComplete(ByVal ReturnStr As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        MsgBox(ReturnStr.ToString)
    End Sub


    Private Sub m_help_HelpTopic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_HelpTopic.Click

    End Sub

    Private Sub m_help_AboutJXC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_AboutJXC.Click
        Dim frm_help_About As frmAboutHR
        frm_help_About = New frmAboutHR
        frm_help_About.Show()
    End Sub

    Private Sub m_help_OnlineHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_OnlineHelp.Click
        System.Diagnostics.Process.Start("http://www.distribution-help.example")

    End Sub

    ''' <summary>
    ''' Turns off paging and print in both menu sets and export on the toolbar while a request is
    ''' being prepared or loaded.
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
    ''' Enables print, export and paging when rows exist. It then turns off first and previous on
    ''' page 1, and next and last on the final page, so a single page leaves all four off.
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

        ' A 0 in the fourth character of the screen right disables print and export whatever the
        ' row count.
        If Mid(RightStr, 4, 1) = 0 Then
            t_menu_record_Print.Enabled = False
            t_menu_record_Export.Enabled = False
            s_menu_print.Enabled = False
            s_menu_export.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Entering a row stores its column 0 value in mSeqId. The new-row placeholder is skipped.
    ''' </summary>
    Private Sub GV_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.RowEnter
        Dim newrow As Boolean = GV.Rows(e.RowIndex).IsNewRow
        Try
            If newrow = False Then
                mSeqId = GV.Rows(e.RowIndex).Cells.Item(0).Value
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question + MsgBoxStyle.OkOnly, "信息提示")
        End Try
    End Sub
    ''' <summary>
    ''' Zero numbers show blank. Other numbers are rounded by the suffix of the field at this column
    ''' position: QTY and DISCOUNT use pub_DotLen, PRICE uses pub_PriceDotLen, AMOUNT uses
    ''' pub_AmtDotLen. Any error leaves the cell's value as it was.
    ''' </summary>
    Private Sub GV_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles GV.CellFormatting
        Dim index As Integer = e.ColumnIndex
        Dim dotlen, amtlen, pricelen As Integer
        dotlen = pub_DotLen
        amtlen = pub_AmtDotLen
        pricelen = pub_PriceDotLen
        Try
            ' Appending "" turns a null cell into an empty string, which is not numeric, so the
            ' cell is left alone.
            Dim StringValue As String = e.Value & ""
            If IsNumeric(StringValue) = True Then
                If Val(StringValue) = 0 Then
                    e.Value = ""
                Else
                    If Strings.Right(UCase(FieldArr(index)), 3) = "QTY" Then
                        e.Value = Math.Round(e.Value, dotlen)
                    End If
                    If Strings.Right(UCase(FieldArr(index)), 8) = "DISCOUNT" Then
                        e.Value = Math.Round(e.Value, dotlen)
                    End If
                    If Strings.Right(UCase(FieldArr(index)), 5) = "PRICE" Then
                        e.Value = Math.Round(e.Value, pricelen)
                    End If
                    If Strings.Right(UCase(FieldArr(index)), 6) = "AMOUNT" Then
                        e.Value = Math.Round(e.Value, amtlen)
                    End If
                    ' A field ending in PURPRICE also ends in PRICE. This later check overrides
                    ' that rounding with pub_AmtDotLen, or with stars when costs are hidden.
                    If Strings.Right(UCase(FieldArr(index)), 8) = "PURPRICE" Then
                        If IsInvCost Then
                            e.Value = Math.Round(e.Value, amtlen)
                        Else
                            e.Value = "***"
                        End If
                    End If
                    If Strings.Right(UCase(FieldArr(index)), 4) = "GAIN" Then
                        If IsInvCost Then
                            e.Value = Math.Round(e.Value, amtlen)
                        Else
                            e.Value = "***"
                        End If
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Refills the period list on every focus, newest period first, and keeps the current text.
    ''' </summary>
    Private Sub txtPeriod_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPeriod.GotFocus
        Dim [myclass] As clsProcessTree
        [myclass] = New clsProcessTree
        [myclass].AssignComBomList("monthlyaccperiod", "seqid,period as descn", "period>=''", "period desc", txtPeriod, txtPeriod.Text)
        [myclass] = Nothing
    End Sub
    ''' <summary>
    ''' Saved view names are loaded on the first focus only; IsGetCustView records that.
    ''' </summary>
    Private Sub txtCustView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustView.GotFocus
        If IsGetCustView = False Then
            RefreshUserCustView()
        End If
    End Sub
    ''' <summary>
    ''' Choosing a different view loads its layout, built-in or saved, clears the grid so the
    ''' columns are rebuilt, and reloads the current page. Choosing the same view does nothing, and
    ''' empty text is reverted.
    ''' </summary>
    Private Sub txtCustView_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustView.SelectedIndexChanged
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
                txtCustView.Text = CustViewName
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' If the user has a saved default view for this table, it replaces the built-in layout. Load
    ''' calls this before the first page is counted and loaded.
    ''' </summary>
    Private Sub getDefaultCustView(ByVal tableid As String)
        Try
            Dim [myclass] As clsCommon
            [myclass] = New clsCommon
            Dim viewname As String = ""
            viewname = [myclass].GetDefaultCustViewName(tableid, False)
            [myclass] = Nothing
            If Len(viewname) > 0 Then
                txtCustView.Text = viewname
                CustViewName = viewname
                ResetCustView()
                GV.DataSource = Nothing
                GetGridList()
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Loads a saved view. The arrays are sized from pub_tmpWidthArr after GetCustViewSQLStr, and
    ''' positions 0 to 2 get fixed widths instead of the saved ones.
    ''' </summary>
    Private Sub ResetCustView()
        Dim i1, i As Integer
        Try
            IsReset = True
            Dim [myclass] As clsCommon
            [myclass] = New clsCommon
            ' pub_tmpWidthArr, pub_tmpFieldArr and pub_tmpAlignArr are read right after this call,
            ' so they must describe this view.
            ViewSQLStr = [myclass].GetCustViewSQLStr(CustViewName, 3)
            i1 = pub_tmpWidthArr.Length - 1
            ReDim FieldArr(i1)
            ReDim WidthArr(i1)
            ReDim AlignArr(i1)
            ' Only positions 0 and 1 get fixed widths, and position 1 is centred. FieldArr 0 to 2
            ' and AlignArr 0 and 2 keep their defaults.
            For i = 0 To 1
                If i = 0 Then
                    WidthArr(0) = 50
                ElseIf i = 1 Then
                    WidthArr(1) = 30
                    AlignArr(1) = DataGridViewContentAlignment.MiddleCenter
                End If
            Next
            WidthArr(2) = 5 ' seq: the column's minimum width, which .NET gives it in place of an empty one
            ' Saved view settings are copied from position 3 onward.
            For i = 3 To i1
                FieldArr(i) = pub_tmpFieldArr(i)
                WidthArr(i) = pub_tmpWidthArr(i)
                AlignArr(i) = pub_tmpAlignArr(i)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' After the views are edited in frmCustView, the name list is reloaded and focus returns to
    ''' the box.
    ''' </summary>
    Private Sub picSelCustView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSelCustView.Click
        pub_tmpValue = "monthlyacc"
        frmCustView.ShowDialog()
        IsGetCustView = False
        RefreshUserCustView()
        txtCustView.Focus()
    End Sub
    ''' <summary>
    ''' Lists saved views for monthlyacc that are not filter headers, in seqid order, then appends
    ''' the built-in view name last.
    ''' </summary>
    Private Sub RefreshUserCustView()
        Dim [myclass] As clsProcessTree
        [myclass] = New clsProcessTree
        [myclass].AssignComBomList("custview", "viewname as descn", "viewtable='monthlyacc' and isfilterheader=0", "seqid", txtCustView, txtCustView.Text)
        txtCustView.Items.Add(dftCustViewName)
        IsGetCustView = True
        [myclass] = Nothing
    End Sub
    ''' <summary>
    ''' Saves the grid's current column order and widths under the selected view on a worker thread.
    ''' Column events stay muted until the completion handler turns them back on, so one drag does
    ''' not start overlapping saves.
    ''' </summary>
    Private Sub ReSetColumnsSequence()
        ReadyChangeColumns = False

        Dim gvColumns As clsProcessGridViewColumns = New clsProcessGridViewColumns
        gvColumns.set_m_ViewName = txtCustView.Text
        gvColumns.set_m_ViewTable = "monthlyacc"
        gvColumns.set_m_GridView = GV
        gvColumns.set_m_UserId = mUserId
        gvColumns.set_m_Password = mPassword

        Dim thdColumns As New System.Threading.Thread(AddressOf gvColumns.SetColumnsSequence)
        AddHandler gvColumns.ProcessComplete_GridviewColumns, AddressOf ProcessCompleteGridviewColumns
        thdColumns.Start()
    End Sub

    Private Sub ProcessCompleteGridviewColumns(ByVal ReturnStr As String)
        If ReturnStr <> "OK" Then
            MsgBox(ReturnStr)
        End If
        ReadyChangeColumns = True
    End Sub
    ''' <summary>
    ''' For each finished slot, takes the dataset, leaves a new empty one in ThreadDs, unlocks the
    ''' slot and clears the id before calling the Deal method. The id must be cleared first because
    ''' DealPageCount starts new requests that reuse these ids and tmpDs.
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

        If Len(SumThreadId) > 0 Then
            picProgress.Visible = True
            If ThreadIsBegin(SumThreadId) = False Then
                If SumThreadId > "" Then
                    tmpDs = ThreadDs(SumThreadId)
                    ThreadDs(SumThreadId) = New DataSet
                    ThreadIsLock(SumThreadId) = False
                    SumThreadId = ""
                    DealSumAmount(tmpDs)
                End If
            End If
        End If

        ' Export data is not read here. The export's completion handler has already shown its
        ' reply, so the slot is only unlocked.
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
                If pub_tmpDs.Tables.Count > 0 Then
                    ' IsPrintRec stops a second viewer from opening for the same result; both
                    ' print menus come back on either way.
                    If pub_tmpDs.Tables(0).Rows.Count > 0 And IsPrintRec = False Then
                        IsPrintRec = True
                        PrintReport()
                    End If
                End If
                t_menu_record_Print.Enabled = True
                s_menu_print.Enabled = True
            End If
        End If

        ' With no request pending, the timer stops and the progress picture is hidden until the
        ' next request enables it again.
        If Len(PageCountThreadId) = 0 And Len(ItemDtThreadId) = 0 And Len(SumThreadId) = 0 And Len(ExportThreadId) = 0 And Len(PrintThreadId) = 0 Then
            Timer1.Enabled = False
            picProgress.Visible = False
        End If
    End Sub


    Private Sub txtBrands_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBrands.SelectedIndexChanged

    End Sub


End Class
