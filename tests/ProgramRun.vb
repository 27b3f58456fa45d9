Imports System.Diagnostics

' Starting programs while another test shows forms in the test host now and then crashed the host under Mono.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts a built program of the suite under Mono, from a folder the test made, on the test run's X display.
''' </summary>
Public Module ProgramRun

  Public Function NewFolder() As String
    Dim dir = Path.Combine(Path.GetTempPath(), "hrtest_" & Guid.NewGuid.ToString("N"))
    Directory.CreateDirectory(dir)
    Return dir
  End Function

  ''' <summary>Copies the program, its .config and the libraries beside it in the test's bin folder into dir.</summary>
  Public Sub CopyProgram(ByVal exeName As String, ByVal dir As String)
    Dim bin = AppDomain.CurrentDomain.BaseDirectory
    File.Copy(Path.Combine(bin, exeName), Path.Combine(dir, exeName))
    If File.Exists(Path.Combine(bin, exeName & ".config")) Then File.Copy(Path.Combine(bin, exeName & ".config"), Path.Combine(dir, exeName & ".config"))
    For Each f In Directory.GetFiles(bin, "System.*.dll")
      File.Copy(f, Path.Combine(dir, Path.GetFileName(f)), True)
    Next
  End Sub

  Public Function Start(ByVal dir As String, ByVal exeName As String) As Process
    Dim info As New ProcessStartInfo("mono", exeName)
    info.WorkingDirectory = dir
    info.UseShellExecute = False
    info.EnvironmentVariables("MONO_IOMAP") = "all"
    Return Process.Start(info)
  End Function

  ''' <summary>Polls until done returns True or the seconds run out.</summary>
  Public Function WaitFor(ByVal done As Func(Of Boolean), Optional ByVal seconds As Integer = 30) As Boolean
    Dim limit = DateTime.Now.AddSeconds(seconds)
    Do Until done()
      If DateTime.Now > limit Then Return False
      Threading.Thread.Sleep(200)
    Loop
    Return True
  End Function

End Module
