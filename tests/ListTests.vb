Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' The list screens as a user runs them: the rows of a department (area, category) picked in the
''' drop-down tree and a search word are counted and paged, a search narrows them, and a report prints
''' through frmShowReport; once a page size that is no number is typed, and once 0.
''' </summary>
Public Class ListTests

  ''' <summary>A method of the server's InsertData, called as the program calls it.</summary>
  Private Function Insert(ByVal method As String, ByVal ParamArray args() As Object) As String
    Dim t = Assembly.LoadFrom(hr.pub_DllPath & "insertservice.dll").GetType("InsertData")
    Return t.GetMethod(method).Invoke(Activator.CreateInstance(t), New Object() {hr.pub_UserName, hr.pub_Password}.Concat(args).ToArray())
  End Function

  ''' <summary>Adds rows to a table through the server's InsertRecords; each row is pairs of column and value.</summary>
  Private Sub Add(ByVal table As String, ByVal ParamArray rows As String()())
    Dim ds As New DataSet
    Dim t = ds.Tables.Add(table)
    For i = 0 To rows(0).Length - 1 Step 2
      t.Columns.Add(rows(0)(i))
    Next
    For Each r In rows
      t.Rows.Add(Enumerable.Range(0, r.Length \ 2).Select(Function(i) CObj(r(2 * i + 1))).ToArray())
    Next
    Assert.Equal("OK", Insert("InsertRecords", table, ds))
  End Sub

  ''' <summary>Signs in; a new top-level node of a tree table as the tree editors add one (its code).</summary>
  Private Function NewNode(ByVal table As String, ByVal nameCol As String) As String
    SignIn()
    AnswerMessages()
    Return Insert("InsertTreeNodes", table, "code", "", nameCol, "'" & Unique() & "'")
  End Function

  Private Shared Function Unique() As String
    Return "U" & Guid.NewGuid.ToString("N").Substring(0, 8)
  End Function

  ''' <summary>The control of form f named name (the forms' controls are Friend), Nothing when it has none.</summary>
  Private Shared Function Ctl(Of T)(ByVal f As Form, ByVal name As String) As T
    Dim p = f.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
    Return If(p Is Nothing, Nothing, CType(p.GetValue(f), T))
  End Function

  ''' <summary>Raises an event of a control as a user's action does (OnClick, OnValidated).</summary>
  Private Shared Sub Fire(ByVal c As Control, ByVal onEvent As String)
    GetType(Control).GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
  End Sub

  ''' <summary>Opens the drop-down tree of box and chooses the top-level node code with the panel's 选择.</summary>
  Private Shared Sub PickNode(ByVal f As Form, ByVal box As String, ByVal code As String)
    Ctl(Of ComboBox)(f, box).DroppedDown = True
    Dim tv = Ctl(Of TreeView)(f, "tv")
    tv.SelectedNode = tv.Nodes.Cast(Of TreeNode).Single(Function(n) n.Tag = code)
    Fire(Ctl(Of Label)(f, "lblOk"), "OnClick")
  End Sub

  Private Shared Function Has(ByVal r As DataGridViewRow, ByVal value As String) As Boolean
    Return r.Cells.Cast(Of DataGridViewCell).Any(Function(c) value.Equals(c.Value))
  End Function

  ''' <summary>
  ''' Runs list f over its rows names (each starts with u, 3 or more), narrowed first to the top-level
  ''' node code of the drop-down tree in box: counted, paged 2 a page (or pageSize), searched, printed.
  ''' </summary>
  Private Sub SearchPageAndPrint(ByVal f As Form, ByVal u As String, ByVal names As String(), Optional ByVal box As String = Nothing, Optional ByVal code As String = Nothing, Optional ByVal pageSize As Integer = 2, Optional ByVal found As Action = Nothing)
    Dim done = Function() Not Ctl(Of Timer)(f, "Timer1").Enabled
    Dim GV = Ctl(Of DataGridView)(f, "GV"), perPage = Ctl(Of ComboBox)(f, "txtPerPage"), find = If(Ctl(Of Button)(f, "btnFind"), Ctl(Of Button)(f, "btnSave"))
    f.Show()
    Assert.True(Pump(done))
    If box IsNot Nothing Then PickNode(f, box, code)
    Ctl(Of Control)(f, "txtFind").Text = u
    find.PerformClick()
    Assert.True(Pump(done))
    Assert.Equal(names.Length, Val(Ctl(Of Label)(f, "lblTotRec").Text))
    If pageSize = 2 Then
      perPage.Text = "两"
      Fire(perPage, "OnValidated")
      Assert.Equal("25", perPage.Text)
      perPage.Text = "0"
      Fire(perPage, "OnValidated")
      Assert.Equal("25", perPage.Text)
      Assert.True(Pump(done))
      perPage.Text = "2"
      Fire(perPage, "OnValidated")
      Assert.True(Pump(done))
    End If
    Assert.Equal(2, Val(Ctl(Of Label)(f, "lblTotPage").Text))
    Assert.Equal(pageSize, GV.Rows.Count)
    Ctl(Of ToolStripMenuItem)(f, "s_menu_next").PerformClick()
    Assert.True(Pump(done))
    Assert.Equal(names.Length - pageSize, GV.Rows.Count)
    Assert.True(Has(GV.Rows(0), names(pageSize)))
    ' A page that is no number, typed in the page box, is passed over when the box is entered again.
    Dim go = Ctl(Of ComboBox)(f, "txtGo")
    If go IsNot Nothing Then
      go.Text = "二"
      Fire(go, "OnGotFocus")
    End If

    Ctl(Of Control)(f, "txtFind").Text = names(1)
    find.PerformClick()
    Assert.True(Pump(done))
    Assert.Equal(1, Val(Ctl(Of Label)(f, "lblTotRec").Text))
    If found IsNot Nothing Then found()
    Dim print = Ctl(Of ToolStripMenuItem)(f, "s_menu_print")
    hr.pub_tmpDs = New DataSet
    If print.DropDownItems.Count > 0 Then print = print.DropDownItems(0)
    print.PerformClick()
    Assert.True(Pump(Function() Application.OpenForms.OfType(Of hr.frmShowReport).Any()))
    Dim rpt = Application.OpenForms.OfType(Of hr.frmShowReport).Single()
    Assert.Equal(hr.pub_tmpRptName, rpt.Text)
    Assert.Contains(names(1), hr.pub_tmpDs.Tables(0).Rows.Cast(Of DataRow).Single().ItemArray)
    rpt.Dispose()
    f.Dispose()
  End Sub

  <Fact>
  Public Sub ContractsOfADepartment()
    Dim dept = NewNode("dept", "dept"), u = Unique()
    Dim names = {u & "1", u & "2", u & "3"}
    Add("employee", names.Select(Function(n) {"empid", n, "workno", n, "name", n, "deptcode", dept, "poscode", "01", "comstart", "2024/1/1"}).ToArray())
    SearchPageAndPrint(New hr.frmCompactList, u, names, "txtDept", dept)
  End Sub

  <Fact>
  Public Sub RawSwipesOfADepartment()
    Dim dept = NewNode("dept", "dept"), u = Unique()
    Dim names = {u & "1", u & "2", u & "3"}
    Add("employee", names.Select(Function(n) {"empid", n, "workno", n, "name", n, "deptcode", dept, "poscode", "01"}).ToArray())
    ' The swipe found (names(1)) is added first, so that its seqid is not its employee's.
    Add("ecard", {names(1), names(0), names(2)}.Select(Function(n) {"empid", n, "cardtime", "2024/3/" & n.Last() & " 08:00"}).ToArray())
    Dim shown = ""
    Answer(Of hr.frmEmployeeAdd)(Sub(d)
                                   shown = d.txtName.Text
                                   d.btnClose.PerformClick()
                                 End Sub)
    Dim f As New hr.frmCardList
    ' A double-click on the swipe opens its employee.
    SearchPageAndPrint(f, u, names, "txtDept", dept, found:=Sub()
                                                              f.GV.CurrentCell = f.GV.Rows(0).Cells(3)
                                                              Fire(f.GV, "OnDoubleClick")
                                                              Assert.Equal(names(1), shown)
                                                            End Sub)
  End Sub

  <Fact>
  Public Sub RecruitmentRecords()
    SignIn()
    AnswerMessages()
    Dim u = Unique()
    Dim names = {u & "1", u & "2", u & "3"}
    Add("empvacant", names.Select(Function(n) {"name", n, "reqdate", "2024/5/" & n.Last(), "status", "面试"}).ToArray())
    SearchPageAndPrint(New hr.frmEmpVacant, u, names)
  End Sub

  <Fact>
  Public Sub TrainingRecords()
    SignIn()
    AnswerMessages()
    Dim u = Unique()
    Dim names = {u & "1", u & "2", u & "3"}
    Add("emp_train", names.Select(Function(n) {"descn", n, "startdate", "2024/6/" & n.Last(), "result", "合格"}).ToArray())
    SearchPageAndPrint(New hr.frmTrainList, u, names)
  End Sub

  <Fact>
  Public Sub MonthlyBalanceOfACategory()
    Dim type = NewNode("invtype", "type"), u = Unique()
    Dim names = {u & "1", u & "2", u & "3"}
    Add("inventory", names.Select(Function(n) {"itemno", n, "descn", n, "typecode", type, "unit", "个"}).ToArray())
    Add("monthlyacc", names.Select(Function(n) {"period", "202405", "itemno", n, "unit", "个", "onhandqty", "5"}).ToArray())
    ' The balance of another month is not listed with the month picked.
    Add("monthlyacc", {"period", "202404", "itemno", names(0), "unit", "个", "onhandqty", "4"})
    Dim f As New hr.frmMonthlyOnhandList
    AddHandler f.Load, Sub() f.txtPeriod.Text = "202405"
    SearchPageAndPrint(f, u, names, "txtType", type)
  End Sub

  <Fact>
  Public Sub ClientsAddedAreListed()
    SignIn()
    AnswerMessages()
    Dim u = Unique()
    Dim names = {u & "1", u & "2", u & "3"}
    Dim f As New hr.frmClient
    ' The dialog is filled after the answerer's tick, so that the answerer closes its message boxes.
    Answer(Of hr.frmClientAdd)(Sub(a) a.BeginInvoke(New MethodInvoker(
      Sub()
        Messages.Clear()
        a.btnSave.PerformClick()
        Assert.Equal({"请选择客户类型!"}, Messages)
        For Each n In names
          a.txtClientType.Text = "经销商"
          a.txtCode.Text = n
          a.txtShortName.Text = n
          a.txtConame.Text = n & "公司"
          a.btnSave.PerformClick()
        Next
        a.Close()
      End Sub)))
    f.Show()
    f.s_menu_add.PerformClick()
    Assert.Contains("客户信息已保存", Messages)
    SearchPageAndPrint(f, u, names)
  End Sub

  <Fact>
  Public Sub QuotationsOfTheClientsOfAnArea()
    Dim area = NewNode("area", "area"), u = Unique()
    Dim names = Enumerable.Range(10, 27).Select(Function(i) u & i).ToArray()
    Add("client", names.Select(Function(n) {"code", n, "shortname", n, "coname", n, "areacode", area, "clienttype", "经销商"}).ToArray())
    Add("inventory", {"itemno", u, "descn", u, "unit", "个"})
    Add("invcost", {"itemno", u, "unit", "个", "price", "2"})
    Add("clientprice", {"code", names(1), "itemno", u, "unit", "个", "price", "3"})
    Dim f As New hr.frmClientQutation
    SearchPageAndPrint(f, u, names, "txtArea", area, 25, Sub()
                                                          Assert.True(Pump(Function() f.QutationGV.Rows.Count = 1))
                                                          Assert.Equal(3.0, f.QutationGV.Rows(0).Cells("报价").Value)
                                                          f.txtArea.Text = "不是区域"
                                                          Fire(f.txtArea, "OnValidated")
                                                          Assert.Equal(f.tv.SelectedNode.Text, f.txtArea.Text)
                                                        End Sub)
  End Sub

  <Fact>
  Public Sub ColumnsMovedAndWidenedInAViewComeBackSo()
    SignIn()
    AnswerMessages()
    Dim v = Unique()
    Add("custview", {"viewname", v, "viewtable", "empvacant", "isfilterheader", "0", "username", "admin"})
    Add("custview_s", {"viewname", v, "fieldname", "A.name", "fielddescn", "姓名", "fieldwidth", "80", "seq", "1"}, {"viewname", v, "fieldname", "A.tel", "fielddescn", "电话", "fieldwidth", "80", "seq", "2"})
    Dim saved = Function() New hr.clsCommon().GetCustomerDs("custview_s", "fielddescn,fieldwidth", "viewname='" & v & "'", "seq").Tables(0).Rows
    For Each firstLoad In {True, False}
      Dim f As New hr.frmEmpVacant
      f.Show()
      Assert.True(Pump(Function() Not f.Timer1.Enabled))
      Fire(f.txtCustView, "OnGotFocus")
      f.txtCustView.SelectedItem = v
      Dim tel = f.GV.Columns("电话"), name = f.GV.Columns("姓名")
      If firstLoad Then
        ' Both changes are made before the saving thread reads the grid on this thread.
        tel.Width = 123
        tel.DisplayIndex = name.DisplayIndex - 1 ' Mono puts it after the column that has its index
        Assert.True(Pump(Function() saved()(0)("fielddescn") = "电话" AndAlso saved()(0)("fieldwidth") = 123))
      Else
        Assert.True(tel.Index < name.Index)
      End If
      f.Dispose()
    Next
  End Sub

  ''' <summary>
  ''' A saved view chosen in an account list (frmCashBankList, whose seq column once got width 0) and in
  ''' a list that read the view from index 2 (frmEmpVacant): each of its columns shows its own saved width,
  ''' and a width changed there is saved with the view (frmCashBankList once never saved one).
  ''' </summary>
  <Fact>
  Public Sub ASavedViewShowsEachColumnAtItsSavedWidthAndKeepsAChangedOne()
    SignIn()
    AnswerMessages()
    For Each list In {New With {.Table = "bank", .Form = CType(New hr.frmCashBankList, Form), .Fields = {"A.bankname", "A.amount"}},
                      New With {.Table = "empvacant", .Form = CType(New hr.frmEmpVacant, Form), .Fields = {"A.name", "A.tel"}}}
      Dim v = Unique()
      Add("custview", {"viewname", v, "viewtable", list.Table, "isfilterheader", "0", "username", "admin"})
      Add("custview_s", {"viewname", v, "fieldname", list.Fields(0), "fielddescn", "甲", "fieldwidth", "81", "seq", "1"}, {"viewname", v, "fieldname", list.Fields(1), "fielddescn", "乙", "fieldwidth", "97", "seq", "2"})
      Dim f = list.Form, timer = Ctl(Of Timer)(f, "Timer1"), box = Ctl(Of ComboBox)(f, "txtCustView"), gv = Ctl(Of DataGridView)(f, "GV")
      f.Show()
      Assert.True(Pump(Function() Not timer.Enabled))
      Fire(box, "OnGotFocus")
      box.SelectedItem = v
      Assert.True(Pump(Function() Not timer.Enabled AndAlso gv.Columns.Contains("乙")))
      Assert.Equal({81, 97}, {gv.Columns("甲").Width, gv.Columns("乙").Width})
      gv.Columns("乙").Width = 123
      Assert.True(Pump(Function() Value("custview_s", "fieldwidth", "viewname='" & v & "' and fielddescn='乙'") = "123"))
      f.Dispose()
    Next
  End Sub
End Class
