Imports System.Text.RegularExpressions

''' <summary>
''' The version check and update.exe out of process, since the download goes beside hr.exe (Application.StartupPath): hr.exe started from
''' a folder of the test's own, signed in through its login window (xdotool), fetches the newer version's files into
''' its temp folder; update.exe then puts them beside it.
''' </summary>
Public Class VersionTests

  <Fact>
  Public Sub AfterSignInANewerVersionIsDownloadedAndUpdateAppliesIt()
    Session.SignIn()
    Dim dir = NewFolder(), temp = Path.Combine(dir, "temp")
    CopyProgram("hr.exe", dir)
    ' The proxies Session built, so that the login window need not build them first.
    For Each f In Directory.GetFiles(hr.pub_DllPath, "*service*.dll")
      File.Copy(f, Path.Combine(dir, Path.GetFileName(f)))
    Next
    Using p = Start(dir, "hr.exe")
      Try
        Dim id As String = Nothing
        Assert.True(WaitFor(Function() WindowId("用户登陆", id)), "no login window")
        For Each keys In {"windowfocus --sync " & id, "type admin", "key Tab", "type admin123", "key Return"}
          XRun("xdotool", keys)
        Next
        Assert.True(WaitFor(Function() Directory.Exists(temp) AndAlso Directory.GetFiles(temp).Length = 2, 60), "nothing downloaded")
        Assert.Equal("hr 1.0.1" & vbLf, File.ReadAllText(Path.Combine(temp, "readme.txt")))
      Finally
        If Not p.HasExited Then p.Kill()
      End Try
    End Using
    CopyProgram("update.exe", dir)
    Using u = Start(dir, "update.exe")
      Try
        Assert.True(WaitFor(Function() Directory.GetFiles(temp).Length = 0), "temp was not applied")
        Assert.Equal("hr 1.0.1" & vbLf, File.ReadAllText(Path.Combine(dir, "readme.txt")))
        Assert.True(File.Exists(Path.Combine(dir, "whatsnew.txt")))
      Finally
        If Not u.HasExited Then u.Kill()
      End Try
    End Using
    Directory.Delete(dir, True)
  End Sub

  ''' <summary>The X id of the shown window of this name on the test run's display: a window of that name
  ''' that an earlier test hid in this process, or one not yet mapped, takes no keys.</summary>
  Private Function WindowId(ByVal name As String, ByRef id As String) As Boolean
    For Each m As Match In Regex.Matches(XRun("xwininfo", "-root -tree"), "(0x[0-9a-f]+) """ & name & """")
      id = m.Groups(1).Value
      If XRun("xwininfo", "-id " & id).Contains("IsViewable") Then Return True
    Next
    Return False
  End Function

  Private Function XRun(ByVal exe As String, ByVal args As String) As String
    Dim info As New ProcessStartInfo(exe, args) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
    Using x = Process.Start(info)
      Dim out = x.StandardOutput.ReadToEnd()
      x.WaitForExit()
      Return out
    End Using
  End Function

End Class
