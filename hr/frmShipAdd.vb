' Shows delivery orders one at a time, with the header in text boxes and the item lines in the GV
' grid, and lets a new order be entered or an existing one be opened for editing. On load it takes
' a seqid or order number handed over through the pub_tmp globals, checks the user's rights, and
' then either fetches matching headers or starts a new order. Header and item queries run on
' background threads through GetDs, each holding a thread slot from clsCommon. DealHeaderDetails
' stores the headers in headDs and CountPageSize picks a page; AssignheaderValue fills the
' controls and calls GetItemDetails. DealItemDetails then binds the lines, sets IsReady and
' applies add or edit setup.
Imports System.Data.SqlClient
Imports System.Threading.Thread

Partial Public Class frmShipAdd
    Inherits System.Windows.Forms.Form
    Friend WithEvents Label19 As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite its txt prefix this is a ComboBox; AssignheaderValue sets its Text from the carno
    ''' column.
    ''' </summary>
    Friend WithEvents txtCarNo As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lblMsg As System.Windows.Forms.Label

#Region "自动生成的代码"

    ''' <summary>
    ''' The handed-over pub_tmp values are copied first and then cleared, so a form opened later
    ''' does not pick them up again; edit mode is requested only by pub_tmpValue being "edit".
    ''' </summary>
    Private Sub frmShipAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        FeedBackSeqid = pub_tmpSeqId
        FeedBackOdrNo = pub_tmpOdrNo
        pub_tmpSeqId = ""
        pub_tmpOdrNo = ""
        If pub_tmpValue = "edit" Then EditMode = True
        pub_tmpValue = ""
        DisabledMenuBar()

        lblMsg.Text = ""



        '检查权限
        Dim AccessRight As New clsLoginChecking
        ' An empty right string for "ship" means no access, so the form is disposed and loading
        ' stops before any query runs.
        RightStr = AccessRight.GetUserRight("ship", True)
        If Len(RightStr) = 0 Then
            Me.Dispose()
            Exit Sub
        End If
        CostRightStr = AccessRight.GetUserRight("invcost", False)
        If Len(CostRightStr) > 0 Then
            ' Only a first character of 1 in the invcost right string sets IsInvCost.
            If Mid(CostRightStr, 1, 1) = 1 Then IsInvCost = True
        End If
        AccessRight = Nothing


        '初始化
        GetDftItemView()


        Dim PT As New clsProcessTree
        ' Fills the warehouse combo with strid as the value and wrh as the text, so
        ' AssignheaderValue can select a warehouse by its strid.
        Call PT.AssignComBomList_ByDataSet("wrh", "strid as idvalue,wrh as descn", "strid>''", "strid", txtStrId, "")
        PT = Nothing


        '检查是否有关联信息
        txtShipNo.Text = "自动编号"
        AddMode = True
        ' With a seqid or order number handed over, the form opens on existing data: the Skip
        ' values are kept so CountPageSize jumps to that order through GoTargetPage instead of
        ' page 0.
        If Len(FeedBackSeqid) > 0 Or Len(FeedBackOdrNo) > 0 Then
            AddMode = False
            CurrentSeqId = FeedBackSeqid
            SkipSeqId = FeedBackSeqid
            CurrentShipNo = FeedBackOdrNo
            SkipOdrNo = FeedBackOdrNo
            GetHeaderDs()
        Else
            '传入编辑模式
            AddOrderIni()
        End If

        Call IniReportList("ship")

    End Sub

    ''' <summary>
    ''' The window closes only when both AddMode and EditMode are False; otherwise the close is
    ''' cancelled with a message.
    ''' </summary>
    Private Sub frmShipAdd_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If AddMode = True Or EditMode = True Then
            MsgBox("出错啦！请保存数据后再关闭窗口。", MsgBoxStyle.Information, "信息提示")
            e.Cancel = True
            Exit Sub
        End If

    End Sub

    Private Sub frmShipAdd_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Me.Dispose()

    End Sub

#End Region

#Region "传输主档和明细结构"

    ''' <summary>
    ''' Defines the item grid layout: ViewSQLStr selects the columns with Chinese aliases that
    ''' become headers, and FieldArr, AlignArr and WidthArr are parallel arrays indexed by grid
    ''' column, 15 entries each (0 to 14).
    ''' </summary>
    Private Sub GetDftItemView()
        Try

            ViewSQLStr = "A.seq as '顺序', A.itemno as '商品编号', A.descn as '商品名称', B.norm as '规格', A.qty as '数量', A.unit as '单位', A.price as '销售价', A.lastprice as '上次售价', A.discount as '折扣(%)', A.amount as '小计金额', A.purprice as '成本价', A.gain as '利润', A.remks as '备注'"
            ' FieldArr lists itemnoid first, then the thirteen ViewSQLStr columns in SELECT order,
            ' then onhand for the stock column that GetItemDetails appends.
            ReDim FieldArr(14)
            FieldArr(0) = "itemnoid"
            FieldArr(1) = "seq"
            FieldArr(2) = "itemno"
            FieldArr(3) = "descn"
            FieldArr(4) = "norm"
            FieldArr(5) = "qty"
            FieldArr(6) = "unit"
            FieldArr(7) = "price"
            FieldArr(8) = "lastprice"
            FieldArr(9) = "discount"
            FieldArr(10) = "amount"
            FieldArr(11) = "purprice"
            FieldArr(12) = "gain"
            FieldArr(13) = "remks"
            FieldArr(14) = "onhand"

            ' These indexes equal the FieldArr positions and are used to read grid cells, for
            ' example in SumAmount; moving a column means changing FieldArr, the other arrays and
            ' these together.
            ItemColIdx = 2
            DescnColIdx = 3
            normColIdx = 4
            QtyColIdx = 5
            UnitColIdx = 6
            PriceColIdx = 7
            LastPriceColIdx = 8
            DiscountColIdx = 9
            AmountColIdx = 10
            PurPriceColIdx = 11
            GainColIdx = 12
            RemkColIdx = 13
            OnhandColIdx = 14

            ReDim AlignArr(14)
            AlignArr(0) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(1) = DataGridViewContentAlignment.MiddleCenter
            AlignArr(2) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(3) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(4) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(5) = DataGridViewContentAlignment.MiddleRight
            AlignArr(6) = DataGridViewContentAlignment.MiddleCenter
            AlignArr(7) = DataGridViewContentAlignment.MiddleRight
            AlignArr(8) = DataGridViewContentAlignment.MiddleRight
            AlignArr(9) = DataGridViewContentAlignment.MiddleRight
            AlignArr(10) = DataGridViewContentAlignment.MiddleRight
            AlignArr(11) = DataGridViewContentAlignment.MiddleRight
            AlignArr(12) = DataGridViewContentAlignment.MiddleRight
            AlignArr(13) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(14) = DataGridViewContentAlignment.MiddleRight

            ReDim WidthArr(14)
            ' The item ID column is hidden (ReSetGVColumnsSize) while it stays in the grid; 5 is the least width Mono takes.
            WidthArr(0) = 5
            WidthArr(1) = 40
            WidthArr(2) = 100
            WidthArr(3) = 180
            WidthArr(4) = 100
            WidthArr(5) = 70
            WidthArr(6) = 55
            WidthArr(7) = 75
            WidthArr(8) = 80
            WidthArr(9) = 75
            WidthArr(10) = 80
            WidthArr(11) = 75
            WidthArr(12) = 70
            WidthArr(13) = 100
            WidthArr(14) = 70

            ' Clearing the data source with IsReset set means the next binding lays out the
            ' columns again.
            IsReset = True
            GV.DataSource = Nothing

        Catch Exp As Exception
            MsgBox(Exp.ToString)
        End Try

    End Sub

#End Region

#Region "传输主档"

    'auto开头为默认辅助增加出货单函数

    '从购货单单头,完整版是共用函数
    Private Sub GetHeaderDs()

        Dim mThreadId As String
        Dim ErrFound As Boolean
        Dim msg As String

        '-----------------------------------
        'dataset方式传递表体值
        '-----------------------------------

        '处理线程数组,如当前窗口标识已有值,释放已有线程

        Dim CO As New clsCommon
        ' The slot held in HeaderThreadId is passed to ReleaseThreadLine and its return value is
        ' kept, then CheckAndGetThread supplies a new id; an empty id means no slot was free and
        ' the fetch is abandoned.
        HeaderThreadId = CO.ReleaseThreadLine(HeaderThreadId)
        ErrFound = CO.CheckAndGetThread(mThreadId)

        '如数组已用尽,处理信息后退出
        If Len(mThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        CO = Nothing


        '控件设置
        Dim tbNameStr As String
        Dim IDName As String
        Dim SQLStr As String
        Dim OrderKey As String

        ' Joins ship (A) with client (E); the join condition A.code=E.code comes from
        ' GetHeaderWhereStr.
        tbNameStr = "ship as A,client as E"
        IDName = "A.seqid"
        OrderKey = "A.seqid"
        Dim whereStr As String = GetHeaderWhereStr()

        SQLStr = "A.seqid,A.shipno,A.shipdate,A.delidate,A.compactno,A.invoice,A.code,A.shortname,A.tel, A.recloc,A.strid,A.carno,A.paymode,A.coin,A.rate,A.remk,A.totqty,A.totamount,A.disamount, A.totgain,A.approve,A.appuser,A.reapprove,A.reappuser "

        Dim ds As New DataSet
        Try
            ' The query is handed over through GetDs members because the thread entry point takes
            ' no arguments, so they must be set before TH.Start.
            With GetDs
                .m_tbNameStr = tbNameStr
                .m_IDName = IDName
                .m_whereStr = whereStr
                .m_orderKey = OrderKey
                .m_SQLStr = SQLStr
                .m_ThreadId = mThreadId

            End With

            Dim TH As New System.Threading.Thread(AddressOf GetDs.ProcessGetSQLDatasetWithIDname)

            HeaderThreadId = mThreadId
            ' IsReady stays False and the menu stays disabled until DealItemDetails finishes
            ' loading the lines.
            IsReady = False
            DisabledMenuBar()
            AddHandler GetDs.ProcessComplete_GetSQLDataSetWithIDName, AddressOf ProcessCompleteGetHeaerDetails
            TH.Start()
            ' Timer1 and picProgress are switched on while the background query runs.
            Timer1.Enabled = True
            picProgress.Visible = True

        Catch Exp As Exception
            MsgBox(Exp.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' Marks the slot in ThreadIsBegin as no longer running and shows the returned message when it
    ''' is not "OK".
    ''' </summary>
    Private Sub ProcessCompleteGetHeaerDetails(ByVal msg As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        If msg.ToString <> "OK" Then
            MsgBox(msg.ToString)
        End If
    End Sub

    '表头返回处理
    Private Sub DealHeaderDetails(ByVal ds As DataSet)

        ' Takes the header data set, resets the current order keys and lets CountPageSize decide
        ' which header to show.
        Dim mTotRec As Integer = 0

        Try
            headDs = New DataSet
            headDs = ds
            HeaderThreadId = ""
            CurrentSeqId = ""
            CurrentShipNo = ""

            ' With no table returned, CountPageSize(0) still runs, so paging is reset and an empty
            ' header is shown.
            If headDs.Tables.Count = 0 Then
                MsgBox("返回表头失败！")
                CountPageSize(mTotRec)
                Exit Sub
            End If

            ' Each row is one delivery order, so the row count becomes the page count.
            mTotRec = headDs.Tables(0).Rows.Count
            CountPageSize(mTotRec)


        Catch Exp As Exception
            MsgBox(Exp.ToString)
        End Try

    End Sub

    'auto 分配表头栏位
    Private Sub AssignheaderValue(ByVal mPageId As Integer)

        ' Fills the header from row mPageId of headDs, rounding numbers to the global decimal
        ' places; for example a rate of 6.83456 with pub_PriceDotLen 4 shows 6.8346.
        Dim mAmtDotLen As Integer
        Dim mDotLen As Integer = pub_DotLen
        Dim mPriceDotLen As Integer = pub_PriceDotLen
        mAmtDotLen = pub_AmtDotLen

        ' Clearing first means that when headDs has no rows the fields show today's dates and
        ' blanks, and CurrentSeqId stays empty for the item fetch below.
        ClearHeader()
        Try
            If headDs.Tables.Count > 0 Then
                If headDs.Tables(0).Rows.Count > 0 Then

                    CurrentSeqId = headDs.Tables(0).Rows(mPageId)("seqid")
                    CurrentShipNo = headDs.Tables(0).Rows(mPageId)("shipno")

                    txtShipNo.Text = CurrentShipNo
                    txtShipDate.Text = headDs.Tables(0).Rows(mPageId)("shipdate")
                    ' Appending "" turns a DBNull value into an empty string.
                    txtDeliDate.Text = headDs.Tables(0).Rows(mPageId)("delidate") & ""
                    txtCompactNo.Text = headDs.Tables(0).Rows(mPageId)("compactno") & ""
                    txtInvoice.Text = headDs.Tables(0).Rows(mPageId)("invoice") & ""
                    txtCode.Text = headDs.Tables(0).Rows(mPageId)("code") & ""
                    txtShortName.Text = headDs.Tables(0).Rows(mPageId)("shortname") & ""
                    txtTel.Text = headDs.Tables(0).Rows(mPageId)("tel") & ""
                    txtRecLoc.Text = headDs.Tables(0).Rows(mPageId)("recloc") & ""
                    '20081118
                    CurrentStrId = headDs.Tables(0).Rows(mPageId)("strid") & ""
                    ' CurrentStrId is also used by GetItemDetails for the stock subquery, so it
                    ' has to be set before the call at the end.
                    txtStrId.SelectedValue = CurrentStrId

                    txtCarNo.Text = headDs.Tables(0).Rows(mPageId)("carno") & ""

                    txtPayMode.Text = headDs.Tables(0).Rows(mPageId)("paymode") & ""

                    txtCoin.Text = headDs.Tables(0).Rows(mPageId)("coin") & ""
                    ' Val of an empty string is 0, so a null rate or total shows as 0.
                    txtRate.Text = Math.Round(Val(headDs.Tables(0).Rows(mPageId)("rate") & ""), mPriceDotLen)
                    txtRemk.Text = headDs.Tables(0).Rows(mPageId)("remk") & ""
                    txtTotQty.Text = Math.Round(Val(headDs.Tables(0).Rows(mPageId)("totqty") & ""), mDotLen)
                    txtTotAmount.Text = Math.Round(Val(headDs.Tables(0).Rows(mPageId)("totamount") & ""), mAmtDotLen)
                    txtTotDisAmount.Text = Math.Round(Val(headDs.Tables(0).Rows(mPageId)("disamount") & ""), mAmtDotLen)
                    txtTotGain.Text = Math.Round(Val(headDs.Tables(0).Rows(mPageId)("totgain") & ""), mAmtDotLen)

                    ' These flags are reset in ClearHeader; when set, DealItemDetails keeps the
                    ' order out of edit mode.
                    If headDs.Tables(0).Rows(mPageId)("approve") Then
                        IsApprove = True
                    End If

                    If headDs.Tables(0).Rows(mPageId)("reapprove") Then
                        IsReApprove = True
                    End If

                End If

            End If

            ' Called even when there is no header row, in which case the empty seqid makes
            ' GetItemDetails load an empty grid.
            Call GetItemDetails(CurrentSeqId)

        Catch Exp As Exception
            MsgBox(Exp.ToString)
        End Try

    End Sub

    'auto 清除表头栏位
    Private Sub ClearHeader()

        ' Resets the order keys, the text fields and the approval flags; both dates default to
        ' today.
        CurrentSeqId = ""
        CurrentShipNo = ""

        txtShipNo.Text = ""
        txtShipDate.Text = Date.Now.Date
        txtDeliDate.Text = Date.Now.Date
        txtCompactNo.Text = ""
        txtInvoice.Text = ""
        txtCode.Text = ""
        txtShortName.Text = ""

        txtTel.Text = ""
        txtRecLoc.Text = ""
        txtRemk.Text = ""

        txtTotQty.Text = ""
        txtTotAmount.Text = ""
        txtTotDisAmount.Text = ""
        txtTotGain.Text = ""

        IsApprove = False
        IsReApprove = False

    End Sub

    'auto 每行默认读写属性
    Private Sub ResetEnabled()

        ' Opens the grid for entering a new order, then locks the columns that are looked up or
        ' computed.
        Dim I As Integer

        txtCode.Enabled = True
        GV.Enabled = True
        GV.ReadOnly = False
        GV.AllowUserToAddRows = True
        GV.AllowUserToDeleteRows = True


        ' The loop runs over AlignArr's length and indexes FieldArr and GV.Columns with it, so all
        ' three must have the same length.
        For I = 0 To AlignArr.Length - 1

            If UCase(FieldArr(I)) = "ITEMNOID" Or _
               UCase(FieldArr(I)) = "DESCN" Or _
               UCase(FieldArr(I)) = "NORM" Or _
               UCase(FieldArr(I)) = "LASTPRICE" Or _
               UCase(FieldArr(I)) = "PURPRICE" Or _
               UCase(FieldArr(I)) = "GAIN" Or _
               UCase(FieldArr(I)) = "AMOUNT" Or _
               UCase(FieldArr(I)) = "ONHAND" Then '单头公式计算,不允许商品ID修改

                GV.Columns(I).ReadOnly = True


            End If

        Next

        '自动增行
        GV.EditMode = DataGridViewEditMode.EditOnEnter

    End Sub

    'auto 计算页数
    Private Sub CountPageSize(ByVal mTotRec As Integer)

        '修改：分页改成逐张方式，不再以ID定位，改变量CurrentPageId（为零起）
        CurrentPageSize = 1 '逐张方式
        ' Paging is one order per page: with 3 headers the pages are 0 to 2, and GetPageStatus
        ' shows page 0 as "1张送货单".
        CurrentPageCount = mTotRec
        ' A pending Skip key takes priority; otherwise the first order is shown.
        If Len(SkipOdrNo) > 0 Or Len(SkipSeqId) > 0 Then
            GoTargetPage()
        Else
            CurrentPageId = 0
            AssignheaderValue(CurrentPageId)
            GetPageStatus()
        End If

    End Sub

    'auto 显示页数
    Private Sub GetPageStatus()

        ' CurrentPageId is zero-based, so one is added for display; menu state is updated only
        ' after the items have loaded.
        lblPage.Text = CurrentPageId + 1 & "张送货单"
        lblTotPage.Text = CurrentPageCount & "张送货单"
        If IsReady = True Then SetMenuStatus()

    End Sub

    'auto 跳到指定页
    Private Sub GoTargetPage()

        Dim CO As New clsCommon
        Dim mPageId As Integer
        '找出表头所在页
        mPageId = CO.ReturnOrderFormPageId(headDs, "shipno", "seqid", SkipOdrNo, SkipSeqId)
        ' The Skip keys are cleared so that later CountPageSize calls go to page 0 again.
        SkipOdrNo = ""
        SkipSeqId = ""
        AssignheaderValue(mPageId)
        CurrentPageId = mPageId
        GetPageStatus()
        CO = Nothing

    End Sub

#End Region '传输主档结束

#Region "传输明细档,包括Grid-view/openrowset"

    ''' <summary>
    ''' Totals quantity, amount, discount money and gain over all grid rows; empty cells count as 0
    ''' through Val. For example, qty 10, price 5 and amount 45 add a discount of 5.
    ''' </summary>
    Private Sub SumAmount()

        Dim C0 As Integer
        ' RowCount includes the new-row placeholder when adding is allowed; its empty cells add
        ' nothing.
        Dim C1 As Integer = GV.RowCount
        Dim SumQty As Double = 0
        Dim SumAmt As Double = 0
        Dim SumDisAmt As Double = 0
        Dim SumGain As Double = 0

        If C1 > 0 Then
            For C0 = 0 To C1 - 1
                SumQty = SumQty + Val(GV.Rows(C0).Cells(QtyColIdx).Value & "")
                SumAmt = SumAmt + Val(GV.Rows(C0).Cells(AmountColIdx).Value & "")
                ' The discount column is a percentage; the money it takes off is qty * price - amount.
                SumDisAmt = SumDisAmt + Math.Round(Val(GV.Rows(C0).Cells(QtyColIdx).Value & "") * Val(GV.Rows(C0).Cells(PriceColIdx).Value & "") - Val(GV.Rows(C0).Cells(AmountColIdx).Value & ""), pub_AmtDotLen)
                SumGain = SumGain + Val(GV.Rows(C0).Cells(GainColIdx).Value & "")
            Next
        End If

        ' These totals are written without rounding, unlike the header values in
        ' AssignheaderValue.
        txtTotQty.Text = SumQty
        txtTotAmount.Text = SumAmt
        txtTotDisAmount.Text = SumDisAmt
        txtTotGain.Text = SumGain

    End Sub

    'OPENROWSET模仿购货单
    Public Function GetHeaderWhereStr() As String

        ' Builds the header filter: the client join plus today's idate range, widened by the
        ' handed-over seqid or, failing that, the order number.
        Dim whereStr As String = ""
        Dim dateWhereStr As String = ""
        Dim featureWhereStr As String = ""
        Dim relationWhereStr As String = ""
        Dim BeginDate As String
        Dim EndDate As String

        relationWhereStr = "A.code=E.code"

        ' The dates become text through the current culture's date format before they are put into
        ' the SQL literal.
        BeginDate = Date.Now.Date
        EndDate = Date.Now.Date
        dateWhereStr = "A.idate between '" & BeginDate & "' and '" & EndDate & "'"

        '有关联信息改变WHERE字符串
        If Len(FeedBackSeqid) > 0 Then
            featureWhereStr = "A.seqid = '" & Replace(FeedBackSeqid, "'", "''") & "'"
        ElseIf Len(FeedBackOdrNo) > 0 Then
            featureWhereStr = "A.shipno = '" & Replace(FeedBackOdrNo, "'", "''") & "'"
        End If

        If Len(featureWhereStr) > 0 Then
            ' The parentheses keep the OR inside the join condition; for seqid 12 the result is
            ' "A.code=E.code and (A.idate between 'd' and 'd' or A.seqid = '12')".
            whereStr = relationWhereStr & " and (" & dateWhereStr & " or " & featureWhereStr & ")"
        Else
            whereStr = relationWhereStr & " and " & dateWhereStr
        End If

        GetHeaderWhereStr = whereStr

    End Function

    'GRID-VIEW/OPENROWSET新增加的函数,可以与传统的分开


    Private Sub GetItemDetails(ByVal mSeqId As String, Optional ByVal mShipNo As String = "")

        Dim mThreadId As String
        Dim ErrFound As Boolean
        Dim msg As String

        '-----------------------------------
        'dataset方式传递表体值
        '-----------------------------------

        '处理线程数组,如当前窗口标识已有值,释放已有线程

        Dim CO As New clsCommon
        ' The item fetch holds its own slot in ItemDtThreadId, separate from HeaderThreadId, so a
        ' header fetch and an item fetch do not release each other's slots.
        ItemDtThreadId = CO.ReleaseThreadLine(ItemDtThreadId)
        ErrFound = CO.CheckAndGetThread(mThreadId)

        '如数组已用尽,处理信息后退出
        If Len(mThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        CO = Nothing


        '控件设置
        Dim tbNameStr As String
        Dim IDName As String
        Dim SQLStr As String
        Dim FilterStr As String = ""
        Dim OrderKey As String
        Dim appendKey As String
        Dim appendTitle As String

        tbNameStr = "ship_s as A,inventory as B"
        IDName = "A.itemnoid"
        OrderKey = "A.seq asc"

        ' A seqid is preferred over an order number; embedded quotes are doubled before being put
        ' into the SQL.
        If Len(mSeqId) > 0 Then
            FilterStr = "A.seqid = '" & Replace(mSeqId, "'", "''") & "'"
        ElseIf Len(mShipNo) > 0 Then
            '满足要求显示上次售价时才可选用,
            FilterStr = "A.shipno = '" & Replace(mShipNo, "'", "''") & "'"
        End If

        If Len(FilterStr) = 0 Then
            ' With neither key, only lines with an empty shipno match, which gives a new order the
            ' grid's columns.
            FilterStr = "A.itemno=B.itemno and A.shipno=''"
        Else
            FilterStr = "A.itemno=B.itemno and " & FilterStr
        End If

        ' Adds a 现库存 column with the stock quantity for the same item and unit in the warehouse
        ' CurrentStrId, filling the onhand position at FieldArr(14).
        appendKey = "现库存=(select recqty from stronhand as Z " & _
                " where Z.itemno=A.itemno and Z.unit=A.unit and Z.strid='" & Replace(CurrentStrId, "'", "''") & "')"

        SQLStr = ViewSQLStr & "," & appendKey

        Dim ds As New DataSet
        Try
            With GetDs
                .m_tbNameStr = tbNameStr
                .m_IDName = IDName
                .m_whereStr = FilterStr
                .m_orderKey = OrderKey
                .m_SQLStr = SQLStr
                .m_ThreadId = mThreadId

            End With

            Dim TH As New System.Threading.Thread(AddressOf GetDs.ProcessGetSQLDatasetWithIDname)

            ItemDtThreadId = mThreadId
            AddHandler GetDs.ProcessComplete_GetSQLDataSetWithIDName, AddressOf ProcessCompleteGetItemDetails
            TH.Start()
            Timer1.Enabled = True
            picProgress.Visible = True

        Catch Exp As Exception
            MsgBox(Exp.ToString, MsgBoxStyle.Question, "信息提示")
        End Try

    End Sub

    Private Sub ProcessCompleteGetItemDetails(ByVal msg As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        If msg.ToString <> "OK" Then
            MsgBox(msg.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Binds the returned item lines to GV read-only, then reopens the grid for a new order or runs
    ''' edit setup for an unapproved order.
    ''' </summary>
    Private Sub DealItemDetails(ByVal ds As DataSet)
        Try
            ItemDtThreadId = ""
            EndNewRow()

            GV.ReadOnly = True
            GV.AllowUserToAddRows = False
            GV.AllowUserToDeleteRows = False

            If ds.Tables.Count > 0 Then
                IsReset = True ' Mono makes the columns anew for a new data source
                ' The grid shows the first table of the returned data set.
                GV.DataSource = ds.Tables(0)
                If IsReset = True Then
                    Call ReSetGVColumnsSize()
                End If
            Else
                MsgBox("无法返回数据表信息", MsgBoxStyle.Question, "信息提示")
            End If
        Catch Exp As Exception
            MsgBox(Exp.ToString, MsgBoxStyle.Question, "信息提示")
        End Try

        ds.Dispose()
        ds = Nothing

        ReadyChangeColumns = True

        ' IsReady becomes True only here, so GetPageStatus changes menu state only after the lines
        ' have arrived.
        IsReady = True
        SetMenuStatus()

        ' In add mode ResetEnabled undoes the read-only settings made above.
        If AddMode = True Then ResetEnabled()

        '对分离的窗体，在明细传回并且行信息传回之后，检查编辑模式
        If EditMode = True Then
            ' An approved or re-approved order leaves edit mode, which also lets FormClosing allow
            ' the window to close.
            If IsApprove = True Or IsReApprove = True Then
                EditMode = False
            Else
                EditOrderIni()
            End If
        End If

    End Sub
#End Region

End Class
