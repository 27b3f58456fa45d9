' Runs the background actions of the delivery-note form: saving, deleting, approving, reapproving
' and printing the current note, along with client lookup, note-number checks and menu enabling.
' Each long job takes a free thread line from clsCommon, keeps its id in a field such as
' SaveThreadId, disables the menu bar, starts a thread and turns on Timer1. The worker's
' completion handler writes the reply into the shared ThreadStr or ThreadDs slot and then clears
' ThreadIsBegin. Timer1_Tick polls every pending id, unlocks each finished line, clears the id and
' passes the reply to the matching Deal method, which either reloads the notes or restores the
' menus through SetMenuStatus.
Partial Public Class frmShipAdd
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Line of the header load. While it is non-empty, Timer1_Tick waits on it and then passes the
    ''' finished DataSet to DealHeaderDetails.
    ''' </summary>
    Private HeaderThreadId As String
    ''' <summary>
    ''' Line of the item-lines load, which Timer1_Tick hands to DealItemDetails in the same way.
    ''' </summary>
    Private ItemDtThreadId As String
    ''' <summary>
    ''' Line of the running save. It is released before the next save starts.
    ''' </summary>
    Private SaveThreadId As String
    ''' <summary>
    ''' Holds the DataSet taken from a ThreadDs slot, so that the slot can be reset to an empty set
    ''' before the Deal method runs.
    ''' </summary>
    Private tmpDs As DataSet


    ''' <summary>
    ''' Line of the running print job. Only the print menu is disabled while it runs.
    ''' </summary>
    Private PrintThreadId As String
    ''' <summary>
    ''' Set by Timer1_Tick when printable rows arrive and cleared by PrintReport after it opens
    ''' frmShowReport, so each print result opens one report window.
    ''' </summary>
    Private IsPrintRec As Boolean
    ''' <summary>
    ''' Lines of the running approve and reapprove jobs. Both replies arrive through
    ''' ProcessCompleteThreadStr.
    ''' </summary>
    Private ApproveThreadId As String
    Private ReApproveThreadId As String

    ''' <summary>
    ''' Rights read one character at a time in SetMenuStatus: position 2 is add/edit, 3 is delete, 4
    ''' is print, 5 is approve and 6 is reapprove. A "0" in a position disables those items.
    ''' </summary>
    Private RightStr As String

    Private components As System.ComponentModel.IContainer
    Private GetDs As New clsCommonDataSet
    Private headDs As DataSet
    ''' <summary>
    ''' CurrentShipNo appears in the confirmation messages and becomes SkipOdrNo after an approve.
    ''' FeedBackOdrNo and SkipOdrNo receive the number returned by a save.
    ''' </summary>
    Private CurrentShipNo, FeedBackSeqid, FeedBackOdrNo, SkipSeqId, SkipOdrNo, CostRightStr, ViewSQLStr As String
    Private IsReady As Boolean
    Private CurrentPageSize, OnhandColIdx As Integer
    ''' <summary>
    ''' The last accepted client code. txtCode_Validated puts it back when a typed code isn't found.
    ''' </summary>
    Private oldCode As String

    Public Sub New()
        InitializeComponent()
        ' The form's own credentials are copied from the global login values.
        mUserid = pub_UserName
        mpassword = pub_Password
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Base disposal sits in Finally, so it still runs if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the note on the screen through clsProcessOrder: head table "ship" and the item lines as
    ''' table "ship_s", its columns named as FieldArr. DealSaveOrder takes the reply.
    ''' </summary>
    Private Sub SaveOrder()
        ' Committing the edit first puts the typed value into its cell, so the loop below reads
        ' it.
        GV.EndEdit()
        ' Clicking the menu doesn't validate the cell edited last: its line and the totals are worked out here.
        If isChangedGV Then GV_CellValidated(GV, Nothing)
        ' Either box being empty stops the save before any thread line is taken.
        If Len(txtCode.Text) = 0 Or Len(txtShortName.Text) = 0 Then
            MsgBox("请输入客户编号！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        Dim dtDs As New DataSet
        Dim lines As DataTable = dtDs.Tables.Add("ship_s")
        Dim I As Integer
        For I = 0 To RemkColIdx
            lines.Columns.Add(FieldArr(I))
        Next
        ' The lines are read as the grid shows them: under Mono a line typed in the new row may not be in its table yet.
        For Each gr As DataGridViewRow In GV.Rows
            ' The new row and rows with no item are skipped. For example, three typed lines where
            ' the middle one has an empty item cell send two lines.
            If Not gr.IsNewRow AndAlso Len(gr.Cells(ItemColIdx).Value & "") > 0 Then
                Dim v(RemkColIdx) As Object
                For I = 0 To RemkColIdx
                    v(I) = gr.Cells(I).Value
                Next
                lines.Rows.Add(v)
            End If
        Next
        ' With no lines, nothing is sent and no thread line is used.
        If lines.Rows.Count = 0 Then
            MsgBox("请输入送货商品！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        Dim hDs As New DataSet
        Dim h As DataTable = hDs.Tables.Add("ship")
        ' The column order here must match the value order in Rows.Add below. A column added here
        ' needs its value at the same position there.
        For Each f As String In Split("seqid,shipno,shipdate,delidate,compactno,invoice,code,shortname,tel,recloc,strid,carno,paymode,coin,rate,remk,totqty,totamount,disamount,totgain", ",")
            h.Columns.Add(f)
        Next
        ' An empty number (自动编号) is given by the server.
        h.Rows.Add(CurrentSeqId, IIf(txtShipNo.Text = "自动编号", "", txtShipNo.Text), Format(txtShipDate.Value, "yyyy-MM-dd"), Format(txtDeliDate.Value, "yyyy-MM-dd"), _
            txtCompactNo.Text, txtInvoice.Text, txtCode.Text, txtShortName.Text, txtTel.Text, txtRecLoc.Text, txtStrId.SelectedValue, txtCarNo.Text, _
            txtPayMode.Text, txtCoin.Text, txtRate.Text, txtRemk.Text, txtTotQty.Text, txtTotAmount.Text, txtTotDisAmount.Text, txtTotGain.Text)

        Dim CO As New clsCommon
        ' The previous save line is handed back to clsCommon first, and the return value replaces
        ' SaveThreadId.
        SaveThreadId = CO.ReleaseThreadLine(SaveThreadId)
        Dim mThreadId As String = CO.GetEmptyThreadLine
        ' An empty id means no line is free, so the save stops with the menus untouched.
        If Len(mThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        Dim PO As New clsProcessOrder
        PO.m_TableName = "ship"
        PO.m_AddMode = AddMode
        PO.m_headDs = hDs
        PO.m_dtDs = dtDs
        PO.m_ThreadId = mThreadId
        ' The handler only writes to shared slots and touches no control, so it can run on the
        ' worker thread. Timer1_Tick reads the reply later on the form's thread.
        AddHandler PO.ProcessComplete_SaveOrder, AddressOf ProcessCompleteThreadStr
        Dim TH As New System.Threading.Thread(AddressOf PO.ProcessSaveOrder)
        ' The id is set before the thread starts, so the first tick already sees a pending save.
        SaveThreadId = mThreadId
        ' The menus stay disabled until DealSaveOrder or the reload it starts restores them.
        DisabledMenuBar()
        TH.Start()
        Timer1.Enabled = True
        picProgress.Visible = True
    End Sub

    ''' <summary>
    ''' The reply of a save, approve or reapprove job, left in ThreadStr for Timer1_Tick.
    ''' </summary>
    Private Sub ProcessCompleteThreadStr(ByVal e As String, ByVal ThreadId As Integer)
        ' The reply is stored before ThreadIsBegin is cleared. Timer1_Tick reads ThreadStr only
        ' once ThreadIsBegin is False, so the reverse order could let it read an empty reply.
        ThreadStr(ThreadId) = e
        ThreadIsBegin(ThreadId) = False
    End Sub

    ''' <summary>
    ''' "OK:" and the note's number: the note is loaded and shown. Any other reply is shown, and the
    ''' note can be saved again or cancelled.
    ''' </summary>
    Private Sub DealSaveOrder(ByVal result As String)
        If Mid(result, 1, 3) = "OK:" Then
            MsgBox("送货单已保存", MsgBoxStyle.Information, "信息提示")
            AddMode = False
            EditMode = False
            FeedBackSeqid = ""
            ' For example, a reply of "OK:123" gives FeedBackOdrNo "123" (Mid from the fourth
            ' character).
            FeedBackOdrNo = Mid(result, 4)
            ' SkipOdrNo names the note the reload should show, as it does in DealApproved.
            SkipOdrNo = FeedBackOdrNo
            GetHeaderDs()
        Else
            MsgBox(result, MsgBoxStyle.Information, "信息提示")
            ' SetMenuStatus enables save and cancel only in AddMode, so they are re-enabled here
            ' to keep a failed edit of an existing note savable.
            SetMenuStatus()
            s_menu_cancel.Enabled = True
            s_menu_save.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs synchronously on the form's thread, unlike save and approve. Only a reply of exactly
    ''' "OK" counts as success.
    ''' </summary>
    Private Sub DeleteOrder()
        If MsgBox("确定删除送货单" & CurrentShipNo & "吗?", MsgBoxStyle.YesNo, "信息提示") = MsgBoxResult.No Then Exit Sub
        Try
            ' The note is named by its seqid followed by ":", the same form ApproveOrder and
            ' ReApproveOrder send.
            Dim retStr As String = New clsCommon().CallService("deleteservice.dll", "DeleteData", "DeleteFormOrder", "ship", CurrentSeqId & ":")
            If retStr = "OK" Then
                MsgBox("送货单已删除", MsgBoxStyle.Information, "信息提示")
                GetHeaderDs()
            Else
                MsgBox(retStr, MsgBoxStyle.Information, "信息提示")
            End If
        Catch ex As Exception
            ' Exceptions are shown as text rather than passed on.
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' Approves the current note through clsProcessApprove (form "ship"); DealApprove takes the reply.
    ''' </summary>
    Private Sub ApproveOrder()
        If MsgBox("确定批核送货单" & CurrentShipNo & "吗?", MsgBoxStyle.YesNo, "信息提示") = MsgBoxResult.No Then Exit Sub
        Dim CO As New clsCommon
        ApproveThreadId = CO.ReleaseThreadLine(ApproveThreadId)
        Dim mThreadId As String = CO.GetEmptyThreadLine
        If Len(mThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        Dim AP As New clsProcessApprove
        ' The note is sent as its seqid followed by ":".
        AP.m_OdrStr = CurrentSeqId & ":"
        AP.m_FormId = "ship"
        AP.m_ThreadId = mThreadId
        AddHandler AP.ProcessComplete_Approve, AddressOf ProcessCompleteThreadStr
        Dim TH As New System.Threading.Thread(AddressOf AP.ProcessApproveOrder)
        ApproveThreadId = mThreadId
        DisabledMenuBar()
        TH.Start()
        ' No progress picture is shown here; Timer1_Tick shows it on the first tick.
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' The second check (复核) of the approved current note, through the reapprove service
    ''' (reapproveservice.dll), which answers as the approve one does; DealReApprove takes the reply.
    ''' </summary>
    Private Sub ReApproveOrder()
        If MsgBox("确定复核送货单" & CurrentShipNo & "吗?", MsgBoxStyle.YesNo, "信息提示") = MsgBoxResult.No Then Exit Sub
        Dim CO As New clsCommon
        ReApproveThreadId = CO.ReleaseThreadLine(ReApproveThreadId)
        Dim mThreadId As String = CO.GetEmptyThreadLine
        If Len(mThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        Dim TH As New System.Threading.Thread(AddressOf ReApproveInThread)
        ReApproveThreadId = mThreadId
        DisabledMenuBar()
        ' Thread.Start passes a single object, so the order string and the thread id travel
        ' together in one String array. ReApproveInThread reads them back by index.
        TH.Start(New String() {CurrentSeqId & ":", mThreadId})
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. Any exception becomes the reply text, so ThreadIsBegin is cleared
    ''' on every path and Timer1_Tick does not wait forever.
    ''' </summary>
    Private Sub ReApproveInThread(ByVal Args As Object)
        Dim ret As String
        Try
            ret = New clsCommon().CallService("reapproveservice.dll", "ReApproveData", "ReApproveFormOrder", "ship", Args(0))
        Catch ex As Exception
            ret = ex.ToString
        End Try
        ProcessCompleteThreadStr(ret, Args(1))
    End Sub

    Private Sub DealApprove(ByVal result As String)
        DealApproved(result, "送货单已批核")
    End Sub

    Private Sub DealReApprove(ByVal result As String)
        DealApproved(result, "送货单已复核")
    End Sub

    ''' <summary>
    ''' A "Y…" reply reloads the notes, staying on the current one; any other reply is shown.
    ''' </summary>
    Private Sub DealApproved(ByVal result As String, ByVal msg As String)
        ' Only the first character counts, in either case: "Yes" and "y" both succeed. An empty
        ' reply gives "" and is treated as a failure.
        If UCase(Mid(result, 1, 1)) = "Y" Then
            MsgBox(msg, MsgBoxStyle.Information, "信息提示")
            SkipOdrNo = CurrentShipNo
            GetHeaderDs()
        Else
            MsgBox(result, MsgBoxStyle.Information, "信息提示")
            SetMenuStatus()
        End If
    End Sub

    ''' <summary>
    ''' The note's reports (table ReportFiles) under the print menu; each prints the current note.
    ''' </summary>
    Private Sub IniReportList(ByVal TargetName As String)
        Dim clc As New clsCommon
        Dim tmpds As DataSet = clc.GetReportFileDs(TargetName)
        ' Only the first table is read, and a set with no tables adds no items. Each item's text
        ' is later lowercased by doReportMenuClick into the report file name.
        If tmpds.Tables.Count > 0 Then
            For Each r As DataRow In tmpds.Tables(0).Rows
                s_menu_print.DropDownItems.Add(New ToolStripMenuItem(r("RptName") & "", Nothing, AddressOf doReportMenuClick))
            Next
        End If
    End Sub

    Private Sub doReportMenuClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim clc As New clsCommon
        PrintThreadId = clc.ReleaseThreadLine(PrintThreadId)
        Dim ThreadId As String = clc.GetEmptyThreadLine
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        Dim ThreadMdl As New clsPrintDataThread
        ThreadMdl.m_procedureName = "Print_ship"
        ' Joins alias A to B on shipno, A to E on code, B to C on itemno and C to D on typecode.
        ' The where set below limits the result to the current note's seqid.
        ThreadMdl.m_whereStr = "A.shipno=B.shipno and A.code=E.code and B.itemno=C.itemno and C.typecode=D.code"
        ThreadMdl.m_whereDs = New clsCommon().ConditionDs("A.seqid", "=", CurrentSeqId)
        ThreadMdl.m_WhereDsSubWhereStr = ""
        ' A menu item's ToString returns its Text, so the clicked report's name becomes the file
        ' name.
        ThreadMdl.m_reportfilename = sender.ToString.ToLower
        ThreadMdl.m_ThreadId = ThreadId
        AddHandler ThreadMdl.ProcessComplete_PrintData, AddressOf ProcessCompletePrint
        Dim TH As New System.Threading.Thread(AddressOf ThreadMdl.PrintData)
        PrintThreadId = ThreadId
        TH.Start()
        ' Only print is disabled, so the other menus stay usable while a report is fetched.
        s_menu_print.Enabled = False
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' A reply starting with "N" is shown; otherwise the rows and the report name are left in
    ''' pub_tmpDs and pub_tmpRptName for frmShowReport.
    ''' </summary>
    Private Sub ProcessCompletePrint(ByVal ret As String, ByVal ds As DataSet, ByVal ReportFileName As String, ByVal ThreadId As Integer)
        ' A failure leaves an empty DataSet in pub_tmpDs, so Timer1_Tick finds no table and opens
        ' no report.
        If Strings.Left(ret, 1) = "N" Then
            pub_tmpDs = New DataSet
            MsgBox(ret, MsgBoxStyle.Information, "信息提示")
        Else
            pub_tmpDs = ds
            pub_tmpRptName = ReportFileName
        End If
        ' Cleared last, so the tick sees the data set in place before treating the job as done.
        ThreadIsBegin(ThreadId) = False
    End Sub

    Private Sub PrintReport()
        ' Runs only after Timer1_Tick sets the flag. Clearing it lets the next print result open a
        ' new window.
        If IsPrintRec Then
            Dim frm As New frmShowReport
            frm.Show()
            IsPrintRec = False
        End If
    End Sub

    ''' <summary>
    ''' While a note is added or edited, its client is picked in frmSelectClient (table "con" of pub_tmpDs).
    ''' </summary>
    Private Sub picFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picFind.Click
        ' Outside add or edit mode, the picture does nothing.
        If Not (AddMode Or EditMode) Then Exit Sub
        frmSelectClient.ShowDialog()
        ' A pub_tmpDs with no tables means no client was taken. Otherwise only the first row is
        ' read.
        If pub_tmpDs.Tables.Count = 0 Then Exit Sub
        With pub_tmpDs.Tables(0).Rows(0)
            txtCode.Text = .Item("code") & ""
            txtShortName.Text = .Item("shortname") & ""
            txtTel.Text = .Item("tel") & ""
            txtRecLoc.Text = .Item("address") & ""
        End With
        ' Updated so that a later failed typed code restores the picked one.
        oldCode = txtCode.Text
    End Sub

    Private Sub txtCode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.GotFocus
        ' Remembers the code before typing so txtCode_Validated can restore it.
        oldCode = txtCode.Text
    End Sub

    ''' <summary>
    ''' A typed client code brings the client's name, phone and address; an unknown one is refused.
    ''' </summary>
    Private Sub txtCode_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.Validated
        ' An empty code is not looked up, and the name, phone and address keep their values.
        If Len(txtCode.Text) = 0 Then Exit Sub
        Dim ds As DataSet = New clsCommon().GetWhereDs("client", "shortname,tel,address", "", "", "code", "=", txtCode.Text)
        If ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
            txtShortName.Text = ds.Tables(0).Rows(0)("shortname") & ""
            txtTel.Text = ds.Tables(0).Rows(0)("tel") & ""
            txtRecLoc.Text = ds.Tables(0).Rows(0)("address") & ""
            oldCode = txtCode.Text
        Else
            MsgBox("客户编号:" & txtCode.Text & "  不存在！", MsgBoxStyle.OkOnly, "信息提示")
            ' For example, with oldCode "C01" and an unknown typed "X9", the box goes back to
            ' "C01" and the other boxes are unchanged.
            txtCode.Text = oldCode
        End If
    End Sub

    ''' <summary>
    ''' A new note's number may be typed; left empty it is given on saving (自动编号). A number in use is refused.
    ''' </summary>
    Private Sub txtShipNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtShipNo.GotFocus
        ' Clears the placeholder so the user types into an empty box.
        If AddMode And txtShipNo.Text = "自动编号" Then txtShipNo.Text = ""
    End Sub

    Private Sub txtShipNo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtShipNo.Validated
        ' Only a new note's number is checked.
        If Not AddMode Then Exit Sub
        ' Any seqid found for the typed number means that number is already taken.
        If Len(txtShipNo.Text) > 0 AndAlso Len(New clsCommon().WhereValue("ship", "seqid", "shipno", "=", txtShipNo.Text)) > 0 Then
            MsgBox("送货单号:" & txtShipNo.Text & "  已存在！", MsgBoxStyle.OkOnly, "信息提示")
            txtShipNo.Text = ""
        End If
        ' A blank or refused number goes back to 自动编号, which SaveOrder sends as empty.
        If Len(txtShipNo.Text) = 0 Then txtShipNo.Text = "自动编号"
    End Sub

    ''' <summary>
    ''' Mono's grid, once its new row is entered, keeps that row being added across a new data source and
    ''' then takes the last line for its new row; before one is bound, the edit and Mono's adding flag are ended.
    ''' </summary>
    Private Sub EndNewRow()
        GV.EndEdit()
        ' Looks up Mono's private field by name. Where the field does not exist, GetField returns
        ' Nothing and only the edit is ended.
        Dim adding = GetType(DataGridView).GetField("new_row_editing", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If adding IsNot Nothing Then adding.SetValue(GV, False)
    End Sub

    ''' <summary>
    ''' The car, payment and currency boxes list what earlier notes used.
    ''' </summary>
    Private Sub ListBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCarNo.GotFocus, txtPayMode.GotFocus, txtCoin.GotFocus
        Dim cbo As ComboBox = sender
        ' Drops the three-character prefix and lowercases the rest: txtCarNo gives "carno",
        ' txtPayMode gives "paymode" and txtCoin gives "coin", which are the ship columns queried.
        Dim f As String = LCase(Mid(cbo.Name, 4))
        Dim PT As New clsProcessTree
        ' Lists the distinct non-empty values of that column, aliased descn, and passes along the
        ' box's current text.
        PT.AssignComBomList("ship", "distinct " & f & " as descn", f & ">''", "descn", cbo, cbo.Text)
    End Sub

    ''' <summary>
    ''' Disables every menu item while a job runs. Only SetMenuStatus turns them back on, except
    ''' print, which Timer1_Tick re-enables.
    ''' </summary>
    Private Sub DisabledMenuBar()
        s_menu_add.Enabled = False
        s_menu_edit.Enabled = False
        s_menu_cancel.Enabled = False
        s_menu_save.Enabled = False
        s_menu_del.Enabled = False
        s_menu_approve.Enabled = False
        s_menu_reapprove.Enabled = False
        s_menu_print.Enabled = False
        s_menu_top.Enabled = False
        s_menu_preview.Enabled = False
        s_menu_next.Enabled = False
        s_menu_last.Enabled = False
    End Sub

    ''' <summary>
    ''' The rules are applied in order, and later ones override earlier ones: all enabled, then
    ''' paging, approval state, rights, an empty list and finally add mode. Add mode therefore
    ''' enables save and cancel regardless of the rights.
    ''' </summary>
    Private Sub SetMenuStatus()

        s_menu_add.Enabled = True
        s_menu_edit.Enabled = True
        s_menu_cancel.Enabled = False
        s_menu_save.Enabled = False
        s_menu_del.Enabled = True
        s_menu_approve.Enabled = True
        s_menu_reapprove.Enabled = True
        s_menu_print.Enabled = True
        s_menu_top.Enabled = True
        s_menu_preview.Enabled = True
        s_menu_next.Enabled = True
        s_menu_last.Enabled = True

        ' Pages are counted from 0. On page id 4 of 5, CurrentPageId + 1 equals CurrentPageCount,
        ' so next and last are disabled.
        If CurrentPageId = 0 Then
            s_menu_top.Enabled = False
            s_menu_preview.Enabled = False
        End If
        If CurrentPageId + 1 = CurrentPageCount Then
            s_menu_next.Enabled = False
            s_menu_last.Enabled = False
        End If
        If IsApprove Then '已审核的话，不能编辑
            s_menu_edit.Enabled = False
            s_menu_save.Enabled = False
            s_menu_del.Enabled = False
            s_menu_approve.Enabled = False
        End If
        If IsReApprove Then '已修改审核的话，不能修改
            s_menu_edit.Enabled = False
            s_menu_save.Enabled = False
            s_menu_del.Enabled = False
            s_menu_approve.Enabled = False
            s_menu_reapprove.Enabled = False
        End If

        If Mid(RightStr, 2, 1) = 0 Then
            s_menu_add.Enabled = False
            s_menu_edit.Enabled = False
        End If
        If Mid(RightStr, 3, 1) = 0 Then
            s_menu_del.Enabled = False
        End If
        If Mid(RightStr, 4, 1) = 0 Then
            s_menu_print.Enabled = False
        End If
        If Mid(RightStr, 5, 1) = 0 Then
            s_menu_approve.Enabled = False
        End If
        If Mid(RightStr, 6, 1) = 0 Then
            s_menu_reapprove.Enabled = False
        End If

        ' An empty list leaves only add enabled, even when the add right is "0".
        If CurrentPageCount = 0 Then
            s_menu_add.Enabled = True
            s_menu_edit.Enabled = False
            s_menu_cancel.Enabled = False
            s_menu_save.Enabled = False
            s_menu_del.Enabled = False
            s_menu_approve.Enabled = False
            s_menu_reapprove.Enabled = False
            s_menu_print.Enabled = False
            s_menu_top.Enabled = False
            s_menu_preview.Enabled = False
            s_menu_next.Enabled = False
            s_menu_last.Enabled = False
        End If

        If AddMode Then
            s_menu_add.Enabled = False
            s_menu_edit.Enabled = False
            s_menu_cancel.Enabled = True
            s_menu_save.Enabled = True
            s_menu_del.Enabled = False
            s_menu_approve.Enabled = False
            s_menu_reapprove.Enabled = False
            s_menu_print.Enabled = False
            s_menu_top.Enabled = False
            s_menu_preview.Enabled = False
            s_menu_next.Enabled = False
            s_menu_last.Enabled = False
        Else

            ' Outside add mode, the client code and name are disabled; this method never enables
            ' them again.
            txtCode.Enabled = False
            txtShortName.Enabled = False

        End If

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' A job counts as finished once ThreadIsBegin for its line is False. Until then its id
        ' stays set and is checked again on the next tick.
        If Len(HeaderThreadId) > 0 Then
            picProgress.Visible = True
            If Not ThreadIsBegin(HeaderThreadId) Then
                ThreadIsLock(HeaderThreadId) = False
                ' A header result with no tables is not passed on, but the id is still cleared.
                If ThreadDs(HeaderThreadId).Tables.Count > 0 Then '加载表头信息
                    tmpDs = ThreadDs(HeaderThreadId)
                    ' The slot is reset to a new DataSet before the Deal method runs, so the
                    ' result is not left in the line.
                    ThreadDs(HeaderThreadId) = New DataSet
                    DealHeaderDetails(tmpDs)
                End If
                HeaderThreadId = ""
            End If
        End If
        If Len(ItemDtThreadId) > 0 Then
            picProgress.Visible = True
            If Not ThreadIsBegin(ItemDtThreadId) Then
                tmpDs = ThreadDs(ItemDtThreadId)
                ThreadDs(ItemDtThreadId) = New DataSet
                ThreadIsLock(ItemDtThreadId) = False
                ' Unlike the header, the item set is passed on even when it has no tables.
                ItemDtThreadId = ""
                DealItemDetails(tmpDs)
            End If
        End If
        If Len(SaveThreadId) > 0 Then
            picProgress.Visible = True
            If Not ThreadIsBegin(SaveThreadId) Then
                Dim tmpStr As String
                tmpStr = ThreadStr(SaveThreadId)
                ' The reply is taken and its slot emptied before the line is unlocked and the id
                ' cleared.
                ThreadStr(SaveThreadId) = ""
                ThreadIsLock(SaveThreadId) = False
                SaveThreadId = ""
                DealSaveOrder(tmpStr)
            End If
        End If

        If Len(PrintThreadId) > 0 Then
            picProgress.Visible = True
            If Not ThreadIsBegin(PrintThreadId) Then
                ThreadIsLock(PrintThreadId) = False
                PrintThreadId = ""
                ' A report opens only when the first table has rows and no window is pending. The
                ' print menu comes back either way.
                If pub_tmpDs.Tables.Count > 0 AndAlso (pub_tmpDs.Tables(0).Rows.Count > 0 And Not IsPrintRec) Then
                    IsPrintRec = True
                    PrintReport()
                End If
                s_menu_print.Enabled = True
            End If
        End If
        If Len(ApproveThreadId) > 0 Then
            picProgress.Visible = True
            If Not ThreadIsBegin(ApproveThreadId) Then
                Dim tmpStr As String
                tmpStr = ThreadStr(ApproveThreadId)
                ThreadIsLock(ApproveThreadId) = False
                ApproveThreadId = ""
                DealApprove(tmpStr)
            End If
        End If
        If Len(ReApproveThreadId) > 0 Then
            picProgress.Visible = True
            If Not ThreadIsBegin(ReApproveThreadId) Then
                Dim tmpStr As String
                tmpStr = ThreadStr(ReApproveThreadId)
                ThreadIsLock(ReApproveThreadId) = False
                ReApproveThreadId = ""
                DealReApprove(tmpStr)
            End If
        End If
        ' The timer and the progress picture stop only when all six ids are empty. A Deal method
        ' that sets an id again keeps the timer running.
        If Len(HeaderThreadId) = 0 And Len(ItemDtThreadId) = 0 And Len(SaveThreadId) = 0 And Len(PrintThreadId) = 0 And Len(ApproveThreadId) = 0 And Len(ReApproveThreadId) = 0 Then
            Timer1.Enabled = False
            picProgress.Visible = False
        End If

    End Sub
    Private Sub GV_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.CellContentClick

    End Sub


End Class
