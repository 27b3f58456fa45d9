' Handles the menu and grid events of the shipment summary list: page navigation, opening related
' shipment forms, and printing or exporting the filtered shipment records. Print and export each
' claim a thread slot from clsCommon, hand the filter settings to a worker object started on a new
' thread, and keep the slot id in a form field. Each worker's completion event clears
' ThreadIsBegin for its slot. Timer1 polls those flags, takes any dataset left in the slot,
' unlocks the slot and updates the UI. SetMenuStatus keeps the navigation and output items in step
' with the current page and record count.
Partial Public Class frmShipSummaryList
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves forward one page, clamped so it never passes the last page; with mPage 5 and
    ''' mPageCount 5 the value becomes 6 and is pulled back to 5. The grid is then refreshed for
    ''' that page.
    ''' </summary>
    Private Sub s_menu_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_next.Click
        mPage = mPage + 1
        If mPage >= mPageCount Then mPage = mPageCount
        GetPageStatus()
        GetGridList()
    End Sub

    ''' <summary>
    ''' The toolbar and menu "last" items share the same steps: jump to mPageCount, then refresh the
    ''' page status and grid.
    ''' </summary>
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
    ''' <summary>
    ''' Each guide item opens a new, non-modal instance of a related shipment form. The instance is
    ''' independent of this one.
    ''' </summary>
    Private Sub m_guide_Ship_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_Ship.Click
        Dim FormX As New frmShipList
        FormX.Show()
    End Sub
    Private Sub m_guide_shipitem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_shipitem.Click
        Dim FormX As New frmShipListByItem
        FormX.Show()
    End Sub
    Private Sub m_guide_ShipRpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_ShipRpt.Click
        Dim FormX As New frmShipRpt
        FormX.Show()
    End Sub
    Private Sub t_menu_record_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Print.Click
    End Sub
    Private Sub s_menu_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_print.Click
    End Sub
    ''' <summary>
    ''' Fetches the report list for TargetName once and builds the same entries into both print
    ''' menus. Both menus therefore offer identical choices.
    ''' </summary>
    Private Sub IniReportList(ByVal TargetName As String)
        Dim clsCommon As New clsCommon
        Dim comDataSet As New DataSet

        comDataSet = clsCommon.GetReportFileDs(TargetName)
        GenReportDropDownMenu(t_menu_record_Print, comDataSet)
        GenReportDropDownMenu(s_menu_print, comDataSet)
        clsCommon = Nothing
        comDataSet = Nothing
    End Sub
    ''' <summary>
    ''' Adds one menu item per row of the first table, labelled with its RptName column. Items are
    ''' appended without clearing, so each call adds another full set. A dataset with no tables adds
    ''' nothing. Any error is shown in a message box rather than thrown.
    ''' </summary>
    Sub GenReportDropDownMenu(ByVal menu_name As System.Windows.Forms.ToolStripMenuItem, ByVal ds As DataSet)
        Dim I As Integer, rowNum As Integer, tmpStr As String, t1 As ToolStripMenuItem
        Try
            If ds.Tables.Count > 0 Then
                rowNum = ds.Tables(0).Rows.Count - 1
                I = 0
                tmpStr = ""
                For I = 0 To rowNum
                    ' Concatenating with an empty string turns a DBNull RptName into "" instead of
                    ' failing.
                    tmpStr = ds.Tables(0).Rows(I)("RptName") & ""
                    t1 = New ToolStripMenuItem(tmpStr, Nothing, AddressOf doReportMenuClick)
                    menu_name.DropDownItems.Add(t1)
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ds = Nothing
    End Sub
    ''' <summary>
    ''' A ToolStripMenuItem's ToString returns its text, so the clicked item's lower-cased label
    ''' becomes the report file name passed to PrintRecords.
    ''' </summary>
    Private Sub doReportMenuClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim tmpRptName As String

        tmpRptName = sender.ToString.ToLower

        PrintRecords(tmpRptName)
    End Sub

    ''' <summary>
    ''' Starts a background print job for the chosen report. It gets a thread slot, builds the
    ''' filter, starts clsPrintDataThread.PrintData and disables both print menus. Timer1 later
    ''' re-enables them and opens the report viewer once the worker has finished.
    ''' </summary>
    Private Sub PrintRecords(ByVal rptname As String)
        Dim comCommon As New clsCommon
        Dim ThreadId As String, procedureName As String, reportfilename As String, whereStr As String
        Dim whereDs As DataSet, WhereDsSubWhereStr As String

        ' Passes the slot id left from an earlier print request to ReleaseThreadLine before a new
        ' slot is requested, and keeps the returned value.
        PrintThreadId = comCommon.ReleaseThreadLine(PrintThreadId)

        ThreadId = comCommon.GetEmptyThreadLine()
        ' An empty id means no slot is free. The user is told to try later and no thread is
        ' started.
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If

        procedureName = "Print_ship"
        reportfilename = rptname

        whereStr = GetWhereStr()
        whereDs = New DataSet
        WhereDsSubWhereStr = ""
        ' When a custom filter dataset exists it takes precedence. whereStr is cleared so the
        ' worker gets only one form of filter.
        If CustWhereDs.Tables.Count > 0 Then
            whereStr = ""
            whereDs = CustWhereDs
            ' The join condition links the aliases A to E. These match the table list used for
            ' export: ship, ship_s, inventory, invtype and client.
            WhereDsSubWhereStr = "A.shipno=B.shipno and A.code=E.code and B.itemno=C.itemno and C.typecode=D.code "
        End If
        Try
            Dim printDataThread As New clsPrintDataThread
            printDataThread.m_procedureName = procedureName
            printDataThread.m_whereStr = whereStr
            printDataThread.m_whereDs = whereDs
            printDataThread.m_WhereDsSubWhereStr = WhereDsSubWhereStr
            printDataThread.m_reportfilename = reportfilename
            printDataThread.m_ThreadId = ThreadId

            Dim t As New System.Threading.Thread(AddressOf printDataThread.PrintData)
            ' The id is stored before the thread starts so Timer1 can find this slot on its next
            ' tick.
            PrintThreadId = ThreadId

            ' The completion handler is attached before Start, so a worker that finishes quickly
            ' cannot raise the event before anyone listens.
            AddHandler printDataThread.ProcessComplete_PrintData, AddressOf ProcessCompletePrint 'addhandler语句
            t.Start()
            ' Both print menus stay disabled until Timer1 sees the slot finish. This prevents a
            ' second print request while one is running.
            t_menu_record_Print.Enabled = False
            s_menu_print.Enabled = False
            ' Timer1 drives all completion handling, so it must be on for the result to be
            ' collected.
            Timer1.Enabled = True
        Catch ext As Exception
            MsgBox(ext.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub
    ''' <summary>
    ''' Called through the worker's completion event. A result beginning with "N" is treated as
    ''' failure: the shared dataset is emptied and the message is shown. Otherwise the dataset and
    ''' report name are stored for frmShowReport.
    ''' </summary>
    Private Sub ProcessCompletePrint(ByVal resultValue As String, ByVal ds As DataSet, ByVal ReportFileName As String, ByVal ThreadId As Integer)
        If Strings.Left(resultValue, 1) = "N" Then
            pub_tmpDs = New DataSet
            MsgBox(resultValue.ToString)
        Else
            pub_tmpDs = New DataSet
            pub_tmpDs = ds
            pub_tmpRptName = ReportFileName
        End If
        ' Cleared last so the shared dataset is already set when Timer1 sees the slot as finished.
        ThreadIsBegin(ThreadId) = False
    End Sub
    ''' <summary>
    ''' IsPrintRec guards against opening the viewer twice for one result. Timer1 sets it just
    ''' before calling here, and it is reset after the form is shown.
    ''' </summary>
    Private Sub PrintReport()
        If IsPrintRec Then
            Dim pform As New frmShowReport
            pform.Show()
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
    ''' Exports the filtered records to a file on a background thread. The save path comes from the
    ''' modal frmAskSavePath through pub_tmpValue. Slot handling and the filter rules match
    ''' PrintRecords, but the export menus stay enabled while it runs.
    ''' </summary>
    Private Sub ExportRecords()
        Dim filename As String, orderKey As String
        Dim ThreadId As String, comCommon As New clsCommon
        Dim whereStr As String, whereDs As DataSet, WhereDsSubWhereStr As String

        ' Cleared first so a cancelled dialog, which leaves it empty, exits without reusing an
        ' earlier path.
        pub_tmpValue = ""
        frmAskSavePath.ShowDialog()
        If Len(pub_tmpValue) > 0 Then
            ExportThreadId = comCommon.ReleaseThreadLine(ExportThreadId)

            ThreadId = comCommon.GetEmptyThreadLine()
            If Len(ThreadId) = 0 Then
                MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
                Exit Sub
            End If
            comCommon = Nothing
            filename = pub_tmpValue
            orderKey = mOrderKey

            whereStr = GetWhereStr()
            whereDs = New DataSet
            WhereDsSubWhereStr = ""
            If CustWhereDs.Tables.Count > 0 Then
                whereStr = ""
                whereDs = CustWhereDs
                WhereDsSubWhereStr = "A.shipno=B.shipno and A.code=E.code and B.itemno=C.itemno and C.typecode=D.code "
            End If
            Try
                Dim exportDataThread As New clsExportDataThread
                ' The aliases here are the ones the custom-filter join condition above refers to.
                exportDataThread.m_tbNameStr = "ship as A,ship_s as B,inventory as C,invtype as D,client as E"
                exportDataThread.m_whereStr = whereStr
                exportDataThread.m_whereDs = whereDs
                exportDataThread.m_WhereDsSubWhereStr = WhereDsSubWhereStr
                exportDataThread.m_SQLStr = ViewSQLStr
                exportDataThread.m_groupKey = mGroupKey
                exportDataThread.m_orderKey = orderKey
                exportDataThread.m_filename = filename
                exportDataThread.m_ThreadId = ThreadId
                ' Each export starts from a fresh, empty dataset.
                exportDataThread.m_ExportDs = New DataSet

                Dim t As New System.Threading.Thread(AddressOf exportDataThread.ExportDsToExcel)
                ExportThreadId = ThreadId

                AddHandler exportDataThread.ProcessComplete_ExportData, AddressOf ProcessComplete 'addhandler语句
                t.Start()
                Timer1.Enabled = True
            Catch ext As Exception
                MsgBox(ext.ToString, MsgBoxStyle.Question, "信息提示")
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Clears the slot's busy flag before showing the worker's result. Timer1 then unlocks the slot
    ''' and clears ExportThreadId.
    ''' </summary>
    Private Sub ProcessComplete(ByVal resultValue As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        MsgBox(resultValue.ToString)
    End Sub
    Private Sub m_help_HelpTopic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_HelpTopic.Click

    End Sub
    Private Sub m_help_AboutJXC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_AboutJXC.Click
        Dim aboutJXCForm As New frmAboutHR

        aboutJXCForm.Show()
    End Sub
    Private Sub m_help_OnlineHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_OnlineHelp.Click
        System.Diagnostics.Process.Start("http://www.vendor.example")
    End Sub
    ''' <summary>
    ''' Disables navigation, print and the paging inputs, leaving the form read-only until
    ''' SetMenuStatus runs.
    ''' </summary>
    Private Sub DisabledMenuBar()
        t_menu_record_Print.Enabled = False
        t_menu_record_Export.Enabled = False
        t_menu_record_Top.Enabled = False
        t_menu_record_Preview.Enabled = False
        t_menu_record_Next.Enabled = False
        t_menu_record_Last.Enabled = False
        s_menu_print.Enabled = False
        s_menu_top.Enabled = False
        s_menu_preview.Enabled = False
        s_menu_next.Enabled = False
        s_menu_last.Enabled = False
        Lst.Enabled = False
        txtGo.Enabled = False
        txtPerPage.Enabled = False
    End Sub

    ''' <summary>
    ''' Print and export start disabled and the paging inputs enabled. With records present, every
    ''' item is enabled, then first and previous are turned off on page 1 and next and last on the
    ''' final page. With one page (mPage = mPageCount = 1) all four navigation items end up off
    ''' while print and export stay on. With no records, navigation stays off.
    ''' </summary>
    Private Sub SetMenuStatus()
        t_menu_record_Print.Enabled = False
        t_menu_record_Export.Enabled = False
        s_menu_print.Enabled = False
        s_menu_export.Enabled = False
        Lst.Enabled = True
        txtGo.Enabled = True
        txtPerPage.Enabled = True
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

        ' A 0 in the fourth character of RightStr turns print and export off again, whatever the
        ' record count.
        If Mid(RightStr, 4, 1) = 0 Then
            t_menu_record_Print.Enabled = False
            t_menu_record_Export.Enabled = False
            s_menu_print.Enabled = False
            s_menu_export.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Remembers the first cell of the entered row in mSeqId. The grid's placeholder new row is
    ''' skipped.
    ''' </summary>
    Private Sub GV_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.RowEnter
        Dim blnIsNewRow As Boolean = GV.Rows(e.RowIndex).IsNewRow
        Try
            If Not blnIsNewRow Then
                mSeqId = GV.Rows(e.RowIndex).Cells(0).Value
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub
    ''' <summary>
    ''' Blanks numeric zeros and rounds other numbers by the column name's suffix held in FieldArr.
    ''' QTY and REJQTY columns use pub_DotLen and AMOUNT columns use pub_AmtDotLen. GAIN columns are
    ''' rounded only when IsInvCost is true and otherwise shown as "***".
    ''' </summary>
    Private Sub GV_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles GV.CellFormatting
        Dim j As Integer, qtyDotLen As Integer, tmp As String, amtDotLen As Integer
        j = e.ColumnIndex
        qtyDotLen = pub_DotLen : amtDotLen = pub_AmtDotLen : Dim tmpPriceLen As Integer 'amtDotLen 'DotLen小数位数
        tmpPriceLen = pub_PriceDotLen
        Try
            tmp = e.Value & ""
            If IsNumeric(tmp) Then
                If Val(tmp) = 0 Then
                    e.Value = ""
                Else
                    ' A REJQTY name also ends in QTY, so both checks apply, with the same
                    ' precision.
                    If Strings.Right(UCase(FieldArr(j)), 3) = "QTY" Then
                        e.Value = Math.Round(e.Value, qtyDotLen)
                    End If
                    If Strings.Right(UCase(FieldArr(j)), 6) = "REJQTY" Then
                        e.Value = Math.Round(e.Value, qtyDotLen)
                    End If
                    If Strings.Right(UCase(FieldArr(j)), 6) = "AMOUNT" Then
                        e.Value = Math.Round(e.Value, amtDotLen)
                    End If
                    If Strings.Right(UCase(FieldArr(j)), 4) = "GAIN" Then
                        If IsInvCost Then
                            e.Value = Math.Round(e.Value, amtDotLen)
                        Else
                            e.Value = "***"
                        End If
                    End If
                End If
            End If
            ' Turns the page-relative row number in column 0 into an absolute one. With mPageSize
            ' 20 on page 3, a value of 1 shows as 41.
            If j = 0 Then e.Value = e.Value + mPageSize * (mPage - 1)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Polls the five slot ids on each tick. For page count, item list and sums, a finished slot's
    ''' dataset is taken and replaced with an empty one. The slot is then unlocked and the id
    ''' cleared before the matching Deal routine runs. Export only unlocks its slot. Print also
    ''' opens the report when data arrived and re-enables its menus.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Len(PageCountThreadId) > 0 Then
            picProgress.Visible = True
            If ThreadIsBegin(PageCountThreadId) = False Then
                If PageCountThreadId > "" Then
                    tmpDs = ThreadDs(PageCountThreadId)
                    ' The slot gets an empty dataset before it is unlocked, so the next job using
                    ' that slot does not see this result.
                    ThreadDs(PageCountThreadId) = New DataSet
                    ThreadIsLock(PageCountThreadId) = False
                    ' The id is cleared before DealPageCount runs, so a later tick cannot process
                    ' the same result again.
                    PageCountThreadId = ""
                    DealPageCount(tmpDs)
                End If
            End If
        End If
        If Len(ItemDtThreadId) > 0 Then
            picProgress.Visible = True
            If ThreadIsBegin(ItemDtThreadId) = False Then
                tmpDs = ThreadDs(ItemDtThreadId)
                ThreadDs(ItemDtThreadId) = New DataSet
                ThreadIsLock(ItemDtThreadId) = False
                ItemDtThreadId = ""
                DealGridList(tmpDs)
            End If
        End If
        If Len(SumThreadId) > 0 Then
            picProgress.Visible = True
            If ThreadIsBegin(SumThreadId) = False Then
                If SumThreadId > "" Then
                    tmpDs = ThreadDs(SumThreadId)
                    ThreadDs(SumThreadId) = New DataSet
                    ThreadIsLock(SumThreadId) = False
                    SumThreadId = ""
                    DealSumAmount(tmpDs)
                End If
            End If
        End If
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
                If pub_tmpDs.Tables.Count > 0 Then
                    ' Only a non-empty result opens the viewer. A failed print leaves pub_tmpDs
                    ' empty, so the menus are simply re-enabled.
                    If pub_tmpDs.Tables(0).Rows.Count > 0 And IsPrintRec = False Then
                        IsPrintRec = True
                        PrintReport()
                    End If
                End If
                t_menu_record_Print.Enabled = True
                s_menu_print.Enabled = True
            End If
        End If
        ' The timer stops and the progress image hides only when no slot of any kind is pending.
        If Len(PageCountThreadId) = 0 And Len(ItemDtThreadId) = 0 And Len(SumThreadId) = 0 And Len(ExportThreadId) = 0 And Len(PrintThreadId) = 0 Then
            Timer1.Enabled = False
            picProgress.Visible = False
        End If
    End Sub
    Private Sub GV_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.CellContentClick

    End Sub
End Class
