''' <summary>
''' Copies each file directly inside the startup folder's temp subfolder into the startup folder,
''' overwriting files of the same name. It then raises one completion event with either a success
''' text or the exception text. Set the thread id before running ProcessCopyFiles on a worker
''' thread. While it runs, pub_tmpValue holds the file being copied so the UI can poll it.
''' </summary>
Public Class clsCopyFiles

  Private m_ThreadId As String
  Public Property set_m_ThreadId() As String
    Get
      Return m_ThreadId
    End Get
    Set(ByVal Value As String)
      m_ThreadId = Value
    End Set
  End Property

  Public Event ProcessComplete_CopyFiles(ByVal e As String, ByVal threadid As Integer)
  Public Sub ProcessCopyFiles()

    ' Val turns "1" into 1; an unset or non-numeric id gives 0.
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
          strdst = dstfilepath & fileInfo.Name
          pub_tmpValue = "正在更新:" & strdst
          ' Passing True overwrites an existing destination file instead of throwing.
          Call fileInfo.CopyTo(strdst, True)
        Next fileInfo
      End If
      ' frmUpdate detects success by comparing against this exact text.
      e = "文件更新成功！"
      RaiseEvent ProcessComplete_CopyFiles(e, threadid)

    Catch ex As Exception
      RaiseEvent ProcessComplete_CopyFiles(ex.ToString, threadid)
    End Try

  End Sub

End Class
