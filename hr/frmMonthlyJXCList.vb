' Shows monthly stock closing rows from monthlyacc, joined to inventory and a category table, one
' page at a time, with column totals, report printing and export. Each query is handed to a worker
' object on its own thread under a thread-line id kept in a field. The completion handler only
' clears ThreadIsBegin for that id. Timer1_Tick polls the ids and passes each finished DataSet to
' DealPageCount, DealGridList or DealSumAmount. A new search runs the count first, then the page
' and the totals. Filters come from GetWhereStr or, once set, from CustWhereDs; column layout
' comes from FieldArr, AlignArr and WidthArr.
Imports System.Threading

''' <summary>
''' All paging, filter and view state lives in the private fields below; the event handlers change
''' these fields and then start the asynchronous loads that read them.
''' </summary>
Public Class frmMonthlyJXCList
    '商品库存月结账
    Private mDeptCode As String = ""            '用户所属的部门编码
    ''' <summary>
    ''' Current page, 1-based; the next-page handlers clamp it to mPageCount and the previous-page
    ''' handlers clamp it to 1.
    ''' </summary>
    Private mPage As Integer = 1
    ''' <summary>
    ''' Rows per page; it starts at 25 to match the first txtPerPage entry set in Load, and only a
    ''' non-zero value from txtPerPage replaces it.
    ''' </summary>
    Private mPageSize As Integer = 25
    ''' <summary>
    ''' Derived in CountPageSize from mTotRec and mPageSize; stays 0 when the filter matches no
    ''' rows.
    ''' </summary>
    Private mPageCount As Integer = 0
    ''' <summary>
    ''' Row count for the current filter, read from the totrec column in DealPageCount.
    ''' </summary>
    Private mTotRec As Integer = 0
    ''' <summary>
    ''' Refreshed from cell 0 in GV_RowEnter and cleared whenever GetGridList starts a reload.
    ''' </summary>
    Private mSeqId As String = ""                '在字段dataGridView中的隐藏主键sddispid
    ''' <summary>
    ''' Lets the view list be built only on first focus, or again after picSelCustView resets the
    ''' flag.
    ''' </summary>
    Private IsGetCustView As Boolean = False     '是否已获取该用户的自定义视图
    Private CustViewName As String = ""          '当前正使用的自定义视图名称
    ''' <summary>
    ''' Updated in DealGridList after a page arrives; txtCustView_SelectedIndexChanged reloads only
    ''' when the selected name differs from it.
    ''' </summary>
    Private OldCustViewName As String = ""       '更改前正使用的自定义视图名称
    Private dftCustViewName As String = "默认视图"   '默认视图名称
    Private ViewSQLStr As String = ""                '当前所使用视图的SQL语句部份
    ''' <summary>
    ''' Holds the DataSet that Timer1_Tick takes from ThreadDs before passing it on.
    ''' </summary>
    Private tmpDs As New DataSet
    ''' <summary>
    ''' Must be non-empty for the form to stay open; a "0" as its fourth character disables print
    ''' and export in SetMenuStatus.
    ''' </summary>
    Private RightStr As String = ""              '用户权限编码
    Private CostRightStr As String = ""          '商品成本权限编码
    ''' <summary>
    ''' True only when the first character of CostRightStr equals 1; without it, gain cells show ***
    ''' and the gain total is hidden.
    ''' </summary>
    Private IsInvCost As Boolean = False         '是否有查看成本的权限
    ''' <summary>
    ''' Indexed by column position: GV_CellFormatting reads the name at the same index as the cell's
    ''' column, so this array must stay in step with the columns the page query returns.
    ''' </summary>
    Private FieldArr() As String                 '初始时表格的默认的字段名列表
    ''' <summary>
    ''' Holds DataGridViewContentAlignment values stored as text, which are converted back when
    ''' DealGridList applies them.
    ''' </summary>
    Private AlignArr() As String                 '初始时表格的默认的各字段名对应的列队排列列表
    Private WidthArr() As String                 '初始时表格的默认的各字段名对应的列宽列表
    ''' <summary>
    ''' Set by GetDefaultView and ResetCustView so that the next DealGridList applies AlignArr and
    ''' WidthArr once; it is then cleared.
    ''' </summary>
    Private IsReset As Boolean = True            '是否重新设置表格的列排列
    ''' <summary>
    ''' False during Load, so setting txtPerPage.Text there does not start a reload before setup is
    ''' done.
    ''' </summary>
    Private IsReady As Boolean = False           '是否已完成加载，准备完毕
    ''' <summary>
    ''' Gate for saving column order and width. It is false while a page is being bound and while a
    ''' save is running, so rebinding never calls ReSetColumnsSequence.
    ''' </summary>
    Private ReadyChangeColumns As Boolean = False
    ''' <summary>
    ''' Advanced search conditions from frmCustSearch; a DataSet with no tables means the
    ''' quick-search boxes are used instead.
    ''' </summary>
    Private CustWhereDs As New DataSet           '条件查询中带入的条件
    ''' <summary>
    ''' Each of these five ids is empty while no job of that kind runs; Timer1 keeps ticking while
    ''' any of them is non-empty.
    ''' </summary>
    Private PageCountThreadId As String = ""
    Private ItemDtThreadId As String = ""
    Private SumThreadId As String = ""
    Private PrintThreadId As String = ""
    Private ExportThreadId As String = ""
    ''' <summary>
    ''' Set just before PrintReport opens the report window, so a later timer pass cannot open it a
    ''' second time.
    ''' </summary>
    Private IsPrintRec As Boolean = False        '是否打印记录
    ''' <summary>
    ''' Passed, together with mPassword, to the column-layout worker in ReSetColumnsSequence.
    ''' </summary>
    Private mUserId As String = pub_UserName    '用户登录名
    Private mPassword As String = pub_Password  '用户密码

    ''' <summary>
    ''' Set together with InvTypeStr: invtype goes with B.typecode, and invtype_web goes with
    ''' B.netcode. Every join, sort and tree load uses the pair, so they must always change
    ''' together.
    ''' </summary>
    Private InvTypeTable As String = ""          '商品分类数据表
    Private InvTypeStr As String = ""           'B表中分类字段名称 是代码 还是名称
    ''' <summary>
    ''' Matched as a prefix, so choosing a parent category also takes in every longer code that
    ''' starts with it.
    ''' </summary>
    Private MTypeCode As String = ""             '选择的分类代码（不一定是第末级）
    Private mTypeName As String = ""             '选择的分类名（不一定是第末级）
    Private mTagCode As String = ""              '树形表的节点的编码
    ''' <summary>
    ''' Brand code taken from txtBrands.SelectedValue and matched as a prefix in GetWhereStr.
    ''' </summary>
    Private mBrandsCode As String = ""
    Private oldBrandsCode As String = ""
    Private DatePos As Integer = 1               '默认选择区间的类型


    ''' <summary>
    ''' Checks rights, fills the selection boxes, builds the default column set and any saved
    ''' default view, then starts the first count. IsReady is set only after txtPerPage, txtInvType,
    ''' txtPeriod and txtCustView are filled, so their change handlers do nothing during setup.
    ''' </summary>
    Private Sub frmMonthlyJXCList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim common As New clsLoginChecking
        ' An empty right string disposes the form at once, and nothing else in Load runs.
        RightStr = common.GetUserRight("recpay", True) '如果无读取权限，则不允许打开此窗体（读取的方法已集成到基本窗体的事件中
        If Len(RightStr) = 0 Then
            Me.Dispose()
            Exit Sub
        End If
        CostRightStr = common.GetUserRight("invcost", False)
        If Len(CostRightStr) > 0 Then
            If Microsoft.VisualBasic.Mid(CostRightStr, 1, 1) = 1 Then
                IsInvCost = True
            End If
        End If
        common = Nothing
        txtPerPage.Items.Add("25")
        txtPerPage.Items.Add("30")
        txtPerPage.Items.Add("40")
        txtPerPage.Items.Add("60")
        txtPerPage.Items.Add("80")
        txtPerPage.Text = 25

        txtInvType.Items.Add("商品分类")
        txtInvType.Items.Add("网店分类")
        txtInvType.Text = "商品分类"
        ' Matches the initial category choice; the table name and the B field must always be set
        ' as a pair.
        InvTypeTable = "invtype"
        InvTypeStr = "B.typecode"

        Dim periodCommon As New clsCommon
        ' Preselects one period from monthlyaccperiod, so GetWhereStr limits the first query to
        ' that period.
        txtPeriod.Text = periodCommon.ReturnValue("monthlyaccperiod", "top 1 period", "period>''")
        periodCommon = Nothing
        ' Builds the default column arrays before any load; getDefaultCustView below may replace
        ' them with a saved view.
        GetDefaultView()
        CustViewName = dftCustViewName
        OldCustViewName = dftCustViewName
        txtCustView.Items.Add(CustViewName)
        txtCustView.Text = CustViewName

        IsReady = True
        ' This hides the shipping gain total box and the label shown beside it (lblTotGain). The other
        ' totals stay visible.
        If Not IsInvCost Then
            lblTotGain.Visible = False
            txtTotShipGain.Visible = False
        End If
        ' Adds one entry for each report file listed for monthlyacc under both print menus.
        IniReportList("monthlyacc")
        '获取表的默认视图，并设置
        getDefaultCustView("monthlyacc")
        ' Starts the count, whose completion loads the first page and the totals. If
        ' getDefaultCustView has already started a page load, GetGridList passes that pending id
        ' to ReleaseThreadLine before starting the next one.
        GetPageCount()
    End Sub
    '结存单的默认视图
    Private Sub GetDefaultView()
        ' Builds the default view. ViewSQLStr is the select list that the page and export workers
        ' receive. The three arrays hold 27 entries: FieldArr lists seqid, selitem and seq ahead
        ' of the fields of the select list, and each index must match the displayed column
        ' position.
        Try
            ' The 现库存 column is a subquery that sums stronhand.recqty for the row's item and unit,
            ' so current stock appears beside the closing figures.
            ViewSQLStr = "A.period as '结存年月', " & _
                    "A.itemno as '商品编号', " & _
                    "B.descn as '商品名称', " & _
                    "B.norm as '规格', " & _
                    "A.unit as '单位', " & _
                    "A.prevonhandqty as '上月结余', " & _
                    "A.onhandqty as '当月结存', " & _
                    "现库存=(select sum(recqty) from stronhand as Z where Z.itemno=A.itemno and Z.unit=A.unit), " & _
                    "A.purqty as '采购数量', " & _
                    "A.puramount as '采购金额', " & _
                    "A.grqty as '收货总数量', " & _
                    "A.gramount as '收货金额', " & _
                    "A.recqty as '其他收货数量', " & _
                    "A.recamount as '其他收货金额', " & _
                    "A.rejqty as '退货数量', " & _
                    "A.rejamount as '退货金额', " & _
                    "A.shipqty as '送货数量', " & _
                    "A.shipamount as '送货金额', " & _
                    "A.shipgain as '送货利润', " & _
                    "A.shiprejqty as '客户退货数量', " & _
                    "A.shiprejamount as '客户退货金额', " & _
                    "A.prdinqty as '入库数量', " & _
                    "A.mrqty as '出库数量', " & _
                    "C.type as '商品类别'"

            ' The suffix of each name, such as QTY, AMOUNT or GAIN, decides how GV_CellFormatting
            ' rounds or masks the column at that index.
            ReDim FieldArr(26)
            FieldArr(0) = "A.seqid"
            FieldArr(1) = "selitem"
            FieldArr(2) = "seq"
            FieldArr(3) = "A.period"
            FieldArr(4) = "A.itemno"
            FieldArr(5) = "B.descn"
            FieldArr(6) = "B.norm"
            FieldArr(7) = "A.unit"
            FieldArr(8) = "A.prevonhand"
            FieldArr(9) = "A.onhandqty"
            FieldArr(10) = "A.nowonhand"
            FieldArr(11) = "A.poqty"
            FieldArr(12) = "A.poamount"
            FieldArr(13) = "A.grqty"
            FieldArr(14) = "A.gramount"
            FieldArr(15) = "A.recqty"
            FieldArr(16) = "A.recamount"
            FieldArr(17) = "A.rejqty"
            FieldArr(18) = "A.rejamount"
            FieldArr(19) = "A.shipqty"
            FieldArr(20) = "A.shipamount"
            FieldArr(21) = "A.shipgain"
            FieldArr(22) = "A.shiprejqty"
            FieldArr(23) = "A.shiprejamount"
            FieldArr(24) = "A.prdinqty"
            FieldArr(25) = "A.mrqty"
            FieldArr(26) = "C.type"

            ReDim AlignArr(26)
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
            AlignArr(19) = DataGridViewContentAlignment.MiddleRight
            AlignArr(20) = DataGridViewContentAlignment.MiddleRight
            AlignArr(21) = DataGridViewContentAlignment.MiddleRight
            AlignArr(22) = DataGridViewContentAlignment.MiddleRight
            AlignArr(23) = DataGridViewContentAlignment.MiddleRight
            AlignArr(24) = DataGridViewContentAlignment.MiddleRight
            AlignArr(25) = DataGridViewContentAlignment.MiddleRight
            AlignArr(26) = DataGridViewContentAlignment.MiddleLeft

            ' Index 0 is given width 5, but DealGridList hides column 0 on every bind anyway.
            ReDim WidthArr(26)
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
            WidthArr(15) = 95
            WidthArr(16) = 95
            WidthArr(17) = 90
            WidthArr(18) = 90
            WidthArr(19) = 90
            WidthArr(20) = 90
            WidthArr(21) = 90
            WidthArr(22) = 95
            WidthArr(23) = 95
            WidthArr(24) = 90
            WidthArr(25) = 90
            WidthArr(26) = 90

            ' Makes the next DealGridList apply the new arrays; clearing DataSource drops the old
            ' columns before the next bind.
            IsReset = True
            GV.DataSource = Nothing
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    '记录显示行数改变
    Private Sub txtPerPage_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPerPage.SelectedIndexChanged
        If Not IsReady Then Exit Sub
        If Len(txtPerPage.Text) > 0 Then
            ' CountPageSize resets to page 1 before the reload, so the old page number cannot
            ' point past the new last page.
            mPageSize = CInt(txtPerPage.Text)
            CountPageSize()
            GetGridList()
        End If
    End Sub
    '记录显示行数改变
    Private Sub txtPerPage_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPerPage.Validated
        ' Handles a typed size. Non-numeric text is replaced by the current size. Otherwise the
        ' value is rounded and made positive, and zero keeps the old size. Example: "-30.6" rounds
        ' to -31 and Abs gives 31, so 31 rows per page.
        If Not IsNumeric(txtPerPage.Text) Then
            txtPerPage.Text = mPageSize
        End If
        If Len(txtPerPage.Text) > 0 Then
            ' The text and the integer are compared as numbers, so "25.0" against 25 counts as
            ' unchanged and no reload happens.
            If txtPerPage.Text <> mPageSize Then
                If System.Math.Round(Microsoft.VisualBasic.Val(txtPerPage.Text), 0) <> 0 Then mPageSize = CInt(System.Math.Abs(System.Math.Round(Microsoft.VisualBasic.Val(txtPerPage.Text), 0)))
                txtPerPage.Text = mPageSize
                CountPageSize()
                GetGridList()
            End If
        Else
            txtPerPage.Text = mPageSize
        End If
    End Sub
    '页码跳转栏的选择即将生效
    Private Sub txtGo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGo.GotFocus
        ' Rebuilds the page list 1..mPageCount each time the box gains focus. A typed page number
        ' is written back only when it lies in that range; with no pages, the list is left as it
        ' is.
        If mPageCount > 0 Then
            Dim i As Integer
            Dim tmpGo As Integer = 0
            If Len(txtGo.Text) > 0 AndAlso IsNumeric(txtGo.Text) Then
                tmpGo = CInt(txtGo.Text)
            End If
            txtGo.Items.Clear()
            For i = 1 To mPageCount
                txtGo.Items.Add(i)
            Next
            If tmpGo > 0 And tmpGo <= mPageCount Then
                txtGo.Text = tmpGo
            End If
        End If
    End Sub

    Private Sub txtGo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGo.SelectedIndexChanged
        If Not IsReady Then Exit Sub
        If Len(txtGo.Text) > 0 Then
            ' Compared as numbers with mPage, so choosing the page already shown does not reload.
            ' GetPageStatus then disables the menus until DealGridList enables them again.
            If txtGo.Text <> mPage Then
                mPage = CInt(txtGo.Text)
                GetGridList()
                GetPageStatus()
            End If
        End If
    End Sub
    '获取总记录数和总页数
    Private Sub GetPageCount()
        ' Starts the row-count query for the current filter. The previous count job's id is
        ' released first and a free id is requested; an empty id stops with a message before
        ' anything else changes. The menus stay disabled until the page load that follows the
        ' count.
        Dim common As New clsCommon
        PageCountThreadId = common.ReleaseThreadLine(PageCountThreadId)
        Dim tbNameStr As String
        Dim SQLStr As String
        Dim whereStr As String
        Dim ThreadId As String = common.GetEmptyThreadLine()
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        common = Nothing
        DisabledMenuBar()
        ' The three-table name must keep the aliases A, B and C that GetWhereStr and ViewSQLStr
        ' refer to.
        tbNameStr = "monthlyacc as A,inventory as B," & InvTypeTable & " as C"
        SQLStr = "count(*) as totrec"
        whereStr = GetWhereStr()

        Dim ds As New DataSet
        Try
            Dim clsSQLDs As New clsCommonDataSet
            clsSQLDs.m_tbNameStr = tbNameStr
            clsSQLDs.m_whereStr = whereStr
            clsSQLDs.m_whereDs = CustWhereDs
            clsSQLDs.m_SQLStr = SQLStr
            clsSQLDs.m_orderKey = ""
            clsSQLDs.m_ThreadId = ThreadId
            ' The id is stored and the handler attached before Start, so a worker that finishes
            ' quickly cannot end before Timer1_Tick knows which id to watch.
            Dim t As New System.Threading.Thread(AddressOf clsSQLDs.ProcessGetSQLDatasetWithCustWhereDs)
            PageCountThreadId = ThreadId
            AddHandler clsSQLDs.ProcessComplete_GetSQLDataSetWithCustWhereDs, AddressOf ProcessCompleteGetPageCount
            t.Start()
            ' The method returns without waiting; Timer1_Tick picks up the result.
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' Completion callback. It only clears ThreadIsBegin for the id, which is the signal
    ''' Timer1_Tick waits for. The DataSet stays in ThreadDs until the timer takes it. Any result
    ''' other than "OK" is shown.
    ''' </summary>
    Private Sub ProcessCompleteGetPageCount(ByVal e As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        If e.ToString <> "OK" Then
            MsgBox(e.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Runs from Timer1_Tick with the count result. It stores the count and redoes the page math,
    ''' then requests the first page and the totals, which run as two separate jobs under their own
    ''' ids.
    ''' </summary>
    Private Sub DealPageCount(ByVal ds As DataSet)
        ' Without a table the count becomes 0, which leaves no pages and disables navigation.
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
    ''' Always returns to page 1. The page count is the ceiling of mTotRec / mPageSize. With 51 rows
    ''' and 25 per page, 51/25 = 2.04; Fix gives 2, and 2.04 &gt; 2 adds one for 3 pages. With 50
    ''' rows the division is exact and the count stays 2.
    ''' </summary>
    Private Sub CountPageSize()
        mPage = 1
        mPageCount = 0
        lblPage.Text = ""
        txtGo.Text = ""
        lblTotPage.Text = ""
        lblTotRec.Text = ""
        If mTotRec > 0 Then
            Dim tmpPage As Integer
            tmpPage = Fix(mTotRec / mPageSize)
            If mTotRec / mPageSize > tmpPage Then
                tmpPage = tmpPage + 1
            End If
            mPageCount = tmpPage
        End If
        GetPageStatus()
    End Sub

    ''' <summary>
    ''' Writes the page labels and txtGo. It also disables all navigation, which SetMenuStatus turns
    ''' back on after the requested page arrives.
    ''' </summary>
    Private Sub GetPageStatus()
        lblPage.Text = mPage & "页"
        txtGo.Text = mPage
        lblTotPage.Text = mPageCount & "页"
        lblTotRec.Text = mTotRec & "条记录"
        DisabledMenuBar()
    End Sub

    ''' <summary>
    ''' Drops any advanced conditions, so GetWhereStr builds the filter from the quick-search boxes
    ''' again, then recounts.
    ''' </summary>
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        CustWhereDs = New DataSet
        GetPageCount()
    End Sub
    '返回快速查询
    Private Sub btnFindSwitch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindSwitch.Click
        panFind.Visible = True
    End Sub
    '获取表头及表体的信息(取得字段物理名)
    Private Sub GetGridList()
        ' Requests one page of rows in the current view. It uses the same thread-id steps as
        ' GetPageCount. The worker gets ViewSQLStr as the select list plus mPage and mPageSize,
        ' and the result reaches DealGridList through Timer1_Tick.
        Dim common As New clsCommon
        ItemDtThreadId = common.ReleaseThreadLine(ItemDtThreadId)
        Dim tbNameStr As String
        Dim OrderStr As String
        Dim whereStr As String
        Dim ThreadId As String = common.GetEmptyThreadLine
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        common = Nothing
        ' Advanced conditions are in force, so the quick-search panel is hidden.
        If CustWhereDs.Tables.Count > 0 Then
            panFind.Visible = False
        End If
        mSeqId = ""
        ' Stops column events from saving the layout while the grid is rebound; DealGridList sets
        ' this back.
        ReadyChangeColumns = False
        tbNameStr = "monthlyacc as A,inventory as B," & InvTypeTable & " as C"
        whereStr = GetWhereStr()
        ' Sorts by period, then by the active category field, then by item number; ExportRecords
        ' uses the same order.
        OrderStr = "A.period," & InvTypeStr & ",A.itemno"
        Dim ds As New DataSet
        Try
            Dim clsPageDs As New clsProcessPageSizeDataSet
            clsPageDs.m_tbNameStr = tbNameStr
            clsPageDs.m_whereStr = whereStr
            clsPageDs.m_whereDs = CustWhereDs
            clsPageDs.m_ViewSQLStr = ViewSQLStr
            clsPageDs.m_orderKey = OrderStr
            clsPageDs.m_Page = mPage.ToString
            clsPageDs.m_PageSize = mPageSize.ToString
            clsPageDs.m_ThreadId = ThreadId
            Dim t As New System.Threading.Thread(AddressOf clsPageDs.ProcessGetPageDataset_SeqId)
            ItemDtThreadId = ThreadId
            AddHandler clsPageDs.ProcessComplete_GetPageDataSet_SeqId, AddressOf ProcessCompleteGridList
            t.Start()
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    Private Sub ProcessCompleteGridList(ByVal e As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        If e.ToString <> "OK" Then
            MsgBox("sdfsdfsdf=" & e.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Binds the page to GV as read-only and hides column 0 on every bind. Alignment and width from
    ''' the arrays are applied only when IsReset is set, so widths changed by hand survive paging.
    ''' The loop needs GV to have at least as many columns as AlignArr has entries.
    ''' </summary>
    Private Sub DealGridList(ByVal ds As DataSet)
        Dim i As Integer
        If ds.Tables.Count > 0 Then
            GV.DataSource = ds.Tables(0)
            GV.AllowUserToAddRows = False '不能新增行
            GV.ReadOnly = True           '为只读，不能修改信息
            GV.Columns(0).Visible = False
            If IsReset Then
                IsReset = False
                For i = 0 To AlignArr.Length - 1
                    GV.Columns(i).DefaultCellStyle.Alignment = AlignArr(i)
                    GV.Columns(i).Width = WidthArr(i)
                Next
            End If
            GV.RowHeadersWidth = 22
        Else
            MsgBox("无法返回数据表信息", MsgBoxStyle.Question, "信息提示")
        End If
        ds = Nothing
        ' Records the view now shown, so choosing the same name again does not reload.
        OldCustViewName = CustViewName
        ReadyChangeColumns = True

        ' Menus are recalculated only here, after data arrives, from mTotRec, mPage and
        ' mPageCount.
        SetMenuStatus()

    End Sub
    '获取总金额
    Private Sub SumAmount()
        ' Starts the totals query over the whole filter, not just the current page, summing seven
        ' amount columns. It uses the same thread-id steps as GetPageCount but leaves the menus
        ' alone.
        Dim common As New clsCommon
        SumThreadId = common.ReleaseThreadLine(SumThreadId)
        Dim tbNameStr As String
        Dim SQLStr As String
        Dim whereStr As String
        Dim ThreadId As String = common.GetEmptyThreadLine()
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        common = Nothing
        tbNameStr = "monthlyacc as A,inventory as B," & InvTypeTable & " as C"
        SQLStr = "sum(A.puramount) as totpuramount, sum(A.gramount) as totgramount, sum(A.recamount) as totrecamount, sum(A.rejamount) as totrejamount, sum(A.shipamount) as totshipamount, sum(A.shipgain) as totshipgain, sum(A.shiprejamount) as totshiprejamount"
        whereStr = GetWhereStr()

        Dim ds As New DataSet
        Try
            Dim clsSQLDs As New clsCommonDataSet
            clsSQLDs.m_tbNameStr = tbNameStr
            clsSQLDs.m_whereStr = whereStr
            clsSQLDs.m_whereDs = CustWhereDs
            clsSQLDs.m_SQLStr = SQLStr
            clsSQLDs.m_orderKey = ""
            clsSQLDs.m_ThreadId = ThreadId
            Dim t As New System.Threading.Thread(AddressOf clsSQLDs.ProcessGetSQLDatasetWithCustWhereDs)
            SumThreadId = ThreadId
            AddHandler clsSQLDs.ProcessComplete_GetSQLDataSetWithCustWhereDs, AddressOf ProcessCompleteSumAmount
            t.Start()
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    Private Sub ProcessCompleteSumAmount(ByVal e As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        If e.ToString <> "OK" Then
            MsgBox(e.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Each total is joined to an empty string and passed through Val, so a NULL sum shows as 0.
    ''' Values are rounded to pub_AmtDotLen places: 1234.5678 with 2 places shows 1234.57.
    ''' </summary>
    Private Sub DealSumAmount(ByVal ds As DataSet)
        Dim DotLen As Integer = pub_DotLen
        Dim AmtDotLen As Integer = pub_AmtDotLen
        Try
            If ds.Tables.Count > 0 Then
                If ds.Tables(0).Rows.Count > 0 Then
                    txtTotPurAmount.Text = Math.Round(Val(ds.Tables(0).Rows(0).Item("totpuramount") & ""), AmtDotLen)
                    txtTotGrAmount.Text = Math.Round(Val(ds.Tables(0).Rows(0).Item("totgramount") & ""), AmtDotLen)
                    txtTotRecAmount.Text = Math.Round(Val(ds.Tables(0).Rows(0).Item("totrecamount") & ""), AmtDotLen)
                    txtTotRejAmount.Text = Math.Round(Val(ds.Tables(0).Rows(0).Item("totrejamount") & ""), AmtDotLen)
                    txtTotShipAmount.Text = Math.Round(Val(ds.Tables(0).Rows(0).Item("totshipamount") & ""), AmtDotLen)
                    txtTotShipGain.Text = Math.Round(Val(ds.Tables(0).Rows(0).Item("totshipgain") & ""), AmtDotLen)
                    txtTotShipRejAmount.Text = Math.Round(Val(ds.Tables(0).Rows(0).Item("totshiprejamount") & ""), AmtDotLen)
                End If
            Else
                MsgBox("出错啦！无法进行统计总数!")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the WHERE text shared by count, page, totals, print and export. The join of A to B,
    ''' and of the category field to C.code, always comes first. Category prefix, brand prefix,
    ''' period and keyword conditions follow, with single quotes doubled. Example: MTypeCode "0102"
    ''' with B.typecode gives left(B.typecode,4)='0102'.
    ''' </summary>
    Public Function GetWhereStr() As String
        Dim whereStr As String
        whereStr = "A.itemno=B.itemno and " & InvTypeStr & "=C.code "
        ' With advanced-search conditions loaded, only the join is returned. The category, brand,
        ' period and keyword boxes are then ignored until btnFind clears CustWhereDs.
        If CustWhereDs.Tables.Count > 0 Then Return whereStr
        If Len(MTypeCode) > 0 Then
            Dim tCodeLen As Integer = Len(MTypeCode)
            ' whereStr already holds the join here, so " and " is always added.
            If Len(whereStr) > 0 Then whereStr = whereStr & " and "
            whereStr = whereStr & " left(" & InvTypeStr & "," & tCodeLen & ")='" & Replace(MTypeCode, "'", "''") & "'"
        End If
        If Len(mBrandsCode) > 0 Then
            Dim BrandsCodeLen As Integer = Len(mBrandsCode)
            If Len(whereStr) > 0 Then whereStr = whereStr & " and "
            whereStr = whereStr & " left(B.brandscode," & BrandsCodeLen & ")='" & Replace(mBrandsCode, "'", "''") & "'"
        End If
        ' The period filter is exact equality, unlike the prefix filters above.
        If Len(txtPeriod.Text) > 0 Then whereStr = whereStr & " and A.period='" & Replace(txtPeriod.Text, "'", "''") & "'"
        ' Quotes are doubled before the % wildcards are added around the text; any % or _ typed by
        ' the user still acts as a LIKE wildcard.
        Dim tmpFind As String = Replace(txtFind.Text, "'", "''")
        Dim tmp1Find, tmp2Find As String
        tmp1Find = ""
        tmp2Find = ""
        ' The keyword is split at the first space only. Both parts must match, and each part may
        ' match item number, description, norm, barcode or client model. Example: "abc  def" gives
        ' "abc" and, after LTrim, "def"; "a b c" gives "a" and "b c", which is searched as one
        ' phrase.
        If Len(tmpFind) > 0 Then
            If Len(whereStr) > 0 Then whereStr = whereStr & " and "
            If InStr(1, tmpFind, " ") > 0 Then
                tmp1Find = Microsoft.VisualBasic.Left(tmpFind, InStr(1, tmpFind, " ") - 1)
                tmp2Find = LTrim(Microsoft.VisualBasic.Right(tmpFind, Len(tmpFind) - Len(tmp1Find) - 1))
                tmp1Find = "%" + tmp1Find + "%"
                tmp2Find = "%" + tmp2Find + "%"
                whereStr = whereStr & "((A.itemno like '" & tmp1Find & "' or  B.descn like '" & tmp1Find & "' or B.norm like '" & tmp1Find & "' or B.barcode like '" & tmp1Find & "' or B.clientmodel like '" & tmp1Find & "')"
                whereStr = whereStr & " and "
                whereStr = whereStr & "(A.itemno like '" & tmp2Find & "' or  B.descn like '" & tmp2Find & "' or B.norm like '" & tmp2Find & "' or B.barcode like '" & tmp2Find & "' or B.clientmodel like '" & tmp2Find & "'))"
            Else
                tmp1Find = "%" + tmpFind + "%"
                whereStr = whereStr & "(A.itemno like '" & tmp1Find & "' or  B.descn like '" & tmp1Find & "' or B.norm like '" & tmp1Find & "' or B.barcode like '" & tmp1Find & "' or B.clientmodel like '" & tmp1Find & "')"
            End If
        End If

        Return whereStr
    End Function

    ''' <summary>
    ''' Reordering or resizing a column saves the layout for the current view name. This happens
    ''' only while ReadyChangeColumns is true, so not during a rebind and not while an earlier save
    ''' is running.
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
    '退出
    Private Sub s_menu_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_close.Click
        Me.Dispose()
    End Sub
    '调出记录过滤窗
    Private Sub s_menu_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_search.Click
        CustSearchRecords()
    End Sub
    '调出记录过滤窗
    Private Sub t_menu_record_Search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Search.Click
        CustSearchRecords()
    End Sub
    ''' <summary>
    ''' Opens frmCustSearch with the current conditions in pub_tmpDs under the table id monthlyacc.
    ''' A non-empty pub_tmpId after the dialog closes counts as acceptance: the returned DataSet
    ''' becomes CustWhereDs, the keyword box is cleared and a recount starts.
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
    '选择分类方式
    Private Sub txtInvType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInvType.SelectedIndexChanged
        ' Switches the category table and the matching B field. The chosen category is cleared
        ' because its code belongs to the other tree. Nothing reloads until the next search.
        If txtInvType.Text = "商品分类" Then
            InvTypeTable = "invtype"
            InvTypeStr = "B.typecode"
        Else
            InvTypeTable = "invtype_web"
            InvTypeStr = "B.netcode"
        End If
        txtType.Text = ""
        mTypeName = ""
        MTypeCode = ""
    End Sub
    '弹出产品类型的下拉树形菜单
    Private Sub txtType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtType.DropDown
        ' Reloads the top level of the tree from the active category table each time the list
        ' opens, then places tvPanel beside txtType.
        GetTreeViewList()
        Dim dealTVPos As New clsProcessTree
        dealTVPos.DealTVPositions(tvPanel, txtType.Left, 78, 250, 300)
        dealTVPos = Nothing
    End Sub

    ''' <summary>
    ''' The tree is cleared and rebuilt on every call, using code and type as the fields and seq as
    ''' the order.
    ''' </summary>
    Private Sub GetTreeViewList()
        tv.Nodes.Clear()
        Dim tvFieldsStr As String
        Dim whereStr As String
        Dim OrderStr As String
        tvFieldsStr = "code,type as descn"
        whereStr = ""
        OrderStr = "seq"
        Dim tvCommon As New clsProcessTree
        tvCommon.ReturnTreeViewNodeList(tv, InvTypeTable, tvFieldsStr, whereStr, "", OrderStr)
        tvPanel.Focus()
    End Sub

    Private Sub TV_AfterSelect_1(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tv.AfterSelect
        Dim tmpFieldsStr As String = ""
        Dim tmpTag As String
        Dim tvCommon As New clsProcessTree
        tmpTag = ""
        Try
            ' The node's Tag holds its category code, which is used as the parent code when
            ' loading children. Existing children are cleared first, so selecting the node again
            ' does not add duplicates.
            tmpTag = e.Node.Tag.ToString()
            If mTagCode <> tmpTag Then
                tmpFieldsStr = "code,Type as descn"
                tv.SelectedNode.Nodes.Clear()
                tvCommon.ReturnTreeViewLeafNodeList(tv, InvTypeTable, tmpFieldsStr, tmpTag, "", "", "seq")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' Takes the code from Tag and the name from Text of the selected node. With nothing selected,
    ''' the exception is shown and the filter stays as it was.
    ''' </summary>
    Private Sub lblOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOk.Click
        Dim Code As String = ""
        Dim Name As String = ""
        Try
            Code = tv.SelectedNode.Tag
            Name = tv.SelectedNode.Text
            tvPanel.Visible = False
            AssignDropDownValue(Code, Name)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click
        tvPanel.Visible = False
    End Sub

    Private Sub AssignDropDownValue(ByVal Code As String, ByVal Name As String)
        txtType.Text = Name
        MTypeCode = Code
        mTypeName = Name
    End Sub

    ''' <summary>
    ''' Typed text cannot set a category. A non-empty box is put back to the last name chosen from
    ''' the tree, and only an empty box clears the filter.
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
    ''' Remembers the current brand code, then refills the list on each focus with brand rows whose
    ''' code has two characters, using code as the value.
    ''' </summary>
    Private Sub txtBrands_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBrands.GotFocus
        oldBrandsCode = mBrandsCode
        Dim common As New clsProcessTree
        common.AssignComBomList_ByDataSet("brand", "code as idvalue,code,brand as descn", "len(code)=2", "code", txtBrands, txtBrands.Text)
        common = Nothing
    End Sub

    Private Sub txtBrands_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBrands.Validated
        Try
            If Len(txtBrands.Text) > 0 Then
                ' The filter uses SelectedValue, not the text, so text that matches no list entry
                ' leaves SelectedValue as Nothing and ToString raises the exception shown below.
                mBrandsCode = txtBrands.SelectedValue.ToString
            Else
                mBrandsCode = ""
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
    '首页
    Private Sub t_menu_record_top_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Top.Click
        ' mPage is set before GetPageStatus, so the labels show the page being requested.
        mPage = 1
        GetPageStatus()
        GetGridList()
    End Sub

    Private Sub s_menu_top_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_top.Click
        mPage = 1
        GetPageStatus()
        GetGridList()
    End Sub
    '上一页
    Private Sub t_menu_record_preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Preview.Click
        ' Previous page, clamped at 1.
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
    '下一页
    Private Sub t_menu_record_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Next.Click
        ' Next page, clamped at mPageCount. With mPageCount 0 this gives 0, but SetMenuStatus
        ' keeps navigation disabled when there are no rows.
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
    '尾页
    Private Sub t_menu_record_last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Last.Click
        ' Jumps straight to the last page.
        mPage = mPageCount
        GetPageStatus()
        GetGridList()
    End Sub

    Private Sub s_menu_last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_last.Click
        mPage = mPageCount
        GetPageStatus()
        GetGridList()
    End Sub
    '调出子窗口
    Private Sub m_guide_Ship_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_Ship.Click
        Dim ChildObj As New frmShipList
        ChildObj.Show()
    End Sub

    Private Sub m_guide_shipsummary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_shipsummary.Click
        Dim ChildObj As New frmShipSummaryList
        ChildObj.Show()
    End Sub

    Private Sub m_guide_ShipRpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_ShipRpt.Click
        Dim ChildObj As New frmShipRpt
        ChildObj.Show()
    End Sub

    Private Sub t_menu_record_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Print.Click

    End Sub

    Private Sub s_menu_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_print.Click
    End Sub
    '设置明细报表
    Private Sub IniReportList(ByVal TargetName As String) '动态增加报表菜单
        ' Reads the report file list for TargetName and builds the same dropdown under both print
        ' menus.
        Dim common As New clsCommon
        Dim RptDs As New DataSet
        RptDs = common.GetReportFileDs(TargetName)

        GenReportDropDownMenu(t_menu_record_Print, RptDs)
        GenReportDropDownMenu(s_menu_print, RptDs)
        common = Nothing
        RptDs = Nothing
    End Sub

    Sub GenReportDropDownMenu(ByVal menu_name As ToolStripMenuItem, ByVal ds As DataSet)
        Dim i, tCount As Integer
        Dim dtText As String
        Dim tmp_item As ToolStripMenuItem
        Try
            If ds.Tables.Count > 0 Then
                ' Adds one item per row, captioned with RptName and wired to doReportMenuClick; no
                ' table or no rows adds nothing.
                tCount = ds.Tables(0).Rows.Count - 1
                i = 0
                dtText = ""
                For i = 0 To tCount
                    dtText = ds.Tables(0).Rows(i).Item("RptName") & ""
                    tmp_item = New ToolStripMenuItem(dtText, Nothing, AddressOf doReportMenuClick)
                    menu_name.DropDownItems.Add(tmp_item)
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ds = Nothing
    End Sub

    Private Sub doReportMenuClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A menu item's ToString gives its caption, so the name passed on is the RptName text in
        ' lower case.
        Dim reportname As String = sender.ToString.ToLower
        PrintRecords(reportname)
    End Sub

    ''' <summary>
    ''' Runs Print_MonthlyAcc on a worker for the chosen report. With advanced conditions, the WHERE
    ''' text is emptied and the join is passed on its own beside CustWhereDs; otherwise the full
    ''' WHERE text goes with an empty DataSet. Both print menus stay disabled until Timer1_Tick sees
    ''' the job end.
    ''' </summary>
    Private Sub PrintRecords(ByVal rptname As String)
        Dim procedureName, ReportFileName As String
        Dim common As New clsCommon
        PrintThreadId = common.ReleaseThreadLine(PrintThreadId)
        Dim ThreadId As String = common.GetEmptyThreadLine()
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        procedureName = "Print_MonthlyAcc"
        ReportFileName = rptname
        Dim whereStr As String = GetWhereStr()
        Dim whereDs As DataSet = New DataSet
        Dim WhereDsSubWhereStr As String = ""
        If CustWhereDs.Tables.Count > 0 Then
            whereStr = ""
            whereDs = CustWhereDs
            WhereDsSubWhereStr = "A.itemno=B.itemno and " & InvTypeStr & "=C.code "
        End If
        Try
            Dim PrintObj As New clsPrintDataThread
            PrintObj.m_procedureName = procedureName
            PrintObj.m_whereStr = whereStr
            PrintObj.m_whereDs = whereDs
            PrintObj.m_WhereDsSubWhereStr = WhereDsSubWhereStr
            PrintObj.m_reportfilename = ReportFileName
            PrintObj.m_ThreadId = ThreadId
            Dim t As New System.Threading.Thread(AddressOf PrintObj.PrintData)
            PrintThreadId = ThreadId
            AddHandler PrintObj.ProcessComplete_PrintData, AddressOf ProcessCompletePrint
            t.Start()
            t_menu_record_Print.Enabled = False
            s_menu_print.Enabled = False
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' A result starting with N marks failure, and pub_tmpDs is emptied so the timer opens no
    ''' report. On success, the DataSet and file name go to pub_tmpDs and pub_tmpRptName.
    ''' ThreadIsBegin is cleared last, so both are set before the timer treats the job as finished.
    ''' </summary>
    Private Sub ProcessCompletePrint(ByVal e As String, ByVal ds As DataSet, ByVal ReportFileName As String, ByVal ThreadId As Integer)
        If Microsoft.VisualBasic.Left(e, 1) = "N" Then
            pub_tmpDs = New DataSet
            MsgBox(e.ToString)
        Else
            pub_tmpDs = New DataSet
            pub_tmpDs = ds
            pub_tmpRptName = ReportFileName
        End If
        ThreadIsBegin(ThreadId) = False
    End Sub

    ''' <summary>
    ''' Opens frmShowReport once for each finished print job and resets IsPrintRec.
    ''' </summary>
    Private Sub PrintReport()
        If IsPrintRec Then
            Dim childobj As New frmShowReport
            childobj.Show()
            IsPrintRec = False
        End If
    End Sub
    '导出数据
    Private Sub t_menu_record_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Export.Click
        ExportRecords()
    End Sub

    Private Sub s_menu_export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_export.Click
        ExportRecords()
    End Sub

    ''' <summary>
    ''' Asks for a file path through frmAskSavePath, which returns it in pub_tmpValue; an empty
    ''' value cancels. The export gets ViewSQLStr, the page sort order and no page settings.
    ''' Conditions are split the same way as in PrintRecords.
    ''' </summary>
    Private Sub ExportRecords()
        Dim whereStr, ExportFileName, OrderStr As String
        If Len(txtCustView.Text) = 0 Then
            MsgBox("请选择要导出的模板格式！")
            Exit Sub
        End If
        pub_tmpValue = ""
        frmAskSavePath.ShowDialog()
        If Len(pub_tmpValue) > 0 Then
            Dim common As New clsCommon
            ExportThreadId = common.ReleaseThreadLine(ExportThreadId)
            Dim ThreadId As String = common.GetEmptyThreadLine
            If Len(ThreadId) = 0 Then
                MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
                Exit Sub
            End If
            common = Nothing
            ExportFileName = pub_tmpValue
            OrderStr = "A.period," & InvTypeStr & ",A.itemno"
            whereStr = GetWhereStr()
            Dim tmpWhereDs As New DataSet
            Dim SubSqlStr As String = ""
            If CustWhereDs.Tables.Count > 0 Then
                whereStr = ""
                tmpWhereDs = CustWhereDs
                SubSqlStr = "A.itemno=B.itemno and " & InvTypeStr & "=C.code "
            End If
            Try
                Dim childobj As New clsExportDataThread
                childobj.m_tbNameStr = "monthlyacc as A,inventory as B," & InvTypeTable & " as C"
                childobj.m_whereStr = whereStr
                childobj.m_whereDs = tmpWhereDs
                childobj.m_WhereDsSubWhereStr = SubSqlStr
                childobj.m_SQLStr = ViewSQLStr
                childobj.m_groupKey = ""
                childobj.m_orderKey = OrderStr
                childobj.m_filename = ExportFileName
                childobj.m_ThreadId = ThreadId
                childobj.m_ExportDs = New DataSet
                Dim t As New System.Threading.Thread(AddressOf childobj.ExportDsToExcel)
                ExportThreadId = ThreadId
                AddHandler childobj.ProcessComplete_ExportData, AddressOf ProcessComplete
                t.Start()
                Timer1.Enabled = True
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Export completion: clears the flag and shows the result text whether the export worked or
    ''' not.
    ''' </summary>
    Private Sub ProcessComplete(ByVal e As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        MsgBox(e.ToString)
    End Sub

    Private Sub m_help_HelpTopic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_HelpTopic.Click

    End Sub

    Private Sub m_help_AboutJXC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_AboutJXC.Click
        Dim aboutForm As New frmAboutHR
        aboutForm.Show()
    End Sub

    Private Sub m_help_OnlineHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_OnlineHelp.Click
        System.Diagnostics.Process.Start("http://www.vendor-help.example")
    End Sub

    ''' <summary>
    ''' Turns off print and navigation while a count runs or a page is pending; SetMenuStatus turns
    ''' the allowed ones back on.
    ''' </summary>
    Private Sub DisabledMenuBar()
        t_menu_record_Print.Enabled = False
        t_menu_record_Export.Enabled = False
        t_menu_record_Top.Enabled = False '首页
        t_menu_record_Preview.Enabled = False '上页
        t_menu_record_Next.Enabled = False '下页
        t_menu_record_Last.Enabled = False '尾页
        s_menu_print.Enabled = False '打印
        s_menu_top.Enabled = False '首页
        s_menu_preview.Enabled = False '上页
        s_menu_next.Enabled = False '下页
        s_menu_last.Enabled = False '尾页
    End Sub

    ''' <summary>
    ''' Sets the menus from the current position. With no rows, everything is off. Otherwise
    ''' first/previous are off on page 1 and next/last are off on the last page, so a single page of
    ''' results leaves all four off. The rights check at the end overrides the rest.
    ''' </summary>
    Private Sub SetMenuStatus()
        t_menu_record_Print.Enabled = False
        t_menu_record_Export.Enabled = False
        s_menu_print.Enabled = False
        s_menu_export.Enabled = False
        If mTotRec > 0 Then
            t_menu_record_Print.Enabled = True
            t_menu_record_Export.Enabled = True
            t_menu_record_Top.Enabled = True '首页
            t_menu_record_Preview.Enabled = True '上页
            t_menu_record_Next.Enabled = True '下页
            t_menu_record_Last.Enabled = True '尾页
            s_menu_print.Enabled = True '打印
            s_menu_export.Enabled = True '导出
            s_menu_top.Enabled = True '首页
            s_menu_preview.Enabled = True '上页
            s_menu_next.Enabled = True '下页
            s_menu_last.Enabled = True '尾页
            If mPage = 1 Then
                t_menu_record_Top.Enabled = False '首页
                s_menu_top.Enabled = False '首页
                t_menu_record_Preview.Enabled = False '上页
                s_menu_preview.Enabled = False '上页
            End If
            If mPage = mPageCount Then
                t_menu_record_Next.Enabled = False '下页
                s_menu_next.Enabled = False '下页
                t_menu_record_Last.Enabled = False '尾页
                s_menu_last.Enabled = False '尾页
            End If
        Else
            t_menu_record_Top.Enabled = False '首页
            t_menu_record_Preview.Enabled = False '上页
            t_menu_record_Next.Enabled = False '下页
            t_menu_record_Last.Enabled = False '尾页
            s_menu_top.Enabled = False '首页
            s_menu_preview.Enabled = False '上页
            s_menu_next.Enabled = False '下页
            s_menu_last.Enabled = False '尾页
        End If

        ' A "0" as the fourth character of the right string removes print and export even when
        ' there are rows.
        If Mid(RightStr, 4, 1) = 0 Then '如果无导出权限
            t_menu_record_Print.Enabled = False '打印
            t_menu_record_Export.Enabled = False '导出
            s_menu_print.Enabled = False '打印
            s_menu_export.Enabled = False '导出
        End If

    End Sub

    ''' <summary>
    ''' Keeps mSeqId on the hidden key of the row just entered; the new-row placeholder is skipped.
    ''' </summary>
    Private Sub GV_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.RowEnter
        Dim rNew As Boolean = GV.Rows(e.RowIndex).IsNewRow
        Try
            If Not rNew Then
                mSeqId = GV.Rows(e.RowIndex).Cells(0).Value
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' Formats each cell by the FieldArr name at the same index. Zero shows blank. QTY and DISCOUNT
    ''' round to pub_DotLen, PRICE to pub_PriceDotLen, AMOUNT to pub_AmtDotLen. PURPRICE and GAIN
    ''' are rounded only with cost rights and show *** otherwise, e.g. A.shipgain 12.345 shows ***.
    ''' Any exception leaves the value as it was.
    ''' </summary>
    Private Sub GV_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles GV.CellFormatting
        Dim ColIndex As Integer = e.ColumnIndex
        Dim DotLen As Integer = pub_DotLen
        Dim AmtDotLen As Integer = pub_AmtDotLen
        Dim PriceDotLen As Integer = pub_PriceDotLen
        Dim tmpValue As String
        Try
            tmpValue = e.Value & ""
            If IsNumeric(tmpValue) Then
                ' Zero in any form, such as 0.00, becomes an empty cell; non-numeric text is never
                ' touched.
                If Val(tmpValue) = 0 Then
                    e.Value = ""
                Else
                    If Microsoft.VisualBasic.Right(UCase(FieldArr(ColIndex)), 3) = "QTY" Then
                        e.Value = Math.Round(e.Value, DotLen)
                    End If
                    If Microsoft.VisualBasic.Right(UCase(FieldArr(ColIndex)), 8) = "DISCOUNT" Then
                        e.Value = Math.Round(e.Value, DotLen)
                    End If
                    If Microsoft.VisualBasic.Right(UCase(FieldArr(ColIndex)), 5) = "PRICE" Then
                        e.Value = Math.Round(e.Value, PriceDotLen)
                    End If
                    If Microsoft.VisualBasic.Right(UCase(FieldArr(ColIndex)), 6) = "AMOUNT" Then
                        e.Value = Math.Round(e.Value, AmtDotLen)
                    End If
                    ' Checked after PRICE, which these names also end with, so the cost rule
                    ' replaces the price rounding.
                    If Microsoft.VisualBasic.Right(UCase(FieldArr(ColIndex)), 8) = "PURPRICE" Then
                        If IsInvCost Then
                            e.Value = Math.Round(e.Value, AmtDotLen)
                        Else
                            e.Value = "***"
                        End If
                    End If
                    If Microsoft.VisualBasic.Right(UCase(FieldArr(ColIndex)), 4) = "GAIN" Then
                        If IsInvCost Then
                            e.Value = Math.Round(e.Value, AmtDotLen)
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
    ''' Refills the period list, newest first, each time the box gains focus.
    ''' </summary>
    Private Sub txtPeriod_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPeriod.GotFocus
        Dim clsCombo As New clsProcessTree
        clsCombo.AssignComBomList("monthlyaccperiod", "seqid,period as descn", "period>=''", "period desc", txtPeriod, txtPeriod.Text)
        clsCombo = Nothing
    End Sub

    Private Sub txtCustView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustView.GotFocus
        If Not IsGetCustView Then
            RefreshUserCustView()
        End If
    End Sub

    ''' <summary>
    ''' Switching views rebuilds the column arrays, either from the default layout or from the saved
    ''' view, and reloads the current page with them. Count and totals are not requested again
    ''' because the filter has not changed. An empty box is reset to the name in use.
    ''' </summary>
    Private Sub txtCustView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustView.SelectedIndexChanged
        '改变视图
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

    Private Sub getDefaultCustView(ByVal tableid As String)
        '获取用户的默认自定义视图名称
        Try
            Dim common As New clsCommon
            Dim rValue As String
            ' A saved default view name for the table replaces the built-in view at load and
            ' starts a page load at once. An empty name keeps the layout from GetDefaultView.
            rValue = common.GetDefaultCustViewName(tableid, False)
            common = Nothing
            If Len(rValue) > 0 Then
                txtCustView.Text = rValue
                CustViewName = rValue
                ResetCustView()
                GV.DataSource = Nothing
                GetGridList()
            End If
        Catch e As Exception
            MsgBox(e.ToString)
        End Try
    End Sub

    Private Sub ResetCustView()
        ' Rebuilds the layout arrays for the saved view named in CustViewName, loads its select
        ' list into ViewSQLStr, and sets IsReset so DealGridList applies them.
        Try
            Dim common As clsCommon
            Dim i, tmpDim As Integer
            IsReset = True
            common = New clsCommon
            ViewSQLStr = common.GetCustViewSQLStr(CustViewName, 3)
            ' The arrays are sized from pub_tmpWidthArr, which is read right after
            ' GetCustViewSQLStr. Positions 0 to 2 get fixed sizes, and only positions from 3 on
            ' are copied.
            tmpDim = pub_tmpWidthArr.Length - 1
            ReDim FieldArr(tmpDim), WidthArr(tmpDim), AlignArr(tmpDim)
            i = 0
            WidthArr(0) = 50 ' width 
            WidthArr(1) = 30 'width
            WidthArr(2) = 5 ' seq: the column's minimum width, which .NET gives it in place of an empty one
            AlignArr(1) = DataGridViewContentAlignment.MiddleCenter 'align
            ' FieldArr entries 0 to 2 stay empty, so no suffix rule in GV_CellFormatting matches
            ' those columns.
            For i = 3 To tmpDim
                FieldArr(i) = pub_tmpFieldArr(i)
                WidthArr(i) = pub_tmpWidthArr(i)
                AlignArr(i) = pub_tmpAlignArr(i)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the view editor for monthlyacc, then forces the view list to reload so new or renamed
    ''' views appear.
    ''' </summary>
    Private Sub picSelCustView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSelCustView.Click
        pub_tmpValue = "monthlyacc"
        frmCustView.ShowDialog()
        IsGetCustView = False
        RefreshUserCustView()
        txtCustView.Focus()
    End Sub

    Private Sub RefreshUserCustView()
        '重新获取用户的自定义视图
        Dim common As New clsProcessTree
        ' Lists the views for monthlyacc with isfilterheader=0 in seqid order, then appends the
        ' built-in default name last.
        common.AssignComBomList("custview", "viewname as descn", "viewtable='monthlyacc' and isfilterheader=0", "seqid", txtCustView, txtCustView.Text)
        txtCustView.Items.Add(dftCustViewName)
        IsGetCustView = True
        common = Nothing
    End Sub

    ''' <summary>
    ''' Saves the current column order and widths for the view in txtCustView on a worker thread.
    ''' ReadyChangeColumns stays false until the worker reports back, so column events during the
    ''' save are ignored.
    ''' </summary>
    Private Sub ReSetColumnsSequence()
        ReadyChangeColumns = False
        Dim utl As New clsProcessGridViewColumns
        utl.m_ViewName = txtCustView.Text
        utl.m_ViewTable = "monthlyacc"
        utl.m_GridView = GV
        utl.m_UserId = mUserId
        utl.m_Password = mPassword
        Dim t As New System.Threading.Thread(AddressOf utl.SetColumnsSequence)
        AddHandler utl.ProcessComplete_GridviewColumns, AddressOf ProcessCompleteGridviewColumns
        t.Start()
    End Sub

    ''' <summary>
    ''' Re-opens column saving whether the save worked or not; a failure is only shown.
    ''' </summary>
    Private Sub ProcessCompleteGridviewColumns(ByVal e As String)
        If e <> "OK" Then MsgBox(e)
        ReadyChangeColumns = True
    End Sub

    ''' <summary>
    ''' Polls the five job ids. A job is done when ThreadIsBegin for its id is false. Its DataSet is
    ''' then taken from ThreadDs, the slot is replaced and unlocked, and the id is cleared before
    ''' the Deal method runs. Clearing first matters because DealPageCount starts page and total
    ''' jobs that store fresh ids.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Len(PageCountThreadId) > 0 Then
            picProgress.Visible = True
            If Not ThreadIsBegin(PageCountThreadId) AndAlso PageCountThreadId > "" Then
                tmpDs = ThreadDs(PageCountThreadId)
                ThreadDs(PageCountThreadId) = New DataSet
                ThreadIsLock(PageCountThreadId) = False
                PageCountThreadId = ""
                DealPageCount(tmpDs)
            End If
        End If

        If Len(ItemDtThreadId) > 0 Then
            picProgress.Visible = True
            If Not ThreadIsBegin(ItemDtThreadId) Then
                tmpDs = ThreadDs(ItemDtThreadId)
                ThreadDs(ItemDtThreadId) = New DataSet
                ThreadIsLock(ItemDtThreadId) = False
                ItemDtThreadId = ""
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

        ' Export hands back no data here; ProcessComplete has already shown its result, so only
        ' the slot is unlocked.
        If Len(ExportThreadId) > 0 Then
            picProgress.Visible = True
            If Not ThreadIsBegin(ExportThreadId) Then
                ThreadIsLock(ExportThreadId) = False
                ExportThreadId = ""
            End If
        End If
        If Len(PrintThreadId) > 0 Then
            picProgress.Visible = True
            If Not ThreadIsBegin(PrintThreadId) Then
                ThreadIsLock(PrintThreadId) = False
                PrintThreadId = ""
                ' A report window opens only when the print job left at least one row in
                ' pub_tmpDs; either way, both print menus come back.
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

        ' Stops polling and hides the progress image once no job id is left.
        If Len(PageCountThreadId) = 0 And Len(ItemDtThreadId) = 0 And Len(SumThreadId) = 0 And Len(ExportThreadId) = 0 And Len(PrintThreadId) = 0 Then
            Timer1.Enabled = False
            picProgress.Visible = False
        End If

    End Sub

    Private Sub txtBrands_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBrands.SelectedIndexChanged

    End Sub



End Class
