Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' The list screens as a user runs them: the rows of a department (area, category) picked in the
''' drop-down tree and a search word are counted and paged, a search narrows them, and a report prints
''' through frmShowReport; once a page size that is no number is typed.
''' </summary>
Public Class ListTests

  Private ReadOnly Ins As New InsertData With {.Url = "http://" & Setting("ServerName") & "/" & Setting("IISName") & "/insertdata.asmx"}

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
    Assert.Equal("OK", Ins.InsertRecords(hr.pub_UserName, hr.pub_Password, table, ds))
  End Sub

  ''' <summary>Signs in; a new top-level node of a tree table as the tree editors add one (its code).</summary>
  Private Function NewNode(ByVal table As String, ByVal nameCol As String) As String
    SignIn()
    AnswerMessages()
    Return Ins.InsertTreeNodes(hr.pub_UserName, hr.pub_Password, table, "code", "", nameCol, "'" & Unique() & "'")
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
  Private Sub SearchPageAndPrint(ByVal f As Form, ByVal u As String, ByVal names As String(), Optional ByVal box As String = Nothing, Optional ByVal code As String = Nothing, Optional ByVal pageSize As Integer = 2)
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

    Ctl(Of Control)(f, "txtFind").Text = names(1)
    find.PerformClick()
    Assert.True(Pump(done))
    Assert.Equal(1, Val(Ctl(Of Label)(f, "lblTotRec").Text))
    Dim print = Ctl(Of ToolStripMenuItem)(f, "s_menu_print")
    hr.pub_tmpDs = New DataSet
    print.DropDownItems(0).PerformClick()
    Assert.True(Pump(Function() Application.OpenForms.OfType(Of hr.frmShowReport).Any()))
    Dim rpt = Application.OpenForms.OfType(Of hr.frmShowReport).Single()
    Assert.Equal(print.DropDownItems(0).Text.ToLower, rpt.Text)
    Assert.Contains(names(1), hr.pub_tmpDs.Tables(0).Rows.Cast(Of DataRow).Single().ItemArray)
    rpt.Dispose()
    f.Dispose()
  End Sub

  <Fact>
  Public Sub J26ContractsOfADepartment()
    Dim dept = NewNode("dept", "dept"), u = Unique()
    Dim names = {u & "1", u & "2", u & "3"}
    Add("employee", names.Select(Function(n) {"empid", n, "workno", n, "name", n, "deptcode", dept, "poscode", "01", "comstart", "2024/1/1"}).ToArray())
    SearchPageAndPrint(New hr.frmCompactList, u, names, "txtDept", dept)
  End Sub

  <Fact>
  Public Sub J38RawSwipesOfADepartment()
    Dim dept = NewNode("dept", "dept"), u = Unique()
    Dim names = {u & "1", u & "2", u & "3"}
    Add("employee", names.Select(Function(n) {"empid", n, "workno", n, "name", n, "deptcode", dept, "poscode", "01"}).ToArray())
    Add("ecard", names.Select(Function(n) {"empid", n, "cardtime", "2024/3/" & n.Last() & " 08:00"}).ToArray())
    SearchPageAndPrint(New hr.frmCardList, u, names, "txtDept", dept)
  End Sub

  <Fact>
  Public Sub J20RecruitmentRecords()
    SignIn()
    AnswerMessages()
    Dim u = Unique()
    Dim names = {u & "1", u & "2", u & "3"}
    Add("empvacant", names.Select(Function(n) {"name", n, "reqdate", "2024/5/" & n.Last(), "status", "面试"}).ToArray())
    SearchPageAndPrint(New hr.frmEmpVacant, u, names)
  End Sub
End Class
