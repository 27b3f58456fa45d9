Imports System.Reflection
Imports System.Windows.Forms
Imports NPOI.HSSF.UserModel

''' <summary>
''' The dialogs as their callers open them: advanced search, column views and export of the
''' recruitment list, users of the role screen, department and retire state of
''' an attendance and a salary record, export of the attendance list.
''' </summary>
Public Class DialogTests

  ''' <summary>
  ''' "d" plus the first 8 hex digits of a new GUID, e.g. "d1a2b3c4d"; rows named with it belong to
  ''' this test run only, so lookups and filters by it find just this test's rows.
  ''' </summary>
  Private Shared Function Tag() As String
    Return "d" & Guid.NewGuid.ToString("N").Substring(0, 8)
  End Function

  ''' <summary>Adds one row through the program's insert service.</summary>
  Private Shared Sub Insert(ByVal table As String, ByVal ParamArray cols() As String)
    ' cols alternates column name and value: ("name","甲","reqpos","文员") gives columns name and
    ' reqpos and one row 甲, 文员.
    Dim ds As New DataSet
    Dim t = ds.Tables.Add(table)
    For i = 0 To cols.Length - 1 Step 2
      t.Columns.Add(cols(i))
    Next
    ' cols.Length \ 2 values, one for each name, taken from the odd indices.
    t.Rows.Add(Enumerable.Range(0, cols.Length \ 2).Select(Function(i) CObj(cols(2 * i + 1))).ToArray())
    ' InsertData is loaded from insertservice.dll in the program folder and called with the
    ' signed-in user's credentials, so Session.SignIn must run first; anything but "OK" fails the
    ' test.
    Dim ty = Assembly.LoadFrom(hr.pub_DllPath & "insertservice.dll").GetType("InsertData")
    Assert.Equal("OK", ty.GetMethod("InsertRecords").Invoke(Activator.CreateInstance(ty), {hr.pub_UserName, hr.pub_Password, table, ds}))
  End Sub

  Private Shared Function Row(ByVal table As String, ByVal fields As String, ByVal where As String) As DataRow
    ' The first matching row; an empty result throws instead of returning Nothing.
    Return New hr.clsCommon().GetCustomerDs2(table, fields, where).Tables(0).Rows(0)
  End Function

  ''' <summary>A click on a control that has no PerformClick (a picture, a tab strip).</summary>
  Private Shared Sub Click(ByVal c As Control, Optional ByVal mouse As Boolean = False)
    ' The protected OnMouseClick/OnClick is invoked through reflection, raising the event as a
    ' real left click at (5,5) would.
    If mouse Then
      GetType(Control).GetMethod("OnMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
    Else
      GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End If
  End Sub

  Private Shared Function Names(ByVal gv As DataGridView) As List(Of String)
    ' The 姓名 cell of each row, with a null shown as "".
    Return gv.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("姓名").Value & "")).ToList()
  End Function

  ''' <summary>
  ''' Two rows with the same tag but different positions (文员, 司机); the form is created after the
  ''' inserts, so its list includes them.
  ''' </summary>
  Private Shared Function NewVacantList(ByVal t As String) As hr.frmEmpVacant
    Insert("empvacant", "name", t & "甲", "reqpos", "文员", "reqdate", "2024/5/1")
    Insert("empvacant", "name", t & "乙", "reqpos", "司机", "reqdate", "2024/5/2")
    Dim f As New hr.frmEmpVacant
    f.Show()
    Return f
  End Function

  <Fact>
  Public Sub AdvancedSearchFiltersTheListAndCancelKeepsIt()
    Session.SignIn()
    Dim t = Tag()
    Dim f = NewVacantList(t)
    Dim before = Names(f.GV)
    ' A condition is added, but the dialog is closed instead of confirmed, so the list must stay
    ' as it was.
    Session.Answer(Of hr.frmCustSearch)(Sub(d)
                                          d.cboField.SelectedIndex = d.cboField.FindStringExact("姓名")
                                          d.txtValue.Text = t
                                          d.btnAdd.PerformClick()
                                          d.btnClose.PerformClick()
                                        End Sub)
    f.s_menu_search.PerformClick()
    Assert.Equal(before, Names(f.GV))

    ' Two conditions, name like the tag and position = 司机; of the two rows only 乙 matches both.
    Session.Answer(Of hr.frmCustSearch)(Sub(d)
                                          d.cboField.SelectedIndex = d.cboField.FindStringExact("姓名")
                                          d.cboOperator.SelectedItem = "like"
                                          d.txtValue.Text = t
                                          d.btnAdd.PerformClick()
                                          d.cboField.SelectedIndex = d.cboField.FindStringExact("申请职位")
                                          d.cboOperator.SelectedItem = "="
                                          d.txtValue.Text = "司机"
                                          d.btnOK.PerformClick()
                                        End Sub)
    f.s_menu_search.PerformClick()
    Assert.Equal({t & "乙"}, Names(f.GV))
    ' The export holds the row found.
    Assert.Equal(1, Export(f.s_menu_export, t, "empvacant").LastRowNum)
    f.Dispose()
  End Sub

  <Fact>
  Public Sub ACustomViewShowsItsColumns()
    Session.SignIn()
    Dim t = Tag()
    Dim f = NewVacantList(t)
    Session.Answer(Of hr.frmCustView)(Sub(d)
                                        ' A new view named by the tag with only 姓名 and 申请职位; the
                                        ' second field's caption becomes 应聘职位.
                                        d.btnNew.PerformClick()
                                        d.txtViewName.Text = t
                                        For Each item In {"姓名", "申请职位"}
                                          d.lstField.SelectedIndex = d.lstField.FindStringExact(item)
                                          d.btnAddField.PerformClick()
                                        Next
                                        d.dgField.Rows(1).Cells("fielddescn").Value = "应聘职位"
                                        d.btnSave.PerformClick()
                                        d.btnClose.PerformClick()
                                      End Sub)
    ' A picture box has no PerformClick, so its click is raised through the helper.
    Click(f.picSelCustView)
    Assert.Contains("视图已保存", Session.Messages)
    ' Choosing the saved view in the list's combo applies its columns; 性别 being absent shows only
    ' the view's fields are used.
    f.txtCustView.SelectedItem = t
    Dim headers = f.GV.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText).ToList()
    Assert.Contains("姓名", headers)
    Assert.Contains("应聘职位", headers)
    Assert.DoesNotContain("性别", headers)
    f.Dispose()
  End Sub

  <Fact>
  Public Sub ExportWritesTheListedRowsToTheFile()
    Session.SignIn()
    Dim t = Tag()
    Dim f = NewVacantList(t)
    ' The tag in the find box narrows the list to this test's two rows.
    f.txtFind.Text = t
    Dim sheet = Export(f.s_menu_export, t, "empvacant")
    Dim cells = Enumerable.Range(0, sheet.LastRowNum + 1).SelectMany(Function(i) sheet.GetRow(i).Cells.Select(Function(c) c.ToString())).ToList()
    ' Header row 0 plus the two rows: LastRowNum 2.
    Assert.Equal(2, sheet.LastRowNum)
    Assert.Contains(t & "甲", cells)
    Assert.Contains("司机", cells)
    f.Dispose()
  End Sub

  ''' <summary>Exports through menu to the temp file t.xls as a user does; the sheet of that name in the file written.</summary>
  Friend Shared Function Export(ByVal menu As ToolStripItem, ByVal t As String, ByVal name As String) As HSSFSheet
    ' Each export gets its own temp file, named after the test's tag.
    Dim file = Path.Combine(Path.GetTempPath(), t & ".xls")
    Session.Answer(Of hr.frmAskSavePath)(Sub(d)
                                           d.txtPath.Text = file
                                           d.btnOK.PerformClick()
                                         End Sub)
    menu.PerformClick()
    ' The export is awaited until a message naming the file appears, and the test fails if it
    ' never does.
    Assert.True(Pump(Function() Session.Messages.Any(Function(m) m.Contains(file))), "no export message")
    Using s = IO.File.OpenRead(file)
      ' The function's return value is assigned inside Using; the stream closes before the file is
      ' deleted.
      Export = New HSSFWorkbook(s).GetSheet(name)
    End Using
    IO.File.Delete(file)
  End Function

  <Fact>
  Public Sub AddAndEditAUser()
    Session.SignIn()
    Dim t = Tag()
    Dim f As New hr.frmRoleRight
    f.Show()
    ' The users tab is selected and a mouse click is raised on the tab strip, as a user's click on
    ' the tab would.
    f.tabControl.SelectedTab = f.r2
    Click(f.tabControl, True)
    ' The child node tagged 01 under the first root picks the role a new user starts in.
    f.TV.SelectedNode = f.TV.Nodes(0).Nodes.Cast(Of TreeNode).First(Function(n) n.Tag = "01")
    Dim shown As String = ""
    Session.Answer(Of hr.frmUserEdit)(Sub(d)
                                        d.txtUserName.Text = t
                                        d.txtPassword.Text = "pw1"
                                        d.txtPassword2.Text = "pw1"
                                        ' FindString matches by prefix, and the items begin with
                                        ' the work number, so this picks employee 0001.
                                        d.cboEmp.SelectedIndex = d.cboEmp.FindString("0001")
                                        shown = d.cboRole.Text
                                        d.btnSave.PerformClick()
                                      End Sub)
    f.btnAddUser.PerformClick()
    ' The role came preselected from the tree, without the dialog touching the combo.
    Assert.Equal("系统管理员", shown)
    Assert.Equal("pw1", Row("pw", "password", "username='" & t & "'")("password"))

    ' The grid row of the new user, found by its name in column 1.
    Dim i = f.dgUser.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(1).Value & "" = t).Index
    Session.Answer(Of hr.frmUserEdit)(Sub(d)
                                        shown = d.txtUserName.Text
                                        d.txtPassword.Text = "pw2"
                                        d.txtPassword2.Text = "pw2"
                                        d.chkCanUse.Checked = False
                                        d.btnSave.PerformClick()
                                      End Sub)
    ' The user's row is clicked, then 编辑用户: the dialog opens that user, not the row left before.
    f.dgUser.CurrentCell = f.dgUser.Rows(i).Cells(1)
    f.btnEditUser.PerformClick()
    ' The edit dialog loaded the chosen user's name.
    Assert.Equal(t, shown)
    Dim pw = Row("pw", "password,canuse", "username='" & t & "'")
    Assert.Equal("pw2", pw("password"))
    ' Clearing 可用 saved canuse as false.
    Assert.False(pw("canuse"))
    f.Dispose()
  End Sub

  ''' <summary>
  ''' A salary row of last month, the month the screens open on, for a new employee; its seqid.
  ''' </summary>
  Private Shared Function NewSalaryRow(ByVal t As String) As String
    ' Last month, the month the screens open on.
    Dim m = Now.AddMonths(-1)
    ' The employee belongs to department 01 while its salary row has an empty deptcode, so a
    ' department change shows as "" becoming 01.
    Insert("employee", "empid", t, "workno", t, "name", "员工" & t, "deptcode", "01")
    Insert("salary", "empid", t, "workno", t, "name", "员工" & t, "deptcode", "", "salyear", m.Year, "salmonth", m.Month)
    Return Row("salary", "seqid", "workno='" & t & "'")("seqid").ToString
  End Function

  ''' <summary>Waits for the row of work number t and makes it the current row.</summary>
  Private Shared Sub SelectRow(ByVal t As String, ByVal gv As DataGridView)
    ' The first row with any cell showing t.
    Dim mine = Function() gv.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(r) r.Cells.Cast(Of DataGridViewCell).Any(Function(c) c.Value & "" = t))
    ' The list may still be loading, so this waits until the row appears.
    Assert.True(Pump(Function() mine() IsNot Nothing))
    ' The first visible cell: a hidden cell cannot become the current cell.
    gv.CurrentCell = mine().Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
  End Sub

  ''' <summary>Changes the department of the row of work number t, then its retire state.</summary>
  Private Shared Sub SwitchDeptAndRetire(ByVal t As String, ByVal gv As DataGridView, ByVal dept As ToolStripItem, ByVal retire As ToolStripItem)
    SelectRow(t, gv)
    ' The current data source object; a different object later shows the list was read again.
    Dim shown = gv.DataSource
    Session.Answer(Of hr.frmDeptSwitch)(Sub(d)
                                          ' Department 01 is chosen in the switch dialog's tree.
                                          d.tv.SelectedNode = d.tv.Nodes.Cast(Of TreeNode).First(Function(n) n.Tag = "01")
                                          d.btnOK.PerformClick()
                                        End Sub)
    dept.PerformClick()
    ' The list is read again after the change, and the row may have moved.
    Assert.True(Pump(Function() gv.DataSource IsNot shown))
    SelectRow(t, gv)
    Session.Answer(Of hr.frmRetireSwitch)(Sub(d)
                                            ' The retire option, saved as retire = 1.
                                            d.rdRetire.Checked = True
                                            d.btnOK.PerformClick()
                                          End Sub)
    retire.PerformClick()
  End Sub

  <Fact>
  Public Sub ChangeDepartmentAndRetireStateOfAnAttendanceRecord()
    Session.SignIn()
    Dim t = Tag()
    Dim id = NewSalaryRow(t)
    Dim f As New hr.frmCheckInEdit
    f.Show()
    SelectRow(t, f.GV)
    ' Closing the department dialog without OK must leave deptcode empty.
    Session.Answer(Of hr.frmDeptSwitch)(Sub(d) d.btnClose.PerformClick())
    f.t_menu_deptchg.PerformClick()
    Assert.Equal("", Row("salary", "deptcode", "seqid=" & id)("deptcode") & "")
    SwitchDeptAndRetire(t, f.GV, f.t_menu_deptchg, f.t_menu_retirechg)
    Dim r = Row("salary", "deptcode,retire", "seqid=" & id)
    Assert.Equal("01", r("deptcode"))
    Assert.Equal(1, CInt(r("retire")))
    f.Dispose()
  End Sub

  <Fact>
  Public Sub ExportWritesTheAttendanceList()
    Session.SignIn()
    Dim t = Tag()
    NewSalaryRow(t)
    Dim f As New hr.frmCheckInEdit
    f.Show()
    SelectRow(t, f.GV)
    Dim sheet = Export(f.t_menu_ExportExcel, t, "salary")
    ' Data rows 1 to LastRowNum are searched; column 0 holds the employee's name.
    Assert.Contains(Enumerable.Range(1, sheet.LastRowNum).Select(Function(i) sheet.GetRow(i).GetCell(0).ToString()), Function(n) n = "员工" & t)
    f.Dispose()
  End Sub

  <Fact>
  Public Sub ChangeDepartmentAndRetireStateOfASalaryRecord()
    Session.SignIn()
    Dim t = Tag()
    Dim id = NewSalaryRow(t)
    Dim f As New hr.frmSalaryEdit
    f.Show()
    ' The same change through the salary screen's own menu items.
    SwitchDeptAndRetire(t, f.GV, f.menu_deptchg, f.menu_retirechg)
    Dim r = Row("salary", "deptcode,retire", "seqid=" & id)
    Assert.Equal("01", r("deptcode"))
    Assert.Equal(1, CInt(r("retire")))
    f.Dispose()
  End Sub

End Class
