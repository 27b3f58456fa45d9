Partial Public Class frmShipSummaryList
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the form opens. An empty "ship" right disposes the form before any control is set
    ''' up. IsReady stays false while the combos are filled, so their change handlers fetch nothing.
    ''' It becomes true just before the list is first selected.
    ''' </summary>
    Private Sub frmShipSummaryList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim clsLogin As New clsLoginChecking
        RightStr = clsLogin.GetUserRight("ship", True)
        If Len(RightStr) = 0 Then
            Me.Dispose()
            Exit Sub
        End If
        ' Gains are shown only to those who may see costs (GV_CellFormatting).
        CostRightStr = clsLogin.GetUserRight("invcost", False)
        ' Only the first character of the cost right counts. "1" grants cost visibility, and any
        ' other value, including an empty string, denies it.
        IsInvCost = (Mid(CostRightStr, 1, 1) = "1")
        clsLogin = Nothing
        txtPerPage.Items.AddRange(New Object() {"25", "30", "40", "60", "80"})
        txtPerPage.Text = mPageSize
        txtDateType.Items.AddRange(New Object() {"送货日期", "交货日期", "录入日期"})
        txtDateType.Text = "送货日期"
        txtBusinType.Items.AddRange(New Object() {"所属业务员", "直属业务员"})
        txtBusinType.Text = "所属业务员"
        ' Sets the default range from the first day of the current month to today. For example, on
        ' the 17th, AddDays(1 - 17) = AddDays(-16) gives the 1st.
        txtDateFm.Text = Format(DateTime.Now.Date.AddDays(1 - DateTime.Now.Day), "yyyy-MM-dd")
        txtDateTo.Text = Format(DateTime.Now.Date, "yyyy-MM-dd")
        Lst.Items.AddRange(New Object() {"按产品统计", "按产品类别统计", "按客户统计", "按所属业务员统计", "按直属业务员统计"})
        ' Must follow the combo filling above. Otherwise setting txtPerPage.Text could run
        ' GetGridList before GetSumView has built the query.
        IsReady = True
        IniReportList("ship")
        ' Choosing the first way of summing loads the list.
        Lst.SelectedIndex = 0
    End Sub

    Private Sub Lst_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lst.SelectedIndexChanged
        ' Reselecting the way of summing that is already shown, or clearing the selection, does
        ' nothing.
        If Lst.SelectedIndex < 0 Or Lst.SelectedIndex = oldlstID Then Exit Sub
        oldlstID = Lst.SelectedIndex
        lblSumType.Text = Lst.Text
        ' GetSumView must run first. It sets mGroupKey, mIDKey and ViewSQLStr, which every query
        ' built by GetPageCount reads.
        GetSumView(oldlstID)
        GetPageCount()
    End Sub
    ''' <summary>
    ''' The grouped columns of the chosen way of summing, then the same sums for each. Code columns
    ''' (typecode, busincode, dirbusincode) are grouped on but hidden by DealGridList.
    ''' </summary>
    Private Sub GetSumView(ByVal SumType As Integer)
        ' Choose is 1-based, hence SumType + 1. Each entry is a list of "column:header" pairs. For
        ' example, SumType 2 gives "A.code:客户编号,E.shortname:客户名称", so n = 2.
        Dim GroupArr() As String = Split(Choose(SumType + 1, _
            "B.itemno:产品编号,C.descn:产品名称,C.norm:规格,B.unit:单位", _
            "C.typecode:类别编号,D.type:产品类别", _
            "A.code:客户编号,E.shortname:客户名称", _
            "E.busincode:业务员编号,E.business:所属业务员", _
            "E.dirbusincode:直属业务员编号,E.dirbusiness:直属业务员"), ",")
        Dim SumStr As String = "sum(B.qty) as '送货数量',sum(B.rejqty) as '退货数量',sum(B.amount) as '送货金额',sum(B.amount-(B.rejqty*B.price)) as '实际金额',sum(B.gain) as '毛利',sum(B.gain-(B.rejqty*(B.price-B.purprice))) as '实际毛利'"
        Dim n As Integer = GroupArr.Length
        ' The arrays have n + 7 slots: seq at 0, the n group columns at 1..n, and the six sums at
        ' n+1..n+6. By product, n = 4, so there are 11 columns.
        ReDim FieldArr(n + 6)
        ReDim AlignArr(n + 6)
        ReDim WidthArr(n + 6)
        FieldArr(0) = "seq"
        AlignArr(0) = DataGridViewContentAlignment.MiddleCenter
        WidthArr(0) = 40
        mGroupKey = ""
        ViewSQLStr = ""
        ' Builds the GROUP BY key and the select list together. By product, mGroupKey becomes
        ' "B.itemno,C.descn,C.norm,B.unit". ViewSQLStr ends each column with a comma, so appending
        ' SumStr completes the select list.
        For i As Integer = 1 To n
            Dim f() As String = Split(GroupArr(i - 1), ":")
            mGroupKey &= IIf(i > 1, ",", "") & f(0)
            ViewSQLStr &= f(0) & " as '" & f(1) & "',"
            ' The qualified name, such as "C.typecode", is stored here. DealGridList tests its
            ' ending to decide which columns to hide.
            FieldArr(i) = f(0)
            AlignArr(i) = DataGridViewContentAlignment.MiddleLeft
            WidthArr(i) = 100
        Next
        ViewSQLStr &= SumStr
        ' Quantities, amounts and gains: the endings GV_CellFormatting rounds by.
        Dim SumFields() As String = Split("qty,rejqty,amount,actamount,gain,actgain", ",")
        For i As Integer = 0 To 5
            FieldArr(n + 1 + i) = SumFields(i)
            AlignArr(n + 1 + i) = DataGridViewContentAlignment.MiddleRight
            WidthArr(n + 1 + i) = 90
        Next
        ' The first group column, such as "B.itemno" by product or "A.code" by client, becomes the
        ' id key. GetPageCount orders by it descending.
        mIDKey = Split(mGroupKey, ",")(0)
        mOrderKey = mGroupKey
        ' IsReset makes the next DealGridList reapply alignments and widths. Clearing the
        ' DataSource drops the previous grouping's columns, which would not match the new arrays.
        IsReset = True
        GV.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Choosing a page size goes back to page 1 through CountPageSize before the page is fetched
    ''' again.
    ''' </summary>
    Private Sub txtPerPage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPerPage.SelectedIndexChanged
        If IsReady = False Then Exit Sub
        If Len(txtPerPage.Text) > 0 Then
            mPageSize = txtPerPage.Text
            CountPageSize()
            GetGridList()
        End If

    End Sub

    ''' <summary>
    ''' Typed page sizes are checked when the box is left. Non-numeric or empty text is restored to
    ''' mPageSize. A value that rounds to 0 leaves mPageSize unchanged. Otherwise mPageSize takes
    ''' the absolute rounded value, so "-30" gives 30. Math.Round rounds halves to even, so "12.5"
    ''' gives 12.
    ''' </summary>
    Private Sub txtPerPage_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPerPage.Validated
        If IsNumeric(txtPerPage.Text) = False Then
            txtPerPage.Text = mPageSize
        End If
        If Len(txtPerPage.Text) > 0 Then
            If txtPerPage.Text <> mPageSize Then
                If Math.Round(Val(txtPerPage.Text)) <> 0 Then mPageSize = Math.Abs(Math.Round(Val(txtPerPage.Text)))
                txtPerPage.Text = mPageSize
                CountPageSize()
                GetGridList()
            End If
        Else
            txtPerPage.Text = mPageSize
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds the jump list as 1..mPageCount each time the box gets focus. A typed number is kept
    ''' only if it is a valid page. With no pages, the list is left as it was.
    ''' </summary>
    Private Sub txtGo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGo.GotFocus
        If mPageCount > 0 Then
            Dim x As Integer
            Dim GoValue As Integer = 0
            If Len(txtGo.Text) > 0 AndAlso IsNumeric(txtGo.Text) Then
                GoValue = txtGo.Text
            End If
            txtGo.Items.Clear()
            x = 0
            For x = 1 To mPageCount
                txtGo.Items.Add(x)
            Next
            If GoValue > 0 And GoValue <= mPageCount Then
                txtGo.Text = GoValue
            End If
        End If
    End Sub
    ''' <summary>
    ''' Jumps only when the chosen page differs from mPage. This also makes the echo from
    ''' GetPageStatus setting txtGo.Text harmless.
    ''' </summary>
    Private Sub txtGo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGo.SelectedIndexChanged
        If IsReady = False Then Exit Sub
        If Len(txtGo.Text) > 0 Then
            If txtGo.Text <> mPage Then
                mPage = txtGo.Text
                GetGridList()
                GetPageStatus()
            End If
        End If
    End Sub

    Private Sub GetPageCount()
        Dim clsB As New clsCommon

        ' The slot held by the previous count request is handed to ReleaseThreadLine, and the
        ' value it returns replaces PageCountThreadId. A new slot is then requested. An empty id
        ' means no slot is free.
        PageCountThreadId = clsB.ReleaseThreadLine(PageCountThreadId)
        Dim ThreadId As String

        Dim orderKeyStr, tbNameStr, fieldsStr As String
        Dim ds As New DataSet
        ThreadId = clsB.GetEmptyThreadLine()


        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        clsB = Nothing
        Call DisabledMenuBar()

        '得到总页数
        tbNameStr = "ship as A,ship_s as B,inventory as C,invtype as D,Client as E"
        ' Queries the same joins and grouping as the list, taking one row whose totrec
        ' DealPageCount reads as the number of groups.
        fieldsStr = "top 1 row_number() over(order by " & mGroupKey & ") as totrec"
        Dim whereStr As String = GetWhereStr()

        orderKeyStr = mIDKey + " desc"
        Try
            Dim clsComm = New clsCommonDataSet
            clsComm.m_tbNameStr = tbNameStr
            clsComm.m_whereStr = whereStr
            ' When CustWhereDs has tables, GetWhereStr returns only the joins, and the custom
            ' search conditions travel in m_whereDs.
            clsComm.m_whereDs = CustWhereDs
            clsComm.m_SQLStr = fieldsStr
            clsComm.m_groupKey = mGroupKey
            clsComm.m_orderKey = orderKeyStr
            clsComm.m_ThreadId = ThreadId
            ' The query runs on its own thread, so the count arrives asynchronously and nothing
            ' after Start() reads it.
            Dim NewThread As Threading.Thread = New Threading.Thread(AddressOf clsComm.ProcessGetGroupSQLDatasetWithCustWhereDs)
            PageCountThreadId = ThreadId
            ' The handler is attached before Start(), so the completion event cannot be raised
            ' before anyone listens.
            AddHandler clsComm.ProcessComplete_GetGroupSQLDataSetWithCustWhereDs, AddressOf ProcessCompleteGetPageCount
            NewThread.Start()
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' Frees the ThreadIsBegin flag for this thread id whatever the outcome. Any state other than
    ''' "OK" is shown to the user.
    ''' </summary>
    Private Sub ProcessCompleteGetPageCount(ByVal ProcessState As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        If ProcessState.ToString = "OK" Then
        Else
            MsgBox(ProcessState.ToString)
        End If
    End Sub
    ''' <summary>
    ''' A missing table sets the count to 0 and shows an error. An empty table sets 0 silently. The
    ''' order matters: CountPageSize resets to page 1 and computes the page count before GetGridList
    ''' fetches that page, and SumAmount then loads the overall totals.
    ''' </summary>
    Private Sub DealPageCount(ByVal ds As DataSet)
        mTotRec = 0
        '得到总页数
        If ds.Tables.Count > 0 Then
            If ds.Tables(0).Rows.Count > 0 Then
                mTotRec = ds.Tables(0).Rows(0).Item("totrec")
            End If
        Else
            mTotRec = 0
            MsgBox("出错啦！无法返回表!")
        End If
        Call CountPageSize()
        Call GetGridList()
        Call SumAmount()
    End Sub

    ''' <summary>
    ''' Computes the page count by ceiling division. 95 records at 25 per page give Fix(3.8) = 3,
    ''' and 3.8 &gt; 3 makes it 4; 75 records give exactly 3. With 0 records the page count stays 0
    ''' while mPage is 1.
    ''' </summary>
    Private Sub CountPageSize()
        mPage = 1
        mPageCount = 0
        lblPage.Text = ""
        txtGo.Text = ""
        lblTotPage.Text = ""
        lblTotRec.Text = ""
        If mTotRec > 0 Then
            Dim pageCnt As Integer
            pageCnt = Fix(mTotRec / mPageSize)
            If mTotRec / mPageSize > pageCnt Then
                pageCnt += 1
            End If
            mPageCount = pageCnt
        End If
        Call GetPageStatus()

    End Sub
    Private Sub GetPageStatus()

        lblPage.Text = mPage & "页"
        txtGo.Text = mPage
        lblTotPage.Text = mPageCount & "页"
        lblTotRec.Text = mTotRec & "条记录"
        Call DisabledMenuBar()

    End Sub

    ''' <summary>
    ''' A fresh, empty CustWhereDs makes GetWhereStr build its conditions from the form's filter
    ''' boxes instead of the custom search.
    ''' </summary>
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        CustWhereDs = New DataSet
        Call GetPageCount()
    End Sub

    Private Sub btnFindSwitch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindSwitch.Click
        panFind.Visible = True

    End Sub
    ''' <summary>
    ''' Uses the same slot pattern as GetPageCount, under ItemDtThreadId, and fetches one page of
    ''' groups (mPage, mPageSize) ordered by mOrderKey. When a custom search is active, the filter
    ''' panel is hidden.
    ''' </summary>
    Private Sub GetGridList()
        Dim clsB As New clsCommon

        ItemDtThreadId = clsB.ReleaseThreadLine(ItemDtThreadId)
        Dim ThreadId As String

        ThreadId = clsB.GetEmptyThreadLine()

        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If

        clsB = Nothing
        If CustWhereDs.Tables.Count > 0 Then panFind.Visible = False
        'mseqid是所有记录的合成字符
        mSeqId = ""
        ReadyChangeColumns = False '是否已完成改变列表列宽度和字符属性

        Dim tbNameStr = "ship as A,ship_s as B,inventory as C,invtype as D,Client as E"
        Dim whereStr As String = GetWhereStr()

        Dim ds As New DataSet

        Try
            Dim clsComm = New clsProcessGroupPageDataSet
            clsComm.m_tbNameStr = tbNameStr
            clsComm.m_whereStr = whereStr
            clsComm.m_whereDs = CustWhereDs
            clsComm.m_ViewSQLStr = ViewSQLStr
            clsComm.m_idkey = mIDKey
            clsComm.m_groupKey = mGroupKey
            clsComm.m_orderKey = mOrderKey
            clsComm.m_Page = mPage.ToString
            clsComm.m_PageSize = mPageSize.ToString
            clsComm.m_ThreadId = ThreadId
            Dim NewThread As Threading.Thread = New Threading.Thread(AddressOf clsComm.ProcessGetGroupPageDataset)
            ItemDtThreadId = ThreadId
            AddHandler clsComm.ProcessComplete_GetGroupPageDataSet, AddressOf ProcessCompleteGridList
            NewThread.Start()
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub
    Private Sub ProcessCompleteGridList(ByVal ProcessState As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        If ProcessState.ToString = "OK" Then
        Else
            MsgBox(ProcessState.ToString)
        End If
    End Sub
    ''' <summary>
    ''' Binds the page to the grid. Layout is applied only on the first result after GetSumView,
    ''' when IsReset is set. GV.Columns(x) is paired with FieldArr(x) by position, so the query's
    ''' column order must match the arrays.
    ''' </summary>
    Private Sub DealGridList(ByVal ds As DataSet)
        If ds.Tables.Count > 0 Then
            GV.DataSource = ds.Tables(0)
            GV.AllowUserToAddRows = False
            GV.ReadOnly = True
            If IsReset = True Then
                Dim x As Integer
                IsReset = False
                For x = 0 To AlignArr.Length - 1
                    GV.Columns(x).DefaultCellStyle.Alignment = AlignArr(x)
                    GV.Columns(x).Width = WidthArr(x)
                    ' Code columns are hidden by their endings, compared case-insensitively.
                    ' "C.typecode" ends in TYPECODE. "E.dirbusincode" already matches the
                    ' 9-character BUSINCODE test.
                    If UCase(Strings.Right(FieldArr(x), 8)) = "AREACODE" Or UCase(Strings.Right(FieldArr(x), 8)) = "TYPECODE" Or UCase(Strings.Right(FieldArr(x), 9)) = "BUSINCODE" Or UCase(Strings.Right(FieldArr(x), 12)) = "DIRBUSINCODE" Then
                        GV.Columns(x).Visible = False
                    End If
                Next
            End If
            GV.RowHeadersWidth = 22

        Else
            MsgBox("无法返回数据表信息", MsgBoxStyle.Question, "信息提示")

        End If
        ds = Nothing

        ' Set only after the grid is bound and formatted. GetGridList cleared it before the
        ' request.
        ReadyChangeColumns = True
        Call SetMenuStatus()
    End Sub

    ''' <summary>
    ''' Totals for the whole filtered set, not the current page, fetched on a separate slot
    ''' (SumThreadId). disamount = amount - qty*price*discount/100 appears only here. For example,
    ''' 10 units at 50 with discount 90 and amount 450 give 450 - 450 = 0.
    ''' </summary>
    Private Sub SumAmount()
        Dim clsB As New clsCommon

        SumThreadId = clsB.ReleaseThreadLine(SumThreadId)
        Dim ThreadId As String

        Dim groupSQLStr, tbNameStr, fieldsStr As String
        Dim ds As New DataSet
        ThreadId = clsB.GetEmptyThreadLine()


        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        clsB = Nothing
        '总流量
        tbNameStr = "ship as A,ship_s as B,inventory as C,invtype as D,client as E"
        fieldsStr = "sum(B.qty) as totqty, sum(B.rejqty) as totrejqty, sum(B.amount) as totamount, sum(B.amount-(B.rejqty*B.price)) as actamount, sum(B.amount-(B.qty*B.price*B.discount/100)) as disamount, sum(B.gain) as totgain, sum(B.gain-(B.rejqty*(B.price-B.purprice))) as actgain"
        Dim whereStr As String = GetWhereStr()


        Try
            Dim clsComm = New clsCommonDataSet
            clsComm.m_tbNameStr = tbNameStr
            clsComm.m_whereStr = whereStr
            clsComm.m_whereDs = CustWhereDs
            clsComm.m_SQLStr = fieldsStr
            clsComm.m_orderKey = ""
            clsComm.m_ThreadId = ThreadId
            Dim NewThread As Threading.Thread = New Threading.Thread(AddressOf clsComm.ProcessGetSQLDatasetWithCustWhereDs)
            SumThreadId = ThreadId
            AddHandler clsComm.ProcessComplete_GetSQLDataSetWithCustWhereDs, AddressOf ProcessCompleteSumAmount
            NewThread.Start()
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub
    Private Sub ProcessCompleteSumAmount(ByVal ProcessState As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        If ProcessState.ToString = "OK" Then
        Else
            MsgBox(ProcessState.ToString)
        End If
    End Sub
    ''' <summary>
    ''' Quantities are rounded to pub_DotLen places and money to pub_AmtDotLen. Concatenating ""
    ''' turns DBNull into "", and Val("") is 0, so an empty result shows 0.
    ''' </summary>
    Private Sub DealSumAmount(ByVal ds As DataSet)
        Dim DotLen As Integer = pub_DotLen
        Dim AmtDotLen As Integer = pub_AmtDotLen
        Try
            If ds.Tables.Count > 0 Then
                If ds.Tables(0).Rows.Count > 0 Then
                    txtTotQty.Text = Math.Round(Val(ds.Tables(0).Rows(0).Item("totqty") & ""), DotLen)
                    txtTotRejQty.Text = Math.Round(Val(ds.Tables(0).Rows(0).Item("totrejqty") & ""), DotLen)
                    txtTotAmount.Text = Math.Round(Val(ds.Tables(0).Rows(0).Item("totamount") & ""), AmtDotLen)
                    txtActAmount.Text = Math.Round(Val(ds.Tables(0).Rows(0).Item("actamount") & ""), AmtDotLen)
                    txtTotDisAmount.Text = Math.Round(Val(ds.Tables(0).Rows(0).Item("disamount") & ""), AmtDotLen)
                    txtTotGain.Text = Math.Round(Val(ds.Tables(0).Rows(0).Item("totgain") & ""), AmtDotLen)
                    txtActGain.Text = Math.Round(Val(ds.Tables(0).Rows(0).Item("actgain") & ""), AmtDotLen)
                End If
            Else
                MsgBox("出错啦！无法进行统计总数!")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' The join conditions are always included. With a custom search active, only they are returned
    ''' and every box filter is ignored. Quotes in user text are doubled before being placed in SQL
    ''' literals.
    ''' </summary>
    Function GetWhereStr() As String
        Dim TempStr As String
        Dim FindWhere As String
        Dim FMDateStr As String
        Dim FMSTR As String
        Dim TMSTR As String

        'GetWhere
        TempStr = "A.shipno=B.shipno and A.code=E.code and  B.itemno=C.itemno and C.typecode=D.code "
        If CustWhereDs.Tables.Count > 0 Then
            GetWhereStr = TempStr
            Exit Function
        End If
        Dim MTypeLen As Integer
        ' Filters by code prefix, so subcategories match. MTypeCode "01" gives
        ' left(C.typecode,2)='01', which also matches "0103".
        If Len(MTypeCode) > 0 Then
            MTypeLen = Len(MTypeCode)
            ' TempStr already holds the joins here, so " and " is always appended.
            If Len(TempStr) > 0 Then
                TempStr &= " and "
            End If
            TempStr = TempStr & " left(C.typecode," & MTypeLen & ")='" & Replace(MTypeCode, "'", "''") & "'"
        End If
        Dim MBusinLen As Integer
        If Len(MBusinCode) > 0 Then
            MBusinLen = Len(MBusinCode)
            If Len(TempStr) > 0 Then
                TempStr &= " and "
            End If
            ' The salesperson prefix is tested on either the assigned or the direct salesperson
            ' code, depending on txtBusinType.
            If txtBusinType.Text = "所属业务员" Then
                TempStr = TempStr & " left(E.busincode," & MBusinLen & ")='" & Replace(MBusinCode, "'", "''") & "'"
            Else
                TempStr = TempStr & " left(E.dirbusincode," & MBusinLen & ")='" & Replace(MBusinCode, "'", "''") & "'"
            End If
        End If

        FMDateStr = ""
        ' An unrecognised date type leaves FMDateStr empty.
        Select Case txtDateType.Text
            Case "送货日期"
                FMDateStr = "A.shipdate"
            Case "交货日期"
                FMDateStr = "A.delidate"
            Case "录入日期"
                FMDateStr = "A.idate"
        End Select
        Dim DateFmStr As String = txtDateFm.Text.Replace("'", "''")
        Dim DateToStr As String = txtDateTo.Text.Replace("'", "''")
        ' Both dates give an inclusive between. One date gives an open-ended bound, and neither
        ' gives no date condition.
        If Len(txtDateFm.Text) > 0 And Len(txtDateTo.Text) > 0 Then
            If Len(TempStr) > 0 Then
                TempStr &= " and "
            End If
            TempStr = TempStr & "" & FMDateStr & " between '" & DateFmStr & "' and '" & DateToStr & "'"
        Else
            If Len(txtDateFm.Text) > 0 Then
                If Len(TempStr) > 0 Then
                    TempStr &= " and "
                End If
                TempStr = TempStr & "" & FMDateStr & ">='" & DateFmStr & "'"
            End If
            If Len(txtDateTo.Text) > 0 Then
                If Len(TempStr) > 0 Then
                    TempStr &= " and "
                End If
                TempStr = TempStr & "" & FMDateStr & "<='" & DateToStr & "'"
            End If
        End If
        FindWhere = txtFind.Text.Replace("'", "''")
        FMSTR = ""
        TMSTR = ""
        If Len(FindWhere) > 0 Then
            If Len(TempStr) > 0 Then
                TempStr &= " and "
            End If
            ' Text with a space is split at the first space into two terms, and both must match.
            ' Each term may hit any of the six fields. "abc  x y" gives "%abc%" and, after LTrim,
            ' "%x y%".
            If InStr(1, FindWhere, " ") > 0 Then
                FMSTR = Strings.Left(FindWhere, InStr(1, FindWhere, " ") - 1)
                TMSTR = LTrim(Strings.Right(FindWhere, Len(FindWhere) - Len(FMSTR) - 1))
                FMSTR = "%" & FMSTR & "%"
                TMSTR = "%" & TMSTR & "%"
                TempStr = TempStr + "((A.shipno like '" & FMSTR & "' or  A.code like '" & FMSTR & "' or A.shortname like '" & FMSTR & "' or B.itemno like '" & FMSTR & "' or B.descn like '" & FMSTR & "' or A.username like '" & FMSTR & "')"
                TempStr = TempStr + " and "
                TempStr = TempStr + "(A.shipno like '" & TMSTR & "' or  A.code like '" & TMSTR & "' or A.shortname like '" & TMSTR & "' or B.itemno like '" & TMSTR & "' or B.descn like '" & TMSTR & "' or A.username like '" & TMSTR & "'))"
            Else
                FMSTR = "%" & FindWhere & "%"
                TempStr = TempStr + "(A.shipno like '" & FMSTR & "' or  A.code like '" & FMSTR & "' or A.shortname like '" & FMSTR & "' or B.itemno like '" & FMSTR & "' or B.descn like '" & FMSTR & "' or A.username like '" & FMSTR & "')"
            End If
        End If
        Return TempStr

    End Function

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
    ''' Hands the current conditions to frmCustSearch through pub_tmpDs, with pub_tmpId = "ship". A
    ''' non-empty pub_tmpId after the dialog means the search was accepted. The free-text box is
    ''' then cleared and everything is recounted.
    ''' </summary>
    Private Sub CustSearchRecords()
        pub_tmpId = "ship"
        pub_tmpDs = New DataSet
        pub_tmpDs = CustWhereDs
        frmCustSearch.ShowDialog()
        If Len(pub_tmpId) > 0 Then
            CustWhereDs = pub_tmpDs
            '清除搜索栏的内容
            txtFind.Text = ""
            Call GetPageCount()
        End If
    End Sub

    ''' <summary>
    ''' FocusID tells GetTreeViewList, the tree handlers and AssignDropDownValue which filter the
    ''' shared tree panel serves.
    ''' </summary>
    Private Sub txtType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtType.DropDown
        FocusID = "invtype"
        Call GetTreeViewList()
        Dim clsTv = New clsProcessTree
        clsTv.DealTVPositions(tvPanel, 201, 101, 350, 300)
        clsTv = Nothing
    End Sub
    Private Sub txtBusiness_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBusiness.DropDown
        FocusID = "business"
        Call GetTreeViewList()
        Dim clsTv = New clsProcessTree
        clsTv.DealTVPositions(tvPanel, 480, 101, 350, 300)
        clsTv = Nothing
    End Sub
    ''' <summary>
    ''' Loads the top-level nodes from the table named by FocusID. Its name column is aliased to
    ''' descn.
    ''' </summary>
    Private Sub GetTreeViewList()
        tv.Nodes.Clear()
        Dim NodeFieldList As String = ""
        If FocusID = "invtype" Then
            NodeFieldList = "code,type as descn"
        Else
            NodeFieldList = "code,business as descn"
        End If

        Dim clsTv = New clsProcessTree
        clsTv.ReturnTreeViewNodeList(tv, FocusID, NodeFieldList, "", "", "seq")
        tvPanel.Focus()
    End Sub
    ''' <summary>
    ''' Loads the children of the selected node on demand, unless its tag equals mTagCode. Existing
    ''' children are cleared first so they are not duplicated.
    ''' </summary>
    Private Sub TV_AfterSelect_1(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tv.AfterSelect
        Dim NodeFieldList As String = ""
        Dim clsTv = New clsProcessTree
        Dim tagstr As String = ""
        Try
            tagstr = e.Node.Tag.ToString
            '获取下一级选项，查看是否已展开过。
            If mTagCode <> tagstr Then
                If FocusID = "invtype" Then
                    NodeFieldList = "code,Type as descn"
                Else
                    NodeFieldList = "code,business as descn"

                End If
                tv.SelectedNode.Nodes.Clear()
                clsTv.ReturnTreeViewLeafNodeList(tv, FocusID, NodeFieldList, tagstr, "", "", "seq")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    Private Sub lblOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOk.Click
        Dim tagstr As String = ""
        Dim strTxt As String = ""
        Try
            ' With no node selected, this throws, and the catch below reports it.
            tagstr = tv.SelectedNode.Tag
            strTxt = tv.SelectedNode.Text
            tvPanel.Visible = False
            Call AssignDropDownValue(tagstr, strTxt)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click
        tvPanel.Visible = False

    End Sub
    ''' <summary>
    ''' The code feeds GetWhereStr's prefix filters. The name is kept so Validated can undo typing.
    ''' </summary>
    Private Sub AssignDropDownValue(ByVal Code As String, ByVal Name As String)
        If FocusID = "invtype" Then
            txtType.Text = Name
            MTypeCode = Code
            mTypeName = Name
        Else
            txtBusiness.Text = Name
            MBusinCode = Code
            mBusiness = Name
        End If
    End Sub

    ''' <summary>
    ''' Typing cannot change the filter. Clearing the box drops the code, and any other text reverts
    ''' to the last name chosen from the tree.
    ''' </summary>
    Private Sub txtType_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtType.Validated
        If Len(txtType.Text) = 0 Then
            MTypeCode = ""
            mTypeName = ""
        Else
            txtType.Text = mTypeName
        End If
    End Sub
    Private Sub txtBusiness_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBusiness.Validated
        If Len(txtBusiness.Text) = 0 Then
            MBusinCode = ""
            mBusiness = ""
        Else
            txtBusiness.Text = mBusiness
        End If
    End Sub

    ''' <summary>
    ''' An emptied date type falls back to the entry date.
    ''' </summary>
    Private Sub txtDateType_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateType.Validated
        If Len(txtDateType.Text) = 0 Then
            txtDateType.Text = "录入日期"
        End If
    End Sub
    Private Sub txtDateFm_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateFm.GotFocus
        Call GetDateValue(1)
    End Sub
    ''' <summary>
    ''' Normalises typed dates through GetDateFormat before they reach GetWhereStr.
    ''' </summary>
    Private Sub txtDateFm_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateFm.Validated
        If Len(txtDateFm.Text) > 0 Then
            Dim clsCommon = New clsCommon
            '检查格式合法性
            txtDateFm.Text = clsCommon.GetDateFormat(txtDateFm.Text)
            clsCommon = Nothing
        End If
    End Sub
    Private Sub txtDateTo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateTo.GotFocus
        Call GetDateValue(2)
    End Sub
    Private Sub txtDateTo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateTo.Validated
        If Len(txtDateTo.Text) > 0 Then
            Dim clsCommon = New clsCommon
            '检查格式合法性
            txtDateTo.Text = clsCommon.GetDateFormat(txtDateTo.Text)
            clsCommon = Nothing
        End If
    End Sub

    ''' <summary>
    ''' DatePos records which box the shared calendar fills. Position 1 sits by the start date and 2
    ''' by the end date.
    ''' </summary>
    Private Sub GetDateValue(ByVal mDatePos As Integer)
        If mDatePos = 1 Then
            Calendar.Top = 78
            Calendar.Left = 191
        Else
            Calendar.Top = 78
            Calendar.Left = 275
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

    ''' <summary>
    ''' GetPageStatus runs before the fetch, so the labels show the new page while it loads.
    ''' </summary>
    Private Sub t_menu_record_top_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_top.Click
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
    ''' Clamped so the page never falls below 1.
    ''' </summary>
    Private Sub t_menu_record_preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_preview.Click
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

    Private Sub t_menu_record_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_next.Click
        mPage = mPage + 1
        ' Clamped to the last page. With mPageCount 0, mPage becomes 0.
        If mPage >= mPageCount Then
            mPage = mPageCount
        End If
        GetPageStatus()
        GetGridList()
    End Sub

End Class
