''' <summary>
''' Deletes each file directly inside the startup folder's temp subfolder. It then raises one
''' completion event with a success text or the exception text. Set the thread id before running
''' ProcessDeleteFiles on a worker thread; pub_tmpValue names the current file for progress polling.
''' </summary>
Public Class clsDeleteFiles

  Private m_ThreadId As String
  Public Property set_m_ThreadId() As String
    Get
      Return m_ThreadId
    End Get
    Set(ByVal Value As String)
      m_ThreadId = Value
    End Set
  End Property

  Public Event ProcessComplete_DeleteFiles(ByVal e As String, ByVal threadid As Integer)
  Public Sub ProcessDeleteFiles()

    Dim threadid As Integer = Val(m_ThreadId)
    Dim srcfilepath, dstfilepath As String
    Dim e As String

    srcfilepath = Application.StartupPath & "\temp"
    dstfilepath = Application.StartupPath & "\"

    e = ""
    Try
      Dim dirInfo As New System.IO.DirectoryInfo(srcfilepath)
      Dim arrfi As System.IO.FileInfo() = dirInfo.GetFiles()
      Dim fileInfo As System.IO.FileInfo
      Dim strdst As String = ""
      If System.IO.Directory.Exists(srcfilepath) Then
        For Each fileInfo In arrfi
          ' strdst is the startup-folder path of the same name and only feeds the progress text;
          ' the file deleted is the one in temp.
          strdst = dstfilepath & fileInfo.Name
          pub_tmpValue = "正在删除:" & strdst
          ' An exception here ends the loop, so later files stay in place and the catch reports
          ' the error.
          Call fileInfo.Delete()
        Next fileInfo
      End If
      e = "文件删除成功！"
      RaiseEvent ProcessComplete_DeleteFiles(e, threadid)

    Catch ex As Exception
      RaiseEvent ProcessComplete_DeleteFiles(ex.ToString, threadid)
    End Try

  End Sub

End Class
