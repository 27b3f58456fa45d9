''' <summary>
''' What the report forms share: a report chosen under their print menu (their rows of ReportFiles)
''' gets its rows through clsPrintDataThread into pub_tmpDs and pub_tmpRptName, and Timer1 then opens
''' the form's viewer on them.
''' </summary>
Public Class frmRpt
    ''' <summary>
    ''' The thread line of the print job in progress, or empty when there is none. Timer1_Tick
    ''' applies CInt to it, so it must be set before the timer is enabled.
    ''' </summary>
    Dim PrintThreadId As String = ""
    ''' <summary>
    ''' The viewer form type that Timer1_Tick creates once the rows have arrived.
    ''' </summary>
    Dim ShowForm As Type

    ''' <summary>
    ''' Each report name becomes a drop-down item wired to OnClick. The item is the handler's
    ''' sender, and its ToString gives the report name.
    ''' </summary>
    Protected Sub IniReportList(ByVal menu_name As ToolStripMenuItem, ByVal TargetName As String, ByVal OnClick As EventHandler)
        Dim ds As DataSet = New clsCommon().GetReportFileDs(TargetName)
        For Each r As DataRow In ds.Tables(0).Rows
            menu_name.DropDownItems.Add(r.Item("RptName") & "", Nothing, OnClick)
        Next
    End Sub

    ''' <summary>
    ''' Conditions come in threes (field, operator, value); the print service binds their values.
    ''' </summary>
    Protected Sub PrintRecords(ByVal ProcedureName As String, ByVal WhereStr As String, ByVal ReportFileName As String, ByVal ViewForm As Type, ByVal ParamArray Conditions() As String)
        Dim clsCm As New clsCommon
        Dim ThreadId As String = clsCm.GetEmptyThreadLine
        ' An empty id means no thread line is free, so nothing starts and the menu stays enabled.
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        Dim ClsObj As New clsPrintDataThread
        With ClsObj
            .m_procedureName = ProcedureName
            .m_whereStr = WhereStr
            .m_whereDs = clsCm.ConditionDs(Conditions)
            .m_WhereDsSubWhereStr = ""
            .m_reportfilename = ReportFileName
            .m_ThreadId = ThreadId
        End With
        AddHandler ClsObj.ProcessComplete_PrintData, AddressOf ProcessCompletePrint
        ' ShowForm and PrintThreadId are set before the thread starts and the timer runs, because
        ' Timer1_Tick reads both.
        ShowForm = ViewForm
        PrintThreadId = ThreadId
        ' The menu stays off until Timer1_Tick has the result, so a second report can't be started
        ' over this one.
        s_menu.Enabled = False
        Dim MyThread As New Threading.Thread(AddressOf ClsObj.PrintData)
        MyThread.Start()
        Timer1.Enabled = True
    End Sub

    Private Sub ProcessCompletePrint(ByVal ErrMessage As String, ByVal ds As DataSet, ByVal ReportFileName As String, ByVal ThreadId As Integer)
        ' This runs on the print thread. Only an "OK" reply stores rows; any other reply is the
        ' message that Timer1_Tick shows.
        If ErrMessage = "OK" Then
            pub_tmpDs = ds
            pub_tmpRptName = ReportFileName
        End If
        ThreadStr(ThreadId) = ErrMessage
        ' The flag is cleared last, so by the time the timer sees the job as finished, ThreadStr
        ' already holds the reply.
        ThreadIsBegin(ThreadId) = False
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The job is still running, so the timer waits for the next tick.
        If ThreadIsBegin(CInt(PrintThreadId)) Then Exit Sub
        Dim Result As String = ThreadStr(CInt(PrintThreadId))
        ' The thread line is freed for reuse before the result is handled.
        ThreadIsLock(CInt(PrintThreadId)) = False
        PrintThreadId = ""
        Timer1.Enabled = False
        s_menu.Enabled = True
        If Result <> "OK" Then
            MsgBox(Result, MsgBoxStyle.Information, "信息提示")
        ElseIf pub_tmpDs.Tables(0).Rows.Count = 0 Then
            MsgBox("没有可打印的记录", MsgBoxStyle.Information, "信息提示")
        Else
            ' A new instance of the type passed to PrintRecords is created and shown.
            CType(Activator.CreateInstance(ShowForm), Form).Show()
        End If
    End Sub

    Private Sub s_menu_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_close.Click
        Me.Dispose()
    End Sub
End Class
