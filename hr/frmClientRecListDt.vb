''' <summary>
''' Shows the detail lines of one client receivable ticket in a grid, with the ticket number, short
''' name and totals for quantity and amount. On load it checks the user's "accrec" rights, builds
''' the select list and the per-column layout arrays, and reads the header row. It then starts a
''' background query on a slot taken from a shared thread pool. Timer1 polls the shared
''' ThreadIsBegin flag for that slot; once it is cleared, the timer takes the slot's DataSet from
''' ThreadDs, frees the slot and binds the data to the grid, and the totals are summed afterwards.
''' The record id arrives through pub_tmpId, which is cleared once it has been read.
''' </summary>
Public Class frmClientRecListDt

    ''' <summary>
    ''' FieldArr, AlignArr and WidthArr are parallel arrays indexed by grid column, in the same
    ''' order as the select list in ViewSQLStr; CellFormatting uses the names in FieldArr to decide
    ''' how to round each column.
    ''' </summary>
    Private ViewSQLStr As String = "", tmpDs As New DataSet, RightStr As String = "", FieldArr() As String
    Private AlignArr() As String, WidthArr() As String
    ''' <summary>
    ''' IsReset makes the column layout apply only on the first bind after a view is set.
    ''' ItemDtThreadId holds the pool slot of the pending query and is empty when no query is
    ''' pending.
    ''' </summary>
    Private IsReset As Boolean = True, IsReady As Boolean = False, ItemDtThreadId As String = ""
    Private mUserId As String = pub_UserName, mPassword As String = pub_Password, DatePos As Integer = 1
    '***********************************************************************
    '* Name:frmClientRecListDt_Load                                        *
    '* Parameter:                                                          *
    '*        ByVal sender As System.Object                                *
    '*        ByVal e As System.EventArgs                                  *
    '* Returns:                                                            *
    '* Description:窗体加载                                                *
    '* Node:                                                               *
    '***********************************************************************
    Private Sub frmClientRecListDt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '检查登录人对功能的访问权限
        Dim aUserObj As New clsLoginChecking, mlistid As String = ""
        ' An empty rights string means no access, so the form disposes itself before any data is
        ' loaded.
        RightStr = aUserObj.GetUserRight("accrec", True)
        If Len(RightStr) = 0 Then
            Me.Dispose()
            Exit Sub
        End If
        aUserObj = Nothing
        '设置定制工具栏
        GetDefaultView()
        IsReady = True
        '加载数据
        mlistid = ""
        ' pub_tmpId is a one-shot hand-off from the caller; clearing it stops a later opening from
        ' picking up the same id.
        mlistid = pub_tmpId
        pub_tmpId = ""
        ' GetheadValue fills the labels synchronously, while GetGridList only starts the query and
        ' returns; the grid is filled later by Timer1_Tick.
        GetheadValue(mlistid)
        GetGridList(mlistid)
    End Sub

    '***********************************************************************
    '* Name:GetDefaultView                                                 *
    '* Parameter:窗体加载时的默认显示的列的定义                            *
    '*                                                                     *
    '* Returns:                                                            *
    '* Description:                                                        *
    '* Node:                                                               *
    '***********************************************************************
    Private Sub GetDefaultView()
        Try
            '设置定制工具栏
            ViewSQLStr = "B.seqid,B.seq as '序', B.itemno as '商品编号', B.descn as '商品名称', B.totqty as '数量', B.unit as '单位', B.amount as '金额' "
            ' ReDim with an upper bound of 6 gives seven entries, one for each selected column.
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
            WidthArr(0) = 5
            WidthArr(1) = 40
            WidthArr(2) = 100
            WidthArr(3) = 340
            WidthArr(4) = 80
            WidthArr(5) = 55
            WidthArr(6) = 80

            ' Clearing DataSource and setting IsReset makes the next DealGridList reapply widths
            ' and alignments.
            IsReset = True
            GV.DataSource = Nothing
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub GetheadValue(ByVal mSeqid As String)
        Try
            Dim aObj As New clsCommon, mDs As New DataSet
            ' Single quotes in the id are doubled so it can sit inside the quoted where text; for
            ' example, a'b becomes a''b.
            mDs = aObj.GetCustomerDs2("accclient", "ticketno,shortname", "seqid='" & Replace(mSeqid & "", "'", "''") & "'")
            If mDs.Tables.Count > 0 Then
                ' When no header row matches, the labels keep whatever text they already had.
                If mDs.Tables(0).Rows.Count > 0 Then
                    lblTicketNo.Text = mDs.Tables(0).Rows(0)("ticketno") & ""
                    lblShortName.Text = mDs.Tables(0).Rows(0)("shortname") & ""
                End If
            End If
            mDs = Nothing : aObj = Nothing
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    '**********************************************************************
    '* Name: GetGridList
    '* inPut Parameter: 
    '* output Parameter: 
    '* Description: 加载账单明细数据集
    '* Node:
    '***********************************************************************
    Private Sub GetGridList(ByVal mSeqId As String)
        Dim aObj As New clsCommon
        ' Any slot still held from an earlier load is released before a new one is claimed, so one
        ' form never holds two slots.
        ItemDtThreadId = aObj.ReleaseThreadLine(ItemDtThreadId)
        '启动进程加载
        Dim fld As String = "", tbname As String, mThreadID As String
        Dim where_clause As String = ""
        '从共享池中获取一个空线程
        mThreadID = aObj.GetEmptyThreadLine()
        ' An empty id means every slot in the pool is busy, so nothing is loaded.
        If Len(mThreadID) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", vbInformation, "信息提示")
            Exit Sub
        End If
        aObj = Nothing

        tbname = "accclient as A,accclient_s as B"
        ' Detail rows are joined to their header by ticket number and limited to the header with
        ' the given seqid; they are ordered by B.seq.
        where_clause = "A.ticketno=B.ticketno and A.seqid='" & Replace(mSeqId & "", "'", "''") & "'"
        fld = "B.seq"

        Dim ds As New DataSet
        Try
            Dim mySQLDs As New clsCommonDataSet
            mySQLDs.m_tbNameStr = tbname
            mySQLDs.m_whereStr = where_clause
            mySQLDs.m_SQLStr = ViewSQLStr
            mySQLDs.m_orderKey = fld
            mySQLDs.m_ThreadID = mThreadID

            ' The worker does not hand back a result directly. It leaves its DataSet in the shared
            ' ThreadDs entry for mThreadID, where Timer1_Tick picks it up.
            Dim aThread As New System.Threading.Thread(AddressOf mySQLDs.ProcessGetSQLDataset)
            ItemDtThreadId = mThreadID
            ' The completion handler is attached before Start so that a fast worker cannot finish
            ' before anyone is listening.
            AddHandler mySQLDs.ProcessComplete_GetSQLDataSet, AddressOf ProcessCompleteGridList
            aThread.Start()
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, vbQuestion, "信息提示")
        End Try

    End Sub

    '***********************************************************************
    '* Name:ProcessCompleteGridList                                        *
    '* Parameter:                                                          *
    '*        ByVal strMsg As String                                       *
    '*        ByVal ThreadId As Integer                                    *
    '* Returns:                                                            *
    '* Description:                                                        *
    '* Node:                                                               *
    '***********************************************************************
    Private Sub ProcessCompleteGridList(ByVal strMsg As String, ByVal ThreadId As Integer)
        ' Clearing the slot's begin flag is the signal Timer1_Tick waits for. Only a message other
        ' than "OK" is shown to the user.
        ThreadIsBegin(ThreadId) = False
        If Not (strMsg.ToString = "OK") Then
            MsgBox(strMsg.ToString)
        End If
    End Sub

    '***********************************************************************
    '* Name:DealGridList                                                 *
    '* Parameter:                                                          *
    '*        ByVal ds As DataSet                                          *
    '* Returns:                                                            *
    '* Description:处理DataSet                                             *
    '* Node:                                                               *
    '***********************************************************************
    Private Sub DealGridList(ByVal ds As DataSet)
        If ds.Tables.Count > 0 Then
            Me.GV.DataSource = ds.Tables(0)
            GV.AllowUserToAddRows = False
            gv.Columns(0).Visible = False   'seqid
            ' If the second character of the rights string is "0", the whole grid is made
            ' read-only.
            If Mid(RightStr, 2, 1) = 0 Then
                GV.ReadOnly = True
            End If

            '设置栏目的显示(类型，大小等)
            If IsReset Then
                IsReset = False
                Dim i As Integer
                ' The loop runs over AlignArr's length, so the grid must have at least seven
                ' columns. Column 1 (seq) is left editable and the others are locked.
                For i = 0 To AlignArr.Length - 1
                    GV.Columns(i).DefaultCellStyle.Alignment = AlignArr(i)
                    GV.Columns(i).Width = WidthArr(i)
                    If i <> 1 Then
                        GV.Columns(i).ReadOnly = True
                    End If
                Next
            End If
        Else
            MsgBox("无法返回数据表信息", vbQuestion, "信息提示")
        End If
        ds = Nothing
        '统计合计金额
        SumAmount()
    End Sub

    ''' <summary>
    ''' Val turns blank or non-numeric cells into 0, so rows with quantities 2 and 3.5 give a total
    ''' of 5.5. With no rows, the total boxes keep their previous text.
    ''' </summary>
    Private Sub SumAmount()
        Dim I As Integer = 0, K As Integer = 0
        Dim tmpTotQty As Double = 0, tmpTotAmount As Double = 0
        Try
            tmpTotQty = 0 : tmpTotAmount = 0
            K = Me.GV.Rows.Count - 1 : I = 0
            If K >= 0 Then
                For I = 0 To K
                    tmpTotQty = tmpTotQty + Val(Me.GV.Rows(I).Cells(4).Value & "")
                    tmpTotAmount = tmpTotAmount + Val(Me.GV.Rows(I).Cells(6).Value & "")
                Next
                txtTotQty.Text = tmpTotQty
                txtTotAmount.Text = tmpTotAmount
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Numeric zeros are shown as blank. Values in columns whose field name ends in QTY are rounded
    ''' to pub_DotLen decimals, and those ending in AMOUNT to pub_AmtDotLen; for example, 12.3456
    ''' with 2 decimals shows as 12.35. Any exception is swallowed, so the cell keeps its
    ''' unformatted value.
    ''' </summary>
    Private Sub GV_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles GV.CellFormatting
        Dim K As Integer = e.ColumnIndex, mAmt_DotLen As Integer, mTotQty_DotLen As Integer, mPrice_DotLen As Integer, tmpValue As String
        mTotQty_DotLen = pub_DotLen : mAmt_DotLen = pub_AmtDotLen : mPrice_DotLen = pub_PriceDotLen
        Try
            tmpValue = e.Value & ""
            If IsNumeric(tmpValue) Then
                If Val(tmpValue) = 0 Then
                    e.Value = ""
                Else
                    ' The match uses FieldArr, not the column header, so "B.qty" at index 4 and
                    ' "B.amount" at index 6 are the columns that get rounded.
                    If Microsoft.VisualBasic.Right(UCase(FieldArr(K)), 3) = "QTY" Then
                        e.Value = Math.Round(e.Value, mTotQty_DotLen)
                    End If
                    If Microsoft.VisualBasic.Right(UCase(FieldArr(K)), 6) = "AMOUNT" Then
                        e.Value = Math.Round(e.Value, mAmt_DotLen)
                    End If
                End If
            End If
        Catch Excp As Exception
        End Try
    End Sub
    '**********************************************************************
    '* Name: btnClose_Click
    '* inPut Parameter: 
    '* output Parameter: 
    '* Description: 关闭
    '* Node:
    '***********************************************************************
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Dim clsCommonObj As New clsCommon
        ' The slot is released on close so a query still in progress does not keep it claimed
        ' after the form is gone.
        ItemDtThreadId = clsCommonObj.ReleaseThreadLine(ItemDtThreadId)
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' With no pending slot id, each tick does nothing, though the timer keeps running.
        If Len(ItemDtThreadId) > 0 Then
            picProgress.Visible = True
            If ThreadIsBegin(ItemDtThreadId) = False Then
                ' The result is taken and the slot gets a fresh empty DataSet and is unlocked. The
                ' id is cleared before binding so later ticks cannot process the same result
                ' twice.
                Me.tmpDs = ThreadDs(ItemDtThreadId)
                ThreadDs(ItemDtThreadId) = New DataSet
                ThreadIsLock(ItemDtThreadId) = False
                ItemDtThreadId = ""
                DealGridList(Me.tmpDs)
                Timer1.Enabled = False
                picProgress.Visible = False
            End If
        End If
    End Sub

    Private Sub GV_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.CellContentClick

    End Sub
End Class
