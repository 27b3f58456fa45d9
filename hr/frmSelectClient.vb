' Lets the user search clients joined to their areas and pick one. GetGridViewList claims a free
' slot in the shared ThreadIsBegin, ThreadDs and ThreadIsLock tables, then starts a worker thread
' that runs the query. ProcessCompleteGetDataset clears the slot's busy flag. Timer1_Tick polls
' for that flag, binds ThreadDs to the grid and frees the slot. SelectValue copies the chosen row
' into a one-row DataSet in pub_tmpDs and closes the form, where the caller can read it.
Imports System.Data
Imports System.Data.OleDb
Public Class frmSelectClient
    ''' <summary>
    ''' Select list passed as m_SQLStr. Its column order fixes the grid column indexes used by
    ''' SetGridViewList and SelectValue, after the key column at index 0.
    ''' </summary>
    Dim ViewSQLStr As String = ""
    Dim AlignArr() As String
    Dim WidthArr() As String
    Dim FieldArr() As String
    Dim IDName As String
    ''' <summary>
    ''' True means the next SetGridViewList applies widths, alignment and read-only flags. It is
    ''' cleared after the first styling, so later refreshes leave the column layout alone.
    ''' </summary>
    Dim IsReset As Boolean = True

    ''' <summary>
    ''' Id of the slot whose load is pending. An empty value means nothing is pending, and
    ''' Timer1_Tick then does nothing.
    ''' </summary>
    Dim DsThreadId As String = ""
    Dim isReady As Boolean = False
    Dim mUserId As String = pub_UserName
    Dim mPassword As String = pub_Password

    ''' <summary>
    ''' Set by GV_CellEnter and read by SelectValue. It starts at 0, so with no cell entered the
    ''' first row is used.
    ''' </summary>
    Dim CurrentRowIndex As Integer
    Dim CurrentColIndex As Integer
    Private Sub frmSelectClient_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '装载显示界面
        pub_tmpDs = New DataSet
        IDName = "A.seqid"
        Call GetDefaultView()
    End Sub

    Private Sub frmSelectClient_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed

    End Sub
    Private Sub GetDefaultView()
        '获得缺省视图
        Try
            ViewSQLStr = "row_number() over(order by A.areacode,A.code,A.seqid) as '序号',A.code as '客户编号',A.shortname as '客户名称', A.contact as '联系人',A.tel as '联系电话',A.coname as '公司名称',B.area as '所属区域', A.business as '所属业务员',A.dirbusiness as '直属业务员',A.address as '地址'"
            ' ReDim(10) gives indexes 0 to 10, eleven entries that match the hidden key column
            ' plus the ten columns in ViewSQLStr.
            ReDim FieldArr(10)
            FieldArr(0) = IDName
            FieldArr(1) = "row_number"
            FieldArr(2) = "A.code"
            FieldArr(3) = "A.shortname"
            FieldArr(4) = "A.contact"
            FieldArr(5) = "A.tel"
            FieldArr(6) = "B.coname"
            FieldArr(7) = "B.area"
            FieldArr(8) = "B.businname"
            FieldArr(9) = "B.dirbusinname"
            FieldArr(10) = "B.address"

            ReDim AlignArr(10)
            AlignArr(0) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(1) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(2) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(3) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(4) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(5) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(6) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(7) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(8) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(9) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(10) = DataGridViewContentAlignment.MiddleLeft

            ReDim WidthArr(10)
            WidthArr(0) = 5
            WidthArr(1) = 60
            WidthArr(2) = 90
            WidthArr(3) = 90
            WidthArr(4) = 90
            WidthArr(5) = 90
            WidthArr(6) = 150
            WidthArr(7) = 60
            WidthArr(8) = 80
            WidthArr(9) = 80
            WidthArr(10) = 150

            ' Makes the first result of this view apply the arrays above to the grid.
            IsReset = True
            Call GetGridViewList()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Call GetGridViewList()
    End Sub
    Private Sub GetGridViewList()
        '获取显示列表
        Dim mclsCommon As New clsCommon
        Dim ThreadId As String
        Dim Ds As DataSet

        Dim whereStr As String
        Dim orderKey As String
        Dim tbNameStr As String

        ' Hands back any slot held by an earlier load before claiming a new one, and keeps the
        ' returned value in DsThreadId.
        DsThreadId = mclsCommon.ReleaseThreadLine(DsThreadId)

        ThreadId = mclsCommon.GetEmptyThreadLine

        ' An empty id means no free slot, so the user is told and no query starts.
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", vbInformation + vbOKOnly, "信息提示")
            Exit Sub
        End If

        tbNameStr = "client as A,area as B"
        orderKey = "A.areacode,A.code,A.seqid"
        whereStr = GetWhereStr()

        Ds = New DataSet

        Try
            Dim mclsCommonDataSet As New clsCommonDataSet
            With mclsCommonDataSet
                .m_tbNameStr = tbNameStr
                .m_IDName = IDName
                .m_whereStr = whereStr
                .m_orderKey = orderKey
                .m_SQLStr = ViewSQLStr
                .m_ThreadId = ThreadId

                ' DsThreadId and the completion handler are set before Start, so a fast worker
                ' cannot finish before either is in place.
                Dim t As New System.Threading.Thread(New System.Threading.ThreadStart(AddressOf .ProcessGetSQLDatasetWithIDname))

                DsThreadId = ThreadId
                AddHandler .ProcessComplete_GetSQLDataSetWithIDName, AddressOf ProcessCompleteGetDataset
                t.Start()
                ' The grid is filled in Timer1_Tick, not in the completion event, which only
                ' clears the busy flag.
                Timer1.Enabled = True
                picProgress.Visible = True
            End With

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try

    End Sub
    ''' <summary>
    ''' Clearing ThreadIsBegin is the signal Timer1_Tick waits for. A result other than "OK" is
    ''' shown, but the tick still binds whatever ThreadDs holds.
    ''' </summary>
    Private Sub ProcessCompleteGetDataset(ByVal ProcessResult As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False

        If Not ProcessResult.ToString = "OK" Then
            MsgBox(ProcessResult.ToString)
        End If

    End Sub
    Private Sub SetGridViewList(ByVal Ds As DataSet)
        '设置显示数据
        Try

            ' Column 0 holds the key. It is hidden and read-only here, but SelectValue still reads
            ' it as seqid.
            GV.DataSource = Ds.Tables(0)

            GV.Columns(0).ReadOnly = True
            GV.Columns(0).Visible = False

            If IsReset = True Then
                IsReset = False
                Dim idx As Integer
                ' The loop runs over all eleven entries, so a result with fewer columns throws,
                ' and the error is shown by the Catch.
                For idx = 0 To AlignArr.Length - 1
                    GV.Columns(idx).DefaultCellStyle.Alignment() = AlignArr(idx)
                    GV.Columns(idx).Width = WidthArr(idx)

                    ' Among the current FieldArr entries, only index 0 ("A.seqid") matches this
                    ' list.
                    If UCase(FieldArr(idx)) = "A.SEQID" Or UCase(FieldArr(idx)) = "A.WORKNO" Or _
                    UCase(FieldArr(idx)) = "A.NAME" Or UCase(FieldArr(idx)) = "B.DEPT" Or _
                    UCase(FieldArr(idx)) = "A.ENTERDATE" Then
                        GV.Columns(idx).ReadOnly = True
                    End If
                Next idx
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Ds.Dispose()
        Ds = Nothing

    End Sub
    ''' <summary>
    ''' Always starts with the join condition. For input O'Neil the result is "A.areacode=B.code
    ''' and (A.code like '%O''Neil%' or A.shortname like '%O''Neil%' or A.coname like '%O''Neil%')".
    ''' </summary>
    Public Function GetWhereStr() As String
        Dim findStr As String

        '获取SQL语句

        GetWhereStr = "A.areacode=B.code "
        If Len(txtFind.Text) > 0 Then
            ' Doubling single quotes keeps the typed text inside the SQL string literal.
            findStr = "%" + Replace(txtFind.Text, "'", "''") + "%"

            If Len(GetWhereStr) > 0 Then
                GetWhereStr = GetWhereStr + " and "
            End If

            GetWhereStr = GetWhereStr + "(A.code like '" + findStr + "' or A.shortname like '" + findStr + "' or A.coname like '" + findStr + "')"

        End If

    End Function
    Private Sub GV_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.CellEnter
        Try
            CurrentRowIndex = e.RowIndex
            CurrentColIndex = e.ColumnIndex
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub
    Private Sub GV_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.CellDoubleClick
        ' Row index -1 is the header row, so double-clicking it selects nothing.
        If e.RowIndex < 0 Then Exit Sub
        Call SelectValue()
    End Sub
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        Call SelectValue()
    End Sub
    ''' <summary>
    ''' Builds table "con" from the current grid row. Cells 0, 2, 3, 6, 5 and 10 fill seqid, code,
    ''' shortname, coname, tel and address. If the row index is out of range, for example in an
    ''' empty grid, the error is shown and the form stays open.
    ''' </summary>
    Private Sub SelectValue()
        '将选列的目标行记录、主键、显示内容赋值

        Dim Ds As DataSet
        Dim dtb As DataTable
        Dim dtc As DataColumn
        Dim dtr As DataRow

        Try
            Ds = New DataSet
            dtb = Ds.Tables.Add("con")

            dtc = New DataColumn("seqid", GetType(String))
            dtb.Columns.Add(dtc)

            dtc = New DataColumn("code", GetType(String))
            dtb.Columns.Add(dtc)

            dtc = New DataColumn("shortname", GetType(String))
            dtb.Columns.Add(dtc)

            dtc = New DataColumn("coname", GetType(String))
            dtb.Columns.Add(dtc)

            dtc = New DataColumn("tel", GetType(String))
            dtb.Columns.Add(dtc)

            dtc = New DataColumn("address", GetType(String))
            dtb.Columns.Add(dtc)

            dtr = dtb.NewRow
            dtr(0) = GV.Rows(CurrentRowIndex).Cells(0).Value
            dtr(1) = GV.Rows(CurrentRowIndex).Cells(2).Value
            dtr(2) = GV.Rows(CurrentRowIndex).Cells(3).Value
            dtr(3) = GV.Rows(CurrentRowIndex).Cells(6).Value
            dtr(4) = GV.Rows(CurrentRowIndex).Cells(5).Value
            dtr(5) = GV.Rows(CurrentRowIndex).Cells(10).Value
            dtb.Rows.Add(dtr)

            ' pub_tmpDs is replaced only after the row is complete, so a failure above leaves the
            ' earlier value.
            pub_tmpDs = Ds
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        '定时查看队列情况获得字典结果集
        If Len(DsThreadId) > 0 Then
            picProgress.Visible = True
            ' The timer stops before binding, so a later tick cannot bind the same slot twice.
            If ThreadIsBegin(DsThreadId) = False Then
                Timer1.Enabled = False
                SetGridViewList(ThreadDs(DsThreadId))

                ' The slot gets a fresh DataSet and is unlocked for reuse. DsThreadId is then
                ' cleared so the tick goes idle until the next load.
                ThreadDs(DsThreadId) = New DataSet
                ThreadIsLock(DsThreadId) = False
                DsThreadId = ""
                picProgress.Visible = False
            End If
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
