Imports System.Windows.Forms

''' <summary>
''' The attendance terminals (frmEcardDevice, opened from the main menu's 终端设备) through the
''' terminal SDK stand-in, whose simulated terminals live in ECardTerminals.txt beside the program.
''' </summary>
Public Class TerminalTests

  ''' <summary>
  ''' The terminal state file sits beside the test binaries; NewTerminals rewrites it, so each test
  ''' starts from its own terminals.
  ''' </summary>
  ReadOnly StateFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ECardTerminals.txt")

  ''' <summary>Simulated terminals of new serials at 127.0.0.x:6000x; the first holds three punches.</summary>
  Private Function NewTerminals(ByVal n As Integer) As String()
    ' Twelve-character upper-case serials are unique per run, so rows are found by serial.
    Dim sn = Enumerable.Range(1, n).Select(Function(i) Guid.NewGuid.ToString("N").Substring(0, 12).ToUpper).ToArray
    Dim lines As New List(Of String)
    For i = 0 To n - 1
      lines.Add(String.Join(vbTab, "T", sn(i), "127.0.0." & (i + 1), "127.0.0.1", "255.0.0.0", "6000" & i, "0", ""))
    Next
    For i = 1 To 3
      ' Three R lines for the first terminal only, so selecting it shows 3 records and the second
      ' shows 0.
      lines.Add(String.Join(vbTab, "R", sn(0), "1234567801202403010" & i & "0000"))
    Next
    File.WriteAllLines(StateFile, lines)
    Return sn
  End Function

  Private Function OpenDevices() As hr.frmEcardDevice
    Return OpenFromMenu(Of hr.frmEcardDevice)(Function(m) m.m_card_IcId)
  End Function

  Private Function RowOf(ByVal f As hr.frmEcardDevice, ByVal sn As String) As DataGridViewRow
    ' FirstOrDefault returns Nothing when no row has the serial, which is how the deletion is
    ' checked.
    Return f.deviceGV.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(r) CStr(r.Cells(1).Value) = sn)
  End Function

  <Fact>
  Public Sub TerminalsAreFoundCountedSetAddedReaddressedAndDeleted()
    Dim sn = NewTerminals(2)
    Dim f = OpenDevices()
    f.btnSearch.PerformClick()
    Assert.Equal("127.0.0.1", RowOf(f, sn(0)).Cells(4).Value)
    Assert.Equal("127.0.0.2", RowOf(f, sn(1)).Cells(4).Value)

    f.deviceGV.CurrentCell = RowOf(f, sn(0)).Cells(0)
    Assert.Equal("3条", f.lblTotalRec.Text)
    f.btnSetDeviceTime.PerformClick()
    f.txtDeviceMsg.Text = "请按时打卡"
    f.btnDeviceMsg.PerformClick()
    Assert.Equal({"同步时间成功", "下传消息成功"}, Messages)
    ' The sent message is stored on the state file's first line, which is the first terminal's.
    Assert.Contains(vbTab & "请按时打卡", File.ReadAllLines(StateFile)(0))

    f.TabControl1.SelectedTab = f.TabPage2
    ' The second terminal is readdressed by serial, and the grid then shows its new IP.
    f.txtMacSn1.Text = sn(1)
    f.txtIP1.Text = "127.0.0.9"
    f.txtPort1.Text = "60009"
    f.txtMacWG1.Text = "127.0.0.1"
    f.btnMacEdit.PerformClick()
    Assert.Equal("127.0.0.9", RowOf(f, sn(1)).Cells(4).Value)
    f.deviceGV.CurrentCell = RowOf(f, sn(1)).Cells(0)
    Assert.Equal("0条", f.lblTotalRec.Text)

    ' Messages are cleared so only the message for the missing serial is matched.
    Messages.Clear()
    Dim wan = Guid.NewGuid.ToString("N").Substring(0, 12)
    f.TabControl1.SelectedTab = f.TabPage3
    f.txtIP.Text = "127.0.0.5"
    f.txtPort.Text = "60005"
    f.txtMacZW.Text = "255.0.0.0"
    f.txtMacWG.Text = "127.0.0.1"
    f.btnNetMacAdd.PerformClick()
    Assert.Equal({"请输入设备编号"}, Messages)
    f.txtMacSn.Text = wan
    f.btnNetMacAdd.PerformClick()
    f.deviceGV.CurrentCell = RowOf(f, wan).Cells(0)
    ' Deletion removes the terminal from the grid and from storage, which CheckSnIsExist confirms.
    f.btnDeleteDevice.PerformClick()
    Assert.Null(RowOf(f, wan))
    Assert.False(New hr.clsEcardDevice().CheckSnIsExist(wan))
    f.Dispose()
  End Sub

  <Fact>
  Public Sub EmployeesCardsAreRegisteredOnTheChosenTerminal()
    Dim sn = NewTerminals(1)(0)
    Dim w = NewName()
    ' Two employees whose icid values come from the same random name with its first character
    ' dropped.
    Insert("employee", "empid,workno,name,deptcode,poscode,retire,icid", {w & "a", w & "a", "张三", "01", "01", "0", w.Substring(1) & "a"},
           {w & "b", w & "b", "李四", "01", "01", "0", w.Substring(1) & "b"})
    Dim f = OpenDevices()
    f.btnSearch.PerformClick()
    f.TabControl2.SelectedTab = f.TabPage5
    ' Registering with no employees chosen is refused with a message.
    f.btnRegCard.PerformClick()
    Assert.Equal({"请选择注册工号！"}, Messages)

    ' The search dialog is answered with workno like the name, filling lst with "workno;name;icid"
    ' for each employee.
    Session.Answer(Of hr.frmCustSearch)(Sub(d)
                                          d.cboField.SelectedIndex = d.cboField.FindStringExact("工号")
                                          d.cboOperator.SelectedItem = "like"
                                          d.txtValue.Text = w
                                          d.btnOK.PerformClick()
                                        End Sub)
    f.btnSelectWorkNo.PerformClick()
    Assert.Equal({w & "a;张三;" & w.Substring(1) & "a", w & "b;李四;" & w.Substring(1) & "b"}, f.lst.Items.Cast(Of String))
    f.deviceGV.CurrentCell = RowOf(f, sn).Cells(0)
    f.btnRegCard.PerformClick()
    Assert.Equal(w & "a注册成功；" & w & "b注册成功；", f.txtReceive.Text)
    ' Each registered card is written to the state file as a C line holding serial, icid, workno
    ' and name.
    Assert.Contains(String.Join(vbTab, "C", sn, w.Substring(1) & "b", w & "b", "李四"), File.ReadAllLines(StateFile))
    f.Dispose()
  End Sub

End Class
