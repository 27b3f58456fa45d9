Public Class LoginTests

  <Fact>
  Public Sub SignInThroughTheLoginWindowShowsTheUserInTheMainMenu()
    Session.SignIn()
    hr.pub_IsLogin = False
    Session.Answer(Of hr.frmLogin)(Sub(f)
                                     f.txtUserName.Text = "admin"
                                     f.txtPassword.Text = "admin123"
                                     f.btnOK.PerformClick()
                                   End Sub)
    Dim menu As New hr.frmMainMenu
    menu.Show()
    Assert.True(hr.pub_IsLogin)
    Assert.Contains("用户:admin 姓名:系统管理员 角色:系统管理员", menu.tool_status_l1.Text)
    menu.Dispose()
  End Sub

End Class
