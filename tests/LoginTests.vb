''' <summary>
''' Drives the login window through Session.Answer and then opens the main menu, which is where the
''' registered login answers take effect. Each test signs the session in and sets hr.pub_IsLogin to
''' False beforehand, so the later assertions on it reflect only this login.
''' </summary>
Public Class LoginTests

  ''' <summary>
  ''' tries holds user name and password pairs. For ("admin", "wrong", stopped, "pw1") the loop runs
  ''' with i = 0 and i = 2, so each pair gets its own OK click. If the window is still visible after
  ''' the last try, Cancel closes it, which ends the refused case.
  ''' </summary>
  Private Sub AnswerLogin(ByVal ParamArray tries() As String)
    Session.Answer(Of hr.frmLogin)(Sub(f)
                                     For i = 0 To tries.Length - 1 Step 2
                                       f.txtUserName.Text = tries(i)
                                       f.txtPassword.Text = tries(i + 1)
                                       f.btnOK.PerformClick()
                                     Next
                                     If f.Visible Then f.btnCancel.PerformClick()
                                   End Sub)
  End Sub

  <Fact>
  Public Sub SignInThroughTheLoginWindowShowsTheUserInTheMainMenu()
    Session.SignIn()
    hr.pub_IsLogin = False
    AnswerLogin("admin", "admin123")
    Dim menu As New hr.frmMainMenu
    menu.Show()
    Assert.True(hr.pub_IsLogin)
    Assert.Contains("用户:admin 姓名:系统管理员 角色:系统管理员", menu.tool_status_l1.Text)
    menu.Dispose()
  End Sub

  <Fact>
  Public Sub AWrongPasswordOrAStoppedAccountIsRefusedAndTheMainMenuCloses()
    Session.SignIn()
    ' Gives a new user per run ("s" plus 8 hex digits), so the insert never meets a row left by an
    ' earlier run; canuse "0" is what the second try is refused for.
    Dim stopped = "s" & Guid.NewGuid.ToString("N").Substring(0, 8)
    Dim ds As New DataSet
    Dim t = ds.Tables.Add("pw")
    t.Columns.Add("username") : t.Columns.Add("password") : t.Columns.Add("canuse") : t.Columns.Add("roleid")
    t.Rows.Add(stopped, "pw1", "0", "1")
    Assert.Equal("OK", Service("insertservice.dll", "InsertData").InsertRecords(hr.pub_UserName, hr.pub_Password, "pw", ds))

    hr.pub_IsLogin = False
    Session.Messages.Clear()
    AnswerLogin("admin", "wrong", stopped, "pw1")
    Dim menu As New hr.frmMainMenu
    Try
      menu.Show()
    Catch ex As ObjectDisposedException
      ' Mono still shows the form it disposed in Load; the program's start (MyApplication.OnRun) ends there.
    End Try
    Assert.Equal("账号或密码错！", Session.Messages(0))
    Assert.Contains("账号已被停用", Session.Messages(1))
    Assert.False(hr.pub_IsLogin)
    Assert.True(menu.IsDisposed)
  End Sub

  <Fact>
  Public Sub ExitAsksFirstAndClosesTheMainMenuOnYes()
    Session.SignIn()
    hr.pub_IsLogin = False
    AnswerLogin("admin", "admin123")
    Dim menu As New hr.frmMainMenu
    menu.Show()
    Session.MessageAnswer = Windows.Forms.DialogResult.No
    menu.m_system_Exit.PerformClick()
    Assert.False(menu.IsDisposed)
    Session.MessageAnswer = Windows.Forms.DialogResult.Yes
    Session.Messages.Clear()
    menu.m_system_Exit.PerformClick()
    Assert.Equal("确定退出系统吗？", Session.Messages(0))
    Assert.True(menu.IsDisposed)
  End Sub

End Class
