Imports System.Windows.Forms

''' <summary>
''' The jobs whose missing form is the natural opener of present code, each run from the form the main
''' menu's handler opens (stubs/hr_service/run --background must be running).
''' </summary>
Public Class JoinTests

  Private Shared Function NewId(ByVal len As Integer) As String
    Return Guid.NewGuid.ToString("N").Substring(0, len).ToUpper
  End Function

  ''' <summary>A number of its own.</summary>
  Private Shared Function NewNo() As String
    Return CStr(Guid.NewGuid.GetHashCode() And &H7FFFFFFF)
  End Function

  ''' <summary>Adds the test's own rows (values in the order of cols) to a table of the server.</summary>
  Private Shared Sub AddRows(ByVal table As String, ByVal cols As String, ByVal ParamArray rows()() As String)
    Dim ds As New DataSet
    Dim t = ds.Tables.Add(table)
    For Each c In cols.Split(","c)
      t.Columns.Add(c)
    Next
    For Each r In rows
      t.Rows.Add(r)
    Next
    Assert.Equal("OK", Service("insertservice.dll", "InsertData").InsertRecords(hr.pub_UserName, hr.pub_Password, table, ds))
  End Sub

  Private Shared Function Rows(ByVal table As String, ByVal fields As String, ByVal where As String) As DataRowCollection
    Return New hr.clsCommon().GetCustomerDs(table, fields, where, fields.Split(","c)(0)).Tables(0).Rows
  End Function

  ''' <summary>Two employees of dept and pos 01, retire 0 or 1; their empids.</summary>
  Private Shared Function AddEmployees(ByVal name As String, Optional ByVal retire As String = "0") As String()
    Dim ids = {"E" & NewNo(), "E" & NewNo()}
    AddRows("employee", "empid,workno,name,deptcode,poscode,retire", {ids(0), ids(0), name & "甲", "01", "01", retire}, {ids(1), ids(1), name & "乙", "01", "01", retire})
    Return ids
  End Function

  ''' <summary>Prints the first report under menu; the viewer of type T it opens, or Nothing with a message.</summary>
  Private Shared Function PrintFirst(Of T As Form)(ByVal menu As ToolStripMenuItem) As T
    Dim before = Messages.Count
    menu.DropDownItems(0).PerformClick()
    Assert.True(Pump(Function() Application.OpenForms.OfType(Of T)().Any() OrElse Messages.Count > before))
    Return Application.OpenForms.OfType(Of T)().FirstOrDefault()
  End Function

  ''' <summary>What the stand-in viewer shows: its header (file name, parameters) and its row count.</summary>
  Private Shared Function Shown(ByVal viewer As Form) As Tuple(Of String, Integer)
    Dim cv = viewer.Controls.Find("CV", True)(0)
    Dim result = Tuple.Create(cv.Controls.OfType(Of Label)().First().Text, cv.Controls.OfType(Of DataGridView)().First().Rows.Count)
    viewer.Dispose()
    Return result
  End Function

  <Fact>
  Public Sub IniSystemDataReloadsTheMasterListsAndRefusesAWrongPassword()
    Session.SignIn()
    AnswerMessages()
    If Not File.Exists(hr.pub_DllPath & "nettongservice.dll") Then
      ' The main menu builds this proxy on Sundays only (RefreshNetTongService); built here as it does.
      Dim web As New hr.clsWebReferences2 With {.set_m_serverName1 = Setting("ServerName"), .set_m_IISName1 = Setting("IISName"),
        .set_m_asmxName1 = "service.asmx", .set_m_dllName1 = hr.pub_DllPath & "nettongservice.dll", .set_m_ThreadId = New hr.clsCommon().GetEmptyThreadLine()}
      web.ProcessCreateWebReferences()
      hr.ThreadIsLock(CInt(web.set_m_ThreadId)) = False
    End If
    Dim before = Rows("ReportFiles", "fmName,RptName", "seqid>0").Count
    Dim f As New hr.frmIniSystemData
    f.Show()
    f.btnOK.PerformClick()
    Assert.True(Pump(Function() f.btnOK.Enabled))
    Assert.Equal("OK", f.lblMsg.Text)
    Assert.True(before > 1)
    Assert.Equal(before, Rows("ReportFiles", "fmName,RptName", "seqid>0").Count)
    Dim pw = hr.pub_Password
    hr.pub_Password = "wrong"
    Try
      f.btnOK.PerformClick()
      Assert.True(Pump(Function() f.btnOK.Enabled))
    Finally
      hr.pub_Password = pw
    End Try
    Assert.Contains("账号或密码错", f.lblMsg.Text)
    Assert.Equal(before, Rows("ReportFiles", "fmName,RptName", "seqid>0").Count)
    f.Dispose()
  End Sub

  <Fact>
  Public Sub CollectEcardSavesTheTerminalsRecordsThenClearsIt()
    Session.SignIn()
    AnswerMessages()
    Dim sn = NewId(12), card1 = NewId(8), card2 = NewId(8)
    AddRows("employee", "empid,workno,name,icid", {"E" & card1, card1, "甲" & card1, card1}, {"E" & card2, card2, "乙" & card2, card2})
    File.AppendAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ECardTerminals.txt"),
      String.Join(vbCrLf, "", "T" & vbTab & sn & vbTab & "127.0.0.1" & vbTab & "127.0.0.1" & vbTab & "255.0.0.0" & vbTab & "60000" & vbTab & "0" & vbTab,
        "R" & vbTab & sn & vbTab & card1 & "0120240301080000", "R" & vbTab & sn & vbTab & card2 & "0120240301080500",
        "R" & vbTab & sn & vbTab & card1 & "0220240301173000", ""))
    Assert.Equal("OK", New hr.clsEcardDevice().UpdateECardDevice(sn, "127.0.0.1", "127.0.0.1", "255.0.0.0", "60000", "2-TCP/IP通讯方式"))

    Dim f As New hr.frmCollectEcard
    f.Show()
    Dim row = f.deviceGV.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(1).Value.ToString = sn)
    f.deviceGV.CurrentCell = row.Cells(0)
    f.btnCollect.PerformClick()
    Assert.True(Pump(Function() f.btnCollect.Enabled))
    Assert.Contains("设备:" & sn, f.lblMsg.Text)
    Assert.Equal(3, Rows("ecard", "empid,cardtime", "empid in ('E" & card1 & "','E" & card2 & "')").Count)

    f.btnDelete.PerformClick()
    Assert.True(Pump(Function() f.btnDelete.Enabled))
    Assert.Equal("删除设备记录成功", f.lblMsg.Text)
    ' Collecting from a terminal that holds nothing is only reported.
    f.btnCollect.PerformClick()
    Assert.True(Pump(Function() f.btnCollect.Enabled))
    Assert.Equal("没有数据", f.lblMsg.Text)
    f.Dispose()
  End Sub

  ''' <summary>Matches row i of the title grid as a user does: the cell made current, its combo's item picked.</summary>
  Private Shared Sub Match(ByVal gv As DataGridView, ByVal i As Integer, ByVal title As String)
    gv.CurrentCell = gv.Rows(i).Cells(1)
    Assert.True(gv.BeginEdit(True))
    CType(gv.EditingControl, ComboBox).SelectedItem = title
    gv.EndEdit()
  End Sub

  <Fact>
  Public Sub InventoryImportsProductsFromAnExcelWorkbook()
    Session.SignIn()
    AnswerMessages()
    Dim ids = {NewId(10), NewId(10), NewId(10)}
    Dim file = Path.Combine(NewFolder(), "inv.xls")
    Dim book = New Microsoft.Office.Interop.Excel.Application().Workbooks.Add()
    book.Sheets(1).Range("A1:C4").Value2 = New Object(,) {{"编号", "名称", "零售价"}, {ids(0), "螺丝", 1.5}, {ids(1), "螺母", 0.8}, {ids(2), "垫片", 0.25}}
    book.SaveAs(file)

    Dim inv As New hr.frmInventory
    inv.Show()
    inv.btnImport.PerformClick()
    Dim f = Application.OpenForms.OfType(Of hr.frmImportInventory)().Last()
    ' What choosing the file in OpenFileDialog1 does.
    f.txtFileName.Text = file
    f.btnConnect.Enabled = True
    f.btnConnect.PerformClick()
    Assert.True(Pump(Function() f.btnConnect.Enabled))
    ' The sheet's rows stay in their order, as the categories matched to them are read back by row.
    GetType(DataGridView).GetMethod("OnColumnHeaderMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.SourceGV, {New DataGridViewCellMouseEventArgs(1, -1, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))})
    Assert.Equal(ids(0), f.SourceGV.Rows(0).Cells(0).Value & "")
    f.TabControl1.SelectedTab = f.TabPage2
    Assert.Equal(3, f.HeaderMatchGV.Rows.Count)

    Match(f.HeaderMatchGV, 0, "商品编号")
    Match(f.HeaderMatchGV, 1, "商品编号")
    f.btnImport.PerformClick()
    Assert.Contains("标题：商品编号 不能重复出现！", Messages)

    Match(f.HeaderMatchGV, 1, "商品名称")
    Match(f.HeaderMatchGV, 2, "零售价")
    f.btnImport.PerformClick()
    Assert.True(Pump(Function() Messages.Contains("成功导入了商品信息。")))
    Dim found = Rows("inventory", "itemno,descn,retailb", "itemno in ('" & String.Join("','", ids) & "')")
    Assert.Equal(3, found.Count)
    Assert.Equal("螺母", found.Cast(Of DataRow).First(Function(r) r("itemno").ToString = ids(1))("descn"))
    Pump(Function() f.btnImport.Enabled)
    f.Dispose()
    inv.Dispose()
  End Sub

  <Fact>
  Public Sub EmpRptShowsTheEmployeesFound()
    Session.SignIn()
    AnswerMessages()
    Dim name = NewId(8)
    AddEmployees(name)
    Dim f As New hr.frmEmpRpt
    f.Show()
    f.txtFind.Text = name
    Dim v = Shown(PrintFirst(Of hr.frmShowEmployee)(f.s_menu_print))
    Assert.StartsWith(hr.pub_RptPath & "emp.rpt", v.Item1)
    Assert.Equal(2, v.Item2)
    f.txtFind.Text = name & "无"
    Assert.Null(PrintFirst(Of hr.frmShowEmployee)(f.s_menu_print))
    Assert.Equal("没有可打印的记录", Messages.Last())
    f.Dispose()
  End Sub

  <Fact>
  Public Sub RetireRptShowsOnlyThoseWhoLeft()
    Session.SignIn()
    AnswerMessages()
    Dim name = NewId(8)
    AddEmployees(name, "1")
    Dim f As New hr.frmRetireRpt
    f.Show()
    f.txtFind.Text = name
    Dim v = Shown(PrintFirst(Of hr.frmShowEmployee)(f.s_menu_print))
    Assert.StartsWith(hr.pub_RptPath & "retire.rpt", v.Item1)
    Assert.Equal(2, v.Item2)
    AddEmployees(name & "在")
    f.txtFind.Text = name & "在"
    Assert.Null(PrintFirst(Of hr.frmShowEmployee)(f.s_menu_print))
    Assert.Equal("没有可打印的记录", Messages.Last())
    f.Dispose()
  End Sub

  <Fact>
  Public Sub CardCntRptShowsTheSwipesAndTheShiftsOfTheDays()
    Session.SignIn()
    AnswerMessages()
    Dim ids = AddEmployees(NewId(8))
    Dim day = New Date(1990, 1, 1).AddDays(New Random().Next(10000))
    Dim d = Format(day, "yyyy-MM-dd")
    AddRows("ecard", "empid,cardtime", {ids(0), d & " 08:00:00"}, {ids(1), d & " 08:01:00"}, {ids(0), d & " 17:30:00"})
    AddRows("cardcnt", "empid,carddate,timename", {ids(0), d, "白班"}, {ids(1), d, "白班"})
    Dim f As New hr.frmCardCntRpt
    f.Show()
    f.txtDateFm.Value = day
    f.txtDateTo.Value = day
    Assert.Equal(3, Shown(PrintFirst(Of hr.frmShowCard)(f.s_menu_print)).Item2)
    Assert.Equal(2, Shown(PrintFirst(Of hr.frmShowCardCnt)(f.s_menu_cardcnt)).Item2)
    ' A range that ends before it starts holds nothing.
    f.txtDateFm.Value = day.AddDays(1)
    Assert.Null(PrintFirst(Of hr.frmShowCard)(f.s_menu_print))
    Assert.Equal("没有可打印的记录", Messages.Last())
    f.Dispose()
  End Sub

  ''' <summary>Two employees' salary rows (attendance and pay) in a period of the test's own; the period.</summary>
  Private Shared Function AddSalaries() As String
    Dim ids = AddEmployees(NewId(8))
    Dim y = CStr(2100 + New Random().Next(800))
    AddRows("salary", "empid,salyear,salmonth,deptcode,workno,name,workday,basicsalaryA", {ids(0), y, "3", "01", ids(0), "甲", "22", "3000"}, {ids(1), y, "3", "01", ids(1), "乙", "21", "3200"})
    Return y & "03"
  End Function

  Private Shared Sub PrintPeriod(Of T As Form)(ByVal f As hr.frmRpt, ByVal period As String, ByVal withPeriod As Boolean)
    f.Show()
    f.Controls("txtPeriodFm").Text = period
    f.Controls("txtPeriodTo").Text = period
    Dim v = Shown(PrintFirst(Of T)(f.s_menu_print))
    Assert.Equal(2, v.Item2)
    Assert.Equal(withPeriod, v.Item1.Contains("periodfm = " & period))
  End Sub

  <Fact>
  Public Sub CheckinReportsShowTheMonthsAttendance()
    Session.SignIn()
    AnswerMessages()
    Dim period = AddSalaries()
    Dim f1 As New hr.frmCheckinRpt
    PrintPeriod(Of hr.frmShowCheckIn)(f1, period, False)
    f1.Dispose()
    Dim f As New hr.frmCheckinRptC
    PrintPeriod(Of hr.frmShowCheckinC)(f, period, True)
    ' Months from later to earlier hold nothing.
    f.txtPeriodFm.Text = CStr(CInt(period) + 1)
    Assert.Null(PrintFirst(Of hr.frmShowCheckinC)(f.s_menu_print))
    Assert.Equal("没有可打印的记录", Messages.Last())
    f.Dispose()
  End Sub

  <Fact>
  Public Sub SalaryReportsShowTheMonthsPay()
    Session.SignIn()
    AnswerMessages()
    Dim period = AddSalaries()
    Dim f1 As New hr.frmSalaryRpt
    PrintPeriod(Of hr.frmShowSalary)(f1, period, False)
    f1.Dispose()
    Dim f As New hr.frmSalaryRptC
    PrintPeriod(Of hr.frmShowSalaryC)(f, period, True)
    f.txtPeriodTo.Text = CStr(CInt(period) - 1)
    Assert.Null(PrintFirst(Of hr.frmShowSalaryC)(f.s_menu_print))
    Assert.Equal("没有可打印的记录", Messages.Last())
    f.Dispose()
  End Sub

  ''' <summary>frmCardCnt on an employee with two swipes on day: the frmCardCntDt it opens, its list loaded.</summary>
  Private Shared Function OpenCardCntDt(ByVal day As Date) As hr.frmCardCntDt
    Dim ids = AddEmployees(NewId(8))
    AddRows("ecard", "empid,cardtime", {ids(0), Format(day, "yyyy-MM-dd") & " 08:00:00"}, {ids(0), Format(day, "yyyy-MM-dd") & " 17:30:00"})
    Dim f As New hr.frmCardCnt
    f.Show()
    f.txtDate.Value = day
    f.empGV.CurrentCell = f.empGV.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(0).Value.ToString = ids(0)).Cells(0)
    f.btnOpen.PerformClick()
    Dim dt = Application.OpenForms.OfType(Of hr.frmCardCntDt)().Last()
    Assert.True(Pump(Function() dt.GV2.Rows.Count = 2))
    f.Dispose()
    Return dt
  End Function

  <Fact>
  Public Sub CardCntOpensTheEmployeesSwipes()
    Session.SignIn()
    AnswerMessages()
    Dim dt = OpenCardCntDt(New Date(1990, 1, 1).AddDays(New Random().Next(10000)))
    Assert.EndsWith("甲", dt.lblName.Text)
    dt.Dispose()
    Dim f As New hr.frmCardCnt
    f.Show()
    f.empGV.CurrentCell = Nothing
    f.btnOpen.PerformClick()
    Assert.Equal("请选择员工", Messages.Last())
    f.Dispose()
  End Sub

  <Fact>
  Public Sub CardCntDtSavesTheDaysShift()
    Session.SignIn()
    AnswerMessages()
    Dim day = New Date(1990, 1, 1).AddDays(New Random().Next(10000))
    Dim dt = OpenCardCntDt(day)
    dt.TabControl1.SelectedTab = dt.TabPage2
    dt.txtTimeName.Text = "白班"
    dt.txtTimeFm.Text = "08:00"
    dt.txtTimeTo.Text = "08:00"
    dt.btnSave.PerformClick()
    Assert.Equal("上班有效期时间不能相同", Messages.Last())
    dt.txtTimeTo.Text = "17:00"
    dt.btnSave.PerformClick()
    Assert.Equal(Format(day, "yyyy-MM-dd") & " 排班内容已更新", Messages.Last())
    Assert.NotEmpty(Rows("cardcnt", "timefm,timeto", "carddate='" & Format(day, "yyyy-MM-dd") & "' and timeto='17:00'"))
    ' Another day, then this one again: the saved shift is read back.
    dt.Lst.SelectedIndex = day.Day Mod dt.Lst.Items.Count
    dt.Lst.SelectedIndex = day.Day - 1
    Assert.Equal("17:00", dt.txtTimeTo.Text)
    dt.Dispose()
  End Sub

  ''' <summary>frmShipList opens frmShipAdd on a new note.</summary>
  Private Shared Function OpenShip() As hr.frmShipAdd
    Dim f As New hr.frmShipList
    f.Show()
    f.btnAdd.PerformClick()
    f.Dispose()
    Dim sa = Application.OpenForms.OfType(Of hr.frmShipAdd)().Last()
    ' The note's (empty) lines are loaded when saving is offered.
    Pump(Function() sa.s_menu_save.Enabled)
    Return sa
  End Function

  ''' <summary>Adds the client code and two items; their numbers.</summary>
  Private Shared Function AddClientAndTwoItems(ByVal code As String) As String()
    Dim items = {NewId(10), NewId(10)}
    AddRows("client", "code,shortname", {code, "客" & code})
    AddRows("inventory", "itemno,descn,unit,retailb", {items(0), "螺丝", "个", "1.5"}, {items(1), "螺母", "个", "0.8"})
    Return items
  End Function

  ''' <summary>
  ''' A double-click on the new row's item number as Mono takes it: each click makes the cell current (the first one
  ''' adds a line for it), the second starts its edit, then comes the double-click; the picker adds 10 of item.
  ''' </summary>
  Private Shared Sub PickInNewRow(ByVal sa As hr.frmShipAdd, ByVal item As String)
    Answer(Of hr.frmShipAddEdit)(Sub(d)
                                   d.txtFind.Text = item
                                   d.btnFind.PerformClick()
                                   d.txtQty.Text = "10"
                                   d.btnOK.PerformClick()
                                 End Sub)
    Dim r = sa.GV.NewRowIndex
    sa.GV.CurrentCell = sa.GV.Rows(r).Cells(2)
    sa.GV.CurrentCell = sa.GV.Rows(r).Cells(2)
    sa.GV.BeginEdit(True)
    GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(sa.GV, {New DataGridViewCellEventArgs(2, r)})
  End Sub

  ''' <summary>Runs a menu item of frmShipAdd once it is enabled, and waits for the message it ends with.</summary>
  Private Shared Sub Run(ByVal item As ToolStripMenuItem, ByVal msg As String)
    Dim before = Messages.Count
    Pump(Function() item.Enabled)
    item.PerformClick()
    Assert.True(Pump(Function() Messages.Skip(before).Contains(msg)), String.Join("|", Messages.Skip(before)))
  End Sub

  <Fact>
  Public Sub ShipListOpensDeliveryNotesToAddBrowseApproveAndDelete()
    Session.SignIn()
    AnswerMessages()
    Dim code = NewId(8), items = AddClientAndTwoItems(code)
    Dim sa As hr.frmShipAdd = Nothing
    ' A note's lines are loaded once the timer stops.
    Dim loaded = Function() sa.s_menu_add.Enabled AndAlso Not sa.Timer1.Enabled
    For n = 1 To 2
      If sa Is Nothing Then
        sa = OpenShip()
      Else
        Pump(loaded)
        sa.s_menu_add.PerformClick()
        Pump(Function() sa.s_menu_save.Enabled AndAlso Not sa.Timer1.Enabled)
      End If
      ' Leaving the client box looks the client up; an unknown one is refused.
      For Each c In If(n = 2, {"无" & code, code}, {code})
        sa.txtCode.Text = c
        GetType(Control).GetMethod("OnValidated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(sa.txtCode, {EventArgs.Empty})
      Next
      If n = 2 Then Assert.Contains("客户编号:无" & code & "  不存在！", Messages)
      For Each it In items
        PickInNewRow(sa, it)
      Next
      Run(sa.s_menu_save, "送货单已保存")
    Next
    Dim notes = Rows("ship", "shipno,seqid", "code='" & code & "'")
    Assert.Equal(2, notes.Count)
    Assert.Equal(4, Rows("ship_s", "itemno,qty", "shipno in ('" & notes(0)(0) & "','" & notes(1)(0) & "') and qty=10").Count)
    Run(sa.s_menu_del, "送货单已删除")
    notes = Rows("ship", "shipno,seqid", "code='" & code & "'")
    Assert.Equal(1, notes.Count)
    ' The day's notes are browsed to the one left.
    Dim shipno = notes(0)(0).ToString
    ' Each note is browsed once its lines are loaded.
    Pump(loaded)
    sa.s_menu_top.PerformClick()
    Pump(loaded)
    Do Until sa.txtShipNo.Text = shipno OrElse Not sa.s_menu_next.Enabled
      sa.s_menu_next.PerformClick()
      Pump(loaded)
    Loop
    Assert.Equal(shipno, sa.txtShipNo.Text)
    ' Edited, the note keeps both its lines.
    Assert.True(Pump(Function() sa.GV.Rows.Cast(Of DataGridViewRow).Count(Function(r) items.Contains(r.Cells(2).Value & "")) = 2))
    sa.s_menu_edit.PerformClick()
    sa.txtInvoice.Text = "F" & code
    ' The first line's quantity typed anew (10 to 12), then saved: its amount and the note's total follow.
    sa.GV.CurrentCell = sa.GV.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(2).Value & "" = items(0)).Cells(5)
    sa.GV.BeginEdit(True)
    sa.GV.EditingControl.Text = "12"
    Run(sa.s_menu_save, "送货单已保存")
    Assert.Equal(2, Rows("ship_s", "itemno", "shipno='" & shipno & "'").Count)
    Assert.Single(Rows("ship_s", "itemno", "shipno='" & shipno & "' and qty=12 and amount=18"))
    ' Lines at full price (discount 100%) take no money off.
    Assert.Single(Rows("ship", "seqid", "invoice='F" & code & "' and totamount=26 and disamount=0"))
    Run(sa.s_menu_approve, "送货单已批核")
    ' The client owes the note's total: its receivable bill, with the note's lines.
    Assert.Equal(Rows("ship", "totamount", "shipno='" & shipno & "'")(0)(0).ToString, Rows("accclient", "accrec", "ticketno='" & shipno & "'")(0)(0).ToString)
    Assert.Equal(2, Rows("accclient_s", "itemno", "ticketno='" & shipno & "'").Count)
    Run(sa.s_menu_reapprove, "送货单已复核")
    ' An approved note can't be deleted.
    Pump(Function() sa.s_menu_add.Enabled)
    Assert.False(sa.s_menu_del.Enabled)
    Dim note = Rows("ship", "approve,reapprove", "shipno='" & shipno & "'")(0)
    Assert.True(CBool(note("approve")) And CBool(note("reapprove")))
    sa.Dispose()
  End Sub

  ''' <summary>A click on a header of a note's item grid leaves its lines in their order, and the next pick lands in the new line.</summary>
  <Fact>
  Public Sub AHeaderClickOnANotesItemsLeavesThemUnsorted()
    Session.SignIn()
    AnswerMessages()
    Dim code = NewId(8), items = AddClientAndTwoItems(code)
    Dim sa = OpenShip()
    sa.txtCode.Text = code
    GetType(Control).GetMethod("OnValidated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(sa.txtCode, {EventArgs.Empty})
    For Each it In items
      PickInNewRow(sa, it)
      GetType(DataGridView).GetMethod("OnColumnHeaderMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(sa.GV, {New DataGridViewCellMouseEventArgs(2, -1, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))})
      ' Mono's grid, sorted, adds and removes its new row without end on the next pick.
      Assert.Null(sa.GV.SortedColumn)
    Next
    Assert.Equal(items, sa.GV.Rows.Cast(Of DataGridViewRow).Take(2).Select(Function(r) r.Cells(2).Value & ""))
    Assert.Equal(2, sa.GV.NewRowIndex)
    sa.Dispose()
  End Sub

  <Fact>
  Public Sub ShipListOpensTheChosenNoteForEditing()
    Session.SignIn()
    AnswerMessages()
    Dim shipno = NewId(10)
    AddRows("client", "code,shortname", {shipno, "客" & shipno})
    AddRows("ship", "shipno,shipdate,code,shortname,totamount", {shipno, Date.Today.ToString("yyyy-MM-dd"), shipno, "客" & shipno, "12"})
    Dim f As New hr.frmShipList
    f.Show()
    f.shipGV.CurrentCell = f.shipGV.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells(1).Value & "" = shipno).Cells(1)
    f.btnEdit.PerformClick()
    Dim sa = Application.OpenForms.OfType(Of hr.frmShipAdd)().Last()
    Assert.True(Pump(Function() sa.txtShipNo.Text = shipno AndAlso sa.s_menu_save.Enabled AndAlso Not sa.Timer1.Enabled))
    sa.Dispose()
    f.Dispose()
  End Sub

End Class
