Public Class StartTests

  <Fact>
  Public Sub StartingHrShowsTheLoginWindowAndBuildsTheProxies()
    Dim dir = NewFolder()
    CopyProgram("hr.exe", dir)

    Using p = Start(dir, "hr.exe")
      Try
        Assert.True(WaitFor(Function() WindowShown("用户登陆")), "no login window")
        Assert.False(p.HasExited)
        ' The first start builds the proxies beside hr.exe, the common service's (初始系统数据) among them.
        Assert.True(WaitFor(Function() File.Exists(Path.Combine(dir, "nettongservice.dll")), 120), "no nettongservice.dll")
      Finally
        If Not p.HasExited Then p.Kill()
      End Try
    End Using
    ' A proxy build cut short by the kill may still write into dir for a moment.
    WaitFor(Function()
              Try
                Directory.Delete(dir, True)
                Return True
              Catch ex As IOException
                Return False
              End Try
            End Function, 10)
  End Sub

  ''' <summary>True when a window of this name is on the test run's X display (xwininfo from x11-utils).</summary>
  Private Function WindowShown(ByVal name As String) As Boolean
    Dim info As New ProcessStartInfo("xwininfo", "-name " & name)
    info.UseShellExecute = False
    info.RedirectStandardOutput = True
    info.RedirectStandardError = True
    Using x = Process.Start(info)
      x.StandardOutput.ReadToEnd()
      x.WaitForExit()
      Return x.ExitCode = 0
    End Using
  End Function

End Class
