''' <summary>
''' Collects a closing period, the previous period, a date range and a choice between analysing and
''' approving, then packs them into a one-row DataSet. That DataSet is handed to
''' clsProcess.MonthlyAccProcess on a background thread, tagged with a free slot id obtained from
''' clsCommon. ProcessThreadId keeps that slot id between events. ProcessComplete clears the slot's
''' ThreadIsBegin flag and shows the returned message, and Timer1 polls that flag to clear
''' ThreadIsLock, re-enable btnOK and hide the progress panel. Because btnOK stays disabled
''' meanwhile, another run can be started only after the timer sees the current one finish.
''' </summary>
Public Class frmMonthlySumProcess

    Dim ProcessThreadId As String = ""
    Private Sub frmMonthlySumProcess_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim curMonth As String
        Dim curYear As String
        curYear = Date.Now.Year
        curMonth = Date.Now.Month
        ' Month has no leading zero, so March gives "3", which becomes "03" and keeps the period
        ' as year plus two-digit month.
        If Len(curMonth) = 1 Then curMonth = "0" & curMonth
        txtPeriod.Text = curYear & curMonth

        ' AddDays(1 - Day) steps back to the first of the month; on the 17th it subtracts 16 days.
        txtDateFm.Text = Date.Now.Date.AddDays(1 - Date.Now.Day)
        txtDateTo.Text = Date.Now.Date
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If rdProcess.Checked = False And rdApprove.Checked = False Then
            MsgBox("请选择分析结存数据或批核结存数据", vbInformation, "信息提示")
            Exit Sub
        End If
        If Len(txtPeriod.Text) = 0 Then
            MsgBox("请输入月度结存年月份名称", vbInformation, "信息提示")
            Exit Sub
        End If
        If txtPeriod.Text = txtPrevPeriod.Text Then
            MsgBox("当前结存年月名称不能与上月名称相同", vbInformation, "信息提示")
            Exit Sub
        End If

        If MsgBox("确定分析当前范围内的员工刷卡数据吗？", vbYesNo) = vbNo Then Exit Sub
        ' The worker receives its parameters as a single row of table "whereDs"; the row is filled
        ' by index, so column order here must match indexes 0 to 4 below.
        Dim ds As New DataSet
        Dim mDt As DataTable = ds.Tables.Add("whereDs")
        Dim mDc As New DataColumn
        mDc = New DataColumn("period", GetType(String)) : mDt.Columns.Add(mDc)
        mDc = New DataColumn("prevperiod", GetType(String)) : mDt.Columns.Add(mDc)
        mDc = New DataColumn("datefm", GetType(String)) : mDt.Columns.Add(mDc)
        mDc = New DataColumn("dateto", GetType(String)) : mDt.Columns.Add(mDc)
        mDc = New DataColumn("isprocess", GetType(Boolean)) : mDt.Columns.Add(mDc)

        Dim mDr As DataRow = mDt.NewRow
        mDr.Item(0) = txtPeriod.Text
        mDr.Item(1) = txtPrevPeriod.Text
        mDr.Item(2) = txtDateFm.Text
        mDr.Item(3) = txtDateTo.Text
        mDr.Item(4) = rdProcess.Checked
        mDt.Rows.Add(mDr)

        Dim comm As clsCommon = New clsCommon
        ' Any slot id from an earlier run goes back to clsCommon first, and the returned value
        ' replaces ProcessThreadId.
        ProcessThreadId = comm.ReleaseThreadLine(ProcessThreadId)

        Dim NewThreadId As String = comm.GetEmptyThreadLine()
        ' An empty id means no slot is free, and nothing is started.
        If Len(NewThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", vbInformation, "信息提示")
            Exit Sub
        End If
        comm = Nothing

        Dim p As clsProcess = New clsProcess
        p.m_ds = ds
        p.m_ThreadId = NewThreadId

        Dim th_MonthlyAcc As System.Threading.Thread
        th_MonthlyAcc = New System.Threading.Thread(AddressOf p.MonthlyAccProcess)
        ProcessThreadId = NewThreadId
        Me.btnOK.Enabled = False
        ' Attaching the handler before Start ensures a run that finishes quickly still reports
        ' back.
        AddHandler p.GetDataComplete_MonthlyAccProcess, AddressOf ProcessComplete
        th_MonthlyAcc.Start()
        Timer1.Enabled = True
    End Sub
    Private Sub ProcessComplete(ByVal strError As String, ByVal ThreadId As String)
        ' Clearing this flag is the signal Timer1_Tick waits for; CInt requires the slot id to be
        ' numeric.
        ThreadIsBegin(CInt(ThreadId)) = False
        MsgBox(strError, vbOKOnly, "信息提示")
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Dispose()
    End Sub
    Private Sub rdProcess_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdProcess.CheckedChanged
        SwitchShowDateRange()
    End Sub
    Private Sub rdApprove_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdApprove.CheckedChanged
        SwitchShowDateRange()
    End Sub
    Private Sub SwitchShowDateRange()
        If rdProcess.Checked = True Then
            panDate.Visible = True
        Else
            panDate.Visible = False
        End If
    End Sub
    Private Sub txtPrevPeriod_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrevPeriod.GotFocus
        Dim p As clsProcessTree = New clsProcessTree
        ' Refills the drop-down with stored periods from monthlyaccperiod, newest first, each time
        ' the box gains focus.
        p.AssignComBomList("monthlyaccperiod", "seqid,period as descn", "period>=''", "period desc", txtPrevPeriod, txtPrevPeriod.Text)
        p = Nothing
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Len(ProcessThreadId) > 0 Then
            panel_PB.Visible = True
            ' Once the worker's flag is cleared, the slot lock is dropped and the form resets so
            ' another run can start.
            If ThreadIsBegin(CInt(ProcessThreadId)) = False Then
                ThreadIsLock(CInt(ProcessThreadId)) = False
                ProcessThreadId = ""
                btnOK.Enabled = True
                Timer1.Enabled = False
                panel_PB.Visible = False
            End If
        End If
    End Sub
End Class
