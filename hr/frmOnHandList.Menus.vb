' Loads, shapes and totals three detail grids (in, out, combined) for the row picked in the main
' on-hand grid, and carries the form's menu, paging, filter, print and export commands. Toolbar
' items (t_menu_record_*) and menu items (s_menu_*) come in pairs that call one shared routine.
' Paging handlers change mPage and then call GetPageStatus and GetGridList, while SetMenuStatus
' enables commands from mTotRec, mPage, mPageCount and digits of RightStr. Print and export
' reserve a thread line through clsCommon, run a worker thread, and free the line in their
' completion callbacks by clearing ThreadIsBegin. Dialogs exchange data through the shared
' pub_tmpValue, pub_tmpId and pub_tmpDs, which are set before ShowDialog and read after it
' returns.
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.VisualBasic
Imports ECardDerviceSDKMJ

Partial Public Class frmOnHandList
    Inherits System.Windows.Forms.Form

#Region "下方表格显示函数"
    ''' <summary>
    ''' Binds the first table of ds to the detail grid chosen by tabID (0 in, 1 out, 2 combined),
    ''' hides column 0 and applies alignment and width per column from DtAlignArr and DtWidthArr,
    ''' then refreshes the totals. The loop runs over DtAlignArr.Length, so the grid needs at least
    ''' that many columns and DtWidthArr at least that many entries; otherwise the error text is
    ''' shown in a message box.
    ''' </summary>
    Private Sub DealInOutListDt(ByVal ds As DataSet)
        Dim mCol As Integer
        Try
            InOutThreadId = ""
            Select Case tabID
                Case 0
                    inGV.AllowUserToAddRows = False
                    inGV.AllowUserToDeleteRows = False

                    ' Only the presence of a table is tested, so a table with no rows still binds
                    ' and leads to blank totals.
                    If ds.Tables.Count > 0 Then    '有数据
                        With inGV
                            .DataSource = ds.Tables(0)
                            .Columns(0).Visible = False
                            ' Column 0 is hidden, but the arrays still start at column 0, so index
                            ' n in each array maps to grid column n.
                            For mCol = 0 To DtAlignArr.Length - 1
                                .Columns(mCol).DefaultCellStyle.Alignment = DtAlignArr(mCol)
                                .Columns(mCol).Width = DtWidthArr(mCol)
                            Next
                        End With
                    Else '无记录返回
                        MsgBox("无法返回数据表信息", MsgBoxStyle.Question + MsgBoxStyle.OkOnly, "信息提示")
                    End If
                Case 1
                    outGV.AllowUserToAddRows = False
                    outGV.AllowUserToDeleteRows = False

                    If ds.Tables.Count > 0 Then    '有数据
                        With outGV
                            .DataSource = ds.Tables(0)
                            .Columns(0).Visible = False
                            For mCol = 0 To DtAlignArr.Length - 1
                                .Columns(mCol).DefaultCellStyle.Alignment = DtAlignArr(mCol)
                                .Columns(mCol).Width = DtWidthArr(mCol)
                            Next
                        End With
                    Else '无记录返回
                        MsgBox("无法返回数据表信息", MsgBoxStyle.Question + MsgBoxStyle.OkOnly, "信息提示")
                    End If
                Case 2
                    inoutGV.AllowUserToAddRows = False
                    inoutGV.AllowUserToDeleteRows = False
                    If ds.Tables.Count > 0 Then    '有数据
                        With inoutGV
                            .DataSource = ds.Tables(0)
                            .Columns(0).Visible = False
                            For mCol = 0 To DtAlignArr.Length - 1
                                .Columns(mCol).DefaultCellStyle.Alignment = DtAlignArr(mCol)
                                .Columns(mCol).Width = DtWidthArr(mCol)
                            Next
                        End With
                    Else '无记录返回
                        MsgBox("无法返回数据表信息", MsgBoxStyle.Question + MsgBoxStyle.OkOnly, "信息提示")
                    End If
            End Select
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question + MsgBoxStyle.OkOnly, "信息提示")
        End Try
        ' Runs whether or not binding succeeded; the grid keeps its own reference to the bound
        ' table as DataSource.
        ds.Dispose()
        ds = Nothing

        ' Totals are read back from grid cells, so this must follow the binding above.
        SumInOutListAmount()
    End Sub

    ''' <summary>
    ''' Counts rows and sums quantities for the grid of the current tab: column 3 for tabs 0 and 1,
    ''' columns 4 (in) and 5 (out) for tab 2. Each cell is concatenated with "" so a null becomes an
    ''' empty string, and Val turns that or any text without a leading number into 0. Example: cells
    ''' "5", null, "2.5" give a count of 3 and a total of 7.5.
    ''' </summary>
    Private Sub SumInOutListAmount()
        Dim mRow As Integer
        Dim Valpos As Integer = 0
        Dim i As Integer = 0
        Dim mRecCount, mInRecCount As Integer
        Dim mOutRecCount As Integer
        Dim mInTotAmt, mOutToTAmt, mTempValue As Double
        Dim mTotQty As Double
        Dim mValue As Double
        Dim mOutValue, mInValue As Double
        Try
            Select Case tabID
                Case 0
                    txtTotInRec.Text = ""
                    txtTotInQty.Text = ""
                    mInRecCount = 0
                    mInTotAmt = 0
                    '写入合计栏
                    mRecCount = inGV.Rows.Count - 1
                    Valpos = 0
                    If mRecCount >= 0 Then
                        For mRow = 0 To mRecCount
                            mInTotAmt = mInTotAmt + Val(inGV.Rows(mRow).Cells(3).Value & "")
                        Next
                        txtTotInRec.Text = CStr(mRecCount + 1)
                        txtTotInQty.Text = mInTotAmt
                    End If
                Case 1
                    txtTotOutRec.Text = ""
                    txtTotOutQty.Text = ""
                    mOutRecCount = 0
                    mOutToTAmt = 0
                    '写入合计栏
                    mRecCount = outGV.Rows.Count - 1
                    Valpos = 0
                    If mRecCount >= 0 Then
                        For mRow = 0 To mRecCount
                            mOutToTAmt = mOutToTAmt + Val(outGV.Rows(mRow).Cells(3).Value & "")
                        Next
                        txtTotOutRec.Text = CStr(mRecCount + 1)
                        txtTotOutQty.Text = mOutToTAmt
                    End If
                Case 2
                    txtTotInOutRec.Text = ""
                    txtTotInQtys.Text = ""
                    txtTotOutQtys.Text = ""
                    i = 0
                    mInTotAmt = 0
                    mOutToTAmt = 0
                    '写入合计栏
                    mRecCount = inoutGV.Rows.Count - 1
                    Valpos = 0
                    If mRecCount >= 0 Then
                        For mRow = 0 To mRecCount
                            mInTotAmt = mInTotAmt + Val(inoutGV.Rows(mRow).Cells(4).Value & "")
                            mOutToTAmt = mOutToTAmt + Val(inoutGV.Rows(mRow).Cells(5).Value & "")
                        Next
                        txtTotInOutRec.Text = CStr(mRecCount + 1)
                        txtTotInQtys.Text = mInTotAmt
                        txtTotOutQtys.Text = mOutToTAmt
                    End If
            End Select
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
#End Region
#Region "菜单功能函数"
    Private Sub s_menu_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_close.Click
        ' Disposing the form closes it directly, without going through the normal close sequence.
        Me.Dispose()
    End Sub

    Private Sub t_menu_record_SetLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_SetLoc.Click
        SetLoc()
    End Sub
    Private Sub s_menu_SetLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_SetLoc.Click
        SetLoc()
    End Sub
    ''' <summary>
    ''' Passes the string GetGVSelection returns for the main grid to frmStrLocEdit through
    ''' pub_tmpValue. The value must be set before ShowDialog, and it is cleared afterwards so the
    ''' next dialog that reads it does not get a stale value.
    ''' </summary>
    Private Sub SetLoc()
        Dim clsCom As New clsCommon
        Dim SKUNO_GV As String = ""
        SKUNO_GV = clsCom.GetGVSelection(GV, 1, 0)
        clsCom = Nothing
        pub_tmpValue = SKUNO_GV
        frmStrLocEdit.ShowDialog()
        pub_tmpValue = ""
    End Sub

    Private Sub s_menu_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_search.Click
        CustSearchRecords()
    End Sub
    Private Sub t_menu_record_Search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Search.Click
        CustSearchRecords()
    End Sub
    ''' <summary>
    ''' Opens the custom search dialog with pub_tmpId set to "stronhand" and pub_tmpDs preloaded
    ''' with the current CustWhereDs. A non-empty pub_tmpId after the dialog closes is taken as
    ''' acceptance. The returned conditions then replace CustWhereDs, the quick-find box is cleared,
    ''' and the page count is recalculated.
    ''' </summary>
    Private Sub CustSearchRecords()
        pub_tmpId = "stronhand"
        pub_tmpDs = New DataSet
        pub_tmpDs = CustWhereDs
        frmCustSearch.ShowDialog()
        If Len(pub_tmpId) > 0 Then
            CustWhereDs = pub_tmpDs
            txtFind.Text = ""
            GetPageCount()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the type tree each time the drop-down opens, then places the floating tvPanel with
    ''' the fixed coordinates passed to DealTVPositions.
    ''' </summary>
    Private Sub txtType_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtType.DropDown
        GetTreeViewList()
        Dim clsCom As New clsProcessTree
        clsCom.DealTVPositions(tvPanel, 325, 75, 250, 300)
        clsCom = Nothing
    End Sub
    ''' <summary>
    ''' Loads the top-level nodes from the invtype table, taking code and type (aliased descn)
    ''' ordered by seq; Clear first keeps repeated openings from stacking duplicate nodes.
    ''' </summary>
    Private Sub GetTreeViewList()
        tv.Nodes.Clear()
        Dim SelectStr As String = "code,type as descn"
        Dim clsCom As New clsProcessTree
        clsCom.ReturnTreeViewNodeList(tv, "invtype", SelectStr, "", "", "seq")
        tvPanel.Focus()
    End Sub

    ''' <summary>
    ''' Loads the children of the selected node from invtype on each selection, unless its tag
    ''' equals mTagCode. The node's children are cleared first, so selecting the same node twice
    ''' does not duplicate them.
    ''' </summary>
    Private Sub TV_AfterSelect_1(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tv.AfterSelect
        Dim selectStr As String = ""
        Dim clsCom As New clsProcessTree
        Dim tagStr As String = ""
        Try
            tagStr = e.Node.Tag.ToString
            If mTagCode <> tagStr Then
                selectStr = "code,Type as descn"
                tv.SelectedNode.Nodes.Clear()
                clsCom.ReturnTreeViewLeafNodeList(tv, "invtype", selectStr, tagStr, "", "", "seq")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question + MsgBoxStyle.OkOnly, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' The selected node's Tag holds the type code and its Text the display name. With no node
    ''' selected, SelectedNode is Nothing, and the resulting error is shown in a message box.
    ''' </summary>
    Private Sub lblOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOk.Click
        Dim MCode As String = ""
        Dim Mname As String = ""
        Try
            MCode = tv.SelectedNode.Tag
            Mname = tv.SelectedNode.Text
            tvPanel.Visible = False
            AssignDropDownValue(MCode, Mname)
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
    ''' An empty box clears the stored type code and name. Any other text reverts to the last name
    ''' picked from the tree, so only a tree pick can set the type. Example: after choosing a type
    ''' and then typing over it, the box returns to the chosen name.
    ''' </summary>
    Private Sub txtType_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtType.Validated
        If Len(txtType.Text) = 0 Then
            MTypeCode = ""
            mTypeName = ""
            Exit Sub
        End If
        txtType.Text = mTypeName
    End Sub

    ''' <summary>
    ''' A blank date-type box falls back to its default label.
    ''' </summary>
    Private Sub txtDateType_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDateType.Validated
        If Len(txtDateType.Text) = 0 Then
            txtDateType.Text = "录入日期"
        End If
    End Sub

    Private Sub txtDateFm_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDateFm.GotFocus
        GetDateValue(1)
    End Sub

    Private Sub txtDateFm_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDateFm.Validated
        If Len(txtDateFm.Text) > 0 Then
            Dim clsCom As New clsCommon
            txtDateFm.Text = clsCom.GetDateFormat(txtDateFm.Text)
            clsCom = Nothing
        End If
    End Sub

    Private Sub txtDateTo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDateTo.GotFocus
        GetDateValue(2)
    End Sub

    Private Sub txtDateTo_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDateTo.Validated
        If Len(txtDateTo.Text) > 0 Then
            Dim clsCom As New clsCommon
            txtDateTo.Text = clsCom.GetDateFormat(txtDateTo.Text)
            clsCom = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Shows the shared Calendar next to the date box that gained focus. DatePos remembers which
    ''' box receives the picked date: 1 for the from-box, any other value for the to-box.
    ''' </summary>
    Private Sub GetDateValue(ByVal mDatePos As Integer)
        If mDatePos = 1 Then
            Calendar.Top = panDt.Top + 25
            Calendar.Left = txtDateFm.Left + 30
        Else
            Calendar.Top = panDt.Top + 25
            Calendar.Left = txtDateTo.Left + 30
        End If
        DatePos = mDatePos
        Calendar.Visible = True
    End Sub
    Private Sub Calendar_DateSelected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles Calendar.DateSelected
        If DatePos = 1 Then
            ' Writes the picked date into the box recorded in DatePos, then hides the calendar.
            txtDateFm.Text = Calendar.SelectionStart.Date
        Else
            txtDateTo.Text = Calendar.SelectionStart.Date
        End If
        Calendar.Visible = False
    End Sub

    Private Sub Calendar_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calendar.MouseLeave
        ' The calendar closes as soon as the pointer leaves it, so a date must be picked while the
        ' mouse stays over it.
        Calendar.Visible = False
    End Sub
    Private Sub t_menu_record_top_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Top.Click
        mPage = 1
        GetPageStatus()
        GetGridList()
    End Sub
    Private Sub s_menu_top_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_top.Click
        mPage = 1
        GetPageStatus()
        GetGridList()
    End Sub

    Private Sub t_menu_record_preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Preview.Click
        ' Steps back one page and clamps at 1.
        mPage = mPage - 1
        If mPage < 1 Then mPage = 1
        GetPageStatus()
        GetGridList()
    End Sub
    Private Sub s_menu_preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_preview.Click
        mPage = mPage - 1
        If mPage < 1 Then mPage = 1
        GetPageStatus()
        GetGridList()
    End Sub

    Private Sub t_menu_record_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Next.Click
        ' Steps forward one page and clamps at mPageCount; when mPageCount is 0 the clamp gives
        ' page 0.
        mPage = mPage + 1
        If mPage >= mPageCount Then mPage = mPageCount
        GetPageStatus()
        GetGridList()
    End Sub

    Private Sub s_menu_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_next.Click
        mPage = mPage + 1
        If mPage >= mPageCount Then mPage = mPageCount
        GetPageStatus()
        GetGridList()
    End Sub

    Private Sub t_menu_record_last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Last.Click
        mPage = mPageCount
        GetPageStatus()
        GetGridList()
    End Sub
    Private Sub s_menu_last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_last.Click
        mPage = mPageCount
        GetPageStatus()
        GetGridList()
    End Sub

    Private Sub t_menu_record_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Print.Click
    End Sub
    Private Sub s_menu_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_print.Click
    End Sub
    ''' <summary>
    ''' Fetches the report list for TargetName once and uses the same rows to fill both the toolbar
    ''' and the menu print drop-downs.
    ''' </summary>
    Private Sub IniReportList(ByVal TargetName As String)
        Dim clsCom As New clsCommon
        Dim ds As New DataSet
        ds = clsCom.GetReportFileDs(TargetName)
        GenReportDropDownMenu(t_menu_record_Print, ds)
        GenReportDropDownMenu(s_menu_print, ds)
        clsCom = Nothing
        ds = Nothing
    End Sub
    ''' <summary>
    ''' Appends one menu item per row, with the item text taken from RptName (null becomes ""), and
    ''' all items share doReportMenuClick. Existing items are not removed, so calling this again for
    ''' the same menu adds a second set.
    ''' </summary>
    Public Sub GenReportDropDownMenu(ByVal menu_name As ToolStripMenuItem, ByVal ds As DataSet)
        Dim mCount As Integer
        Dim mLoop As Integer
        Dim mRptName As String
        Dim newdropdown As ToolStripMenuItem
        Try
            If ds.Tables.Count > 0 Then
                mCount = ds.Tables(0).Rows.Count - 1
                mLoop = 0
                mRptName = ""
                For mLoop = 0 To mCount
                    mRptName = ds.Tables(0).Rows(mLoop).Item("RptName") & ""
                    newdropdown = New ToolStripMenuItem(mRptName, Nothing, New EventHandler(AddressOf doReportMenuClick))
                    menu_name.DropDownItems.Add(newdropdown)
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ds = Nothing
    End Sub

    Private Sub doReportMenuClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A ToolStripMenuItem's ToString returns its Text, so the report name is the clicked
        ' item's caption in lower case, e.g. "OnHand" becomes "onhand".
        Dim mRptName As String = sender.ToString.ToLower
        PrintRecords(mRptName)
    End Sub
    ''' <summary>
    ''' Releases the line held by the previous print job, then asks for a free thread line. An empty
    ''' result means none is free, and the job is refused with a message.
    ''' </summary>
    Private Sub PrintRecords(ByVal rptname As String)
        Dim clsCom As New clsCommon
        PrintThreadId = clsCom.ReleaseThreadLine(PrintThreadId)
        Dim mThreadId As String = clsCom.GetEmptyThreadLine
        If Len(mThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "信息提示")
            Exit Sub
        End If
        Dim mProcedureName As String = "Print_StrOnhand"
        Dim mReport As String = rptname
        Dim mWhereStr As String = GetWhereStr()
        Dim ds As DataSet = GetWhereDs()
        Dim s As String = ""
        ' When custom search conditions exist they replace the standard filter. The where string
        ' is cleared, CustWhereDs is passed instead, and s supplies the join conditions between
        ' aliases A to D, which match the table list used in ExportRecords.
        If CustWhereDs.Tables.Count > 0 Then
            mWhereStr = ""
            ds = CustWhereDs
            s = "A.itemno=B.itemno and A.unit=B.unit and A.strid=C.strid and B.typecode=D.code "
        End If
        Try
            Dim clsThread As New clsPrintDataThread
            With clsThread
                .m_procedureName = mProcedureName
                .m_whereStr = mWhereStr
                .m_whereDs = ds
                .m_WhereDsSubWhereStr = s
                .m_reportfilename = mReport
                .m_ThreadId = mThreadId
            End With
            ' PrintThreadId records the line just reserved, and the completion handler is attached
            ' before Start, so a quick finish still reaches ProcessCompletePrint.
            Dim thread1 As Threading.Thread = New Threading.Thread(AddressOf clsThread.PrintData)
            PrintThreadId = mThreadId
            AddHandler clsThread.ProcessComplete_PrintData, AddressOf ProcessCompletePrint
            thread1.Start()
            ' Both print commands stay disabled while the job runs, and Timer1 is switched on to
            ' follow it.
            t_menu_record_Print.Enabled = False
            s_menu_print.Enabled = False
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question + MsgBoxStyle.OkOnly, "信息提示")
        End Try
    End Sub
    ''' <summary>
    ''' A result string starting with "N" is treated as a failure: pub_tmpDs is emptied and the text
    ''' is shown. On any other result the returned dataset and report file name are stored in
    ''' pub_tmpDs and pub_tmpRptName. Either way the thread slot is freed by clearing ThreadIsBegin.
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
    ''' Opens the report viewer once for each time IsPrintRec is set, then clears the flag so the
    ''' same result does not open a second viewer.
    ''' </summary>
    Private Sub PrintReport()
        If IsPrintRec = True Then
            Dim frmview As New frmShowReport
            frmview.Show()
            IsPrintRec = False
        End If
    End Sub

    Private Sub t_menu_record_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Export.Click
        ExportRecords()
    End Sub
    Private Sub s_menu_export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_export.Click
        ExportRecords()
    End Sub
    ''' <summary>
    ''' Requires an export template in txtCustView. pub_tmpValue is cleared before the save-path
    ''' dialog opens, so it is still empty afterwards only if no path was chosen; a chosen path
    ''' becomes the output file name.
    ''' </summary>
    Private Sub ExportRecords()
        If Len(txtCustView.Text) = 0 Then
            MsgBox("请选择要导出的模板格式！")
            Exit Sub
        End If
        pub_tmpValue = ""
        frmAskSavePath.ShowDialog()
        If Len(pub_tmpValue) > 0 Then
            Dim clsCom As New clsCommon
            ExportThreadId = clsCom.ReleaseThreadLine(ExportThreadId)
            Dim mThreadId As String = clsCom.GetEmptyThreadLine
            If Len(mThreadId) = 0 Then
                MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "信息提示")
                Exit Sub
            End If
            clsCom = Nothing

            Dim mFile As String = pub_tmpValue
            ' Exported rows are ordered by type code, then item number.
            Dim mOrder As String = "B.typecode,B.itemno"
            Dim mWhereStr As String = GetWhereStr()
            Dim ds As DataSet = GetWhereDs()
            Dim s As String = ""
            ' Same rule as in PrintRecords: custom search conditions replace the standard filter
            ' and add the A to D join conditions.
            If CustWhereDs.Tables.Count > 0 Then
                mWhereStr = ""
                ds = CustWhereDs
                s = "A.itemno=B.itemno and A.unit=B.unit and A.strid=C.strid and B.typecode=D.code "
            End If
            Try
                Dim clsThread As New clsExportDataThread
                With clsThread
                    .m_tbNameStr = "stronhand as A,inventory as B,wrh as C,invtype as D"
                    .m_whereStr = mWhereStr
                    .m_whereDs = ds
                    .m_WhereDsSubWhereStr = s
                    .m_SQLStr = ViewSQLStr
                    .m_groupKey = ""
                    .m_orderKey = mOrder
                    .m_filename = mFile
                    .m_ThreadId = mThreadId
                    ' Each export gets a fresh dataset to fill.
                    .m_ExportDs = New DataSet
                End With
                Dim thread1 As Threading.Thread = New Threading.Thread(AddressOf clsThread.ExportDsToExcel)
                ' Recorded so the next export can release this line before it reserves another.
                ExportThreadId = mThreadId
                AddHandler clsThread.ProcessComplete_ExportData, AddressOf ProcessComplete
                thread1.Start()
                Timer1.Enabled = True
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Question + MsgBoxStyle.OkOnly, "信息提示")
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Frees the export's thread slot, then shows the result text returned by the worker.
    ''' </summary>
    Private Sub ProcessComplete(ByVal e As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        MsgBox(e.ToString)
    End Sub
    Private Sub t_menu_record_SelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_SelAll.Click
        Dim clsCom As New clsCommon
        ' Checks every row's selection cell in column 1 of the main grid; the handler below clears
        ' them with the same column index.
        clsCom.SetGvSelection(GV, 1, True)
        clsCom = Nothing
    End Sub
    Private Sub t_menu_record_DeSelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_DeSelAll.Click
        Dim clsCom As New clsCommon
        clsCom.SetGvSelection(GV, 1, False)
        clsCom = Nothing
    End Sub
    Private Sub m_guide_InOutHis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_InOutHis.Click
        Dim frm As New frmInOutHisList
        frm.Show()
    End Sub
    Private Sub m_guide_inventory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_inventory.Click
        Dim frm As New frmInventory
        frm.Show()
    End Sub
    Private Sub m_help_HelpTopic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_HelpTopic.Click
    End Sub
    Private Sub m_help_AboutHr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_AboutHr.Click
        Dim frm As New frmAboutHR
        frm.Show()
    End Sub
    Private Sub m_help_OnlineHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_OnlineHelp.Click
        System.Diagnostics.Process.Start("http://www.vendor.example")
    End Sub
#End Region
#Region "菜单显示控制函数"
    ''' <summary>
    ''' Turns print, export and set-location off first, then enables them by rule. With records, all
    ''' four paging commands are enabled, except first and previous on page 1 and next and last on
    ''' the final page, so a single page disables all four. Digits of RightStr decide the rest: a 1
    ''' in position 2 enables set location, and a 0 in position 4 disables print and export even
    ''' when there are records. CDbl needs a digit in both positions.
    ''' </summary>
    Private Sub SetMenuStatus()
        t_menu_record_Print.Enabled = False
        t_menu_record_Export.Enabled = False
        t_menu_record_SetLoc.Enabled = False

        s_menu_print.Enabled = False
        s_menu_export.Enabled = False
        s_menu_SetLoc.Enabled = False

        If mTotRec > 0 Then
            t_menu_record_Print.Enabled = True
            t_menu_record_Export.Enabled = True

            t_menu_record_Top.Enabled = True
            t_menu_record_Preview.Enabled = True
            t_menu_record_Next.Enabled = True
            t_menu_record_Last.Enabled = True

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
        If CDbl(Mid(RightStr, 2, 1)) = 1 Then
            t_menu_record_SetLoc.Enabled = True
            s_menu_SetLoc.Enabled = True
        End If

        If CDbl(Mid(RightStr, 4, 1)) = 0 Then
            t_menu_record_Print.Enabled = False
            t_menu_record_Export.Enabled = False
            s_menu_print.Enabled = False
            s_menu_export.Enabled = False

        End If
    End Sub
#End Region
#Region "主表格操作函数"
    ''' <summary>
    ''' Reordering or resizing a column saves the layout only while ReadyChangeColumns is True;
    ''' changes made while it is False are ignored.
    ''' </summary>
    Private Sub GV_ColumnsChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles GV.ColumnDisplayIndexChanged, GV.ColumnWidthChanged
        If ReadyChangeColumns = True Then ReSetColumnsSequence()
    End Sub

    ''' <summary>
    ''' Skips the blank new row. Cell 0 gives the row's sequence id, cell 7 the warehouse label, and
    ''' cells 4 and 3 the description, e.g. "Bolt" and "B01" give "Bolt(B01)". The detail lists are
    ''' reloaded only when the id differs from OldSeqId, and the three flags are reset so each
    ''' detail tab fetches again.
    ''' </summary>
    Private Sub GV_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.RowEnter
        Dim newrow As Boolean = GV.Rows(e.RowIndex).IsNewRow
        Try
            If newrow = False Then
                mSeqId = GV.Rows(e.RowIndex).Cells(0).Value
                lblWrh.Text = GV.Rows(e.RowIndex).Cells(7).Value
                lblDescn.Text = GV.Rows(e.RowIndex).Cells(4).Value & "(" & GV.Rows(e.RowIndex).Cells(3).Value & ")"
                If mSeqId <> OldSeqId Then
                    isGetIn = False
                    isGetOut = False
                    isGetInOut = False
                    GetInOutList()

                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question + MsgBoxStyle.OkOnly, "信息提示")
        End Try

    End Sub

    ''' <summary>
    ''' Shows numeric zeros as blanks. Columns whose FieldArr name ends in "QTY" (any case) are
    ''' rounded to pub_DotLen decimals, e.g. 3.14159 with 2 shows as 3.14. Any formatting error is
    ''' swallowed, and the cell keeps its default display.
    ''' </summary>
    Private Sub GV_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles GV.CellFormatting
        Dim mCol As Integer = e.ColumnIndex
        Dim DotLen As Integer = pub_DotLen
        Dim AmtDotLen As Integer = pub_AmtDotLen
        Dim PriceDotLen As Integer = pub_PriceDotLen
        Try
            Dim mValue As String = e.Value & ""
            If IsNumeric(mValue) = True Then
                If Val(mValue) = 0 Then
                    e.Value = ""
                Else
                    If Strings.Right(UCase(FieldArr(mCol)), 3) = "QTY" Then
                        e.Value = Math.Round(e.Value, DotLen)
                    End If
                End If
            End If
        Catch
        End Try
    End Sub

#End Region
End Class
