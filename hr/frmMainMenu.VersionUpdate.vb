Imports System.Data.SqlClient
Imports System.Threading

Partial Public Class frmMainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the "ver" column of the first row of the first table and compares it with versionID as
    ''' text, not as a number. Only a larger server value starts the download-list request. An empty
    ''' data set, a missing column or any exception leaves things as they are.
    ''' </summary>
    Private Sub DealCheckVersion(ByVal ds As DataSet)
        Try
            If ds.Tables.Count > 0 Then
                If ds.Tables(0).Rows.Count > 0 Then
                    Dim st As String
                    st = ds.Tables(0).Rows(0).Item("ver") & ""
                    If versionID < st Then
                        GetDownFileLIst(softwareID, versionID)
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Takes a free worker slot from clsCommon.GetEmptyThreadLine. An empty id means no slot is
    ''' free, and the method returns without starting anything or showing a message.
    ''' </summary>
    Private Sub GetDownFileLIst(ByVal mSoftwareId As String, ByVal mVersionId As String)
        '取可以用的线程
        Dim GetDownListThreadid As String
        Dim comm As New clsCommon()
        GetDownListThreadid = comm.GetEmptyThreadLine()
        If Len(GetDownListThreadid) = 0 Then
            Exit Sub
        End If
        comm = Nothing

        Dim RetDs As New DataSet
        Try
            Dim checksoft As New clsCheckSoftwareVersion
            '设置软件Id
            checksoft.m_softwareID = mSoftwareId
            '设置软件最高版本号Id
            checksoft.m_VersionID = mVersionId
            checksoft.m_ThreadId = GetDownListThreadid

            '如果当前不是最新版本的
            Dim thrGetDownList As New System.Threading.Thread(AddressOf checksoft.GetDownloadFileList)
            ' DownThreadId is the slot that Timer1_Tick watches. It is set before the thread
            ' starts, so a fast finish is still picked up on a later tick.
            DownThreadId = GetDownListThreadid
            ' The handler is attached before Start so the completion event cannot fire before
            ' anyone listens.
            AddHandler checksoft.ProcessComplete_GetDownFiles, AddressOf ProcessCompleteGetDownFiles
            thrGetDownList.Start()
            ' The result is collected only by polling in Timer1_Tick, so the timer must be
            ' running.
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' Stores the returned data set in the slot and then marks the slot as finished. Timer1_Tick
    ''' polls that flag, so the data must be in place before the flag is cleared.
    ''' </summary>
    Private Sub ProcessCompleteGetDownFiles(ByVal ds As DataSet, ByVal ThreadId As Integer)
        ThreadDs(ThreadId) = New DataSet
        ThreadDs(ThreadId) = ds
        ThreadIsBegin(ThreadId) = False
    End Sub


    ''' <summary>
    ''' No table shows "cannot get update info". A table with zero rows shows "no updates". Only a
    ''' table with at least one row starts the download.
    ''' </summary>
    Private Sub DealGetDownFiles(ByVal ds As DataSet)
        If ds.Tables.Count > 0 Then
            If ds.Tables(0).Rows.Count > 0 Then
                '开始执行下载
                BeginDownFiles(ds)
            Else
                tool_status_l6.Text = "没有更新内容"

            End If
        Else
            tool_status_l6.Text = "无法获取更新信息库内容"
        End If
    End Sub


    ''' <summary>
    ''' Uses the same slot scheme as GetDownFileLIst, and the files are written to the application's
    ''' startup folder. GoDownThreadId tells Timer1_Tick to show download progress.
    ''' </summary>
    Private Sub BeginDownFiles(ByVal downDs As DataSet)
        '取可以用的线程
        Dim downFilesThreadId As String
        Dim comm As New clsCommon()
        downFilesThreadId = comm.GetEmptyThreadLine()
        If Len(downFilesThreadId) = 0 Then
            Exit Sub
        End If
        comm = Nothing

        '设置目的地
        Dim DestLoc As String
        DestLoc = Windows.Forms.Application.StartupPath
        Dim dsRet As New DataSet
        Try
            Dim checksoft As New clsCheckSoftwareVersion
            checksoft.m_Ds = downDs
            checksoft.m_DestLoc = DestLoc
            checksoft.m_ThreadId = downFilesThreadId


            Dim thrDownFiles As New System.Threading.Thread(AddressOf checksoft.DownloadFileList)
            GoDownThreadId = downFilesThreadId
            AddHandler checksoft.ProcessComplete_DownFiles, AddressOf ProcessCompleteDown
            thrDownFiles.Start()
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' The message text is ignored. Only the slot's running flag is cleared.
    ''' </summary>
    Private Sub ProcessCompleteDown(ByVal str As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
    End Sub

    '主定时器
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Works through three stages in turn: the delayed version check, the download-list result,
        ' and the download progress.
        If CanCheckSoftwareVer = True Then
            '当可以检查的时候   
            '定时器触发自增
            CheckSoftwareVerDelayTime = CheckSoftwareVerDelayTime + 1
            ' Starting from 0, the check fires on the 21st tick, when the counter reaches 21. The
            ' flag is cleared first, so each enabling gives only one check.
            If CheckSoftwareVerDelayTime > 20 Then
                CanCheckSoftwareVer = False    '关闭检测
                CheckSoftwareVerDelayTime = 0    '归零
                CheckSoftVersion()     '检查更新
            End If
        End If

        ' Each id is cleared and its lock is released before the result is handled. The same
        ' result is therefore never processed twice, even though handling it can start the next
        ' stage.
        If Len(UpdateThreadId) > 0 Then
            '如果处理完成
            If ThreadIsBegin(UpdateThreadId) = False Then
                '先处理临时变量
                Dim newDs As New DataSet
                newDs = ThreadDs(UpdateThreadId)

                '然后释放线程
                ThreadDs(UpdateThreadId) = New DataSet
                ThreadIsLock(UpdateThreadId) = False
                UpdateThreadId = ""
                '处理结果
                DealCheckVersion(newDs)
            End If
        End If

        '处理完成 并且 下载总文件件有内容 才启动下载
        If Len(DownThreadId) > 0 Then
            '如果处理完成
            If ThreadIsBegin(DownThreadId) = False Then
                ThreadIsLock(DownThreadId) = False
                Dim oldDs As New DataSet
                oldDs = ThreadDs(DownThreadId)

                '然后释放线程
                ThreadDs(DownThreadId) = New DataSet
                DownThreadId = ""

                '处理结果
                DealGetDownFiles(oldDs)
            End If
        End If

        '下载文件处理
        If Len(GoDownThreadId) > 0 Then
            ' The progress label and bar stay visible on every tick until the download slot
            ' reports done.
            tool_status_l5.Text = " 正在更新新版本"
            tool_status_p1.Visible = True
            If ThreadIsBegin(GoDownThreadId) = False Then
                ThreadIsLock(GoDownThreadId) = False

                tool_status_p1.Visible = False
                tool_status_l5.Text = ""
                GoDownThreadId = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows frmSystemMsg through its default instance, so repeated clicks reuse one window.
    ''' </summary>
    Private Sub Label79_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label79.Click
        frmSystemMsg.Show()
    End Sub

End Class
