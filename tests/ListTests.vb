Imports System.Windows.Forms

''' <summary>
''' The list screens as a user runs them: the rows of a department (area, category) picked in the
''' drop-down tree are counted and paged, a search narrows them, and a report prints through frmShowReport.
''' </summary>
Public Class ListTests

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
    Dim ins As New InsertData With {.Url = "http://" & Setting("ServerName") & "/" & Setting("IISName") & "/insertdata.asmx"}
    Assert.Equal("OK", ins.InsertRecords(hr.pub_UserName, hr.pub_Password, table, ds))
  End Sub

  ''' <summary>A new top-level node of a tree table (its name is name), as the tree editors add one.</summary>
  Private Function NewNode(ByVal table As String, ByVal nameCol As String, ByVal name As String) As String
    Dim ins As New InsertData With {.Url = "http://" & Setting("ServerName") & "/" & Setting("IISName") & "/insertdata.asmx"}
    Return ins.InsertTreeNodes(hr.pub_UserName, hr.pub_Password, table, "code", "", nameCol, "'" & name & "'")
  End Function

  Private Shared Function Unique() As String
    Return "U" & Guid.NewGuid.ToString("N").Substring(0, 8)
  End Function

  ''' <summary>Opens the drop-down tree of box and chooses the top-level node code with the panel's 选择.</summary>
  Private Sub PickNode(ByVal box As ComboBox, ByVal tv As TreeView, ByVal ok As Label, ByVal code As String)
    box.DroppedDown = True
    tv.SelectedNode = tv.Nodes.Cast(Of TreeNode).Single(Function(n) n.Tag = code)
    Fire(ok, "OnClick")
  End Sub

  ''' <summary>Raises an event of a control as a user's action does (OnClick, OnValidated).</summary>
  Private Sub Fire(ByVal ctl As Control, ByVal onEvent As String)
    GetType(Control).GetMethod(onEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ctl, {EventArgs.Empty})
  End Sub

  ''' <summary>Prints with the first report of the print menu and waits for frmShowReport; its rows.</summary>
  Private Function Print(ByVal menu As ToolStripMenuItem) As DataTable
    hr.pub_tmpDs = New DataSet
    menu.DropDownItems(0).PerformClick()
    Assert.True(Pump(Function() Application.OpenForms.OfType(Of hr.frmShowReport).Any()))
    Dim rpt = Application.OpenForms.OfType(Of hr.frmShowReport).First()
    Assert.Equal(menu.DropDownItems(0).Text.ToLower, rpt.Text)
    rpt.Dispose()
    Return hr.pub_tmpDs.Tables(0)
  End Function

  <Fact>
  Public Sub J26ContractsOfADepartmentAreCountedPagedSearchedAndPrinted()
    SignIn()
    AnswerMessages()
    Dim dept = NewNode("dept", "dept", Unique())
    Dim u = Unique()
    Dim names = {u & "1", u & "2", u & "3"}
    Add("employee", names.Select(Function(n) {"empid", n, "workno", n, "name", n, "deptcode", dept, "poscode", "01", "comstart", "2024/1/1"}).ToArray())
    Dim f As New hr.frmCompactList
    f.Show()
    Assert.True(Pump(Function() Not f.Timer1.Enabled))
    PickNode(f.txtDept, f.tv, f.lblOk, dept)
    f.btnFind.PerformClick()
    Assert.True(Pump(Function() Not f.Timer1.Enabled))
    Assert.Equal("3条记录", f.lblTotRec.Text)
    f.txtPerPage.Text = "2"
    Fire(f.txtPerPage, "OnValidated")
    Assert.True(Pump(Function() Not f.Timer1.Enabled))
    Assert.Equal("2页", f.lblTotPage.Text)
    Assert.Equal(2, f.GV.Rows.Count)
    f.s_menu_next.PerformClick()
    Assert.True(Pump(Function() Not f.Timer1.Enabled))
    Assert.Equal(names(2), f.GV.Rows(0).Cells("始名").Value)

    f.txtFind.Text = names(1)
    f.btnFind.PerformClick()
    Assert.True(Pump(Function() Not f.Timer1.Enabled))
    Assert.Equal("1条记录", f.lblTotRec.Text)
    Assert.Equal(names(1), Print(f.s_menu_print).Rows.Cast(Of DataRow).Single()("name"))
    f.Dispose()
  End Sub
End Class
