''' <summary>
''' Shows the detail lines of one accclient record in a grid, with its ticket number, short name and
''' quantity and amount totals. On load the record id is read from pub_tmpId, the column layout is
''' set, the header labels are filled and a background thread is started to run the detail query.
''' Timer1 polls the shared thread tables until that thread's slot is flagged finished, then hands
''' the DataSet to DealGridList, which binds and styles the grid and calls SumAmount. The slot id in
''' ItemDtThreadId is the state shared by GetGridList, the timer and btnClose.
''' </summary>
Public Class frmAccClientListDt
    Private ViewSQLStr As String = "" '设定值
    Private tmpDs As New DataSet '数据集
    Private RightStr As String = ""
    Private FieldArr() As String
    Private AlignArr() As String
    Private WidthArr() As String
    ''' <summary>
    ''' True until the first bind applies the alignment and width arrays; GetDefaultView sets it
    ''' back to True.
    ''' </summary>
    Private IsReset As Boolean = True
    Private IsReady As Boolean = False
    ''' <summary>
    ''' Id of the thread slot this form holds; empty when no query is pending.
    ''' </summary>
    Private ItemDtThreadId As String = ""
    Private mUserId As String = pub_UserName
    Private mPassword As String = pub_Password
    Private DatePos As Integer = 1

    Private Sub frmAccClientListDt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim clsLoginChkObj As New clsLoginChecking
        ' An empty rights string means no access, so the form disposes itself before loading
        ' anything. DealGridList later reads the second character.
        RightStr = clsLoginChkObj.GetUserRight("recpay", True)
        If Len(RightStr) = 0 Then
            Me.Dispose()
            Exit Sub
        End If
        clsLoginChkObj = Nothing
        Call GetDefaultView()
        IsReady = True
        Dim mSeqid As String = ""
        mSeqid = pub_tmpId
        ' Cleared right after reading so a later opening of a form does not reuse the same id.
        pub_tmpId = ""
        Call GetheadValue(mSeqid)
        Call GetGridList(mSeqid)
    End Sub
    Private Sub GetDefaultView()
        Try
            ' The column order here must match FieldArr, AlignArr and WidthArr index for index,
            ' because DealGridList and GV_CellFormatting look them up by grid column index. Column
            ' 0 is the seqid, which is hidden.
            ViewSQLStr = "B.seqid,B.seq as '序', B.itemno as '商品编号', B.descn as '商品名称', " & _
                         "B.totqty as '数量', B.unit as '单位', B.amount as '金额' "

            ReDim FieldArr(6)
            FieldArr(0) = "B.seqid"
            FieldArr(1) = "B.seq"
            FieldArr(2) = "B.itemno"
            FieldArr(3) = "B.descn"
            FieldArr(4) = "B.qty"
            FieldArr(5) = "B.unit"
            FieldArr(6) = "B.amount"

            ReDim AlignArr(6)
            AlignArr(0) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(1) = DataGridViewContentAlignment.MiddleCenter
            AlignArr(2) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(3) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(4) = DataGridViewContentAlignment.MiddleRight
            AlignArr(5) = DataGridViewContentAlignment.MiddleCenter
            AlignArr(6) = DataGridViewContentAlignment.MiddleRight

            ReDim WidthArr(6)
            WidthArr(0) = 0
            WidthArr(1) = 40
            WidthArr(2) = 100
            WidthArr(3) = 340
            WidthArr(4) = 80
            WidthArr(5) = 50
            WidthArr(6) = 80

            IsReset = True
            GV.DataSource = Nothing
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub GetheadValue(ByVal mSeqid As String)
        Try
            Dim clsCommonObj As New clsCommon
            Dim ds As New DataSet
            ' Single quotes in the id are doubled so it stays inside the SQL string literal.
            ds = clsCommonObj.GetCustomerDs2("accclient", "ticketno,shortname", "seqid='" & Replace(mSeqid, "'", "''") & "'")
            If ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
                lblTicketNo.Text = ds.Tables(0).Rows(0).Item("ticketno") & ""
                lblShortName.Text = ds.Tables(0).Rows(0).Item("shortname") & ""
            End If
            ds = Nothing
            clsCommonObj = Nothing
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub GetGridList(ByVal mSeqId As String)         '取明细List值
        Dim clsCommonObj As New clsCommon
        ' Any slot still held from an earlier query is released before a new one is taken.
        ItemDtThreadId = clsCommonObj.ReleaseThreadLine(ItemDtThreadId)
        Dim mTableNameStr As String
        Dim mOrderKey As String
        Dim mThreadId As String '当前空闲线程
        mThreadId = clsCommonObj.GetEmptyThreadLine()
        ' With no free slot the grid stays empty and Timer1 is never started.
        If Len(mThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        clsCommonObj = Nothing

        mTableNameStr = "accclient as A, accclient_s as B"
        Dim mWhereStr As String
        ' The ticketno join links the one header row chosen by seqid (A) to its detail rows (B).
        mWhereStr = "A.ticketno=B.ticketno and A.seqid='" & Replace(mSeqId, "'", "''") & "'"

        Dim ds As New DataSet
        mOrderKey = "B.seq"
        Try
            Dim ClsCommonDataSetObj As New clsCommonDataSet
            ClsCommonDataSetObj.m_tbNameStr = mTableNameStr
            ClsCommonDataSetObj.m_whereStr = mWhereStr
            ClsCommonDataSetObj.m_SQLStr = ViewSQLStr
            ClsCommonDataSetObj.m_orderKey = mOrderKey
            ClsCommonDataSetObj.m_ThreadId = mThreadId
            Dim TmpThread As New System.Threading.Thread(AddressOf ClsCommonDataSetObj.ProcessGetSQLDataset)
            ItemDtThreadId = mThreadId
            ' The handler is attached before Start, so the completion event cannot fire before
            ' anyone listens.
            AddHandler ClsCommonDataSetObj.ProcessComplete_GetSQLDataSet, AddressOf ProcessCompleteGridList
            TmpThread.Start()
            ' The timer polls for the result, because the query runs off the UI thread.
            Me.Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub
    ''' <summary>
    ''' Raised by the query object when it ends. It only flags the slot as finished; Timer1_Tick
    ''' collects the DataSet.
    ''' </summary>
    Private Sub ProcessCompleteGridList(ByVal str As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        If Not str.ToString = "OK" Then
            MsgBox(str.ToString)
        End If
    End Sub
    Private Sub DealGridList(ByVal ds As DataSet)
        If ds.Tables.Count > 0 Then
            GV.DataSource = ds.Tables(0)
            GV.AllowUserToAddRows = False
            GV.Columns(0).Visible = False
            ' When the second rights character is 0 the whole grid is read-only. Otherwise only
            ' column 1 (seq) stays editable, because the first-bind loop below locks every other
            ' column.
            If Mid(RightStr, 2, 1) = 0 Then
                GV.ReadOnly = True
            End If
            If IsReset Then
                IsReset = False
                Dim i As Integer
                ' AlignArr has 7 entries, so the loop expects the query to return at least 7
                ' columns.
                For i = 0 To AlignArr.Length - 1
                    GV.Columns(i).DefaultCellStyle.Alignment = AlignArr(i)
                    GV.Columns(i).Width = WidthArr(i)
                    If i <> 1 Then
                        GV.Columns(i).ReadOnly = True
                    End If
                Next
            End If
        Else
            MsgBox("无法返回数据表信息", MsgBoxStyle.Question, "信息提示")
        End If
        ds = Nothing
        Call SumAmount()
    End Sub
    Private Sub SumAmount()
        Dim vRows As Integer = 0
        Dim i As Integer = 0
        Dim mTotQty As Double = 0
        Dim mTotAmount As Double = 0
        Try
            mTotQty = 0
            mTotAmount = 0
            ' Rows.Count - 1 is the last index. No blank new-row line is counted, because
            ' AllowUserToAddRows was turned off.
            vRows = GV.Rows.Count - 1
            i = 0
            If vRows >= 0 Then
                For i = 0 To vRows
                    ' Val turns empty or non-numeric cells into 0. Both totals are Doubles, so
                    ' fractional values are kept. On an empty grid both text boxes keep their old text.
                    mTotQty += Val(GV.Rows(i).Cells(4).Value & "")
                    mTotAmount += Val(GV.Rows(i).Cells(6).Value & "")
                Next
                txtTotQty.Text = mTotQty
                txtTotAmount.Text = mTotAmount
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub GV_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles GV.CellFormatting
        Dim iCol As Integer = e.ColumnIndex
        ' Decimal places come from program-wide settings. The price setting is read but not
        ' applied here.
        Dim mQtyDotLen As Integer = pub_DotLen
        Dim mAmtDotLen As Integer = pub_AmtDotLen
        Dim mPriceDotLen As Integer = pub_PriceDotLen
        Try
            Dim iValue As String = e.Value & ""
            If IsNumeric(iValue) Then
                ' Any numeric zero is shown blank rather than as 0.
                If Val(iValue) = 0 Then
                    e.Value = ""
                Else
                    ' The column kind is chosen by the FieldArr suffix. "B.qty" ends in QTY and
                    ' "B.amount" ends in AMOUNT, so only columns 4 and 6 are rounded. For example,
                    ' 12.3456 with pub_AmtDotLen 2 is displayed as 12.35.
                    If UCase(Microsoft.VisualBasic.Right(FieldArr(iCol), 3)) = "QTY" Then '数量
                        e.Value = Math.Round(e.Value, mQtyDotLen)
                    End If
                    If UCase(Microsoft.VisualBasic.Right(FieldArr(iCol), 6)) = "AMOUNT" Then '金额
                        e.Value = Math.Round(e.Value, mAmtDotLen)
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Dim clsCommonObj As New clsCommon
        ' The slot is released on close so other forms can use it.
        ItemDtThreadId = clsCommonObj.ReleaseThreadLine(ItemDtThreadId)
        Me.Dispose()
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Len(ItemDtThreadId) > 0 Then
            picProgress.Visible = True
            ' False means the worker has finished. The DataSet is taken, the slot gets a fresh
            ' DataSet and is unlocked, and the id is cleared before binding. This lets the block
            ' below stop the timer on this same tick.
            If ThreadIsBegin(ItemDtThreadId) = False Then
                tmpDs = ThreadDs(ItemDtThreadId)
                ThreadDs(ItemDtThreadId) = New DataSet
                ThreadIsLock(ItemDtThreadId) = False
                ItemDtThreadId = ""
                Call DealGridList(tmpDs)
            End If
        End If
        ' Also stops the timer and hides the progress picture when it was enabled with no slot
        ' pending.
        If Len(ItemDtThreadId) = 0 Then
            Timer1.Enabled = False
            picProgress.Visible = False
        End If
    End Sub
    Private Sub GV_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.CellContentClick

    End Sub
End Class
