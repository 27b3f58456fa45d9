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

    Using p = Start(dir, "update.exe")
      Try
        Assert.True(WaitFor(Function() Directory.GetFiles(temp).Length = 0), "temp was not emptied")
        Assert.Equal("new", File.ReadAllText(Path.Combine(dir, "a.txt")))
        Assert.Equal("added", File.ReadAllText(Path.Combine(dir, "b.dat")))
        ' The program stays open on its closing message until the user answers it.
        Assert.False(p.HasExited)
      Finally
        If Not p.HasExited Then p.Kill()
      End Try
    End Using
    Directory.Delete(dir, True)
  End Sub

End Class
