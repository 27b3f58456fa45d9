Public Class UpdateTests

  <Fact>
  Public Sub StartingUpdateCopiesTempOverTheProgramFolderAndEmptiesTemp()
    Dim dir = NewFolder()
    CopyProgram("update.exe", dir)
    Dim temp = Path.Combine(dir, "temp")
    Directory.CreateDirectory(temp)
    File.WriteAllText(Path.Combine(dir, "a.txt"), "old")
    File.WriteAllText(Path.Combine(temp, "a.txt"), "new")
    File.WriteAllText(Path.Combine(temp, "b.dat"), "added")

    Run(dir, Sub(p)
               Assert.True(WaitFor(Function() Directory.GetFiles(temp).Length = 0), "temp was not emptied")
               Assert.Equal("new", File.ReadAllText(Path.Combine(dir, "a.txt")))
               Assert.Equal("added", File.ReadAllText(Path.Combine(dir, "b.dat")))
             End Sub)

    ' A copy that fails keeps the temp files: here a link to a folder that doesn't exist stands where the file goes.
    File.Delete(Path.Combine(dir, "a.txt"))
    Process.Start("ln", "-s " & Path.Combine(dir, "none", "a.txt") & " " & Path.Combine(dir, "a.txt")).WaitForExit()
    File.WriteAllText(Path.Combine(temp, "a.txt"), "new")
    Run(dir, Sub(p) Assert.False(WaitFor(Function() Directory.GetFiles(temp).Length = 0, 6), "temp was emptied"))
    Directory.Delete(dir, True)
  End Sub

  ''' <summary>Starts update.exe in dir and runs check while it runs; it stays open on its closing message until the user answers it.</summary>
  Private Sub Run(ByVal dir As String, ByVal check As Action(Of Process))
    Using p = Start(dir, "update.exe")
      Try
        check(p)
        Assert.False(p.HasExited)
      Finally
        If Not p.HasExited Then p.Kill()
      End Try
    End Using
  End Sub

End Class
