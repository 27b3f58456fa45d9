' A picker dialog that loads accounting summary lines joined to their account types, shows them in
' a grid, and returns the chosen row to its caller through pub_tmpDs. Loading runs on a background
' thread whose result slot is keyed by a thread-line id; Timer1 polls the shared ThreadIsBegin
' flag for that id and then binds the finished DataSet. On load, GetDefaultView must run before
' GetGridViewList, because the query text and column layout arrays it fills are read by the loader
' and by SetGridViewList.
Imports System.Data
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.Threading


Public Class frmSelectSummary
    Dim ViewSQLStr As String = ""
    ''' <summary>
    ''' The alignment, width and field arrays are parallel: entry i describes grid column i, with
    ''' index 0 being the hidden ID and index 1 the row-number column.
    ''' </summary>
    Dim AlignArr() As String
    Dim WidthArr() As String
    Dim FieldArr() As String
    Dim IDName As String
    ''' <summary>
    ''' While True, the next bind applies the widths, alignments and read-only flags;
    ''' SetGridViewList clears it after the first bind, so a refresh keeps the user's column sizes.
    ''' </summary>
    Dim IsReset As Boolean = True
    ''' <summary>
    ''' Holds the thread-line id of the load in progress; it is empty when no load is pending, and
    ''' Timer1 does nothing while it is empty.
    ''' </summary>
    Dim DsThreadId As String = ""
    Dim isReady As Boolean = False
    Dim mUserId As String = pub_UserName
    Dim mPassword As String = pub_Password
    Dim CurrentRowIndex As Integer
    Dim CurrentColIndex As Integer

    Private Sub frmSelectSummary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The DataSet is reset so that a caller reading it after a plain close finds no selected
        ' row.
        pub_tmpDs = New DataSet
        IDName = "A.seqid"
        Call GetDefaultView()
        Call GetGridViewList()
    End Sub

    Private Sub frmSelectSummary_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
    End Sub

    Private Sub GetDefaultView()
        Try
            '默认字段为视图所有字段
            ViewSQLStr = "row_number() over(order by A.acctypecode,A.summid) as 序号,A.summary as 摘要内容,A.acctypecode as 编号,B.typeid+'-'+B.type as 会计科目"
            '-------------预定义所有字段－－－
            ReDim FieldArr(4)
            FieldArr(0) = IDName
            FieldArr(1) = "row_number"
            FieldArr(2) = "A.summary"
            FieldArr(3) = "A.acctypecode"
            FieldArr(4) = "B.type"
            '--------------------------------------------
            ReDim AlignArr(4)
            ' These enum values are stored as strings, and the VB conversion turns them back into
            ' alignments when they are applied in SetGridViewList.
            AlignArr(0) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(1) = DataGridViewContentAlignment.MiddleCenter
            AlignArr(2) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(3) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(4) = DataGridViewContentAlignment.MiddleLeft
            '--------------------------------------------
            ReDim WidthArr(4)
            WidthArr(0) = 5
            WidthArr(1) = 60
            WidthArr(2) = 280
            WidthArr(3) = 10
            WidthArr(4) = 150
            '-----------------------------
            IsReset = True  'Datagridview 要重新设置大小及排列
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Call GetGridViewList()
    End Sub

    Private Sub GetGridViewList()
        Dim ds As DataSet
        Dim cls As New clsCommon
        Dim SortKey As String = ""
        Dim tbName As String = ""
        Dim ValueStr As String = ""
        Dim thId As String = ""

        ' Releases the line held by the previous load, if any, before a new one is claimed; an
        ' empty id back from GetEmptyThreadLine means every line is in use.
        DsThreadId = cls.ReleaseThreadLine(DsThreadId) '如果已完成数据加载，则释放线程
        thId = cls.GetEmptyThreadLine
        If Len(thId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        tbName = "summary as A,acctype as B"
        SortKey = "A.acctypecode,B.code"

        ValueStr = GetWhereStr()
        '-------------------------取数据------------------------------------
        ds = New DataSet
        Try
            Dim ClsDs As New clsCommonDataSet
            ClsDs.m_tbNameStr = tbName
            ClsDs.m_IDName = IDName
            ClsDs.m_whereStr = ValueStr
            ClsDs.m_orderKey = SortKey
            ClsDs.m_SQLStr = ViewSQLStr
            ClsDs.m_ThreadId = thId
            Dim GetDataThread As New System.Threading.Thread(AddressOf ClsDs.ProcessGetSQLDatasetWithIDname)
            '记录后台线程ID:
            DsThreadId = thId
            AddHandler ClsDs.ProcessComplete_GetSQLDataSetWithIDName, AddressOf ProcessCompleteGetDataset
            GetDataThread.Start()
            Timer1.Enabled = True
            picProgress.Visible = True
        Catch ex As Exception
            MsgBox(ex.ToString(), MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    Private Sub ProcessCompleteGetDataset(ByVal iResponse As String, ByVal ThreadId As Integer)
        ' Clearing this flag is the signal that Timer1_Tick waits for before it reads the result.
        ThreadIsBegin(ThreadId) = False
        If iResponse.ToString <> "OK" Then
            MsgBox(iResponse.ToString)
        End If
    End Sub

    Private Sub SetGridViewList(ByVal Ds As DataSet)
        Dim i As Integer
        Try
            GV.DataSource = Ds.Tables(0)
            GV.Columns(0).ReadOnly = True       'ID字段固定为只读
            GV.Columns(0).Visible = False       'ID字段为隐藏
            '----第一次加载时设定每个字段列的宽度及对齐方式------
            If IsReset = True Then
                IsReset = False
                Dim ColCnt As Integer = AlignArr.Length - 1
                For i = 0 To ColCnt
                    GV.Columns(i).DefaultCellStyle.Alignment = AlignArr(i)
                    GV.Columns(i).Width = WidthArr(i)
                    If i = 3 Then GV.Columns(i).Visible = False
                    '-------------设定只读字段---------
                    If (UCase(FieldArr(i)) = "A.SEQID") Or _
                       (UCase(FieldArr(i)) = "A.SUMMARY") Or _
                       (UCase(FieldArr(i)) = "B.TYPE") Then
                        GV.Columns(i).ReadOnly = True
                    End If
                Next i
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Ds.Dispose()
        Ds = Nothing
    End Sub

    Function GetWhereStr() As String
        ' The join condition is always present, so the search filter is always appended with " and
        ' ".
        Dim WhereSTR As String = "A.acctypecode=B.code "
        If Len(txtFind.Text) > 0 Then
            If Len(WhereSTR) > 0 Then WhereSTR = WhereSTR & " and "
            ' Quotes are doubled and the match is exact, not LIKE; for example O'Neil gives
            ' "(A.summary='O''Neil' or B.type='O''Neil')".
            Dim FindText As String = txtFind.Text.Replace("'", "''")
            WhereSTR = WhereSTR & "(A.summary='" & FindText & "' or B.type='" & FindText & "')"
        End If
        Return WhereSTR
    End Function


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Len(DsThreadId) > 0 Then
            picProgress.Visible = True
            ' After the data is bound, the slot gets a fresh DataSet and its lock is released, and
            ' the id is cleared so that later ticks and the next refresh see no pending load.
            If mdlPublic.ThreadIsBegin(DsThreadId) = False Then
                Timer1.Enabled = False
                Call SetGridViewList(mdlPublic.ThreadDs(DsThreadId))
                mdlPublic.ThreadDs(DsThreadId) = New DataSet
                mdlPublic.ThreadIsLock(DsThreadId) = False
                DsThreadId = ""
                picProgress.Visible = False
            End If
        End If
    End Sub

    Private Sub GV_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.CellEnter
        Try
            CurrentRowIndex = e.RowIndex
            CurrentColIndex = e.ColumnIndex
        Catch ex As Exception
            MsgBox(ex.ToString(), MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    Private Sub GV_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.CellDoubleClick
        ' A negative row index is a header double-click, which selects nothing.
        If e.RowIndex < 0 Then Exit Sub
        SelectValue()
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        Call SelectValue()
    End Sub

    Private Sub SelectValue()
        Try

            Dim ds1 As New DataSet
            Dim dt As DataTable
            Dim dc As DataColumn
            Dim dr As DataRow
            dt = ds1.Tables.Add("con")
            '添加字段到表
            dc = New DataColumn("seqid", GetType(String))
            dt.Columns.Add(dc)
            dc = New DataColumn("summary", GetType(String))
            dt.Columns.Add(dc)
            dc = New DataColumn("acctypecode", GetType(String))
            dt.Columns.Add(dc)
            dc = New DataColumn("type", GetType(String))
            dt.Columns.Add(dc)
            dr = dt.NewRow
            ' Grid cell 1 holds the row number, so it is skipped; cells 0, 2, 3 and 4 map to
            ' seqid, summary, acctypecode and the combined type text.
            dr(0) = GV.Rows(CurrentRowIndex).Cells(0).Value
            dr(1) = GV.Rows(CurrentRowIndex).Cells(2).Value
            dr(2) = GV.Rows(CurrentRowIndex).Cells(3).Value
            dr(3) = GV.Rows(CurrentRowIndex).Cells(4).Value
            dt.Rows.Add(dr)
            '把数据集赋值给公用变量
            pub_tmpDs = ds1
            ' Closing ends the dialog. The caller reads the single row from table "con" in
            ' pub_tmpDs.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class
