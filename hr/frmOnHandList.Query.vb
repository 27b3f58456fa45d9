' Implements an on-hand stock query form: it pages through stock rows joined with item, warehouse
' and category, and for the chosen row it lists that stock's in and out movements on three tabs.
' Each query runs on a worker thread that holds a slot from clsCommon, and the slot id is kept in
' a form field (PageCountThreadId, OnhandThreadId or InOutThreadId). ProcessCompleteGetData only
' marks the slot finished, so Timer1_Tick, on the form's thread, takes the slot's DataSet, frees
' the slot and passes the data to DealPageCount, DealGridList or DealInOutListDt. A search first
' counts the matching rows, and DealPageCount then asks for page 1. Grid layout lives in FieldArr,
' AlignArr and WidthArr, which the built-in view or a saved view fills; DealGridList applies them
' on the next load while IsReset is set.
Imports System.Threading

Partial Public Class frmOnHandList
    Inherits System.Windows.Forms.Form

    Private Sub frmOnHandList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim clsLogin As New clsLoginChecking
        RightStr = clsLogin.GetUserRight("strinout", True)
        ' With no right string for strinout the form disposes itself before any list is filled or
        ' any query starts.
        If Len(RightStr) = 0 Then
            Me.Dispose()
            Exit Sub
        End If
        clsLogin = Nothing
        ' An empty warehouse box means every warehouse.
        Dim clsTree As New clsProcessTree
        clsTree.AssignComBomList("wrh", "wrh as descn", "", "seq", txtStrId, "")
        clsTree = Nothing
        ' The first entry of each list is preselected. 所有库存 makes GetWhereStr add no stock filter,
        ' and any date type other than 录入日期 makes GetInOutList filter on A.formdate.
        txtOnHandType.Items.AddRange(New Object() {"所有库存", "有库存", "零库存", "负库存"})
        txtOnHandType.Text = "所有库存"
        txtInvType.Items.Add("产品分类")
        txtInvType.Text = "产品分类"
        txtDateType.Items.AddRange(New Object() {"单据日期", "录入日期"})
        txtDateType.Text = "单据日期"

        ' The built-in layout is set first so the grid has columns when the user has no default
        ' saved view. getDefaultCustView may then switch views and start a page load. GetPageCount
        ' then counts and loads page 1, and GetGridList frees the earlier page query's slot before
        ' it takes a new one.
        GetDefaultView()
        CustViewName = dftCustViewName
        OldCustViewName = dftCustViewName
        txtCustView.Items.Add(CustViewName)
        txtCustView.Text = CustViewName
        IsReady = True
        IniReportList("stronhand")
        getDefaultCustView("stronhand")
        GetPageCount()
    End Sub

    Private Sub GetDefaultView()
        ' Columns 0 to 2 are the seqid, the selection box and the row number that the page query puts
        ' first; GV_RowEnter reads the item (3, 4) and the warehouse (7).
        ViewSQLStr = "B.itemno as '产品编号',B.descn as '产品名称',B.norm as '规格',A.unit as '单位',C.wrh as '仓库',A.recqty as '库存数量',A.strloc as '卡位',D.type as '产品类别'"
        ' FieldArr has one entry per grid column, so index 8 (A.recqty) is the quantity column
        ' that the "qty" suffix test in the CellFormatting handlers looks for.
        FieldArr = Split("A.seqid,selitem,seq,B.itemno,B.descn,B.norm,A.unit,C.wrh,A.recqty,A.strloc,D.type", ",")
        ' These are DataGridViewContentAlignment values: 16 is MiddleLeft, 32 MiddleCenter and 64
        ' MiddleRight, so the stock quantity is right-aligned.
        AlignArr = Split("16,32,32,16,16,16,32,16,64,16,16", ",")
        WidthArr = Split("50,40,40,100,150,100,55,90,90,80,90", ",")
        ' IsReset makes DealGridList apply these arrays to the columns after the next load;
        ' clearing the DataSource drops the old columns first.
        IsReset = True
        GV.DataSource = Nothing
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' An empty DataSet has no tables, so GetWhereStr and GetWhereDs fall back to the quick
        ' search boxes.
        CustWhereDs = New DataSet
        GetPageCount()
    End Sub
    Private Sub btnFindSwitch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindSwitch.Click
        panFind.Visible = True
    End Sub

    Private Sub GetPageCount()
        Dim clsCom As New clsCommon
        ' Freeing the slot of a count still running means only the newest count's result is taken
        ' by Timer1_Tick.
        PageCountThreadId = clsCom.ReleaseThreadLine(PageCountThreadId)
        Dim mThreadId As String = clsCom.GetEmptyThreadLine
        If Len(mThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "信息提示")
            Exit Sub
        End If
        clsCom = Nothing
        Try
            Dim clsThread As New clsCommonDataSet
            With clsThread
                .m_tbNameStr = "stronhand as A,inventory as B,wrh as C,invtype as D"
                .m_whereStr = GetWhereStr()
                .m_whereDs = GetWhereDs()
                .m_SQLStr = "count(*) as totrec"
                .m_orderKey = ""
                .m_ThreadId = mThreadId
            End With
            AddHandler clsThread.ProcessComplete_GetSQLDataSetWithCustWhereDs, AddressOf ProcessCompleteGetData
            Dim thread1 As New Thread(AddressOf clsThread.ProcessGetSQLDatasetWithCustWhereDs)
            ' The id is stored before the thread starts so Timer1_Tick knows which slot to poll.
            ' The same completion handler serves every query kind, because the stored id alone
            ' tells the timer what finished.
            PageCountThreadId = mThreadId
            thread1.Start()
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question + MsgBoxStyle.OkOnly, "信息提示")
        End Try
    End Sub
    ''' <summary>
    ''' The slot is only marked finished here; Timer1_Tick takes the result on the form's thread.
    ''' </summary>
    Private Sub ProcessCompleteGetData(ByVal e As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        ' Any result other than "OK" is shown as it stands, and the slot is still marked finished
        ' so the timer frees it.
        If e <> "OK" Then MsgBox(e)
    End Sub
    Private Sub DealPageCount(ByVal ds As DataSet)
        mTotRec = 0
        If ds.Tables.Count > 0 Then
            ' The count query returns one row with one column, totrec.
            mTotRec = ds.Tables(0).Rows(0).Item("totrec")
        Else
            MsgBox("出错啦！无法返回表!")
        End If
        ' A new count starts again at page 1; 26 records at 25 a page make 2 pages.
        mPage = 1
        ' The \ operator is integer division, so zero records give (0 + 25 - 1) \ 25 = 0 pages,
        ' and GetGridList still runs to bind an empty table.
        mPageCount = (mTotRec + mPageSize - 1) \ mPageSize
        GetPageStatus()
        GetGridList()
    End Sub
    Private Sub GetPageStatus()
        lblPage.Text = mPage & "页"
        txtGo.Text = mPage
        lblTotPage.Text = mPageCount & "页"
        lblTotRec.Text = mTotRec & "条记录"
        SetMenuStatus()
    End Sub

    Private Sub GetGridList()
        Dim clsCom As New clsCommon
        OnhandThreadId = clsCom.ReleaseThreadLine(OnhandThreadId)
        Dim mThreadId As String = clsCom.GetEmptyThreadLine
        If Len(mThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "信息提示")
            Exit Sub
        End If
        clsCom = Nothing
        ' The advanced search panel is hidden once its conditions are in use.
        If CustWhereDs.Tables.Count > 0 Then panFind.Visible = False
        ' ReadyChangeColumns stays False from here until DealGridList has bound the new page.
        ReadyChangeColumns = False
        Try
            Dim clsThread As New clsProcessPageSizeDataSet
            With clsThread
                .m_tbNameStr = "stronhand as A,inventory as B,wrh as C,invtype as D"
                .m_whereStr = GetWhereStr()
                .m_whereDs = GetWhereDs()
                .m_ViewSQLStr = ViewSQLStr
                ' Sorting by category and then item number gives each page a fixed place in the
                ' same result.
                .m_orderKey = "B.typecode,B.itemno"
                .m_Page = mPage.ToString
                .m_PageSize = mPageSize.ToString
                .m_ThreadId = mThreadId
            End With
            AddHandler clsThread.ProcessComplete_GetPageDataSet_SeqId, AddressOf ProcessCompleteGetData
            Dim thread1 As New Thread(AddressOf clsThread.ProcessGetPageDataset_SeqId)
            OnhandThreadId = mThreadId
            thread1.Start()
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question + MsgBoxStyle.OkOnly, "信息提示")
        End Try
    End Sub
    Private Sub DealGridList(ByVal ds As DataSet)
        If ds.Tables.Count > 0 Then
            GV.DataSource = ds.Tables(0)
            GV.AllowUserToAddRows = False
            ' Column 0 holds A.seqid, which GetInOutList later uses to find the stock row, so it
            ' is kept but hidden.
            GV.Columns(0).Visible = False
            ' Only the selection box (column 1) can be changed: it picks the rows for 设置卡位.
            If IsReset Then
                IsReset = False
                ' The loop runs over AlignArr, so each of the three arrays must have at least as
                ' many entries as AlignArr and the grid at least as many columns.
                For i As Integer = 0 To AlignArr.Length - 1
                    GV.Columns(i).DefaultCellStyle.Alignment = AlignArr(i)
                    GV.Columns(i).Width = WidthArr(i)
                    GV.Columns(i).ReadOnly = (i <> 1)
                Next
            End If
        Else
            MsgBox("无法返回数据表信息", MsgBoxStyle.Question + MsgBoxStyle.OkOnly, "信息提示")
        End If
        ds = Nothing
        ' Recording the view now shown lets txtCustView_SelectedIndexChanged skip reloading when
        ' the same view is picked again.
        OldCustViewName = CustViewName
        ReadyChangeColumns = True
        SetMenuStatus()
    End Sub

    Private Function GetWhereStr() As String
        ' These joins always apply: stock to item by item number and unit, to warehouse by strid,
        ' and to category by typecode.
        Dim mWhereStr As String = "A.itemno=B.itemno and A.unit=B.unit and A.strid=C.strid and B.typecode=D.code "
        ' Conditions from the advanced search replace the quick ones.
        If CustWhereDs.Tables.Count > 0 Then Return mWhereStr
        Select Case txtOnHandType.Text
            Case "有库存" : mWhereStr &= " and A.recqty>0"
            Case "零库存" : mWhereStr &= " and A.recqty=0"
            Case "负库存" : mWhereStr &= " and A.recqty<0"
        End Select
        Return mWhereStr
    End Function
    ''' <summary>
    ''' The conditions of the advanced search, else the quick ones that take a value (warehouse, category, find text).
    ''' </summary>
    Private Function GetWhereDs() As DataSet
        If CustWhereDs.Tables.Count > 0 Then Return CustWhereDs
        Dim c As New List(Of String)
        ' Each condition is a field, operator and value triple added to one flat list for
        ' ConditionDs; with every box empty the list is empty.
        If Len(txtStrId.Text) > 0 Then c.AddRange({"C.wrh", "=", txtStrId.Text})
        ' A category takes in its sub-categories: code "01" matches "0102".
        If Len(MTypeCode) > 0 Then c.AddRange({"B.typecode", "like", MTypeCode & "%"})
        ' Find text "abc" becomes the pattern "%abc%", a match anywhere in the text.
        If Len(txtFind.Text) > 0 Then c.AddRange({"A.itemno,B.descn,B.norm,B.barcode", "like", "%" & txtFind.Text & "%"})
        Return New clsCommon().ConditionDs(c.ToArray)
    End Function

    Private Sub TabControl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl.SelectedIndexChanged
        GetInOutList()
    End Sub
    Private Sub btnFindDt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindDt.Click
        ' Clearing all three flags makes each tab query again with the new dates, the current tab
        ' now and the others when they are next shown.
        isGetIn = False
        isGetOut = False
        isGetInOut = False
        GetInOutList()
    End Sub
    ''' <summary>
    ''' Loads the movements of the current on-hand row (its item, unit and warehouse) into the grid of
    ''' the tab shown, once per row and tab; the date boxes above the tabs narrow them.
    ''' </summary>
    Private Sub GetInOutList()
        tabID = TabControl.SelectedIndex
        ' A stock row with no seqid loads nothing, and the flags are left as they were.
        OldSeqId = mSeqId
        If Len(mSeqId) = 0 Then Exit Sub
        Dim mQtyStr As String
        ' Movements join to the stock row on item, unit and warehouse, and the B.seqid condition
        ' below narrows them to the chosen row.
        Dim mWhereStr As String = "A.itemno=B.itemno and A.unit=B.unit and A.strid=B.strid"
        Dim c As New List(Of String)({"B.seqid", "=", mSeqId})
        Select Case tabID
            Case 0
                ' Each flag is set before the query, so switching back to a tab already loaded
                ' does not query again.
                If isGetIn Then Exit Sub
                isGetIn = True
                mQtyStr = "A.inqty as '入库数量',convert(nvarchar(10),A.formdate,120) as '单据日期'"
                mWhereStr &= " and A.inqty<>0"
            Case 1
                If isGetOut Then Exit Sub
                isGetOut = True
                mQtyStr = "A.outqty as '出库数量',convert(nvarchar(10),A.formdate,120) as '单据日期'"
                mWhereStr &= " and A.outqty<>0"
            Case Else
                If isGetInOut Then Exit Sub
                isGetInOut = True
                ' The combined tab has no quantity filter, so it lists both kinds of movement.
                mQtyStr = "convert(nvarchar(10),A.formdate,120) as '单据日期',A.inqty as '入库数量',A.outqty as '出库数量'"
        End Select
        Dim mDateField As String = IIf(txtDateType.Text = "录入日期", "A.idate", "A.formdate")
        If IsDate(txtDateFm.Text) Then c.AddRange({mDateField, ">=", Format(CDate(txtDateFm.Text), "yyyy-MM-dd")})
        ' The upper bound is the day after the To date, taken with "<", so movements at any time
        ' on the To day itself are included.
        If IsDate(txtDateTo.Text) Then c.AddRange({mDateField, "<", Format(CDate(txtDateTo.Text).AddDays(1), "yyyy-MM-dd")})
        ' The quantity is column 3 of the 入库 and 出库 grids and columns 4 and 5 of the 入(出)库 grid,
        ' where SumInOutListAmount adds it up.
        DtAlignArr = Split(IIf(tabID = 2, "16,32,16,16,64,64,16,16,16", "16,32,16,64,16,16,16,16"), ",")
        DtWidthArr = Split(IIf(tabID = 2, "50,40,110,90,90,90,80,80,150", "50,40,110,90,90,80,80,150"), ",")

        Dim clsCom As New clsCommon
        InOutThreadId = clsCom.ReleaseThreadLine(InOutThreadId)
        Dim mThreadId As String = clsCom.GetEmptyThreadLine
        If Len(mThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "信息提示")
            Exit Sub
        End If
        clsCom = Nothing
        Try
            Dim clsThread As New clsCommonDataSet
            With clsThread
                .m_tbNameStr = "strinout as A,stronhand as B"
                .m_whereStr = mWhereStr
                .m_whereDs = New clsCommon().ConditionDs(c.ToArray)
                .m_orderKey = "A.formdate,A.seqid"
                ' 序号 is numbered in the same order as the rows are sorted, by date and then seqid.
                .m_SQLStr = "A.seqid,row_number() over(order by A.formdate,A.seqid) as '序号',A.formno as '单号'," & mQtyStr & ",A.formtype as '单据类型',A.username as '经手人',A.remk as '备注'"
                .m_ThreadId = mThreadId
            End With
            AddHandler clsThread.ProcessComplete_GetGroupSQLDataSetWithCustWhereDs, AddressOf ProcessCompleteGetData
            Dim thread1 As New Thread(AddressOf clsThread.ProcessGetGroupSQLDatasetWithCustWhereDs)
            InOutThreadId = mThreadId
            thread1.Start()
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question + MsgBoxStyle.OkOnly, "信息提示")
        End Try
    End Sub

    Private Sub inGV_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles inGV.CellFormatting
        Dim colIndex As Integer = e.ColumnIndex
        Dim pub_DotLen As Integer = mdlPublic.pub_DotLen
        Dim pub_AmtDotLen As Integer = mdlPublic.pub_AmtDotLen
        Dim pub_PriceDotLen As Integer = mdlPublic.pub_PriceDotLen

        Try
            Dim S As String
            ' Appending "" turns a DBNull or Nothing value into an empty string, which IsNumeric
            ' rejects, so such cells pass through unchanged.
            S = e.Value & ""
            If IsNumeric(S) Then
                ' A zero quantity shows as blank: Val("0.00") is 0, so that cell is emptied.
                If Val(S) = 0 Then
                    e.Value = ""
                Else
                    ' Rounding to pub_DotLen decimals happens only where the FieldArr entry at the
                    ' same column index ends in "qty", in any letter case.
                    If UCase(Microsoft.VisualBasic.Right(FieldArr(colIndex), 3)) = "QTY" Then
                        e.Value = Math.Round(e.Value, pub_DotLen)
                    End If
                End If
            End If

            If e.ColumnIndex = 1 Then
                ' Column 1 always shows the display position, 1 for the first row, whatever value
                ' the query returned.
                e.Value = e.RowIndex + 1
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same rules as inGV_CellFormatting, applied to the out grid.
    ''' </summary>
    Private Sub outGV_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles outGV.CellFormatting
        Dim colIndex As Integer = e.ColumnIndex
        Dim pub_DotLen As Integer = mdlPublic.pub_DotLen
        Dim pub_AmtDotLen As Integer = mdlPublic.pub_AmtDotLen
        Dim pub_PriceDotLen As Integer = mdlPublic.pub_PriceDotLen

        Try
            Dim S As String
            S = e.Value & ""
            If IsNumeric(S) Then
                If Val(S) = 0 Then
                    e.Value = ""
                Else
                    If UCase(Microsoft.VisualBasic.Right(FieldArr(colIndex), 3)) = "QTY" Then
                        e.Value = Math.Round(e.Value, pub_DotLen)
                    End If
                End If
            End If

            If e.ColumnIndex = 1 Then
                e.Value = e.RowIndex + 1
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same rules as inGV_CellFormatting, applied to the combined in and out grid.
    ''' </summary>
    Private Sub inoutGV_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles inoutGV.CellFormatting
        Dim colIndex As Integer = e.ColumnIndex
        Dim pub_DotLen As Integer = mdlPublic.pub_DotLen
        Dim pub_AmtDotLen As Integer = mdlPublic.pub_AmtDotLen
        Dim pub_PriceDotLen As Integer = mdlPublic.pub_PriceDotLen

        Try
            Dim S As String
            S = e.Value & ""
            If IsNumeric(S) Then
                If Val(S) = 0 Then
                    e.Value = ""
                Else
                    If UCase(Microsoft.VisualBasic.Right(FieldArr(colIndex), 3)) = "QTY" Then
                        e.Value = Math.Round(e.Value, pub_DotLen)
                    End If
                End If
            End If

            If e.ColumnIndex = 1 Then
                e.Value = e.RowIndex + 1
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtCustView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustView.GotFocus
        ' The list of saved views is read once and again only after IsGetCustView has been
        ' cleared, as picSelCustView_Click does.
        If IsGetCustView = False Then
            RefreshUserCustView()
        End If
    End Sub
    Private Sub txtCustView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustView.SelectedIndexChanged
        Try
            If Len(txtCustView.Text) > 0 Then
                CustViewName = txtCustView.Text
                ' Only a real change of view reloads the grid, and only the current page is
                ' reloaded, because a layout change does not change the record count.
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
                ' An empty selection puts back the view that is in use.
                txtCustView.Text = CustViewName
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub getDefaultCustView(ByVal tableid As String)
        Try
            Dim comClass As New clsCommon
            ' With no default saved view for stronhand the built-in layout set in the Load handler
            ' stays.
            Dim strGetDefault As String = comClass.GetDefaultCustViewName(tableid, False)
            comClass = Nothing
            If Len(strGetDefault) > 0 Then
                txtCustView.Text = strGetDefault
                CustViewName = strGetDefault
                ResetCustView()
                GV.DataSource = Nothing
                GetGridList()
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub ResetCustView()
        Try

            IsReset = True
            Dim comClass As New clsCommon
            ' The arrays below are sized from pub_tmpWidthArr and copied from pub_tmpFieldArr,
            ' pub_tmpWidthArr and pub_tmpAlignArr, so this call must have filled those for the
            ' view first.
            ViewSQLStr = comClass.GetCustViewSQLStr(CustViewName, 3)

            Dim i As Integer
            Dim Max As Integer = pub_tmpWidthArr.Length - 1
            ' ReDim without Preserve makes new arrays, so FieldArr entries 0 to 2 are left empty.
            ReDim FieldArr(Max)
            ReDim WidthArr(Max)
            ReDim AlignArr(Max)

            i = 0

            ' Columns 0 to 2 get fixed settings and no field name. Only columns from 3 on come
            ' from the saved view.
            WidthArr(0) = 50
            WidthArr(1) = 30
            WidthArr(2) = 5 ' seq: the column's minimum width, which .NET gives it in place of an empty one
            ' The selection box column is centred.
            AlignArr(1) = DataGridViewContentAlignment.MiddleCenter

            For i = 3 To Max
                FieldArr(i) = pub_tmpFieldArr(i)
                WidthArr(i) = pub_tmpWidthArr(i)
                AlignArr(i) = pub_tmpAlignArr(i)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub picSelCustView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSelCustView.Click
        pub_tmpValue = "stronhand"
        pub_tmpId = ""
        ' pub_tmpValue and pub_tmpId are set before the modal view dialog opens, and the view list
        ' is read again once it closes.
        frmCustView.ShowDialog()
        IsGetCustView = False
        RefreshUserCustView()
        txtCustView.Focus()
    End Sub
    Private Sub RefreshUserCustView()
        Dim comClass As New clsProcessTree
        ' Only views saved for stronhand with isfilterheader=0 are listed, and the box's current
        ' text is passed along with them.
        comClass.AssignComBomList("custview", "viewname as descn", "viewtable='stronhand' and isfilterheader=0", "seqid", txtCustView, txtCustView.Text)

        ' The built-in view is not a stored row, so its name is added to the list by hand.
        txtCustView.Items.Add(dftCustViewName)
        IsGetCustView = True
        comClass = Nothing
    End Sub

    Private Sub ReSetColumnsSequence()
        ReadyChangeColumns = False
        Dim Action As New clsProcessGridViewColumns
        Action.m_ViewName = txtCustView.Text
        Action.m_ViewTable = "stronhand"
        Action.m_GridView = GV
        Action.m_UserId = mUserId
        Action.m_Password = mPassword

        Dim newThread As New Thread(AddressOf Action.SetColumnsSequence)
        ' The handler is attached before Start so an early finish still raises the event with a
        ' listener; ReadyChangeColumns stays False until that handler runs.
        AddHandler Action.ProcessComplete_GridviewColumns, AddressOf ProcessCompleteGridviewColumns
        newThread.Start()
    End Sub
    Private Sub ProcessCompleteGridviewColumns(ByVal Result As String)
        If Result <> "OK" Then
            MsgBox(Result)
        End If
        ReadyChangeColumns = True
    End Sub

    ''' <summary>
    ''' For each slot the steps follow one order: take its DataSet, put an empty one in its place,
    ''' unlock the slot, clear the stored id and only then handle the data. The cleared id stops the
    ''' same result from being taken twice, and DealPageCount can then start the page query with a
    ''' fresh slot.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Len(PageCountThreadId) > 0 Then
            picProgress.Visible = True
            ' The progress picture sits over the stock grid for stock queries and over the tabs
            ' for movement queries.
            picProgress.Top = GV.Top + 100
            If ThreadIsBegin(PageCountThreadId) = False AndAlso PageCountThreadId > "" Then
                tmpDs = ThreadDs(PageCountThreadId)
                ThreadDs(PageCountThreadId) = New DataSet
                ThreadIsLock(PageCountThreadId) = False
                PageCountThreadId = ""
                DealPageCount(tmpDs)
            End If
        End If
        If Len(OnhandThreadId) > 0 Then
            picProgress.Visible = True
            If ThreadIsBegin(OnhandThreadId) = False AndAlso OnhandThreadId > "" Then
                tmpDs = ThreadDs(OnhandThreadId)
                ThreadDs(OnhandThreadId) = New DataSet
                ThreadIsLock(OnhandThreadId) = False
                OnhandThreadId = ""
                DealGridList(tmpDs)
            End If
        End If
        If Len(InOutThreadId) > 0 Then
            picProgress.Visible = True
            picProgress.Top = TabControl.Top + 100
            If ThreadIsBegin(InOutThreadId) = False AndAlso InOutThreadId > "" Then
                tmpDs = ThreadDs(InOutThreadId)
                ThreadDs(InOutThreadId) = New DataSet
                ThreadIsLock(InOutThreadId) = False
                InOutThreadId = ""
                DealInOutListDt(tmpDs)
            End If
        End If

        ' Export and print slots carry no result for this form to take; they are only unlocked
        ' once finished.
        If Len(ExportThreadId) > 0 Then
            picProgress.Visible = True
            If ThreadIsBegin(ExportThreadId) = False Then
                ThreadIsLock(ExportThreadId) = False
                ExportThreadId = ""
            End If
        End If
        If Len(PrintThreadId) > 0 Then
            picProgress.Visible = True
            If ThreadIsBegin(PrintThreadId) = False Then
                ThreadIsLock(PrintThreadId) = False
                PrintThreadId = ""
                ' IsPrintRec lets PrintReport run once per finished print query, and only when the
                ' query returned rows.
                If pub_tmpDs.Tables.Count > 0 AndAlso _
                    (pub_tmpDs.Tables(0).Rows.Count > 0 And _
                    IsPrintRec = False) Then
                    IsPrintRec = True
                    PrintReport()
                End If
                t_menu_record_Print.Enabled = True
                s_menu_print.Enabled = True
            End If
        End If
        ' The timer stops, and the progress picture hides, only when no query of any kind is still
        ' pending.
        If Len(PageCountThreadId) = 0 And Len(OnhandThreadId) = 0 And Len(InOutThreadId) = 0 And Len(ExportThreadId) = 0 And Len(PrintThreadId) = 0 Then
            Timer1.Enabled = False
            picProgress.Visible = False
        End If
    End Sub

End Class
