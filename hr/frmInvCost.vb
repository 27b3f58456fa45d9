' Shows a paged, filterable grid of item cost records joined with inventory and category tables,
' with a per-row stock value, grand totals, in-place editing of the cost price, deletion and
' export. Every query runs on a worker thread that takes a line from a shared thread-line pool.
' The form keeps that line id in one of four slot fields, the completion callback only clears
' ThreadIsBegin, and Timer1_Tick collects ThreadDs on the form's thread and passes it on. A
' refresh is a chain: GetPageCount runs first, DealPageCount starts SumAmount, DealSumAmount
' starts GetGridList, and DealGridList fills the grid and runs AssignPageCost. GetWhereStr
' supplies the shared filter to each query, and the RightStr digits gate editing, deleting,
' printing and exporting.
Imports System.Windows.Forms
Imports System.Threading
Imports System.Reflection

Public Class frmInvCost
    ''' <summary>
    ''' mPage is 1-based. CountPageSize resets it to 1 whenever the record count is reloaded, and
    ''' the navigation menus keep it between 1 and mPageCount.
    ''' </summary>
    Dim mPage As Integer = 1, mPageSize As Integer = 25 '定义每页的大小记录数
    Dim mPageCount As Integer = 0  '定义总页数
    Dim mTotRec As Integer = 0     '定义总记录数
    ''' <summary>
    ''' OldPage and IsGoOldPage let DealPageCount return to an earlier page after a recount, as long
    ''' as that page still exists.
    ''' </summary>
    Dim OldPage As Integer = 0, IsGoOldPage As Boolean = False  '定义回到以前的页数
    ''' <summary>
    ''' mSeqId holds the hidden id from column 0 of the row last entered; the delete and edit
    ''' actions use it.
    ''' </summary>
    Dim mSeqId As String = "", mTagCode As String = ""

    Private ViewSQLStr As String = ""
    ''' <summary>
    ''' Set only from the category tree through AssignDropDownValue; GetWhereStr uses the code as a
    ''' prefix filter.
    ''' </summary>
    Private mTypeCode As String = "", mTypeName As String = "" '分类编号
    ''' <summary>
    ''' Holds one character per right: position 1 is query, 2 is edit and add, 3 is delete, 4 is
    ''' print and export. Each is read with Mid and CDbl, so a 0 in a position turns that feature
    ''' off.
    ''' </summary>
    Private RightStr As String = "" '页面权限
    ''' <summary>
    ''' Receives each finished worker's DataSet in Timer1_Tick before it is handed to the matching
    ''' Deal routine.
    ''' </summary>
    Private tmpDs As New DataSet

    ''' <summary>
    ''' FieldArr, AlignArr and WidthArr are indexed by grid column position, so entry i describes
    ''' GV.Columns(i). CellFormatting and UpdateColumnValue look up column names through that index.
    ''' </summary>
    Dim FieldArr() As String  '定义查询字段列表 
    Dim AlignArr() As String  '对齐方式 16（左），32(中)，64（右）
    Dim WidthArr() As String  '宽度  


    ''' <summary>
    ''' When True, the next DealGridList applies alignment, widths and read-only flags once, then
    ''' clears it.
    ''' </summary>
    Dim IsReset As Boolean = True '是否已重新初始显示
    Dim IsReady As Boolean = False
    ''' <summary>
    ''' False while a page load is pending, and True once DealGridList has bound the new rows.
    ''' </summary>
    Dim ReadyChangeColumns As Boolean = False  '是否已准备好改变列的值


    ''' <summary>
    ''' Advanced filter from frmCustSearch. When it holds any table, GetWhereStr drops the simple
    ''' filters, and every worker receives this set.
    ''' </summary>
    Dim CustWhereDs As New DataSet

    '用以修改某一个值
    Dim OldValue As String = ""
    ''' <summary>
    ''' Row and column of the cell being edited. UpdateColumnValue reads the new value and the row
    ''' id from these.
    ''' </summary>
    Dim CurrentRowIndex As Integer = 0, CurrentColIndex As Integer = 0, CurrentSeqId As String = ""
    ''' <summary>
    ''' Raised only when the cost price column changes, and cleared after UpdateColumnValue posts.
    ''' This stops CellValidated and CellEndEdit from posting the same edit twice.
    ''' </summary>
    Dim IsChanged As Boolean = False

    ''' <summary>
    ''' These must match the positions of A.price, onhand and cost in FieldArr, which are 6, 9 and
    ''' 10.
    ''' </summary>
    Dim PriceColIdx As Integer = 0, OnhandColIdx As Integer = 0, CostColIdx As Integer = 0

    ''' <summary>
    ''' One slot per kind of background request. An empty slot means no request of that kind is
    ''' pending, and Timer1_Tick polls each non-empty one.
    ''' </summary>
    Private PageCountThreadId As String = "", DtThreadId As String = "", SumThreadId As String = ""
    Private ExportThreadId As String = ""

    ''' <summary>
    ''' Taken from the global login values when the form is created, and passed to the update and
    ''' delete services.
    ''' </summary>
    Private mUserId As String = pub_UserName
    Private mPassword As String = pub_Password

    '页面初始化
    Private Sub frmInvCost_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Rights are fetched first. An empty right string closes the form without a message, and a
        ' 0 in the first position closes it after a warning.
        Dim tmpCls As New clsLoginChecking  '权限处理类
        RightStr = tmpCls.GetUserRight("invcost", True)
        If Len(RightStr) > 0 Then
            If CDbl(Mid(RightStr, 1, 1)) = 0 Then
                MsgBox("没有打开可查询权限！", MsgBoxStyle.Exclamation, "信息提示")
                Call Dispose()
                Exit Sub
            End If
        Else
            Call Dispose()
            Exit Sub
        End If

        tmpCls = Nothing

        ' The page-size choices and the default are set before IsReady is raised, so
        ' SelectedIndexChanged does not start a query during setup.
        txtPerPage.Items.Add("25")
        txtPerPage.Items.Add("30")
        txtPerPage.Items.Add("40")
        txtPerPage.Items.Add("60")
        txtPerPage.Items.Add("80")
        txtPerPage.Text = 25

        '获取默认的查询视图
        Call GetDefaultView()

        IsReady = True

        ' Starts the refresh chain: the count first, then the totals, then the first page of rows.
        Call GetPageCount()

    End Sub

    '获取默认的查询视图
    Private Sub GetDefaultView()
        Try
            ' The select list handed to the paging and export workers. The stock column is a
            ' subquery that sums stronhand.recqty for the same item and unit. The value column is
            ' a literal blank that AssignPageCost fills in for each page.
            ViewSQLStr = "A.itemno as '商品编号', " & _
                        "B.descn as '商品名称', " & _
                        "A.unit as '单位', " & _
                        "A.price as '成本价', " & _
                        "A.lastprice as '批发价', " & _
                 "A.nowprice as '最新进货价', " & _
                 "现库存=(select sum(Z1.recqty) from stronhand as Z1 where z1.itemno=A.itemno and Z1.unit=A.unit), " & _
                 "'' as '价值', " & _
                 "C.type as '商品类别'"

            ' Entries 0 to 2 have no counterpart in ViewSQLStr. Entries 3 to 11 follow its columns
            ' in order, and onhand and cost stand for the computed stock and value columns.
            ReDim FieldArr(11)
            FieldArr(0) = "A.seqid"
            FieldArr(1) = "sel"
            FieldArr(2) = "seq"
            FieldArr(3) = "A.itemno"
            FieldArr(4) = "B.descn"
            FieldArr(5) = "A.unit"
            FieldArr(6) = "A.price"
            FieldArr(7) = "A.lastprice"
            FieldArr(8) = "A.nowprice"
            FieldArr(9) = "onhand"
            FieldArr(10) = "cost"
            FieldArr(11) = "C.type"

            '商品价格的列索引
            PriceColIdx = 6
            OnhandColIdx = 9
            CostColIdx = 10

            ' Alignment enum values are stored as strings and converted back with CInt in
            ' DealGridList.
            ReDim AlignArr(11)
            AlignArr(0) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(1) = DataGridViewContentAlignment.MiddleCenter  
            AlignArr(2) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(3) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(4) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(5) = DataGridViewContentAlignment.MiddleCenter
            AlignArr(6) = DataGridViewContentAlignment.MiddleRight
            AlignArr(7) = DataGridViewContentAlignment.MiddleRight
            AlignArr(8) = DataGridViewContentAlignment.MiddleRight
            AlignArr(9) = DataGridViewContentAlignment.MiddleRight
            AlignArr(10) = DataGridViewContentAlignment.MiddleRight
            AlignArr(11) = DataGridViewContentAlignment.MiddleLeft

            ReDim WidthArr(11)
            ' Column 0 is hidden by DealGridList, so its width of 5 has no visible effect.
            ' DealGridList also overrides the width of column 2 to 50.
            WidthArr(0) = 5
            WidthArr(1) = 40
            WidthArr(2) = 40
            WidthArr(3) = 110
            WidthArr(4) = 200
            WidthArr(5) = 55
            WidthArr(6) = 90
            WidthArr(7) = 90
            WidthArr(8) = 90
            WidthArr(9) = 90
            WidthArr(10) = 90
            WidthArr(11) = 100

            ' Forces DealGridList to reapply the layout, and drops the old binding until new rows
            ' arrive.
            IsReset = True
            GV.DataSource = Nothing

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    Private Sub txtPerPage_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPerPage.SelectedIndexChanged
        ' Ignored until Load finishes. A size picked from the list updates mPageSize and recounts
        ' the pages.
        If Not IsReady Then
            Exit Sub
        End If
        If Len(txtPerPage.Text) > 0 Then
            mPageSize = CInt(txtPerPage.Text)
            Call GetPageCount()
        End If
    End Sub

    '每页多少行改变时，重新调整总页数（mPageCount）
    Private Sub txtPerPage_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPerPage.Validated
        ' Typed sizes are normalised. Non-numeric or zero input reverts to the current size, a
        ' negative is made positive and a fraction is rounded, so -12.6 becomes 13. Only a real
        ' change triggers a recount.
        If Not IsNumeric(txtPerPage.Text) Then
            txtPerPage.Text = mPageSize
        End If
        If Len(txtPerPage.Text) > 0 Then
            If CDbl(txtPerPage.Text) <> mPageSize Then
                If Math.Round(Val(txtPerPage.Text), 0) = 0 Then
                    txtPerPage.Text = mPageSize
                    Exit Sub
                End If
                mPageSize = Math.Abs(Math.Round(Val(txtPerPage.Text), 0))
                txtPerPage.Text = mPageSize
                Call GetPageCount()
            End If
        Else
            txtPerPage.Text = mPageSize

        End If
    End Sub


    '获取总的页数
    Private Sub GetPageCount()
        Dim tmpCls As New clsCommon
        ' Frees the line held by any earlier count request before taking a new one. An empty id
        ' means the pool is exhausted, and nothing is started.
        PageCountThreadId = tmpCls.ReleaseThreadLine(PageCountThreadId)
        Dim ThreadId As String = tmpCls.GetEmptyThreadLine
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        tmpCls = Nothing

        ' The menus stay disabled until SetMenuStatus runs after the count arrives.
        Call DisabledMenuBar() '暂停其他菜单

        Dim strtbName As String '定义表名称，多表之间进行逗号分隔
        Dim strFilter As String '定义过滤字符串
        Dim strField As String '定义所有的字段信息
        Dim RsTemp As DataSet '声明局部Dataset变量，用于存放流动数据集。

        strtbName = "invcost as A,inventory as B,invtype as C"
        ' Only count(*) is selected; DealPageCount reads it from the totrec column of the first
        ' row.
        strField = "count(*) as totrec"
        strFilter = GetWhereStr() '获取过滤查询单头的查询条件

        RsTemp = New DataSet() '实例化DataSet对象  

        Try
            Dim tmpClsDs As New clsCommonDataSet
            tmpClsDs.m_tbNameStr = strtbName
            tmpClsDs.m_whereStr = strFilter
            ' Workers receive both the where string and CustWhereDs. GetWhereStr returns only the
            ' join conditions when CustWhereDs has tables.
            tmpClsDs.m_whereDs = CustWhereDs
            tmpClsDs.m_SQLStr = strField
            tmpClsDs.m_orderKey = ""
            tmpClsDs.m_ThreadId = ThreadId

            Dim tmpThread As New System.Threading.Thread(AddressOf tmpClsDs.ProcessGetSQLDatasetWithCustWhereDs)
            ' The slot is set before Start, so Timer1_Tick sees the request as pending from its
            ' first tick.
            PageCountThreadId = ThreadId '赋新线程值
            ' The handler is attached before Start, so the completion event cannot fire before it
            ' is hooked.
            AddHandler tmpClsDs.ProcessComplete_GetSQLDataSetWithCustWhereDs, AddressOf ProcessCompleteGetPageCount
            tmpThread.Start()

            ' Timer1 polls the slots and switches itself off once all four are empty.
            Timer1.Enabled = True


        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try

    End Sub

    ''' <summary>
    ''' Raised when the count worker finishes. It only clears the busy flag and reports a status
    ''' other than OK; Timer1_Tick does the grid and label work once it sees the flag cleared.
    ''' </summary>
    Private Sub ProcessCompleteGetPageCount(ByVal Succeeded As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False

        If Succeeded.ToString <> "OK" Then
            MsgBox(Succeeded.ToString)
        End If
    End Sub

    '获取总的页数
    Private Sub DealPageCount(ByVal ds As DataSet)
        ' Expects the count table to have one row. With no table the count falls back to 0, and
        ' the chain still goes on to SumAmount.
        If ds.Tables.Count > 0 Then
            mTotRec = CInt(ds.Tables(0).Rows(0)("totrec"))
        Else
            mTotRec = 0
            MsgBox("出错啦！无法返回表!")
        End If
        ' CountPageSize resets mPage to 1, so a requested return page has to be applied after it.
        Call CountPageSize()
        If IsGoOldPage Then  '返回原来的页数
            IsGoOldPage = False
            ' The old page is kept only if it still exists after the recount. For example, OldPage
            ' 4 with 3 pages leaves the view on page 1.
            If OldPage <= mPageCount Then
                mPage = OldPage
            End If
            Call GetPageStatus()
        End If
        OldPage = 0

        ' Next link of the chain; its result in turn starts GetGridList.
        Call SumAmount()

    End Sub

    ''' <summary>
    ''' The page count is the ceiling of records over page size. With 51 records at 25 per page,
    ''' 51/25 = 2.04, Fix gives 2, and the remainder adds one, for 3 pages. 50 records give exactly
    ''' 2, and zero records leave mPageCount at 0.
    ''' </summary>
    Private Sub CountPageSize()
        mPage = 1
        mPageCount = 0
        lblPage.Text = ""
        lblTotPage.Text = ""
        lblTotRec.Text = ""

        If mTotRec > 0 Then
            Dim tmpCnt As Integer = Fix(mTotRec / mPageSize)
            If mTotRec / mPageSize > tmpCnt Then
                tmpCnt = tmpCnt + 1
            End If
            mPageCount = tmpCnt
        End If
        Call GetPageStatus()
    End Sub

    ''' <summary>
    ''' Refreshes the page labels, then the menu states that depend on mPage and mPageCount.
    ''' </summary>
    Private Sub GetPageStatus()
        lblPage.Text = mPage & "页"
        lblTotPage.Text = mPageCount & "页"
        lblTotRec.Text = mTotRec & "种商品"

        Call SetMenuStatus()
    End Sub


    '字典折叠时获取树形结构表信息
    Private Sub txtType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtType.DropDown
        ' Reloads the top-level categories from invtype each time the list is opened, and
        ' positions the tree panel over the form.
        Call GetTreeViewList()

        Dim tmpcls As New clsProcessTree
        tmpcls.DealTVPositions(tvPanel, 25, 75, 250, 300)
        tmpcls = Nothing
    End Sub

    Private Sub GetTreeViewList()
        tv.Nodes.Clear()
        Dim strField As String

        strField = "code,type as descn"
        '实例化字典树对象
        Dim tmpcls As New clsProcessTree
        ' Each node carries its category code in Tag; lblOk_Click and TV_AfterSelect_1 read it
        ' from there.
        tmpcls.ReturnTreeViewNodeList(tv, "invtype", strField, "", "", "seq")

        tvPanel.Focus()
    End Sub

    '字典树选择某一节点时进行的操作
    Private Sub TV_AfterSelect_1(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tv.AfterSelect
        Dim strField As String = "", Code As String = ""
        Dim tmpcls As New clsProcessTree

        Try
            ' When the code differs from mTagCode, the selected node's children are cleared and
            ' its sub-categories are loaded again.
            Code = e.Node.Tag.ToString
            If mTagCode <> Code Then
                strField = "code,Type as descn"

                tv.SelectedNode.Nodes.Clear()

                tmpcls.ReturnTreeViewLeafNodeList(tv, "invtype", strField, Code, "", "", "seq")

            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try

    End Sub


    '树形结构点击列表“选择”节点时，导入值到DropDown中
    Private Sub lblOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblOk.Click
        Dim Code As String = "", Name As String = ""
        Try
            ' Throws if no node is selected. The catch reports it, and the panel stays open
            ' because the hide step is never reached.
            Code = tv.SelectedNode.Tag
            Name = tv.SelectedNode.Text

            tvPanel.Visible = False
            Call AssignDropDownValue(Code, Name)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    '树形结构表关闭时
    Private Sub lblClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblClose.Click
        tvPanel.Visible = False
    End Sub

    '指定下拉菜单的值
    Private Sub AssignDropDownValue(ByVal Code As String, ByVal Name As String)
        ' Keeps the code and the name together. txtType_Validated restores this name, so the
        ' filter code matches the text shown.
        txtType.Text = Name
        mTypeCode = Code
        mTypeName = Name

    End Sub

    Private Sub txtType_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtType.Validated
        ' Clearing the box removes the category filter. Any other typed text is replaced by the
        ' last name picked from the tree.
        If Len(txtType.Text) = 0 Then
            mTypeCode = ""
            mTypeName = ""
        Else
            txtType.Text = mTypeName
        End If
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' The quick search discards any advanced filter, so GetWhereStr applies the category,
        ' checkbox and keyword filters again.
        CustWhereDs = New DataSet
        Call GetPageCount()
    End Sub

    '获取网格数据 (显示主表信息)
    Private Sub GetGridList()
        Dim tmpCls As New clsCommon
        ' Same thread-line handling as GetPageCount, here for the page-of-rows request.
        DtThreadId = tmpCls.ReleaseThreadLine(DtThreadId)
        Dim ThreadId As String = tmpCls.GetEmptyThreadLine
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        tmpCls = Nothing

        Call DisabledMenuBar()
        ' Clearing CurrentSeqId and ReadyChangeColumns marks the grid as reloading until
        ' DealGridList binds the new page.
        CurrentSeqId = ""
        ReadyChangeColumns = False  '未准备好修改列的值

        Dim strtbName As String, strOrderKey As String '定义表名称，多表之间进行逗号分隔
        Dim strFilter As String '定义过滤字符串
        Dim RsTemp As DataSet '声明局部Dataset变量，用于存放流动数据集。


        '连接表
        strtbName = "invcost as A,inventory as B,invtype as C"
        strFilter = GetWhereStr() '获取过滤查询单头的查询条件
        ' Rows are ordered by category code and item number, and mPage and mPageSize choose which
        ' slice the worker returns.
        strOrderKey = "C.code,A.itemno"

        RsTemp = New DataSet() '实例化DataSet对象  

        Try
            Dim tmpClsDs As New clsProcessPageSizeDataSet
            tmpClsDs.m_tbNameStr = strtbName
            tmpClsDs.m_whereStr = strFilter
            tmpClsDs.m_whereDs = CustWhereDs
            tmpClsDs.m_ViewSQLStr = ViewSQLStr
            tmpClsDs.m_orderKey = strOrderKey
            tmpClsDs.m_Page = mPage.ToString '页号
            tmpClsDs.m_PageSize = mPageSize.ToString  '页大小
            tmpClsDs.m_ThreadId = ThreadId

            Dim tmpThread As New System.Threading.Thread(AddressOf tmpClsDs.ProcessGetPageDataset_SeqId)
            AddHandler tmpClsDs.ProcessComplete_GetPageDataSet_SeqId, AddressOf ProcessCompleteGridList
            tmpThread.Start()

            ' Here the slot is assigned after Start, and the line is marked locked. Timer1_Tick
            ' unlocks it when it collects the rows.
            DtThreadId = ThreadId
            ThreadIsLock(DtThreadId) = True
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    Private Sub ProcessCompleteGridList(ByVal Succeeded As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False

        If Succeeded.ToString <> "OK" Then
            MsgBox(Succeeded.ToString)
        End If
    End Sub

    '根据返回的dataset填充数据网格及标题网格
    Private Sub DealGridList(ByVal ds As DataSet)
        Dim i As Integer = 0
        If ds.Tables.Count > 0 Then
            ' Binding replaces the previous page. Column 0 holds the row id read by CellEnter and
            ' UpdateColumnValue, and it is hidden.
            GV.DataSource = ds.Tables(0)
            GV.AllowUserToAddRows = False  '不允许用户添加行
            GV.Columns(0).Visible = False  '隐藏id列号

            ' A 0 in the second right position makes the whole grid read-only.
            If CDbl(Mid(RightStr, 2, 1)) = 0 Then
                GV.ReadOnly = True
            End If

            ' The layout is applied only on the first load after GetDefaultView; later pages reuse
            ' it.
            If IsReset Then
                '设置列的对齐方式
                IsReset = False
                Dim ColCnt As Integer = AlignArr.Length - 1
                For i = 0 To ColCnt
                    GV.Columns(i).DefaultCellStyle.Alignment = CInt(AlignArr(i))
                    GV.Columns(i).Width = CInt(WidthArr(i))
                    ' Every listed column is made read-only, which leaves sel and A.price as the
                    ' only editable cells.
                    If UCase(FieldArr(i)) = "A.SEQID" Or _
                         UCase(FieldArr(i)) = "SEQ" Or _
                         UCase(FieldArr(i)) = "A.ITEMNO" Or _
                         UCase(FieldArr(i)) = "B.DESCN" Or _
                         UCase(FieldArr(i)) = "A.UNIT" Or _
                         UCase(FieldArr(i)) = "A.LASTPRICE" Or _
                         UCase(FieldArr(i)) = "A.NOWPRICE" Or _
                         UCase(FieldArr(i)) = "ONHAND" Or _
                         UCase(FieldArr(i)) = "COST" Or _
                        UCase(FieldArr(i)) = "C.TYPE" Then
                        GV.Columns(i).ReadOnly = True  '设置列为只读
                    End If

                Next
                GV.Columns(2).Width = 50
                GV.RowHeadersWidth = 22

                ' EditOnEnter opens the editor as soon as a cell is entered, so a single click
                ' starts editing the price.
                GV.EditMode = DataGridViewEditMode.EditOnEnter '单击输入
            End If
        Else
            MsgBox("无法返回数据表信息", MsgBoxStyle.Question, "信息提示")
        End If
        ds = Nothing
        ReadyChangeColumns = True  '已准备好修改列的值
        Call SetMenuStatus()

        ' The cost column arrives blank from the query, so values are computed here for the rows
        ' just bound.
        Call AssignPageCost()
    End Sub

    '成本计算
    Private Sub AssignPageCost()
        Try
            Dim RowCnt As Integer = GV.RowCount, i As Integer = 0
            Dim Price, Onhand, Cost As Double
            Dim DotLen As Integer, PriceDotLen As Integer, AmtDotLen As Integer

            Price = 0
            Onhand = 0
            Cost = 0
            DotLen = pub_DotLen '数量精度位
            PriceDotLen = pub_PriceDotLen   '单价精度位
            AmtDotLen = pub_AmtDotLen '金额精度位

            ' DealGridList makes the cost column read-only, so it is opened for these writes and
            ' closed again afterwards.
            GV.Columns(CostColIdx).ReadOnly = False

            If RowCnt > 0 Then
                For i = 0 To RowCnt - 1
                    ' Val turns blank cells into 0, so a row with no stock gets a value of 0. For
                    ' example, price 12.5 and stock 4 give 50, rounded to pub_AmtDotLen places.
                    Price = Val(GV.Rows(i).Cells(PriceColIdx).Value & "")
                    Onhand = Val(GV.Rows(i).Cells(OnhandColIdx).Value & "")
                    Cost = Math.Round(Price * Onhand, AmtDotLen)
                    GV.Rows(i).Cells(CostColIdx).Value = Cost
                Next
            End If
            GV.Columns(CostColIdx).ReadOnly = True

        Catch ex As Exception

        End Try
    End Sub

    '合计所有总价值
    Private Sub SumAmount()
        Dim tmpCls As New clsCommon
        ' Same thread-line handling as GetPageCount, kept in SumThreadId.
        SumThreadId = tmpCls.ReleaseThreadLine(SumThreadId)
        Dim ThreadId As String = tmpCls.GetEmptyThreadLine
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        tmpCls = Nothing

        Dim strtbName As String, SQLStr As String '定义表名称，多表之间进行逗号分隔
        Dim strFilter As String '定义过滤字符串
        Dim RsTemp As DataSet '声明局部Dataset变量，用于存放流动数据集。


        '连接表
        strtbName = "invcost as A,inventory as B,invtype as C,stronhand as D"
        ' Totals come from joining stronhand row by row. The grand value is therefore the sum of
        ' price times quantity over every stock row, not the sum of the rounded page values.
        SQLStr = "sum(D.recqty) as totonhand,sum(A.price*D.recqty) as totcost"
        strFilter = GetWhereStr() '获取过滤查询单头的查询条件
        ' The stock join is appended to whatever GetWhereStr returns, including the bare join used
        ' while an advanced filter is active.
        strFilter = strFilter & " and A.itemno=D.itemno and A.unit=D.unit"
        RsTemp = New DataSet() '实例化DataSet对象  

        Try
            Dim tmpClsDs As New clsCommonDataSet
            tmpClsDs.m_tbNameStr = strtbName
            tmpClsDs.m_whereStr = strFilter
            tmpClsDs.m_whereDs = CustWhereDs
            tmpClsDs.m_SQLStr = SQLStr
            tmpClsDs.m_orderKey = ""
            tmpClsDs.m_ThreadId = ThreadId

            Dim tmpThread As New System.Threading.Thread(AddressOf tmpClsDs.ProcessGetSQLDatasetWithCustWhereDs)
            SumThreadId = ThreadId '赋新线程值
            AddHandler tmpClsDs.ProcessComplete_GetSQLDataSetWithCustWhereDs, AddressOf ProcessCompleteSumAmount
            tmpThread.Start()

            Timer1.Enabled = True


        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try

    End Sub

    Private Sub ProcessCompleteSumAmount(ByVal Succeeded As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False

        If Succeeded.ToString <> "OK" Then
            MsgBox(Succeeded.ToString)
        End If
    End Sub

    Private Sub DealSumAmount(ByVal ds As DataSet)
        Dim DotLen As Integer, AmtDotLen As Integer
        DotLen = pub_DotLen
        AmtDotLen = pub_AmtDotLen
        Try
            If ds.Tables.Count > 0 Then
                If ds.Tables(0).Rows.Count > 0 Then
                    ' The quantity total is rounded to pub_DotLen and the value total to
                    ' pub_AmtDotLen. Val turns a null sum, where no stock rows match, into 0.
                    txtTotOnhand.Text = Math.Round(Val(ds.Tables(0).Rows(0)("totonhand") & ""), DotLen)
                    txtTotCost.Text = Math.Round(Val(ds.Tables(0).Rows(0)("totcost") & ""), AmtDotLen)
                End If
            Else
                MsgBox("出错啦！无法进行统计总数!")
            End If
            ' Called even when the totals query returned no table, so the page of rows is still
            ' loaded.
            Call GetGridList()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub


    '获取查询条件 
    Function GetWhereStr() As String
        Dim mKey As String, mKey1 As String, mKey2 As String
        Dim strFilter As String '定义过滤字符串
        Dim i As Integer


        ' The join conditions always come first. An item matches on either of the two unit columns
        ' of inventory.
        strFilter = "A.itemno=B.itemno and (A.unit=B.unit or A.unit=B.units) and B.typecode=C.code"

        ' With an advanced filter present, only the join is returned. The conditions in
        ' CustWhereDs, which each worker also receives, take the place of the category, checkbox
        ' and keyword filters.
        If CustWhereDs.Tables.Count > 0 Then
            Return strFilter
        End If


        ' Category filtering compares a code prefix, so sub-categories are included. For example,
        ' code 01 gives left(B.typecode,2)='01'.
        If Len(mTypeCode) > 0 Then
            i = Len(mTypeCode)
            If Len(strFilter) > 0 Then strFilter = strFilter & " and "
            strFilter = strFilter & " left(B.typecode," & i & ")='" & mTypeCode.Replace("'", "''") & "'"
        End If

        If chkIsPrice.Checked = True Then  '成本价大于0
            If Len(strFilter) > 0 Then strFilter = strFilter & " and "
            strFilter = strFilter & " A.price>0"
        End If

        If chkIsOnhand.Checked = True Then  '有库存
            If Len(strFilter) > 0 Then strFilter = strFilter & " and "
            ' The stock test uses the inventory columns onhand and onhands, not the stronhand sum
            ' shown in the grid.
            strFilter = strFilter & " (B.onhand>0 or B.onhands>0)"
        End If

        ' Single quotes are doubled before the keyword is placed in the LIKE patterns.
        mKey = txtFind.Text.Replace("'", "''") '定义主表单头的关键字
        mKey1 = "" : mKey2 = ""

        If Len(mKey) > 0 Then
            '处理过滤关键字 
            If Len(strFilter) > 0 Then strFilter = strFilter & " and "

            '字段处理： 产品编号、  产品名称  、产品简写  、规格  、英文名称 
            If InStr(1, mKey, " ") > 0 Then
                ' The keyword is split at its first space, so "abc def" gives mKey1 abc and mKey2
                ' def. Each term must match at least one of item number, client model, pym,
                ' description, norm or category name. Text after the first space stays one term,
                ' so "a b c" gives a and "b c".
                mKey1 = Microsoft.VisualBasic.Left(mKey, InStr(1, mKey, " ") - 1)
                mKey2 = LTrim(Microsoft.VisualBasic.Right(mKey, Len(mKey) - Len(mKey1) - 1))
                mKey1 = "%" & mKey1 & "%"
                mKey2 = "%" & mKey2 & "%"

                strFilter = strFilter & "((A.itemno like '" & mKey1 & "' or  B.clientmodel like '" & mKey1 & "' or B.pym like '" & mKey1 & "' or B.descn like '" & mKey1 & "' or B.norm like '" & mKey1 & "' or C.type like '" & mKey1 & "')"
                strFilter = strFilter & " and "
                strFilter = strFilter & "(A.itemno like '" & mKey2 & "' or  B.clientmodel like '" & mKey2 & "' or B.pym like '" & mKey2 & "' or B.descn like '" & mKey2 & "' or B.norm like '" & mKey2 & "' or C.type like '" & mKey2 & "'))"
            Else
                ' Without a space, the whole keyword is matched against the same six columns.
                mKey1 = "%" & mKey & "%"

                strFilter = strFilter & "(A.itemno like '" & mKey1 & "' or  B.clientmodel like '" & mKey1 & "' or B.pym like '" & mKey1 & "' or B.descn like '" & mKey1 & "' or B.norm like '" & mKey1 & "' or C.type like '" & mKey1 & "')"
            End If

        End If

        GetWhereStr = strFilter

    End Function

    '单元格发生改变时
    Private Sub GV_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.CellValueChanged
        '只允许修改成本价
        CurrentRowIndex = e.RowIndex.ToString
        CurrentColIndex = e.ColumnIndex.ToString

        ' Only the cost price column marks the row for saving; changes to the sel column stay in
        ' the grid.
        If CurrentColIndex = PriceColIdx Then
            IsChanged = True
        End If

    End Sub

    '单元格获取焦点时
    Private Sub GV_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.CellEnter
        Try
            ' Records the value that UpdateColumnValue puts back if the service rejects the edit.
            OldValue = GV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString
            CurrentRowIndex = e.RowIndex.ToString
            CurrentColIndex = e.ColumnIndex.ToString
            ' The row the delete and edit menus act on.
            mSeqId = GV.Rows(e.RowIndex).Cells(0).Value.ToString

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    '单元格的值更新完毕时
    Private Sub GV_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.CellValidated, GV.CellEndEdit
        '更新新数据到表中
        If IsChanged Then
            ' Both CellValidated and CellEndEdit arrive here. IsChanged is cleared after the post,
            ' so the second event does nothing.
            Call UpdateColumnValue()
        End If
    End Sub


    Private Sub GV_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles GV.CellFormatting
        Dim tmpId As Integer = e.ColumnIndex
        Dim DotLen As Integer, AmtDotLen As Integer, PriceDotLen As Integer
        DotLen = pub_DotLen
        AmtDotLen = pub_AmtDotLen
        PriceDotLen = pub_PriceDotLen

        Try

            Dim tmpStr As String = e.Value & ""
            ' Affects display only. A zero becomes blank, and other numbers are rounded according
            ' to how the column name ends: A.price, A.lastprice and A.nowprice to pub_PriceDotLen,
            ' onhand to pub_DotLen, and cost to pub_AmtDotLen.
            If IsNumeric(tmpStr) Then
                If Val(tmpStr) = 0 Then
                    e.Value = ""
                Else
                    ' Names ending in LASTPRICE or NOWPRICE also end in PRICE, so those columns
                    ' are rounded twice to the same precision, with no change.
                    If Microsoft.VisualBasic.Right(UCase(FieldArr(tmpId)), 5) = "PRICE" Then
                        e.Value = Math.Round(e.Value, PriceDotLen)
                    End If
                    If Microsoft.VisualBasic.Right(UCase(FieldArr(tmpId)), 9) = "LASTPRICE" Then
                        e.Value = Math.Round(e.Value, PriceDotLen)
                    End If
                    If Microsoft.VisualBasic.Right(UCase(FieldArr(tmpId)), 8) = "NOWPRICE" Then
                        e.Value = Math.Round(e.Value, PriceDotLen)
                    End If

                    If Microsoft.VisualBasic.Right(UCase(FieldArr(tmpId)), 6) = "ONHAND" Then
                        e.Value = Math.Round(e.Value, DotLen)
                    End If

                    If Microsoft.VisualBasic.Right(UCase(FieldArr(tmpId)), 4) = "COST" Then
                        e.Value = Math.Round(e.Value, AmtDotLen)

                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub UpdateColumnValue()
        Try
            ' The row id comes from hidden column 0 of the edited row.
            CurrentSeqId = GV.Rows(CurrentRowIndex).Cells(0).Value.ToString
            '处理更改编号
            Dim DotLen As Integer, UpdateFieldName As String, UpdateFieldValue As String
            ' The database field name is the FieldArr entry with its two-character alias prefix
            ' cut off, so A.price becomes price.
            UpdateFieldName = Mid(FieldArr(CurrentColIndex), 3, Len(FieldArr(CurrentColIndex)))
            UpdateFieldValue = GV.Rows(CurrentRowIndex).Cells(CurrentColIndex).Value.ToString & ""
            ' Numeric input is rounded to pub_PriceDotLen before it is sent; for example, 3.14159
            ' with 2 places becomes 3.14.
            If IsNumeric(UpdateFieldValue) Then
                DotLen = pub_PriceDotLen
                UpdateFieldValue = Math.Round(Val(UpdateFieldValue), DotLen)
            End If

            ' A cleared price is sent as 0 rather than empty.
            If Len(UpdateFieldValue) = 0 Then
                If UCase(UpdateFieldName) = "PRICE" Or _
                    UCase(UpdateFieldName) = "LASTPRICE" Or _
                    UCase(UpdateFieldName) = "NOWPRICE" Then
                    UpdateFieldValue = "0"

                End If
            End If

            Dim AssemblyFilePath As String = ""
            Dim TableName As String = "invcost"
            Dim RowIdName As String = "seqid"

            '定义DataSet
            Dim NewDs As New DataSet
            Dim NewDt As DataTable
            Dim NewDc As DataColumn
            Dim NewDr As DataRow
            ' The request is a single-row table named common holding the id column name, the id
            ' value, the field name and the new value, all as strings.
            NewDt = NewDs.Tables.Add("common")
            NewDc = New DataColumn("idname", GetType(String)) : NewDt.Columns.Add(NewDc)
            NewDc = New DataColumn("idvalue", GetType(String)) : NewDt.Columns.Add(NewDc)
            NewDc = New DataColumn("fieldname", GetType(String)) : NewDt.Columns.Add(NewDc)
            NewDc = New DataColumn("fieldvalue", GetType(String)) : NewDt.Columns.Add(NewDc)

            NewDr = NewDt.NewRow()
            NewDr(0) = RowIdName
            NewDr(1) = CurrentSeqId
            NewDr(2) = UpdateFieldName
            NewDr(3) = UpdateFieldValue
            NewDt.Rows.Add(NewDr)

            '调用更新DLL进行数据更新
            AssemblyFilePath = pub_DllPath & "updateservice.dll"

            Dim DLLAssm As [Assembly], AssmType As Type
            DLLAssm = [Assembly].LoadFrom(AssemblyFilePath)
            AssmType = DLLAssm.GetType("UpdateData")

            Dim DLLObj As Object
            DLLObj = Activator.CreateInstance(AssmType)
            Dim DLLParams() As Object  '定义参数
            Dim RetValue As String = ""
            Dim NewInfo As [MethodInfo]
            NewInfo = AssmType.GetMethod("UpdateGridValueById")
            DLLParams = New Object() {mUserId, mPassword, TableName, NewDs}
            RetValue = NewInfo.Invoke(DLLObj, DLLParams)
            ' Any reply that does not start with OK is shown, and the cell is set back to the
            ' value captured in CellEnter.
            If Mid(RetValue, 1, 2) <> "OK" Then
                MsgBox(RetValue, MsgBoxStyle.Information, "信息提示")
                GV.Rows(CurrentRowIndex).Cells(CurrentColIndex).Value = OldValue
            End If
            '更改标示恢复IsChanged
            IsChanged = False
            OldValue = ""
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    '菜单中的操作


    Private Sub t_menu_file_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_File_add.Click
        ' Opens the item entry dialog modally; the grid is not refreshed when it closes.
        frmInvAdd.ShowDialog()
    End Sub

    Private Sub s_menu_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_add.Click
        frmInvAdd.ShowDialog()
    End Sub

    Private Sub t_menu_file_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call UpdateInventory()
    End Sub

    Private Sub s_menu_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call UpdateInventory()
    End Sub

    Private Sub UpdateInventory()
        ' The selected row id is passed to frmInvAdd through pub_tmpId while the dialog is open,
        ' and cleared once it closes.
        If Len(mSeqId) > 0 Then
            pub_tmpId = mSeqId
            frmInvAdd.ShowDialog()
            pub_tmpId = ""
        End If
    End Sub


    Private Sub s_menu_del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_del.Click
        Call DelInvCost()
    End Sub

    Private Sub t_menu_File_Del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_File_Del.Click
        Call DelInvCost()
    End Sub

    '删除记录
    Private Sub DelInvCost()
        ' Acts on the row last entered; if no row has been entered, nothing happens.
        If Len(mSeqId) > 0 Then
            If MsgBox("确定删除当前商品报价信息吗?", MsgBoxStyle.YesNo, "信息提示") = MsgBoxResult.No Then
                Exit Sub
            End If
            Try
                Dim TableName As String = "invcost"
                Dim AssemblyFilePath As String

                '调用更新DLL进行数据更新
                AssemblyFilePath = pub_DllPath & "deleteservice.dll"
                Dim DLLAssm As [Assembly], AssmType As Type
                DLLAssm = [Assembly].LoadFrom(AssemblyFilePath)
                AssmType = DLLAssm.GetType("DeleteData")
                Dim DLLObj As Object
                DLLObj = Activator.CreateInstance(AssmType)
                Dim DLLParams() As Object '参数
                Dim RetStr As String
                Dim NewInfo As [MethodInfo]
                NewInfo = AssmType.GetMethod("DeleteRecords")
                DLLParams = New Object() {mUserId, mPassword, TableName, mSeqId}
                RetStr = NewInfo.Invoke(DLLObj, DLLParams)

                If RetStr = "OK" Then
                    ' The row id is cleared, then the whole chain runs again to refresh the count,
                    ' the totals and the page.
                    mSeqId = ""
                    MsgBox("记录已删除", MsgBoxStyle.Information, "信息提示")
                    '重新刷新
                    GetPageCount()
                Else
                    MsgBox(RetStr, MsgBoxStyle.Information, "信息提示")
                End If
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
            End Try
        End If

    End Sub

    Private Sub s_menu_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_close.Click
        ' Closing disposes the form directly.
        Call Dispose()
    End Sub

    'sp1
    Private Sub s_menu_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_search.Click
        Call CustSearchRecords()
    End Sub
    Private Sub t_menu_record_Search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Search.Click
        Call CustSearchRecords()
    End Sub

    '高级条件过滤
    Private Sub CustSearchRecords()
        ' The current advanced filter is handed to frmCustSearch through pub_tmpDs, with pub_tmpId
        ' naming the table. A non-empty pub_tmpId after the dialog closes is taken as a new
        ' filter.
        pub_tmpId = "invcost"
        pub_tmpDs = New DataSet
        pub_tmpDs = CustWhereDs
        frmCustSearch.ShowDialog()
        If Len(pub_tmpId) > 0 Then '更新过自定义字段
            CustWhereDs = pub_tmpDs
            ' The keyword box is cleared because GetWhereStr ignores it while CustWhereDs has
            ' tables.
            txtFind.Text = ""
            Call GetPageCount()
        End If
    End Sub

    'sp2
    Private Sub t_menu_record_top_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Top.Click
        ' Page moves fetch only the rows again, not the count or the totals.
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
        ' Previous stops at page 1.
        mPage = mPage - 1
        If mPage < 1 Then mPage = 1
        Call GetPageStatus()
        Call GetGridList()
    End Sub
    Private Sub s_menu_preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_preview.Click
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
    Private Sub s_menu_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_next.Click
        mPage = mPage + 1
        If mPage >= mPageCount Then mPage = mPageCount
        Call GetPageStatus()
        Call GetGridList()
    End Sub

    Private Sub t_menu_record_last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Last.Click
        ' Jumps to the last page computed by CountPageSize.
        mPage = mPageCount
        Call GetPageStatus()
        Call GetGridList()
    End Sub
    Private Sub s_menu_last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_last.Click
        mPage = mPageCount
        Call GetPageStatus()
        Call GetGridList()
    End Sub

    'sp3

    Private Sub t_menu_record_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Print.Click
        Call PrintRecords()
    End Sub
    Private Sub s_menu_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_print.Click
        Call PrintRecords()
    End Sub

    '打印资料
    Private Sub PrintRecords()
        ' Printing is left to frmInvRpt, which is shown modeless.
        frmInvRpt.Show()
    End Sub

    Private Sub t_menu_record_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Export.Click
        ExportRecords()
    End Sub
    Private Sub s_menu_export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_export.Click
        ExportRecords()
    End Sub


    '导出资料
    Private Sub ExportRecords()
        ' pub_tmpValue is cleared first, so an empty value after frmAskSavePath means no path was
        ' chosen and nothing is exported.
        pub_tmpValue = ""
        frmAskSavePath.ShowDialog()
        If Len(pub_tmpValue) > 0 Then
            '导出资料实现功能
            Dim ExportAddress As String  '定义导出的文件地址及文件名

            Dim tmpCls As New clsCommon
            ' Same thread-line handling as the other requests, kept in ExportThreadId.
            ExportThreadId = tmpCls.ReleaseThreadLine(ExportThreadId)
            Dim ThreadId As String = tmpCls.GetEmptyThreadLine
            If Len(ThreadId) = 0 Then
                MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
                Exit Sub
            End If
            tmpCls = Nothing

            ExportAddress = pub_tmpValue

            Dim strtbName As String, strOrderKey As String '定义表名称，多表之间进行逗号分隔
            Dim strFilter As String '定义过滤字符串


            '连接表
            strtbName = "invcost as A,inventory as B,invtype as C"
            ' Export uses the same select list and filter as the grid, but orders by B.typecode
            ' and item number and passes no page number or size.
            strOrderKey = "B.typecode,A.itemno"
            '查询条件
            strFilter = GetWhereStr() '获取过滤查询单头的查询条件对应包含的产品编号的sequence
            Try
                Dim tmpClsDs As New clsExportDataThread
                tmpClsDs.m_tbNameStr = strtbName
                tmpClsDs.m_whereStr = strFilter
                tmpClsDs.m_whereDs = CustWhereDs
                tmpClsDs.m_SQLStr = ViewSQLStr
                tmpClsDs.m_groupKey = ""

                tmpClsDs.m_orderKey = strOrderKey
                tmpClsDs.m_filename = ExportAddress
                tmpClsDs.m_ThreadId = ThreadId
                ' Timer1_Tick frees only this slot; no DataSet is read back for the export.
                tmpClsDs.m_ExportDs = New DataSet

                Dim tmpThread As New System.Threading.Thread(AddressOf tmpClsDs.ExportDsToExcel)
                ExportThreadId = ThreadId
                AddHandler tmpClsDs.ProcessComplete_ExportData, AddressOf ProcessComplete
                tmpThread.Start()

                Timer1.Enabled = True
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
            End Try
        End If
    End Sub


    Private Sub ProcessComplete(ByVal Succeeded As String, ByVal ThreadId As Integer)
        ' Every export outcome, success included, is shown as a message.
        ThreadIsBegin(ThreadId) = False
        MsgBox(Succeeded.ToString)
    End Sub



    '暂停其他菜单栏
    Private Sub DisabledMenuBar()
        ' Turns off everything that depends on loaded data while a request is pending. The add
        ' entry in the context menu is left as it is.
        t_menu_File_add.Enabled = False
        t_menu_File_Del.Enabled = False
        t_menu_record_Print.Enabled = False
        t_menu_record_Export.Enabled = False
        t_menu_record_Top.Enabled = False
        t_menu_record_Preview.Enabled = False
        t_menu_record_Next.Enabled = False
        t_menu_record_Last.Enabled = False
        s_menu_del.Enabled = False
        s_menu_print.Enabled = False
        s_menu_export.Enabled = False
        s_menu_top.Enabled = False
        s_menu_preview.Enabled = False
        s_menu_next.Enabled = False
        s_menu_last.Enabled = False
    End Sub

    '设置菜单栏的可用状态
    Private Sub SetMenuStatus()
        ' Starts from disabled and enables the record and navigation entries only when mTotRec is
        ' above 0. It then turns off first and previous on page 1, and next and last on the last
        ' page, so with a single page all four are off.
        t_menu_File_add.Enabled = False
        t_menu_File_Del.Enabled = False
        t_menu_record_Print.Enabled = False
        t_menu_record_Export.Enabled = False
        s_menu_del.Enabled = False
        s_menu_print.Enabled = False
        s_menu_export.Enabled = False

        If mTotRec > 0 Then
            t_menu_File_add.Enabled = True
            t_menu_File_Del.Enabled = True
            t_menu_record_Print.Enabled = True
            t_menu_record_Export.Enabled = True
            t_menu_record_Top.Enabled = True
            t_menu_record_Preview.Enabled = True
            t_menu_record_Next.Enabled = True
            t_menu_record_Last.Enabled = True
            s_menu_del.Enabled = True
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

        ' Rights are applied last so they override the record-based state: position 2 for add, 3
        ' for delete, 4 for print and export.
        If CDbl(Mid(RightStr, 2, 1)) = 0 Then
            t_menu_File_add.Enabled = False
            s_menu_add.Enabled = False
        End If
        If CDbl(Mid(RightStr, 3, 1)) = 0 Then
            t_menu_File_Del.Enabled = False
            s_menu_del.Enabled = False
        End If

        If CDbl(Mid(RightStr, 4, 1)) = 0 Then
            t_menu_record_Print.Enabled = False
            t_menu_record_Export.Enabled = False
            s_menu_print.Enabled = False
            s_menu_export.Enabled = False
        End If
    End Sub

    '计数器 定期检测线程并在结束时释放线程并获取数据 
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' For each pending slot whose worker has cleared ThreadIsBegin, the result is taken, the
        ' shared ThreadDs entry is replaced with an empty DataSet, and the line is unlocked. The
        ' slot is emptied before the Deal routine runs, because that routine may start the next
        ' request.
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

        ' Rows for the current page; DealGridList binds them and computes the values.
        If Len(DtThreadId) > 0 Then
            picProgress.Visible = True
            If ThreadIsBegin(DtThreadId) = False AndAlso DtThreadId > "" Then
                tmpDs = ThreadDs(DtThreadId)
                ThreadDs(DtThreadId) = New DataSet
                ThreadIsLock(DtThreadId) = False
                DtThreadId = ""
                Call DealGridList(tmpDs)
            End If
        End If

        ' Totals. DealSumAmount fills the boxes and starts GetGridList; because the row slot was
        ' already checked on this tick, the new request is picked up on the next tick.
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

        ' Export returns no data here; the slot is only released when the worker finishes.
        If Len(ExportThreadId) > 0 Then
            picProgress.Visible = True
            If ThreadIsBegin(ExportThreadId) = False Then
                ThreadIsLock(ExportThreadId) = False
                ExportThreadId = ""
            End If
        End If

        ' The timer and progress picture stop only when no slot is pending, so a Deal routine that
        ' started a new request keeps them running.
        If Len(PageCountThreadId) = 0 And Len(DtThreadId) = 0 And Len(SumThreadId) = 0 And Len(ExportThreadId) = 0 Then
            Timer1.Enabled = False
            picProgress.Visible = False
        End If

    End Sub

End Class
