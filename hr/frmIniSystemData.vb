''' <summary>
''' Runs clsIniSystemData on a thread slot; Timer1 shows its progress (pub_tmpValue), then its result.
''' </summary>
Public Class frmIniSystemData
    ''' <summary>
    ''' Slot index of the running initialization, kept as text; it is empty when nothing runs, and
    ''' Timer1_Tick converts it with CInt, so the timer must stay off while it is empty.
    ''' </summary>
    Dim IniThreadId As String = ""

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If MsgBox("确定初始化系统数据吗？", vbYesNo) = vbNo Then Exit Sub
        Dim comm As New clsCommon
        Dim NewThreadId As String = comm.GetEmptyThreadLine()
        If Len(NewThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", vbInformation, "信息提示")
            Exit Sub
        End If
        Dim p As New clsIniSystemData
        p.set_m_ThreadId = NewThreadId
        AddHandler p.ProcessComplete_IniSystemData, AddressOf ProcessComplete
        IniThreadId = NewThreadId
        ' Cleared so that the label does not show progress text left over from an earlier run.
        pub_tmpValue = ""
        btnOK.Enabled = False
        Dim th As New System.Threading.Thread(AddressOf p.ProcessIniSystemData)
        th.Start()
        Timer1.Enabled = True
    End Sub

    Private Sub ProcessComplete(ByVal e As String, ByVal ThreadId As Integer)
        ' The result text is stored before the flag is cleared, so the timer reads the final text
        ' as soon as it sees ThreadIsBegin False.
        ThreadStr(ThreadId) = e
        ThreadIsBegin(ThreadId) = False
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        lblMsg.Text = pub_tmpValue
        If ThreadIsBegin(CInt(IniThreadId)) = False Then
            lblMsg.Text = ThreadStr(CInt(IniThreadId))
            ' ThreadIsLock is freed only here, after the result has been read; ProcessComplete
            ' clears just ThreadIsBegin.
            ThreadIsLock(CInt(IniThreadId)) = False
            IniThreadId = ""
            Timer1.Enabled = False
            btnOK.Enabled = True
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Dispose()
    End Sub
End Class
