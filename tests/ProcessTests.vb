Imports System.Windows.Forms

''' <summary>
''' The jobs of the settings, attendance, salary and month-end screens, each opened as its main menu item opens it.
''' </summary>
Public Class ProcessTests

  ''' <summary>
  ''' The holiday grid's starting row count is taken before anything is added, so the checks hold
  ''' whatever holidays are already stored; each later check compares against this base.
  ''' </summary>
  <Fact>
  Public Sub HolidaysAreAddedAndDeleted()
    Session.SignIn()
    Session.AnswerMessages()
    Dim f As New hr.frmDailyHoliday : f.Show()
    Dim before = f.GV.Rows.Count
    ' A type other than the two the screen accepts is refused with a message and adds no row, so
    ' the count must still equal the starting count.
    f.txtHdType.Text = "春节"
    f.btnOk.PerformClick()
    Assert.Contains("假期类型请选择'法定假'或'年假'!", Messages)
    Assert.Equal(before, f.GV.Rows.Count)
    ' Each of the two accepted types is added on the same date, so one date can hold two rows and
    ' the grid grows by exactly two.
    For Each type In {"法定假", "年假"}
      f.txtHdType.Text = type
      f.txtHdDate.Value = New Date(2031, 10, 1)
      f.btnOk.PerformClick()
    Next
    Assert.Equal(before + 2, f.GV.Rows.Count)
    ' The newest holiday is expected as the grid's last row, with its date in the third cell.
    Dim last = f.GV.Rows(f.GV.Rows.Count - 1)
    Assert.Equal(New Date(2031, 10, 1), CDate(last.Cells(2).Value))
    ' Deletion works on the current cell's row, so the current cell is moved onto the last row
    ' first; one row goes and the count is base + 1.
    f.GV.CurrentCell = last.Cells(1)
    f.btnDel.PerformClick()
    Assert.Equal(before + 1, f.GV.Rows.Count)
    f.Dispose()
  End Sub

  <Fact>
  Public Sub CustomCaptionsAreSavedAndShownAgain()
    Session.SignIn()
    Session.AnswerMessages()
    ' An eight-character random suffix makes the captions unique, so the reopened form can only
    ' show them if they were saved by this run.
    Dim name = Guid.NewGuid.ToString("N").Substring(0, 8)
    Dim f As New hr.frmCustField : f.Show()
    f.txtCust_i.Text = "身高" & name
    f.txtIssue_i.Text = "罚款" & name
    f.btnOK.PerformClick()
    Assert.Contains("系统默认设置已保存！", Messages)
    f.Dispose()
    ' A fresh instance reads the captions back from storage, so matching text proves the save and
    ' not just the old form's boxes.
    Dim again As New hr.frmCustField : again.Show()
    Assert.Equal("身高" & name, again.txtCust_i.Text)
    Assert.Equal("罚款" & name, again.txtIssue_i.Text)
    again.Dispose()
  End Sub

  <Fact>
  Public Sub ContractTemplateIsSavedAndLoadedAgain()
    Session.SignIn()
    Session.AnswerMessages()
    ' The GUID makes the template unique, so the reloaded HTML cannot match content left by an
    ' earlier run.
    Dim html = "<p>第一条 " & Guid.NewGuid.ToString("N") & "</p><p>第二条 试用期三个月</p>"
    Dim f As New hr.frmCompactSampleEdit : f.Show()
    ' Empty content is refused with a message before anything is saved.
    f.edit1.DocumentHTML = ""
    f.btnSave.PerformClick()
    Assert.Contains("请输入合同样本内容!", Messages)
    f.edit1.DocumentHTML = html
    f.btnSave.PerformClick()
    Assert.Contains("合同样本已保存", Messages)
    f.Dispose()
    Dim again As New hr.frmCompactSampleEdit : again.Show()
    ' The stored HTML must come back character for character, so the editor must not rewrite
    ' markup it was given.
    Assert.Equal(html, again.edit1.DocumentHTML)
    again.Dispose()
  End Sub

  <Fact>
  Public Sub SalaryFiguresAreEditedAndARecordDeleted()
    Dim names = TwoSalaries(1)
    ' Refused checks that, without the basicsalary view right, the editor closes itself with the
    ' no-access message; the right is put back before the real editor opens.
    Assert.True(Refused(Of hr.frmSalaryEdit)("basicsalary"))
    Dim f As New hr.frmSalaryEdit : f.Show()
    ' ShowMonth picks year index 3 and month index 0, which is January, where TwoSalaries(1) put
    ' the rows.
    ShowMonth(f.txtYear, f.txtMonth, 1, f.lblTotEmpRec)
    Dim a = RowOf(f.GV, names(0)), b = RowOf(f.GV, names(1))
    Dim count = f.GV.Rows.Count
    ' Answering No to the delete question must leave the grid unchanged; the answer goes back to
    ' Yes at once so later questions are confirmed.
    MessageAnswer = DialogResult.No
    f.menu_deleterec.PerformClick()
    MessageAnswer = DialogResult.Yes
    Assert.Equal(count, f.GV.Rows.Count)
    ' Column 5 is basicsalaryA; the value is written when Edit leaves the cell, with no save
    ' button, which the database read below confirms.
    Edit(f.GV, a.Cells(5), "3200.5")
    f.GV.CurrentCell = b.Cells(8)
    Edit(f.GV, b.Cells(4), "19")
    Assert.Equal("3200.5", Salary(names(0), "basicsalaryA"))
    Assert.Equal("19", Salary(names(1), "workday"))
    ' The record deleted is the selected one, not the one edited last.
    f.GV.CurrentCell = a.Cells(8)
    ' Row a was made current just above, so its record is deleted even though row b's workday was
    ' the last edit.
    f.menu_deleterec.PerformClick()
    Assert.Contains("记录已删除", Messages)
    ' The grid reloads after the delete, so the loop pumps messages until the row count has
    ' dropped by one.
    Pump(Function() f.GV.Rows.Count = count - 1)
    ' An empty result means no salary row with a's name remains, while b's row is still there.
    Assert.Equal("", Salary(names(0), "seqid"))
    Assert.NotEqual("", Salary(names(1), "seqid"))
    f.Dispose()
  End Sub

  <Fact>
  Public Sub AttendanceFiguresAreEditedAndARecordDeleted()
    ' Month 2 keeps these rows apart from the months 1, 3 and 4 used by the other salary tests.
    Dim names = TwoSalaries(2)
    Assert.True(Refused(Of hr.frmCheckInEdit)("carddata"))
    Dim f As New hr.frmCheckInEdit : f.Show()
    ShowMonth(f.txtYear, f.txtMonth, 2, f.lblTotEmpRec)
    Dim a = RowOf(f.GV, names(0)), b = RowOf(f.GV, names(1))
    ' Column 6 is stored as ot15 and column 9 as leave; each value is saved when the cell is left.
    Edit(f.GV, a.Cells(6), "3.5")
    Edit(f.GV, b.Cells(9), "1")
    Assert.Equal("3.5", Salary(names(0), "ot15"))
    Assert.Equal("1", Salary(names(1), "leave"))
    Dim count = f.GV.Rows.Count
    MessageAnswer = DialogResult.No
    f.t_menu_deleterec.PerformClick()
    MessageAnswer = DialogResult.Yes
    Assert.Equal(count, f.GV.Rows.Count)
    ' Edit leaves the current cell on column 1 of the row it edited, so after the two edits the
    ' current row is b and b's record is the one deleted.
    f.t_menu_deleterec.PerformClick()
    Assert.True(Pump(Function() f.GV.Rows.Count = count - 1))
    Assert.Equal("", Salary(names(1), "seqid"))
    ' An approved month is read-only, and the unapproved month shown next is editable again.
    Add("approvesalary", "salyear", Now.Year + 1, "salmonth", 6, "checkin", 1)
    ShowMonth(f.txtYear, f.txtMonth, 6, f.lblTotEmpRec)
    Assert.True(f.GV.ReadOnly)
    ShowMonth(f.txtYear, f.txtMonth, 2, f.lblTotEmpRec)
    Assert.False(f.GV.ReadOnly)
    f.Dispose()
  End Sub

  <Fact>
  Public Sub BasicSalariesAreEditedForTheMonthAndTheEmployee()
    Dim names = TwoSalaries(3)
    Dim f As New hr.frmBasicSalaryEdit : f.Show()
    ShowMonth(f.txtYear, f.txtMonth, 3, f.lblTotEmpRec)
    Dim a = RowOf(f.GV, names(0)), b = RowOf(f.GV, names(1))
    ' Text that is not a number is cancelled, so the stored basicsalaryA stays at the seeded 3000.
    Edit(f.GV, a.Cells(5), "三千")
    f.GV.CancelEdit()
    Assert.Equal("3000", Salary(names(0), "basicsalaryA"))
    ' With chkIsUpdateEmployee off, 3500 goes only to the month's salary row; the employee row was
    ' added without basicsalaryA and still reads 0.
    f.chkIsUpdateEmployee.Checked = False
    Edit(f.GV, a.Cells(5), "3500")
    ' With it on, basicsalaryB 800 is written to both the salary row and the employee record.
    f.chkIsUpdateEmployee.Checked = True
    Edit(f.GV, b.Cells(6), "800")
    Assert.Equal("3500", Salary(names(0), "basicsalaryA"))
    Assert.Equal("800", Salary(names(1), "basicsalaryB"))
    Assert.Equal("800", New hr.clsCommon().ReturnValue("employee", "basicsalaryB", "empid='" & names(1) & "'"))
    Assert.Equal("0", New hr.clsCommon().ReturnValue("employee", "basicsalaryA", "empid='" & names(0) & "'"))
    f.Dispose()
  End Sub

  <Fact>
  Public Sub ApprovedSalaryIsLockedUntilRestored()
    TwoSalaries(4)
    Dim f As New hr.frmSalaryApprove : f.Show()
    ' An empty year is refused with a message before any approval.
    f.txtYear.Text = ""
    f.btnOK.PerformClick()
    Assert.Contains("请选择要批核的工资年份。", Messages)
    f.txtYear.Text = CStr(Now.Year + 1)
    f.txtMonth.Text = "4"
    f.btnOK.PerformClick()
    Assert.Contains(Now.Year + 1 & "年4月份的工资已批核", Messages)
    ' The salary list opened after approval labels April as approved.
    Dim list As New hr.frmSalaryEdit : list.Show()
    ShowMonth(list.txtYear, list.txtMonth, 4, list.lblTotEmpRec)
    Assert.Equal("当月工资已批核", list.lblApprove.Text)
    Dim basic As New hr.frmBasicSalaryEdit : basic.Show()
    ShowMonth(basic.txtYear, basic.txtMonth, 4, basic.lblTotEmpRec)
    Assert.True(basic.GV.ReadOnly)
    ' Only the approved April is read-only; March, which has no approval, stays editable.
    ShowMonth(basic.txtYear, basic.txtMonth, 3, basic.lblTotEmpRec)
    Assert.False(basic.GV.ReadOnly)
    basic.Dispose()
    ' rdReApprove undoes the approval of the same year and month.
    f.rdReApprove.Checked = True
    f.btnOK.PerformClick()
    Assert.Contains(Now.Year + 1 & "年4月份的工资已还原批核", Messages)
    ' The total label is cleared so the pump can tell when btnFind's reload has filled it again.
    list.lblTotEmpRec.Text = ""
    list.btnFind.PerformClick()
    Assert.True(Pump(Function() list.lblTotEmpRec.Text <> ""))
    Assert.Equal("", list.lblApprove.Text)
    Assert.False(list.GV.ReadOnly)
    list.Dispose()
    f.Dispose()
  End Sub

  <Fact>
  Public Sub MonthEndBalancesAreAnalysedApprovedAndCarried()
    Session.SignIn()
    Session.AnswerMessages()
    ' The random tag keeps the item numbers, ship number and period names unique, so the sums
    ' count only this test's rows.
    Dim tag = Guid.NewGuid.ToString("N").Substring(0, 6)
    Dim items = {"A" & tag, "B" & tag}
    ' Item A has 10 received and item B 4, both in store 01; only A is shipped, 3 units on an
    ' approved ship dated inside the range.
    Add("stronhand", "itemno", items(0), "unit", "个", "strid", "01", "recqty", 10)
    Add("stronhand", "itemno", items(1), "unit", "箱", "strid", "01", "recqty", 4)
    Add("ship", "shipno", "S" & tag, "shipdate", "2031-05-10", "approve", True)
    Add("ship_s", "shipno", "S" & tag, "itemno", items(0), "unit", "个", "qty", 3, "price", 10, "amount", 30, "gain", 6)
    Dim f As New hr.frmMonthlySumProcess : f.Show()
    f.txtDateFm.Value = New Date(2031, 5, 1)
    f.txtDateTo.Value = New Date(2031, 5, 31)
    f.rdProcess.Checked = True
    f.txtPeriod.Text = "M1" & tag
    ' Using the same name for the current and previous period is refused before any processing.
    f.txtPrevPeriod.Text = f.txtPeriod.Text
    f.btnOK.PerformClick()
    Assert.Contains("当前结存年月名称不能与上月名称相同", Messages)
    ' An empty previous period runs the analysis with nothing carried in.
    f.txtPrevPeriod.Text = ""
    RunMonthEnd(f, "OK")
    ' The analysis gives A a shipqty of 3, while onhandqty is 10 for A and 4 for B, the received
    ' quantities, not reduced by the shipment.
    Assert.Equal("3", Acc("M1" & tag, items(0), "shipqty"))
    Assert.Equal("10", Acc("M1" & tag, items(0), "onhandqty"))
    Assert.Equal("4", Acc("M1" & tag, items(1), "onhandqty"))
    ' Approving M1 locks it, so analysing it again ends with an error answer.
    f.rdApprove.Checked = True
    RunMonthEnd(f, "OK")
    f.rdProcess.Checked = True
    RunMonthEnd(f, "err:M1" & tag & " 已审批，不能再分析")
    ' Naming M1 as the previous period carries A's on-hand 10 into M2's prevonhandqty.
    f.txtPeriod.Text = "M2" & tag
    f.txtPrevPeriod.Text = "M1" & tag
    RunMonthEnd(f, "OK")
    Assert.Equal("10", Acc("M2" & tag, items(0), "prevonhandqty"))
    f.Dispose()
  End Sub

  ''' <summary>Clicks OK, answers its question and waits for the answer of the month-end process.</summary>
  Private Sub RunMonthEnd(ByVal f As hr.frmMonthlySumProcess, ByVal answer As String)
    ' Messages are cleared so that the two expected entries are the OK question and the process's
    ' result.
    Messages.Clear()
    f.btnOK.PerformClick()
    ' OK is disabled while the process runs, so the loop waits for it to come back with both
    ' messages in; on failure the joined messages are shown.
    Assert.True(Pump(Function() f.btnOK.Enabled AndAlso Messages.Count = 2), String.Join("|", Messages))
    ' Messages(0) is the question answered Yes; the result message must start with the expected
    ' answer.
    Assert.StartsWith(answer, Messages(1))
  End Sub

  Private Function Acc(ByVal period As String, ByVal item As String, ByVal field As String) As String
    Return New hr.clsCommon().ReturnValue("monthlyacc", field, "period='" & period & "' and itemno='" & item & "'")
  End Function

  ''' <summary>Two employees of department 01, each with a salary row of the month (of next year); their names.</summary>
  Private Function TwoSalaries(ByVal month As Integer) As String()
    Session.SignIn()
    Session.AnswerMessages()
    ' The tag makes the names unique; empid, workno and name all hold the same value, so rows can
    ' be found by name.
    Dim tag = Guid.NewGuid.ToString("N").Substring(0, 6)
    Dim names = {"甲" & tag, "乙" & tag}
    For Each n In names
      Add("employee", "empid", n, "workno", n, "name", n, "deptcode", "01")
      ' Each salary row starts with workday 21 and basicsalaryA 3000, with basicsalaryA_bak set to
      ' the same 3000.
      Add("salary", "empid", n, "salyear", Now.Year + 1, "salmonth", month, "deptcode", "01", "workno", n, "name", n, "workday", 21, "basicsalaryA", 3000, "basicsalaryA_bak", 3000)
    Next
    Return names
  End Function

  ''' <summary>Adds one row (column, value, ...) through the insert proxy the program built.</summary>
  Friend Shared Sub Add(ByVal table As String, ByVal ParamArray cols() As Object)
    ' cols alternates column name and value: Add("approvesalary", "salyear", y, "salmonth", 6,
    ' "checkin", 1) makes columns salyear, salmonth, checkin and one row {y, 6, 1}, so cols must
    ' have an even length.
    Dim ds As New DataSet
    Dim t = ds.Tables.Add(table)
    For i = 0 To cols.Length - 1 Step 2
      t.Columns.Add(CStr(cols(i)))
    Next
    t.Rows.Add(Enumerable.Range(0, t.Columns.Count).Select(Function(i) cols(2 * i + 1)).ToArray())
    ' The proxy is loaded from pub_DllPath, which SignIn sets, so Add needs a signed-in session;
    ' InsertRecords must answer "OK".
    Dim t2 = Reflection.Assembly.LoadFrom(hr.pub_DllPath & "insertservice.dll").GetType("InsertData")
    Assert.Equal("OK", t2.GetMethod("InsertRecords").Invoke(Activator.CreateInstance(t2), New Object() {hr.pub_UserName, hr.pub_Password, table, ds}))
  End Sub

  ''' <summary>Picks the month of next year in the list screen's boxes and waits for its list.</summary>
  Private Sub ShowMonth(ByVal year As ComboBox, ByVal month As ComboBox, ByVal m As Integer, ByVal total As Label)
    ' Year index 3 must be next year, the year of the seeded rows, and month index m - 1 is month
    ' m; a box already at its index is skipped because no reload would refill the label.
    For Each pick In {Tuple.Create(year, 3), Tuple.Create(month, m - 1)}
      If pick.Item1.SelectedIndex = pick.Item2 Then Continue For
      ' The label is cleared so the pump below sees when the reload has filled it.
      total.Text = ""
      ' Picked in the box, as a user does, with the focus in it: a reload that hands the focus to the grid fires the box's Validated.
      pick.Item1.Focus()
      pick.Item1.SelectedIndex = pick.Item2
      Assert.True(Pump(Function() total.Text <> ""), "no list")
    Next
  End Sub

  Private Function RowOf(ByVal gv As DataGridView, ByVal name As String) As DataGridViewRow
    ' Cells(1) holds the name; Single throws when no row or more than one row matches.
    Return gv.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(1).Value) = name)
  End Function

  ''' <summary>Types the text into the cell and leaves it, as a user does.</summary>
  Private Sub Edit(ByVal gv As DataGridView, ByVal cell As DataGridViewCell, ByVal text As String)
    ' BeginEdit(True) selects the cell's text so the typed text replaces it; moving to column 1 of
    ' the same row commits the value, which is what saves it.
    gv.CurrentCell = cell
    gv.BeginEdit(True)
    gv.EditingControl.Text = text
    gv.CurrentCell = gv.Rows(cell.RowIndex).Cells(1)
  End Sub

  ''' <summary>Opens a new T as a role without the view right named right opens it (that right's row changed in the rights signed in with); whether it was refused.</summary>
  Private Function Refused(Of T As {Form, New})(ByVal right As String) As Boolean
    ' pub_RoleRightDs exists only after sign-in; the first row with this right is changed in
    ' place.
    Dim row = hr.pub_RoleRightDs.Tables(0).Select("rightstr='" & right & "'")(0)
    ' The right is off only while Show runs, where the form checks it, and it is restored at once
    ' so later forms open normally.
    row("isview") = False
    Messages.Clear()
    Dim f As New T
    f.Show()
    row("isview") = True
    ' Refused is true only when the form disposed itself and the no-access message was recorded.
    Refused = f.IsDisposed AndAlso Messages.Contains("无权访问")
    f.Dispose()
  End Function

  Private Function Salary(ByVal name As String, ByVal field As String) As String
    ' Names are unique per test through the tag, so the lookup finds that test's row.
    Return New hr.clsCommon().ReturnValue("salary", field, "name='" & name & "'")
  End Function

End Class
