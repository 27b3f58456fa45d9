''' <summary>
''' Shows the payment lines of one client settlement voucher in a grid, with totals for receivable
''' and payable. On load it checks the user's recpay rights, takes the voucher id left in pub_tmpId,
''' fixes the column layout and starts a background query over voucher, payment and client rows. The
''' query runs on a worker thread that holds a shared thread slot. Timer1 polls that slot until the
''' worker marks it finished, then moves the slot's DataSet into the grid and sums the amounts.
''' Closing the form releases any slot still held.
''' </summary>
Public Class frmClientPaymentListDt
    ''' <summary>
    ''' Select list for the query; its column order must match FieldArr, AlignArr, WidthArr and the
    ''' total column indexes.
    ''' </summary>
    Dim ViewSQLStr As String = ""
    Dim tmpDs As New DataSet
    Dim RightStr As String = ""
    Dim FieldArr() As String
    Dim AlignArr() As String
    Dim WidthArr() As String
    ''' <summary>
    ''' True until DealGridList first applies the layout arrays, so alignment and widths are set
    ''' once per GetDefaultView.
    ''' </summary>
    Dim IsReset As Boolean = True
    Dim IsReady As Boolean = False
    ''' <summary>
    ''' Grid column positions summed by SumAmount; 5 and 6 are the receivable and payable columns in
    ''' ViewSQLStr's order.
    ''' </summary>
    Dim TotRecColIdx As Integer = 0, TotPayColIdx As Integer = 0
    ''' <summary>
    ''' Id of the shared thread slot this form waits on; empty when no query is pending, which is
    ''' what stops Timer1.
    ''' </summary>
    Dim ItemDtThreadId As String = ""
    Dim mUserId As String = pub_UserName
    Dim mPassword As String = pub_Password
    Dim DatePos As Integer = 1

#Region "Render"
    Private Sub frmClientPaymentListDt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim clsLoginChkObj As clsLoginChecking = New clsLoginChecking
        ' An empty rights string means no access to recpay, so the form is disposed before any
        ' query starts.
        RightStr = clsLoginChkObj.GetUserRight("recpay", True)
        If Len(RightStr) = 0 Then
            Me.Dispose()
            Exit Sub
        End If
        clsLoginChkObj = Nothing
        Call GetDefaultView()
        IsReady = True
        Dim mSeqId As String = ""
        ' pub_tmpId is read and then cleared, so the passed voucher id is consumed once.
        mSeqId = pub_tmpId
        pub_tmpId = ""
        Call GetGridList(mSeqId)
    End Sub
#End Region

    ''' <summary>
    ''' Sets the select list and the per-column name, alignment and width arrays, ten entries each
    ''' and indexed by grid column; it also sets IsReset and clears the grid so the next load
    ''' reapplies the layout.
    ''' </summary>
    Private Sub GetDefaultView()
        Try
            ViewSQLStr = "A.seqid,'' as '序', A.accdate as '发生日期', A.formnumber as '凭证单号', B.ticketno as '单号', B.accrec as '应收金额', B.accpay as '应付金额', A.paymode as '结算方式', C.shortname as '往来客户', A.accuser as '操作员' "
            ReDim FieldArr(9)
            FieldArr(0) = "A.seqid"
            FieldArr(1) = "seq"
            FieldArr(2) = "A.accdate"
            FieldArr(3) = "A.formnumber"
            FieldArr(4) = "B.ticketno"
            FieldArr(5) = "B.accrec"
            FieldArr(6) = "B.accpay"
            FieldArr(7) = "B.paymode"
            FieldArr(8) = "C.shortname"
            FieldArr(9) = "A.accuser"

            TotRecColIdx = 5
            TotPayColIdx = 6
            ReDim AlignArr(9)
            AlignArr(0) = DataGridViewContentAlignment.MiddleLeft       'ID ColIdx=0
            AlignArr(1) = DataGridViewContentAlignment.MiddleCenter     'Serial ColIdx=1
            AlignArr(2) = DataGridViewContentAlignment.MiddleLeft       'ProduceDate
            AlignArr(3) = DataGridViewContentAlignment.MiddleLeft       'ForceAccount
            AlignArr(4) = DataGridViewContentAlignment.MiddleLeft       'TicketNo
            AlignArr(5) = DataGridViewContentAlignment.MiddleRight      'AccRec
            AlignArr(6) = DataGridViewContentAlignment.MiddleRight      'AccPay
            AlignArr(7) = DataGridViewContentAlignment.MiddleLeft       'PayMode
            AlignArr(8) = DataGridViewContentAlignment.MiddleLeft       'ClientName
            AlignArr(9) = DataGridViewContentAlignment.MiddleLeft       'Operator
            ReDim WidthArr(9)          'ColCount
            WidthArr(0) = 5
            WidthArr(1) = 40
            WidthArr(2) = 80
            WidthArr(3) = 90
            WidthArr(4) = 90
            WidthArr(5) = 80
            WidthArr(6) = 80
            WidthArr(7) = 80
            WidthArr(8) = 120
            WidthArr(9) = 80
            IsReset = True
            GV.DataSource = Nothing
            Exit Sub

        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        End Try
    End Sub

    Private Sub GetGridList(ByVal mSeqId As String)
        Dim clsCm As clsCommon = New clsCommon
        ' Frees any slot held by an earlier query before reserving a new one, so repeated calls do
        ' not keep several slots.
        ItemDtThreadId = clsCm.ReleaseThreadLine(ItemDtThreadId)
        Dim Ds As DataSet
        Dim TbNameStr As String
        Dim WhereStr As String
        Dim orderKey As String
        Dim MyThreadId As String = clsCm.GetEmptyThreadLine
        ' An empty id means no free slot; the user is told threads are used up and nothing is
        ' queried.
        If Len(MyThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        Else
            clsCm = Nothing
        End If
        TbNameStr = "accclientHis as A,ClientpaymentHis as B,Client as C"
        ' Joins voucher to payment rows by paymentid and to client rows by code, filtered by one
        ' voucher id; single quotes are doubled, so ab'c becomes 'ab''c'.
        WhereStr = "A.paymentid=B.paymentid and A.code=C.code and A.seqid='" & Replace(mSeqId & "", "'", "''") & "'"
        orderKey = "B.seqid"
        Ds = New DataSet           'Each time needs = new
        Try
            Dim MyCls As clsCommonDataSet = New clsCommonDataSet
            MyCls.m_tbNameStr = TbNameStr
            MyCls.m_whereStr = WhereStr
            MyCls.m_SQLStr = ViewSQLStr
            MyCls.m_orderKey = orderKey
            MyCls.m_ThreadId = MyThreadId
            Dim thread As New System.Threading.Thread(AddressOf MyCls.ProcessGetSQLDataset)
            ' The slot id is stored and the completion handler attached before Start, so neither
            ' the timer nor the event can miss a fast finish.
            ItemDtThreadId = MyThreadId
            AddHandler MyCls.ProcessComplete_GetSQLDataSet, AddressOf ProcessCompleteGridList
            thread.Start()
            ' This method returns without waiting; Timer1 collects the result.
            Me.Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Raised by the worker with its outcome; clearing ThreadIsBegin is what lets Timer1_Tick
    ''' collect the DataSet, and any result other than OK is shown.
    ''' </summary>
    Private Sub ProcessCompleteGridList(ByVal ProcessResult As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        If ProcessResult.ToString <> "OK" Then MsgBox(ProcessResult.ToString)
    End Sub

    Private Sub DealGridList(ByVal ds As DataSet)
        If ds.Tables.Count > 0 Then
            GV.DataSource = ds.Tables(0)
            GV.AllowUserToAddRows = False
            Dim i, j, mtmpVal As Integer
            GV.Columns(0).Visible = False
            ' The second character of the rights string gates editing; a 0 there makes the whole
            ' grid read-only.
            If Mid(RightStr, 2, 1) = 0 Then
                GV.ReadOnly = True
            End If
            ' Layout is applied only on the first load after GetDefaultView; column 1, the serial
            ' number, stays editable while the others become read-only.
            If IsReset Then
                IsReset = False
                j = AlignArr.Length - 1        'Count
                For i = 0 To j
                    GV.Columns(i).DefaultCellStyle.Alignment = AlignArr(i)          'Alignment
                    GV.Columns(i).Width = WidthArr(i)          'Width
                    If i <> 1 Then
                        GV.Columns(i).ReadOnly = True
                    End If
                Next

            End If
        Else
            MsgBox("无法返回数据表信息", MsgBoxStyle.Question, "信息提示")
        End If
        ds = Nothing
        ' Totals are recomputed after every load, also when no table came back.
        Call SumAmount()
    End Sub

    ''' <summary>
    ''' Adds up the receivable and payable columns over all grid rows; a null cell becomes an empty
    ''' string, which Val reads as 0, so rows of 100 and 50.5 give 150.5.
    ''' </summary>
    Private Sub SumAmount()
        Dim i, j As Integer
        Dim iRecAmt As Integer = 0
        Dim iPayAmt As Double = 0
        j = 0
        Dim mRecTot As Double = 0
        Dim mPayTot As Double = 0
        iRecAmt = 0
        iPayAmt = 0
        Try
            j = GV.Rows.Count - 1
            i = 0
            mRecTot = 0
            mPayTot = 0
            ' With no rows the total boxes keep their previous text.
            If j >= 0 Then
                For i = 0 To j
                    mRecTot += Val(GV.Rows(i).Cells(TotRecColIdx).Value & "")
                    mPayTot += Val(GV.Rows(i).Cells(TotPayColIdx).Value & "")
                Next
                txtTotAccRec.Text = mRecTot
                txtTotAccPay.Text = mPayTot
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub GV_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles GV.CellFormatting
        '----------------------------------
        '以下为从数据库中导出来的一些需要重新格式化的列
        '最后为所有QTY字段，但是，必须 Right(UCase(FieldArr(Index)),3) = "QTY"
        Dim Index As Integer
        Index = e.ColumnIndex
        Dim xDotLen As Integer = pub_DotLen
        Dim xAmtDotLen As Integer = pub_AmtDotLen
        Dim xPriceDotLen As Integer = pub_PriceDotLen

        Try
            Dim m As String = e.Value & ""
            ' Numeric zeros are shown as blank cells.
            If IsNumeric(m) Then
                If Val(m) = 0 Then
                    e.Value = ""
                Else
                    ' Rounding depends on the column's FieldArr name: names ending in QTY use
                    ' pub_DotLen places and names ending in AMOUNT use pub_AmtDotLen.
                    If Strings.Right(UCase(FieldArr(Index)), 3) = "QTY" Then
                        e.Value = Math.Round(e.Value, xDotLen)
                    End If
                    If Strings.Right(UCase(FieldArr(Index)), 6) = "AMOUNT" Then
                        e.Value = Math.Round(e.Value, xAmtDotLen)
                    End If
                End If
            End If
            ' Column 1 always displays the row position counting from 1, replacing the value the
            ' query returned.
            If e.ColumnIndex = 1 Then
                e.Value = e.RowIndex + 1
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Dim clsCommonObj As New clsCommon
        ' Releases the slot this form may still hold before closing.
        ItemDtThreadId = clsCommonObj.ReleaseThreadLine(ItemDtThreadId)
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Len(Me.ItemDtThreadId) > 0 Then
            ' The progress picture stays visible while a slot is pending.
            Me.picProgress.Visible = True
            ' Once the worker is done, the DataSet is taken from the shared slot, the slot gets a
            ' fresh DataSet and is unlocked, and the id is cleared before the grid is filled, so
            ' the check below stops the timer in the same tick.
            If Not ThreadIsBegin(Me.ItemDtThreadId) Then
                tmpDs = ThreadDs(Me.ItemDtThreadId)
                ThreadDs(Me.ItemDtThreadId) = New DataSet
                ThreadIsLock(Me.ItemDtThreadId) = False
                Me.ItemDtThreadId = ""
                Call DealGridList(tmpDs)
            End If
        End If
        If Len(Me.ItemDtThreadId) = 0 Then
            Me.Timer1.Enabled = False
            Me.picProgress.Visible = False
        End If
    End Sub

    Private Sub GV_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.CellContentClick

    End Sub
End Class
