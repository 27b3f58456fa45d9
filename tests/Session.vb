Imports System.Configuration
Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' What the job tests share: one sign-in per test run, done as frmLogin does it (the proxies built by
''' clsWebReferences from the server in hr.exe.config into a folder of the test's own, which becomes
''' pub_DllPath, then clsLoginChecking as admin), a message pump, and an answerer for the modal windows
''' a job opens (message boxes are recorded in Messages and closed).
''' </summary>
Public Module Session
  Private signedIn As Boolean
  Public ReadOnly Messages As New List(Of String)
  Private ReadOnly answers As New Dictionary(Of Type, Action(Of Form))
  ' A timer ticks on the thread that started it, and xunit may run each test on another thread.
  <ThreadStatic> Private answerer As Timer
  ''' <summary>The button a message box is closed with.</summary>
  Public MessageAnswer As DialogResult = DialogResult.Yes

  Public Sub SignIn()
    AnswerMessages()
    If signedIn Then Return
    Dim dir = NewFolder()
    Directory.SetCurrentDirectory(dir)
    hr.pub_DllPath = dir & Path.DirectorySeparatorChar
    Dim web As New hr.clsWebReferences
    web.set_m_serverName = Setting("ServerName")
    web.set_m_IISName = Setting("IISName")
    web.set_m_serverName2 = Setting("ServerName2")
    web.set_m_IISName2 = Setting("IISName2")
    web.set_m_ThreadId = New hr.clsCommon().GetEmptyThreadLine()
    web.ProcessCreateWebReferences()
    hr.ThreadIsLock(CInt(web.set_m_ThreadId)) = False
    Dim refused As String = Nothing
    Dim chk As New hr.clsLoginChecking
    chk.setUserName = "admin"
    chk.setPassword = "admin123"
    AddHandler chk.NothingDataComplete, Sub(msg) refused = msg
    chk.CheckUserRight()
    Assert.True(refused Is Nothing, refused)
    signedIn = True
  End Sub

  ''' <summary>The client's own proxy of a service, as built into pub_DllPath (late bound).</summary>
  Public Function Service(ByVal dll As String, ByVal typeName As String) As Object
    Return Activator.CreateInstance(Assembly.LoadFrom(hr.pub_DllPath & dll).GetType(typeName))
  End Function

  ''' <summary>A setting of hr.exe.config (the server the client is pointed at).</summary>
  Public Function Setting(ByVal key As String) As String
    Return ConfigurationManager.OpenExeConfiguration(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "hr.exe")).AppSettings.Settings(key).Value
  End Function

  ''' <summary>Runs the message loop until done returns True or the seconds run out.</summary>
  Public Function Pump(ByVal done As Func(Of Boolean), Optional ByVal seconds As Integer = 30) As Boolean
    Dim limit = DateTime.Now.AddSeconds(seconds)
    Do Until done()
      If DateTime.Now > limit Then Return False
      Application.DoEvents()
      Threading.Thread.Sleep(20)
    Loop
    Return True
  End Function

  ''' <summary>When a form of type T opens (modal or not), act is run on it once.</summary>
  Public Sub Answer(Of T As Form)(ByVal act As Action(Of T))
    answers(GetType(T)) = Sub(f) act(CType(f, T))
    AnswerMessages()
  End Sub

  Private ReadOnly answered As New HashSet(Of Form)

  Private Sub AnswerOpenForms(ByVal sender As Object, ByVal e As EventArgs)
    For Each f In Application.OpenForms.Cast(Of Form).ToList()
      If Not f.Visible OrElse answered.Contains(f) Then Continue For
      If f.GetType().Name = "MessageBoxForm" Then
        answered.Add(f)
        Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
        f.DialogResult = MessageAnswer
      ElseIf answers.ContainsKey(f.GetType()) Then
        answered.Add(f)
        AddHandler f.VisibleChanged, AddressOf Forget
        ' Run from the message loop, not in this tick, so that message boxes the action opens are answered too.
        Dim act = answers(f.GetType())
        f.BeginInvoke(Sub() act(f))
      End If
    Next
  End Sub

  ''' <summary>A dialog shown again (a default instance) is answered again.</summary>
  Private Sub Forget(ByVal sender As Object, ByVal e As EventArgs)
    Dim f = CType(sender, Form)
    If f.Visible Then Return
    answered.Remove(f)
    RemoveHandler f.VisibleChanged, AddressOf Forget
  End Sub

  ''' <summary>Starts answering message boxes: their texts go to Messages.</summary>
  Public Sub AnswerMessages()
    If answerer IsNot Nothing Then Return
    answerer = New Timer With {.Interval = 100}
    AddHandler answerer.Tick, AddressOf AnswerOpenForms
    answerer.Start()
  End Sub
End Module
