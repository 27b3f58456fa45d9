' Shows the item lines of one client payment record, picked by a seqid handed over through
' pub_tmpId. The ticket number and short name go in labels above the grid, and quantity and amount
' totals go below it. On load the form checks the accpay right, builds the column list and layout
' arrays, and reads the header directly. It then runs the line query on a background thread that
' uses a slot from a shared thread-slot pool. The completion handler only clears the slot's
' ThreadIsBegin flag; Timer1 polls that flag, takes the DataSet, frees the slot and passes the
' data to DealGridList.
Imports System.Threading
Public Class frmClientPayListDt
    Dim ViewSQLStr As String = ""                                           '取数据定义字段
    Dim tmpDs As New DataSet
    Dim RightStr As String = ""
    ''' <summary>
    ''' Parallel arrays indexed by grid column position, which must match the order of ViewSQLStr's
    ''' select list. CellFormatting also reads FieldArr to decide each column's rounding.
    ''' </summary>
    Private FieldArr() As String
    Private AlignArr() As String
    Private WidthArr() As String
    Private IsReset As Boolean = True       '是否需要设置字体排列及宽度

    Private IsReady As Boolean = False
    ''' <summary>
    ''' Id of the thread slot whose query is still pending; an empty string means nothing is
    ''' outstanding and lets the timer stop.
    ''' </summary>
    Private ItemDtThreadId As String = ""

    Private mUserId As String = pub_UserName
    Private mPassword As String = pub_Password

    Private DatePos As Int32 = 1
    Private Sub frmClientPayListDt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim loginCheck As New clsLoginChecking
        ' An empty rights string closes the form at once. DealGridList later reads the second
        ' character of this string.
        RightStr = loginCheck.GetUserRight("accpay", True)
        If Len(RightStr) = 0 Then
            Me.Dispose()
            Exit Sub
        End If
        loginCheck = Nothing

        GetDefaultView()

        IsReady = True
        Dim mSeqId As String = ""

        ' pub_tmpId is cleared right after it is read, so a later open of this form cannot reuse a
        ' stale id.
        mSeqId = pub_tmpId
        pub_tmpId = ""

        GetheadValue(mSeqId)
        GetGridList(mSeqId)          '调用查询商品数据

    End Sub
    Private Sub GetDefaultView()
        Try

            ' Column aliases are display captions. The first column, seqid, is hidden later, so
            ' the column indexes used elsewhere (4 quantity, 6 amount) count it.
            ViewSQLStr = "B.seqid,B.seq as '序', B.itemno as '商品编号', B.descn as '商品名称', B.totqty as '数量', B.unit as '单位', B.amount as '金额' "

            ReDim FieldArr(6)
            FieldArr(0) = "B.seqid"
            FieldArr(1) = "B.seq"
            FieldArr(2) = "B.itemno"
            FieldArr(3) = "B.descn"
            FieldArr(4) = "B.qty"
            FieldArr(5) = "B.unit"
            FieldArr(6) = "B.amount"

            ' Alignment enum values are stored as their numeric text and converted back with CInt
            ' when applied.
            ReDim AlignArr(6)
            AlignArr(0) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(1) = DataGridViewContentAlignment.MiddleCenter
            AlignArr(2) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(3) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(4) = DataGridViewContentAlignment.MiddleRight
            AlignArr(5) = DataGridViewContentAlignment.MiddleCenter
            AlignArr(6) = DataGridViewContentAlignment.MiddleRight

            ReDim WidthArr(6)
            WidthArr(0) = 5         'seqid
            WidthArr(1) = 40        'Seq
            WidthArr(2) = 100       'itemno
            WidthArr(3) = 340       'descn
            WidthArr(4) = 80        'qty
            WidthArr(5) = 50        'unit
            WidthArr(6) = 80        'amount

            ' Forces DealGridList to apply widths and alignment on the next bind.
            IsReset = True
            GV.DataSource = Nothing
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub GetheadValue(ByVal mSeqid As String)
        Try
            Dim mDs As DataSet
            Dim mFunc As New clsCommon
            mDs = New DataSet

            ' Single quotes are doubled so the seqid stays inside its quoted literal in the
            ' filter.
            mDs = mFunc.GetCustomerDs2("accclient", "ticketno,shortname", "seqid='" & Replace(mSeqid, "'", "''") & "'")
            If mDs.Tables.Count > 0 Then
                If mDs.Tables(0).Rows.Count > 0 Then
                    lblTicketNo.Text = mDs.Tables(0).Rows(0)("ticketno") & ""
                    lblShortName.Text = mDs.Tables(0).Rows(0)("shortname") & ""
                End If
            End If
            mDs = Nothing
            mFunc = Nothing
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
    '获取列表数据
    Private Sub GetGridList(ByVal mSeqId As String)

        Dim mDs As DataSet

        Dim mFunc As New clsCommon
        ' Frees any slot this form still holds from an earlier query before taking a new one, so
        ' repeated calls don't leak slots.
        ItemDtThreadId = mFunc.ReleaseThreadLine(ItemDtThreadId)            '释放此目前线程已调用的线程

        Dim mThreadId As String
        mThreadId = mFunc.GetEmptyThreadLine

        ' An empty id means every pool slot is busy, so no query is started and the timer is not
        ' enabled.
        If Len(mThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", vbInformation, "信息提示")
            Exit Sub
        End If
        mFunc = Nothing

        Dim tmpFromStr, tmpWhereStr As String
        Dim tmpOrderStr As String
        tmpFromStr = "accclient as A,accclient_s as B"
        ' Joins the header row to its lines by ticketno, restricted to the one header with this
        ' seqid; lines come back ordered by seq.
        tmpWhereStr = "A.ticketno=B.ticketno and A.seqid='" & Replace(mSeqId, "'", "''") & "'"
        tmpOrderStr = "B.seq"

        mDs = New DataSet
        Try
            Dim mData As New clsCommonDataSet
            mData.set_m_tbNameStr = tmpFromStr
            mData.set_m_whereStr = tmpWhereStr
            mData.set_m_SQLStr = ViewSQLStr
            mData.set_m_orderKey = tmpOrderStr
            mData.set_m_ThreadId = mThreadId

            Dim aThread As Thread
            aThread = New Thread(AddressOf mData.ProcessGetSQLDataset)
            ' The handler is attached before Start, so a query that finishes quickly still raises
            ' the completion event here.
            AddHandler mData.ProcessComplete_GetSQLDataSet, AddressOf ProcessCompleteGridList
            ' Set before Start so that Timer1, enabled next, already knows which slot to watch.
            ItemDtThreadId = mThreadId
            aThread.Start()
            Timer1.Enabled = True

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub
    Private Sub ProcessCompleteGridList(ByVal e As String, ByVal ThreadId As Integer)
        ' Only the flag is cleared here; Timer1 collects the data from ThreadDs, so no controls
        ' are touched in this handler.
        ThreadIsBegin(ThreadId) = False
        If e.ToString <> "OK" Then
            MsgBox(e.ToString)
        End If
    End Sub
    '在呈现数据前进行处理
    Private Sub DealGridList(ByVal ds As DataSet)
        If ds.Tables.Count > 0 Then
            GV.DataSource = ds.Tables(0)
            '设置不准用户添加行，
            GV.AllowUserToAddRows = False
            '隐藏seqid列
            GV.Columns(0).Visible = False
            ' A '0' in the second position of the rights string makes the whole grid read-only.
            If CDbl(Mid(RightStr, 2, 1)) = 0.0 Then
                GV.ReadOnly = True
            End If

            ' Layout is applied only once per GetDefaultView call, not on every rebind.
            If IsReset Then         '需要进行设置
                '根据后台<>字段的设置，对前台对应的COLUMN的单元进行宽度的设置，

                IsReset = False
                Dim K As Int32
                For K = 0 To AlignArr.Length - 1
                    GV.Columns(K).DefaultCellStyle.Alignment = CInt(AlignArr(K))
                    GV.Columns(K).Width = CInt(WidthArr(K))
                    ' Every column except seq (index 1) is locked, so when the grid is not
                    ' read-only only the sequence can be edited.
                    If K <> 1 Then
                        GV.Columns(K).ReadOnly = True
                    End If
                Next

            End If
        Else
            MsgBox("无法返回数据表信息", MsgBoxStyle.Question, "信息提示")
        End If
        '呈现完后释放掉一些对象
        ds = Nothing

        ' Totals are recalculated after every bind, including when no table came back.
        SumAmount()

    End Sub
    '统计数量和金额
    Private Sub SumAmount()
        Dim rowsKey, rowIndex As Integer
        rowsKey = 0
        rowIndex = 0

        Dim mAmount As Double
        Dim mQty As Double
        mQty = 0
        mAmount = 0

        Try
            mQty = 0
            mAmount = 0
            ' With no rows, rowsKey is -1 and both total boxes keep their previous text.
            rowsKey = GV.Rows.Count - 1
            rowIndex = 0
            If rowsKey >= 0 Then
                For rowIndex = 0 To rowsKey
                    ' Blank cells count as 0.
                    mQty = mQty + Val(GV.Rows(rowIndex).Cells(4).Value & "")
                    mAmount = mAmount + Val(GV.Rows(rowIndex).Cells(6).Value & "")
                Next
                ' Example: quantities 2 and blank with amounts 10.5 and 3 give totals of 2 and
                ' 13.5.
                txtTotQty.Text = mQty
                txtTotAmount.Text = mAmount
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    '进行千分位转换
    Private Sub GV_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles GV.CellFormatting
        Dim k, mQtyDotLen, mAmtDotLen, mPriceDotLen As Integer
        k = e.ColumnIndex
        mQtyDotLen = pub_DotLen     '数量的小数点位数
        mAmtDotLen = pub_AmtDotLen  '金额的小数点位数
        mPriceDotLen = pub_PriceDotLen  '单价的小数点位数
        Dim TmpVal As String

        Try

            TmpVal = e.Value & ""
            If IsNumeric(TmpVal) Then
                ' Numeric zero is shown as a blank cell instead of 0.
                If Val(TmpVal) = 0 Then
                    e.Value = ""
                Else
                    ' The rounding precision depends on the field name's suffix. For example, with
                    ' pub_AmtDotLen 2, an amount of 12.3456 is shown as 12.35. Any error during
                    ' formatting is ignored, and the value stays as supplied.
                    If Microsoft.VisualBasic.Right(UCase(FieldArr(k)), 3) = "QTY" Then       '当为数量时
                        e.Value = Math.Round(e.Value, mQtyDotLen)
                    End If
                    If Microsoft.VisualBasic.Right(UCase(FieldArr(k)), 6) = "AMOUNT" Then
                        e.Value = Math.Round(e.Value, mAmtDotLen)
                    End If
                End If

            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Dim clsCommonObj As New clsCommon
        ' Releases the pending slot so that closing during a query returns it to the pool.
        ItemDtThreadId = clsCommonObj.ReleaseThreadLine(ItemDtThreadId)
        Me.Close()
    End Sub
    '计数器事件
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Len(ItemDtThreadId) > 0 Then
            picProgress.Visible = True
            ' The slot is done once the completion handler has cleared ThreadIsBegin. Its DataSet
            ' is then taken, the slot is reset with an empty DataSet and unlocked, and the id is
            ' cleared before binding.
            If ThreadIsBegin(ItemDtThreadId) = False Then
                tmpDs = ThreadDs(ItemDtThreadId)
                ThreadDs(ItemDtThreadId) = New DataSet
                ThreadIsLock(ItemDtThreadId) = False
                ItemDtThreadId = ""
                DealGridList(tmpDs)

            End If
        End If
        ' The timer and the progress picture stop only when no query is outstanding.
        If Len(ItemDtThreadId) = 0 Then
            Timer1.Enabled = False
            picProgress.Visible = False
        End If
    End Sub

    Private Sub GV_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.CellContentClick
    End Sub
End Class
