Public Class frmUpdate

  ''' <summary>
  ''' A non-empty value means that step is running; its completion handler clears it.
  ''' </summary>
  Private CopyThreadId As String = ""
  Private DeleteThreadId As String = ""
  Private IsFinished As Boolean = False
  Private CopyResult As String = ""

  Private Sub frmUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    CopyFiles()
  End Sub

  Private Sub CopyFiles()
    ' The integer 1 is stored as the text "1".
    CopyThreadId = 1
    Dim ds As New DataSet
    Try
      Dim objCopyFiles As New clsCopyFiles
      objCopyFiles.set_m_ThreadId = CopyThreadId
      AddHandler objCopyFiles.ProcessComplete_CopyFiles, AddressOf ProcessCompleteCopyFiles
      Dim CopyFilesthread As New System.Threading.Thread(AddressOf objCopyFiles.ProcessCopyFiles)
      CopyFilesthread.Start()
      Me.Timer1.Enabled = True
    Catch ex As Exception
      MsgBox(ex.ToString, MsgBoxStyle.Information, "信息提示")
    End Try
  End Sub

  ''' <summary>
  ''' Runs on the copy thread, so it only sets fields; the timer does the UI work.
  ''' </summary>
  Private Sub ProcessCompleteCopyFiles(ByVal str As String, ByVal ThreadId As Integer)
    CopyResult = str
    CopyThreadId = ""
  End Sub

  Private Sub DeleteFiles()
    DeleteThreadId = 1
    Dim ds As New DataSet
    Try
      Dim objDeleteFiles As New clsDeleteFiles
      objDeleteFiles.set_m_ThreadId = DeleteThreadId
      AddHandler objDeleteFiles.ProcessComplete_DeleteFiles, AddressOf ProcessCompleteDeleteFiles
      Dim DeleteFilesthread As New System.Threading.Thread(AddressOf objDeleteFiles.ProcessDeleteFiles)
      DeleteFilesthread.Start()
      Me.Timer1.Enabled = True
    Catch ex As Exception
      MsgBox(ex.ToString, MsgBoxStyle.Information, "信息提示")
    End Try

  End Sub

  Private Sub ProcessCompleteDeleteFiles(ByVal str As String, ByVal ThreadId As Integer)
    ' Set whatever result text the delete step reports.
    IsFinished = True
    DeleteThreadId = ""
  End Sub

  ''' <summary>
  ''' Runs on the UI thread every second; deleting starts only once the copy handler has cleared
  ''' CopyThreadId and the copy succeeded. A failed copy shows its error and keeps the temp files.
  ''' </summary>
  Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
    If Len(CopyThreadId) > 0 Then
      ' The changing second shows the update is still active.
      Me.m_status1.Text = pub_tmpValue & "   " & System.DateTime.Now.Second
    ElseIf CopyResult <> "文件更新成功！" Then
      Me.Timer1.Enabled = False
      MsgBox(CopyResult, MsgBoxStyle.Information, "信息提示")
      Me.Dispose()
    ElseIf Len(DeleteThreadId) = 0 AndAlso Not IsFinished Then
      DeleteFiles()
    End If

    If Len(DeleteThreadId) > 0 Then
      Me.m_status1.Text = pub_tmpValue & "   " & System.DateTime.Now.Second
    End If

    If IsFinished Then
      Me.m_status1.Text = ""
      Me.Timer1.Enabled = False
      MsgBox("更新成功，请重新登陆。")
      ' Disposing the main form ends the application.
      Me.Dispose()
    End If
  End Sub
End Class
