Imports System.Reflection
Imports System.Windows.Forms

''' <summary>What the menu-joined screens' tests share: rows put on the server, the screen opened from the main menu.</summary>
Public Module MenuJoin
  ''' <summary>
  ''' Each call gives "t" plus the first 8 hex digits of a new Guid, so rows a test inserts can be
  ''' told apart from rows of earlier runs; the tests search and filter by this prefix.
  ''' </summary>
  Public Function NewName() As String
    Return "t" & Guid.NewGuid.ToString("N").Substring(0, 8)
  End Function

  ''' <summary>A method of the server's InsertData, called through the program's own proxy.</summary>
  Private Function Insertion(ByVal method As String, ByVal ParamArray args() As Object) As String
    ' Signs in before every call, then puts the fixed credentials in front of args, so method
    ' receives (user, password, args...). CallByName binds late, so a wrong method name or
    ' argument count fails only at run time.
    Session.SignIn()
    Return CallByName(Service("insertservice.dll", "InsertData"), method, CallType.Method, New Object() {"admin", "admin123"}.Concat(args).ToArray)
  End Function

  ''' <summary>One row per array of values, in the order of the comma-separated cols, through the server's InsertData.</summary>
  Public Sub Insert(ByVal table As String, ByVal cols As String, ByVal ParamArray rows()() As String)
    ' Every column is added untyped, so it holds strings. Each row array is handed to Rows.Add as
    ' its value list, column by column in the order of cols, and an array longer than cols throws.
    ' The server's answer must be exactly "OK".
    Dim ds As New DataSet
    Dim t = ds.Tables.Add(table)
    For Each c In cols.Split(","c)
      t.Columns.Add(c)
    Next
    For Each r In rows
      t.Rows.Add(r)
    Next
    Assert.Equal("OK", Insertion("InsertRecords", table, ds))
  End Sub

  ''' <summary>A new top-level node of a tree table named name in nameCol; its code.</summary>
  Public Function NewNode(ByVal table As String, ByVal nameCol As String, ByVal name As String) As String
    ' The name reaches the server already wrapped in single quotes, after "code" and an empty
    ' string. The server's answer is returned unchecked, and the callers use it as the new node's
    ' code.
    Return Insertion("InsertTreeNodes", table, "code", "", nameCol, "'" & name & "'")
  End Function

  ''' <summary>A value as the program reads one (clsCommon.ReturnValue).</summary>
  Public Function Value(ByVal table As String, ByVal field As String, ByVal where As String) As String
    ' A new clsCommon per call reads through the program's own path, so the asserts see what the
    ' program would see; the delete checks treat an empty result as "no such row".
    Return New hr.clsCommon().ReturnValue(table, field, where)
  End Function

  ''' <summary>The text the program's InputBox of each caption is answered with (OK).</summary>
  Public ReadOnly Inputs As New Dictionary(Of String, String)

  ''' <summary>
  ''' Handles any form Session.Answer passes it. Captions absent from Inputs are left alone; a box
  ''' with anything other than exactly one TextBox, or with no button whose text is OK, throws.
  ''' </summary>
  Private Sub AnswerInput(ByVal box As Form)
    If Not Inputs.ContainsKey(box.Text) Then Return
    box.Controls.OfType(Of TextBox).Single.Text = Inputs(box.Text)
    box.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
  End Sub

  ''' <summary>Clicks the main menu's item as the user does; the form it opened (Messages emptied).</summary>
  Public Function OpenFromMenu(Of T As Form)(ByVal item As Func(Of hr.frmMainMenu, ToolStripMenuItem)) As T
    Session.SignIn()
    ' Registered for every Form type, so any input box the opened screen raises is answered from
    ' Inputs.
    Session.Answer(Of Form)(AddressOf AnswerInput)
    ' Cleared after SignIn, so asserts on Messages see only what the screen itself showed.
    Messages.Clear()
    ' The menu is disposed as soon as the click returns. The opened screen outlives it, so it is
    ' looked up in Application.OpenForms, where Last takes the newest when forms of type T are
    ' already open.
    Using menu As New hr.frmMainMenu
      item(menu).PerformClick()
    End Using
    Return Application.OpenForms.OfType(Of T).Last
  End Function

  ''' <summary>A control's event that has no PerformClick (e.g. "OnClick", "OnDoubleClick").</summary>
  Public Sub Raise(ByVal c As Control, ByVal onEvent As String)
    ' Calls Control's protected OnXxx method by reflection with EventArgs.Empty, which raises the
    ' event and runs the form's handlers. A name Control lacks makes GetMethod return Nothing, and
    ' the Invoke then throws.
    GetType(Control).GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
  End Sub

  ''' <summary>Types the text into the grid's cell and leaves it, as a user does.</summary>
  Public Sub Edit(ByVal gv As DataGridView, ByVal cell As DataGridViewCell, ByVal text As String)
    ' Making the cell current must start editing, since EditingControl is Nothing outside edit
    ' mode. Moving to the next column of the same row commits the text, so cell must not be in the
    ' grid's last column.
    gv.CurrentCell = cell
    gv.EditingControl.Text = text
    gv.CurrentCell = gv.Rows(cell.RowIndex).Cells(cell.ColumnIndex + 1)
  End Sub

  ''' <summary>Chooses the item whose value is value in the bound box, as a user leaves it (its list is filled on focus).</summary>
  Public Sub Choose(ByVal box As ComboBox, ByVal value As String)
    ' GotFocus comes first because the box's list is filled on focus; without it, SelectedValue
    ' has no item to match. Validated then runs the form's handlers as leaving the box would.
    Raise(box, "OnGotFocus")
    box.SelectedValue = value
    Raise(box, "OnValidated")
  End Sub

  ''' <summary>The row of the list's grid whose column col shows value.</summary>
  Public Function RowOf(ByVal gv As DataGridView, ByVal col As String, ByVal value As String) As DataGridViewRow
    ' Single throws when no row, or more than one row, shows value, so value should carry the
    ' test's unique prefix.
    Return gv.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(col).Value) = value)
  End Function

  ''' <summary>Prints with the first report of the print menu; the rows frmShowReport was given.</summary>
  Public Function Print(ByVal menu As ToolStripMenuItem) As DataTable
    ' A new pub_tmpDs ensures the table returned is the one this print filled, not a leftover. The
    ' report window is awaited with Pump and closed before Tables(0) is read.
    hr.pub_tmpDs = New DataSet
    menu.DropDownItems(0).PerformClick()
    Assert.True(Pump(Function() Application.OpenForms.OfType(Of hr.frmShowReport).Any()))
    Application.OpenForms.OfType(Of hr.frmShowReport).First().Dispose()
    Return hr.pub_tmpDs.Tables(0)
  End Function
End Module

''' <summary>
''' Each test inserts its own rows under a NewName prefix, opens a screen from the main menu, and
''' checks both the screen and the server's rows. This keeps tests from depending on one another's
''' data.
''' </summary>
Public Class MenuJoinTests

  <Fact>
  Public Sub EmployeeGroupIsMadeShownAndDeleted()
    Dim w = NewName()
    ' Two employees share the prefix, so the search below returns exactly them.
    Insert("employee", "empid,workno,name,deptcode,poscode,retire", {w & "a", w & "a", "王五", "01", "01", "0"}, {w & "b", w & "b", "赵六", "01", "01", "0"})
    Dim f = OpenFromMenu(Of hr.frmCustEmpGroup)(Function(m) m.m_emp_empgroup)
    ' Saving before any employee is picked must be refused with a single message.
    f.btnSave.PerformClick()
    Assert.Equal({"请选择员工"}, Messages)
    f.txtFind.Text = w
    f.btnSelA.PerformClick()
    Assert.Equal({w & "a 王五", w & "b 赵六"}, f.lst2.Items.Cast(Of String))
    f.txtGroupName.Text = w
    f.btnSave.PerformClick()
    ' The expected answer carries the count of saved members, 2 here.
    Assert.Equal("OK:2", Messages.Last)
    ' lst2 is emptied so that the count of 2 after the click can only come from the click
    ' reloading the chosen group.
    f.lst2.Items.Clear()
    f.LV.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = w).Selected = True
    Raise(f.LV, "OnClick")
    Assert.Equal(2, f.lst2.Items.Count)
    ' Double-clicking the selected group deletes it, after which its name is gone from LV.
    Raise(f.LV, "OnDoubleClick")
    Assert.Equal("OK", Messages.Last)
    Assert.DoesNotContain(w, f.LV.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
    f.Dispose()
  End Sub

  <Fact>
  Public Sub ShipTopSaleAndPaymentSummaryOpenFromTheirMenus()
    ' Only opening is checked: each screen must load and be found by its type.
    OpenFromMenu(Of hr.frmShipSumTopSale)(Function(m) m.m_store_shiptopsale).Dispose()
    OpenFromMenu(Of hr.frmClientPaymentSummary)(Function(m) m.m_acc_paymentsummary).Dispose()
  End Sub

  <Fact>
  Public Sub StockOnHandGuideOpensInOutHistoryAndProducts()
    Dim f = OpenFromMenu(Of hr.frmOnHandList)(Function(m) m.m_store_onhand)
    f.m_guide_InOutHis.PerformClick()
    ' Single checks that each guide item opened exactly one window of its type.
    Application.OpenForms.OfType(Of hr.frmInOutHisList).Single.Dispose()
    f.m_guide_inventory.PerformClick()
    Application.OpenForms.OfType(Of hr.frmInventory).Single.Dispose()
    f.Dispose()
  End Sub

  <Fact>
  Public Sub ClientAndDeliveryNoteReportsPrintTheirRows()
    Dim w = NewName()
    Insert("client", "code,shortname,areacode", {w, "客户" & w, NewNode("area", "area", w)})
    NewNode("area", "area", w & "b")
    Dim c As New hr.frmClientRpt
    c.Show()
    ' Each client once, however many areas there are.
    Assert.Single(Print(c.s_menu_print).Rows.Cast(Of DataRow).Where(Function(r) CStr(r("code")) = w))
    c.Dispose()
    ' These rows chain by w: the ship line's shipno and itemno point at the ship and the item, and
    ' the ship's code points at the client inserted above.
    Insert("inventory", "itemno,descn,unit,typecode", {w, "甲", "个", NewNode("invtype", "type", w)})
    Insert("ship", "shipno,shipdate,code", {w, Date.Today.ToString("yyyy-MM-dd"), w})
    Insert("ship_s", "shipno,seq,itemno,qty", {w, "1", w, "3"})
    Dim s As New hr.frmShipRpt
    s.Show()
    Assert.Single(Print(s.s_menu_print).Rows.Cast(Of DataRow).Where(Function(r) CStr(r("shipno")) = w))
    s.Dispose()
  End Sub

  <Fact>
  Public Sub BrandPricesAreMovedForTheBrandAskedFor()
    Dim w = NewName()
    Insert("brand", "code,brand", {w, "品牌" & w})
    Insert("inventory", "itemno,brandscode,price", {w & "a", w, "10"}, {w & "b", w, "20"})
    ' An empty answer to the brand input box leaves no brand chosen, so the edit is refused.
    Inputs("品牌批量调价") = ""
    Dim f = OpenFromMenu(Of hr.frmBrandBatchPrice)(Function(m) m.m_store_brandprice)
    f.btnEdit.PerformClick()
    Assert.Equal({"没有选择品牌信息！"}, Messages)
    f.Dispose()
    Inputs("品牌批量调价") = w
    f = OpenFromMenu(Of hr.frmBrandBatchPrice)(Function(m) m.m_store_brandprice)
    Assert.Equal("品牌" & w, f.lblBrand.Text)
    ' Prices 10 and 20 sum to 30; the expected 40 matches each of the brand's two items raised by
    ' 5.
    f.txtPrice1.Text = "5"
    f.btnEdit.PerformClick()
    Assert.Equal("40", Value("inventory", "sum(price)", "brandscode='" & w & "'"))
    f.Dispose()
  End Sub

  <Fact>
  Public Sub ItemsArePairedWithTheItemFound()
    Dim w = NewName(), type = NewNode("invtype", "type", w)
    Insert("inventory", "itemno,typecode,descn", {w & "a", type, "甲"}, {w & "b", type, "乙"}, {w & "c", type, "丙"})
    ' The input box is answered with the seqids of a and b joined by a colon.
    Inputs("编辑商品配对") = Value("inventory", "seqid", "itemno='" & w & "a'") & ":" & Value("inventory", "seqid", "itemno='" & w & "b'")
    Dim f = OpenFromMenu(Of hr.frmMatchItem)(Function(m) m.m_store_matchitem)
    f.btnSave.PerformClick()
    Assert.Equal({"请选择要配对的商品信息"}, Messages)
    f.txtItemNo.Text = w & "c"
    f.btnFind.PerformClick()
    Assert.Equal("丙", f.lblDescn.Text)
    f.rdSameItem.Checked = True
    f.btnSave.PerformClick()
    Assert.True(Pump(Function() Messages.Contains("商品配对成功。")))
    ' Pairing c with a and b as the same item is expected to leave 2 such rows for c.
    Assert.Equal("2", Value("inventory_matchitem", "count(*)", "itemno='" & w & "c' and issameitem=1"))
    f.Dispose()
  End Sub

  <Fact>
  Public Sub ItemsMoveToAnotherCategory()
    ' Items start in category from and are to be moved to dest.
    Dim w = NewName(), from = NewNode("invtype", "type", w & "a"), dest = NewNode("invtype", "type", w & "b")
    Insert("inventory", "itemno,typecode", {w & "a", from}, {w & "b", from})
    Dim f = OpenFromMenu(Of hr.frmInvTypeTransfer)(Function(m) m.m_store_invtypetransfer)
    f.btnOK.PerformClick()
    Assert.Equal({"请选择原分类信息"}, Messages)
    ' Each picker is set as a user does it: drop it down, select the node of the shared tree tv
    ' whose Tag is the category code, then confirm with lblOk.
    For Each pick In {Tuple.Create(f.txtsType, from), Tuple.Create(f.txtdType, dest)}
      pick.Item1.DroppedDown = True
      f.tv.SelectedNode = f.tv.Nodes.Cast(Of TreeNode).Single(Function(n) n.Tag = pick.Item2)
      Raise(f.lblOk, "OnClick")
    Next
    ' With chkIsDel checked, the source category is deleted as well, which the last assert checks.
    f.chkIsDel.Checked = True
    f.btnOK.PerformClick()
    Assert.True(Pump(Function() Messages.Contains("商品移移成功。")))
    Assert.Equal("2", Value("inventory", "count(*)", "typecode='" & dest & "' and itemno like '" & w & "%'"))
    Assert.Equal("", Value("invtype", "code", "code='" & from & "'"))
    f.Dispose()
  End Sub

  <Fact>
  Public Sub ItemPropertiesAreAddedRenamedAndDeleted()
    Dim w = NewName()
    Dim f = OpenFromMenu(Of hr.frmInvType_Property)(Function(m) m.m_store_invproperty)
    ' The first root node is the parent the new properties go under.
    f.TV.SelectedNode = f.TV.Nodes(0)
    ' txtDescn is still empty here, so the add is refused.
    f.btnAdd.PerformClick()
    Assert.Equal({"请输入属性名称！"}, Messages)
    For Each s In {"a", "b"}
      f.txtDescn.Text = w & s
      f.btnAdd.PerformClick()
    Next
    ' New children are found by the prefix in tree order, which must match the order they were
    ' added.
    Dim nodes = f.TV.Nodes(0).Nodes.Cast(Of TreeNode).Where(Function(n) n.Text.StartsWith(w)).ToList
    Assert.Equal({w & "a", w & "b"}, nodes.Select(Function(n) n.Text))
    ' Selecting a node fills txtDescn with its text; the node's Tag holds the code used to read
    ' the server row.
    f.TV.SelectedNode = nodes(1)
    Assert.Equal(w & "b", f.txtDescn.Text)
    f.txtDescn.Text = w & "c"
    f.btnEdit.PerformClick()
    Assert.Equal(w & "c", Value("invtype_property", "descn", "code='" & nodes(1).Tag & "'"))
    f.TV.SelectedNode = nodes(0)
    f.btnDel.PerformClick()
    Assert.Equal("", Value("invtype_property", "descn", "code='" & nodes(0).Tag & "'"))
    Assert.DoesNotContain(nodes(0), f.TV.Nodes(0).Nodes.Cast(Of TreeNode))
    f.Dispose()
  End Sub

  <Fact>
  Public Sub AccountSubjectsAreAddedRenamedAndDeleted()
    Dim w = NewName()
    Dim f = OpenFromMenu(Of hr.frmAccType)(Function(m) m.m_acc_acctype)
    ' The node tagged "01" is the root the new subjects are added under.
    Dim assets = f.TV.Nodes.Cast(Of TreeNode).Single(Function(n) n.Tag = "01")
    f.TV.SelectedNode = assets
    ' Emptied so that the missing number is what refuses the add.
    f.txtTypeId.Text = ""
    f.btnAdd.PerformClick()
    Assert.Equal({"请输入科目编号！"}, Messages)
    For Each s In {"a", "b"}
      f.txtTypeId.Text = "1" & s
      f.txtType.Text = w & s
      f.btnAdd.PerformClick()
    Next
    Dim subs = assets.Nodes.Cast(Of TreeNode).Where(Function(n) n.Text.StartsWith(w)).ToList
    Assert.Equal({w & "a", w & "b"}, subs.Select(Function(n) n.Text))
    f.TV.SelectedNode = subs(1)
    f.txtType.Text = w & "c"
    f.btnEdit.PerformClick()
    Assert.Equal(w & "c", Value("acctype", "type", "code='" & subs(1).Tag & "'"))
    f.TV.SelectedNode = subs(0)
    f.btnDel.PerformClick()
    Assert.Equal("", Value("acctype", "type", "code='" & subs(0).Tag & "'"))
    f.Dispose()
  End Sub

  <Fact>
  Public Sub ItemCostsAreListedEditedAndDeleted()
    Dim w = NewName(), type = NewNode("invtype", "type", w)
    Insert("inventory", "itemno,typecode,descn,unit", {w & "a", type, "甲", "个"}, {w & "b", type, "乙", "个"}, {w & "c", type, "丙", "箱"})
    Insert("invcost", "itemno,unit,price", {w & "a", "个", "2"}, {w & "b", "个", "3"})
    Insert("stronhand", "itemno,unit,strid,recqty", {w & "a", "个", "01", "10"}, {w & "b", "个", "01", "4"})
    Dim f = OpenFromMenu(Of hr.frmInvCost)(Function(m) m.m_store_invcost)
    ' The tests take Timer1 being disabled as the list having finished loading; the find starts it
    ' again.
    Assert.True(Pump(Function() Not f.Timer1.Enabled))
    f.txtFind.Text = w
    f.btnFind.PerformClick()
    Assert.True(Pump(Function() Not f.Timer1.Enabled))
    ' Only a and b have cost and stock rows: 10 × 2 + 4 × 3 = 32.
    Assert.Equal("2种商品", f.lblTotRec.Text)
    Assert.Equal("32", f.txtTotCost.Text)
    ' Column 6 is the one edited, and the assert reads the new price straight back from the
    ' server.
    Edit(f.GV, f.GV.Rows(0).Cells(6), "2.5")
    Assert.Equal("2.5", Value("invcost", "price", "itemno='" & w & "a'"))
    f.GV.CurrentCell = f.GV.Rows(1).Cells(3)
    ' Answering No to the confirmation must leave b's cost in place; the Yes answer set next
    ' applies to the second delete.
    MessageAnswer = DialogResult.No
    f.t_menu_File_Del.PerformClick()
    MessageAnswer = DialogResult.Yes
    Assert.Equal("3", Value("invcost", "price", "itemno='" & w & "b'"))
    f.t_menu_File_Del.PerformClick()
    Assert.Contains("记录已删除", Messages)
    Assert.True(Pump(Function() Not f.Timer1.Enabled))
    Assert.Equal("1种商品", f.lblTotRec.Text)
    ' The add dialog is given only the item number and price; the unit checked below is c's own
    ' unit, so validating txtItemNo must fill it in from the item.
    Session.Answer(Of hr.frmInvAdd)(Sub(d)
                                      d.txtItemNo.Text = w & "c"
                                      Raise(d.txtItemNo, "OnValidated")
                                      d.txtPrice.Text = "7"
                                      d.btnSave.PerformClick()
                                    End Sub)
    f.s_menu_add.PerformClick()
    Assert.Equal("7", Value("invcost", "price", "itemno='" & w & "c' and unit='箱'"))
    f.Dispose()
  End Sub

  <Fact>
  Public Sub MonthlyFiguresOfACategoryAreListedAndTotalled()
    Dim w = NewName(), type = NewNode("invtype", "type", w)
    Insert("inventory", "itemno,typecode,descn", {w & "a", type, "甲"}, {w & "b", type, "乙"})
    Insert("monthlyacc", "period,itemno,shipqty,shipamount,shipgain", {"202401", w & "a", "2", "100", "30"}, {"202401", w & "b", "1", "50.5", "10"})
    Dim f = OpenFromMenu(Of hr.frmMonthlyJXCList)(Function(m) m.m_store_monthlyjxc)
    Assert.True(Pump(Function() Not f.Timer1.Enabled))
    ' Typed text is cleared on validation, so the category has to be picked from the tree.
    f.txtType.Text = w
    Raise(f.txtType, "OnValidated")
    Assert.Equal("", f.txtType.Text)
    f.txtType.DroppedDown = True
    f.tv.SelectedNode = f.tv.Nodes.Cast(Of TreeNode).Single(Function(n) n.Tag = type)
    Raise(f.lblOk, "OnClick")
    ' 202401 is the period the inserted rows carry; 100 + 50.5 gives the expected 150.5.
    f.txtPeriod.Text = "202401"
    f.btnFind.PerformClick()
    Assert.True(Pump(Function() Not f.Timer1.Enabled))
    Assert.Equal("2条记录", f.lblTotRec.Text)
    Assert.Equal("150.5", f.txtTotShipAmount.Text)
    Assert.Equal({w & "a", w & "b"}, f.GV.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("商品编号").Value))
    f.Dispose()
  End Sub

  <Fact>
  Public Sub MoneyIsMovedBetweenTwoBanks()
    Dim w = NewName()
    Insert("bank", "banktype,bankname,billno,createdate,amount", {"银行", "甲" & w, w & "a", "2024/1/1", "500"}, {"银行", "乙" & w, w & "b", "2024/1/2", "100"})
    Dim f = OpenFromMenu(Of hr.frmBankInOutAdd)(Function(m) m.m_acc_bankinout)
    ' Choosing the same bank for both sides is refused before any amount moves.
    Choose(f.txtsBank, w & "a")
    Choose(f.txtdBank, w & "a")
    f.txtAmount.Text = "120"
    f.btnSave.PerformClick()
    Assert.Equal({"转出银行和转入银行不能相同!"}, Messages)
    Choose(f.txtdBank, w & "b")
    ' 120 moves from a to b: 500 − 120 = 380 and 100 + 120 = 220. The transfer record carries the
    ' signed-in user's full name.
    f.btnSave.PerformClick()
    Assert.Contains("费用支出记录已保存", Messages)
    Assert.Equal("380", Value("bank", "amount", "billno='" & w & "a'"))
    Assert.Equal("220", Value("bank", "amount", "billno='" & w & "b'"))
    Assert.Equal(hr.pub_FullName, Value("bankinout", "chargeuser", "sbillno='" & w & "a'"))
    f.Dispose()
  End Sub

  <Fact>
  Public Sub SettlementsAreApprovedShownAndDeleted()
    Dim w = NewName(), today = Date.Today.ToString("yyyy/M/d")
    Insert("client", "code,shortname,areacode", {w, "客户" & w, "01"})
    ' Bill 1 is a receivable of 100 whose payment p1 is split into two tickets, 60 + 40; bill 2 is
    ' a payable of 40.
    Insert("accclienthis", "code,accdate,formnumber,accrec,accpay,paymentid", {w, today, w & "1", "100", "0", w & "p1"}, {w, today, w & "2", "0", "40", w & "p2"})
    Insert("clientpaymenthis", "paymentid,ticketno,accrec", {w & "p1", "T1", "60"}, {w & "p1", "T2", "40"})
    Dim f = OpenFromMenu(Of hr.frmClientPaymentList)(Function(m) m.m_acc_payment)
    Assert.True(Pump(Function() Not f.Timer1.Enabled))
    f.txtShortName.Text = w
    f.btnFind.PerformClick()
    Assert.True(Pump(Function() Not f.Timer1.Enabled))
    Assert.Equal("2张账单", f.lblTotRec.Text)
    f.t_menu_File_approve.PerformClick()
    Assert.Equal({"没有选择要批核的对象！"}, Messages)
    ' Cells(1) is the row's check box; the approval before this, with nothing checked, was
    ' refused.
    RowOf(f.GV, "凭证单号", w & "1").Cells(1).Value = True
    f.t_menu_File_approve.PerformClick()
    Assert.True(Pump(Function() Messages.Contains("结账记录已批核") AndAlso Not f.Timer1.Enabled))
    Assert.Equal("admin", Value("accclienthis", "appuser", "formnumber='" & w & "1'"))

    Dim total = ""
    ' The handler waits for the details window to load, records its row count and total
    ' receivable, and closes it; for bill 1 that is 2 rows and 60 + 40 = 100.
    Session.Answer(Of hr.frmClientPaymentListDt)(Sub(d)
                                                   Pump(Function() Not d.Timer1.Enabled)
                                                   total = d.GV.Rows.Count & ":" & d.txtTotAccRec.Text
                                                   d.btnClose.PerformClick()
                                                 End Sub)
    f.GV.CurrentCell = RowOf(f.GV, "凭证单号", w & "1").Cells(3)
    f.t_menu_file_dt.PerformClick()
    Assert.Equal("2:100", total)
    Assert.True(f.Enabled, "the list stays disabled after its bill's lines are closed")

    ' Deleting the checked bill 2 leaves one bill in the list.
    RowOf(f.GV, "凭证单号", w & "2").Cells(1).Value = True
    f.t_menu_File_del.PerformClick()
    Assert.Contains("结账记录已删除", Messages)
    Assert.True(Pump(Function() Not f.Timer1.Enabled))
    Assert.Equal("1张账单", f.lblTotRec.Text)
    f.Dispose()
  End Sub

  <Fact>
  Public Sub CashAndBankAccountsAreListedAndDeleted()
    Dim w = NewName()
    ' One cash account and one bank account share the prefix, so the find lists both.
    Insert("bank", "banktype,bankname,billno,createdate,amount", {"现金类", "现金" & w, w & "a", "2024/1/1", "500"}, {"银行存款类", "银行" & w, w & "b", "2024/1/2", "100"})
    Dim f = OpenFromMenu(Of hr.frmCashBankList)(Function(m) m.m_acc_bank)
    Assert.True(Pump(Function() Not f.Timer1.Enabled))
    f.txtFind.Text = w
    f.btnFind.PerformClick()
    Assert.True(Pump(Function() Not f.Timer1.Enabled))
    Assert.Equal("2条记录", f.lblTotRec.Text)
    f.t_menu_file_Del.PerformClick()
    Assert.Equal({"没有选择要删除的对象！"}, Messages)
    RowOf(f.GV, "银行账号", w & "a").Cells(1).Value = True
    f.t_menu_file_Del.PerformClick()
    Assert.Contains("现金银行信息已删除", Messages)
    Assert.True(Pump(Function() Not f.Timer1.Enabled))
    Assert.Equal("1条记录", f.lblTotRec.Text)
    Assert.Equal("", Value("bank", "seqid", "billno='" & w & "a'"))
    ' The add dialog creates account c with a base amount of 60, which is read back as its amount.
    Session.Answer(Of hr.frmCashBankAdd)(Sub(d)
                                           d.txtBankType.Text = "银行存款类"
                                           d.txtBankName.Text = "新户" & w
                                           d.txtBillNo.Text = w & "c"
                                           d.txtBaseAmount.Text = "60"
                                           d.btnSave.PerformClick()
                                         End Sub)
    f.t_menu_File_add.PerformClick()
    Assert.Equal("60", Value("bank", "amount", "billno='" & w & "c'"))
    ' The edit dialog only renames. After a's delete, b is the only row left under the prefix, so
    ' the edit lands on it.
    Session.Answer(Of hr.frmCashBankAdd)(Sub(d)
                                           d.txtBankName.Text = "改名" & w
                                           d.btnSave.PerformClick()
                                         End Sub)
    f.t_menu_file_edit.PerformClick()
    Assert.Equal("改名" & w, Value("bank", "bankname", "billno='" & w & "b'"))
    f.Dispose()
  End Sub

  <Fact>
  Public Sub SummaryTextsAreListedAndDeleted()
    Dim w = NewName()
    Insert("summary", "summid,summary,acctypecode", {w & "a", "房租" & w, "01"}, {w & "b", "水电" & w, "02"})
    Dim f = OpenFromMenu(Of hr.frmSummaryList)(Function(m) m.m_acc_summary)
    Assert.True(Pump(Function() Not f.Timer1.Enabled))
    f.txtFind.Text = w
    f.btnFind.PerformClick()
    Assert.True(Pump(Function() Not f.Timer1.Enabled))
    Assert.Equal("2条记录", f.lblTotRec.Text)
    ' Subject code 02 is shown as the code joined to its name.
    Assert.Equal("2-负债", RowOf(f.GV, "编号", w & "b").Cells("对应科目").Value)
    f.t_menu_file_Del.PerformClick()
    Assert.Equal({"没有选择要删除的对象！"}, Messages)
    RowOf(f.GV, "编号", w & "a").Cells(1).Value = True
    f.t_menu_file_Del.PerformClick()
    Assert.Contains("选择的摘要内容已删除", Messages)
    Assert.True(Pump(Function() Not f.Timer1.Enabled))
    Assert.Equal("1条记录", f.lblTotRec.Text)
    Session.Answer(Of hr.frmSummaryAdd)(Sub(d)
                                          d.txtSummId.Text = w & "c"
                                          d.txtSummary.Text = "差旅" & w
                                          d.txtAccTypeCode.SelectedValue = "06"
                                          d.btnSave.PerformClick()
                                        End Sub)
    f.t_menu_File_add.PerformClick()
    Assert.Equal("06", Value("summary", "acctypecode", "summid='" & w & "c'"))
    ' As on the cash screen, b is the only row left after a's delete, so the edit renames it.
    Session.Answer(Of hr.frmSummaryAdd)(Sub(d)
                                          d.txtSummary.Text = "电费" & w
                                          d.btnSave.PerformClick()
                                        End Sub)
    f.t_menu_file_edit.PerformClick()
    Assert.Equal("电费" & w, Value("summary", "summary", "summid='" & w & "b'"))
    f.Dispose()
  End Sub

  <Fact>
  Public Sub PayablesOfAClientAreListedShownAndPrinted()
    Dim w = NewName(), today = Date.Today.ToString("yyyy/M/d")
    Insert("client", "code,shortname,coname,areacode", {w, "客户" & w, "公司" & w, "01"})
    ' A payable of 100 with 30 paid and one of 50 with nothing paid leave 70 + 50 = 120
    ' outstanding.
    Insert("accclient", "code,shortname,ticketno,accdate,descn,accpay,accpayed", {w, "客户" & w, w & "1", today, "货款", "100", "30"}, {w, "客户" & w, w & "2", today, "运费", "50", "0"})
    Insert("accclient_s", "ticketno,seq,itemno,descn,totqty,amount", {w & "1", "1", "A1", "甲", "2", "60"}, {w & "1", "2", "A2", "乙", "1", "40"})
    Dim f = OpenFromMenu(Of hr.frmClientPayList)(Function(m) m.m_acc_pay)
    Assert.True(Pump(Function() Not f.Timer1.Enabled))
    f.txtShortName.Text = w
    f.btnFind.PerformClick()
    Assert.True(Pump(Function() Not f.Timer1.Enabled))
    Assert.Equal("2张账单", f.lblTotRec.Text)
    Assert.Equal("120", f.txtTotAccBal.Text)
    f.t_menu_File_add.PerformClick()
    Assert.Equal({"没有选择付款对象！"}, Messages)

    Dim lines = 0
    Session.Answer(Of hr.frmClientPayListDt)(Sub(d)
                                               Pump(Function() Not d.Timer1.Enabled)
                                               lines = d.GV.Rows.Count
                                               d.btnClose.PerformClick()
                                             End Sub)
    ' The current cell on bill 1's row decides which bill's lines the details window loads; bill 1
    ' has two lines.
    f.GV.CurrentCell = RowOf(f.GV, "摘要内容", "货款").Cells("发生日期")
    f.t_menu_File_edit.PerformClick()
    Assert.Equal(2, lines)
    Assert.True(f.Enabled, "the list stays disabled after its bill's lines are closed")
    ' The print carries one row per bill, each with the company name from the client row.
    Assert.Equal({"公司" & w, "公司" & w}, Print(f.s_menu_print).Rows.Cast(Of DataRow).Select(Function(r) r("coname")))

    Session.Answer(Of hr.frmClientPay)(Sub(d)
                                         d.txtAmount.Text = "100"
                                         d.btnSave.PerformClick()
                                       End Sub)
    ' The payment of 100 is made with bill 2 checked. The asserted results match 70 filling bill 1
    ' (30 → 100) and the remaining 30 going to bill 2.
    RowOf(f.GV, "摘要内容", "运费").Cells(1).Value = True
    f.t_menu_File_add.PerformClick()
    Assert.Equal("100", Value("accclient", "accpayed", "ticketno='" & w & "1'"))
    Assert.Equal("30", Value("accclient", "accpayed", "ticketno='" & w & "2'"))
    f.Dispose()
  End Sub

  <Fact>
  Public Sub ReceivablesOfAClientAreListedAndShown()
    Dim w = NewName(), today = Date.Today.ToString("yyyy/M/d")
    Insert("client", "code,shortname,areacode", {w, "客户" & w, "01"})
    ' A receivable of 300 with 100 received and one of 20 with nothing received leave 200 + 20 =
    ' 220.
    Insert("accclient", "code,shortname,ticketno,accdate,descn,accrec,accreced", {w, "客户" & w, w & "1", today, "货款", "300", "100"}, {w, "客户" & w, w & "2", today, "运费", "20", "0"})
    Insert("accclient_s", "ticketno,seq,itemno,descn,totqty,amount", {w & "1", "1", "A1", "甲", "3", "300"})
    Dim f = OpenFromMenu(Of hr.frmClientRecList)(Function(m) m.m_acc_rec)
    Assert.True(Pump(Function() Not f.Timer1.Enabled))
    f.txtShortName.Text = w
    f.btnFind.PerformClick()
    Assert.True(Pump(Function() Not f.Timer1.Enabled))
    Assert.Equal("2张账单", f.lblTotRec.Text)
    Assert.Equal("220", f.txtTotAccBal.Text)
    f.t_menu_File_add.PerformClick()
    Assert.Equal({"没有选择收款对象！"}, Messages)
    Dim lines = ""
    Session.Answer(Of hr.frmClientRecListDt)(Sub(d)
                                               Pump(Function() Not d.Timer1.Enabled)
                                               lines = String.Join(",", d.GV.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("商品名称").Value))
                                               d.btnClose.PerformClick()
                                             End Sub)
    f.GV.CurrentCell = RowOf(f.GV, "摘要内容", "货款").Cells("发生日期")
    f.t_menu_File_edit.PerformClick()
    Assert.Equal("甲", lines)
    Assert.True(f.Enabled, "the list stays disabled after its bill's lines are closed")
    Session.Answer(Of hr.frmClientRec)(Sub(d)
                                         d.txtAmount.Text = "210"
                                         d.btnSave.PerformClick()
                                       End Sub)
    ' 210 is received: 200 fills bill 1 up to 300, and the remaining 10 goes to bill 2.
    RowOf(f.GV, "摘要内容", "货款").Cells(1).Value = True
    f.t_menu_File_add.PerformClick()
    Assert.Equal("300", Value("accclient", "accreced", "ticketno='" & w & "1'"))
    Assert.Equal("10", Value("accclient", "accreced", "ticketno='" & w & "2'"))
    f.Dispose()
  End Sub

  <Fact>
  Public Sub ClientStatementIsReachedFromTheAccountListsAndBalanced()
    Dim w = NewName(), today = Date.Today.ToString("yyyy/M/d")
    Insert("client", "code,shortname,areacode", {w, "客户" & w, "01"})
    ' Receivable 300 − 100 = 200, less the payable of 80, gives the balance of 120 the statement
    ' shows.
    Insert("accclient", "code,shortname,ticketno,accdate,descn,accrec,accreced,accpay,accpayed", {w, "客户" & w, w & "1", today, "货款", "300", "100", "0", "0"}, {w, "客户" & w, w & "2", today, "进货", "0", "0", "80", "0"})
    Dim pay = OpenFromMenu(Of hr.frmClientPayList)(Function(m) m.m_acc_pay)
    ' The statement is opened from the payables list's guide menu. Both lists' timers are awaited
    ' before the payables list is closed.
    pay.m_guide_recpay.PerformClick()
    Dim f = Application.OpenForms.OfType(Of hr.frmAccClientList).Last
    Assert.True(Pump(Function() Not f.Timer1.Enabled AndAlso Not pay.Timer1.Enabled))
    pay.Dispose()
    f.txtShortName.Text = w
    f.btnFind.PerformClick()
    Assert.True(Pump(Function() Not f.Timer1.Enabled))
    Assert.Equal("2张账单", f.lblTotRec.Text)
    Assert.Equal("120", f.txtTotAccBal.Text)
    f.t_menu_File_add.PerformClick()
    Assert.Equal({"没有选择付款对象！"}, Messages)
    ' Both bills print, one row each.
    Assert.Equal(2, Print(f.s_menu_print).Rows.Count)
    f.Dispose()
  End Sub

End Class
