Imports System.Reflection
Imports System.Windows.Forms

''' <summary>What the menu-joined screens' tests share: rows put on the server, the screen opened from the main menu.</summary>
Public Module MenuJoin
  Public Function NewName() As String
    Return "t" & Guid.NewGuid.ToString("N").Substring(0, 8)
  End Function

  ''' <summary>One row per array of values, in the order of the comma-separated cols, through the server's InsertData.</summary>
  Public Sub Insert(ByVal table As String, ByVal cols As String, ByVal ParamArray rows()() As String)
    Dim ds As New DataSet
    Dim t = ds.Tables.Add(table)
    For Each c In cols.Split(","c)
      t.Columns.Add(c)
    Next
    For Each r In rows
      t.Rows.Add(r)
    Next
    Dim svc As New InsertData With {.Url = "http://" & Setting("ServerName") & "/" & Setting("IISName") & "/insertdata.asmx"}
    Assert.Equal("OK", svc.InsertRecords("admin", "admin123", table, ds))
  End Sub

  ''' <summary>Clicks the main menu's item as the user does; the form it opened (Messages emptied).</summary>
  Public Function OpenFromMenu(Of T As Form)(ByVal item As Func(Of hr.frmMainMenu, ToolStripMenuItem)) As T
    Session.SignIn()
    Session.AnswerMessages()
    Messages.Clear()
    Using menu As New hr.frmMainMenu
      item(menu).PerformClick()
    End Using
    Return Application.OpenForms.OfType(Of T).Last
  End Function

  ''' <summary>A mouse event with no PerformClick (e.g. "OnClick", "OnDoubleClick") on the control.</summary>
  Public Sub Raise(ByVal c As Control, ByVal onEvent As String)
    GetType(Control).GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
  End Sub
End Module

Public Class MenuJoinTests

  <Fact>
  Public Sub EmployeeGroupIsMadeShownAndDeleted()
    Dim w = NewName()
    Insert("employee", "empid,workno,name,deptcode,poscode,retire", {w & "a", w & "a", "王五", "01", "01", "0"}, {w & "b", w & "b", "赵六", "01", "01", "0"})
    Dim f = OpenFromMenu(Of hr.frmCustEmpGroup)(Function(m) m.m_emp_empgroup)
    f.btnSave.PerformClick()
    Assert.Equal({"请选择员工"}, Messages)
    f.txtFind.Text = w
    f.btnSelA.PerformClick()
    Assert.Equal({w & "a 王五", w & "b 赵六"}, f.lst2.Items.Cast(Of String))
    f.txtGroupName.Text = w
    f.btnSave.PerformClick()
    Assert.Equal("OK:2", Messages.Last)
    f.lst2.Items.Clear()
    f.LV.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = w).Selected = True
    Raise(f.LV, "OnClick")
    Assert.Equal(2, f.lst2.Items.Count)
    Raise(f.LV, "OnDoubleClick")
    Assert.Equal("OK", Messages.Last)
    Assert.DoesNotContain(w, f.LV.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
    f.Dispose()
  End Sub

  <Fact>
  Public Sub ShipTopSaleAndPaymentSummaryOpenFromTheirMenus()
    OpenFromMenu(Of hr.frmShipSumTopSale)(Function(m) m.m_store_shiptopsale).Dispose()
    OpenFromMenu(Of hr.frmClientPaymentSummary)(Function(m) m.m_acc_paymentsummary).Dispose()
  End Sub

  <Fact>
  Public Sub BrandPricesAreMovedForTheBrandAskedFor()
    Dim w = NewName(), code = ""
    Insert("brand", "code,brand", {w, "品牌" & w})
    Insert("inventory", "itemno,brandscode,price", {w & "a", w, "10"}, {w & "b", w, "20"})
    Session.Answer(Of Form)(Sub(box)
                              If box.Text <> "品牌批量调价" Then Return
                              box.Controls.OfType(Of TextBox).Single.Text = code
                              box.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                            End Sub)
    Dim f = OpenFromMenu(Of hr.frmBrandBatchPrice)(Function(m) m.m_store_brandprice)
    f.btnEdit.PerformClick()
    Assert.Equal({"没有选择品牌信息！"}, Messages)
    f.Dispose()
    code = w
    f = OpenFromMenu(Of hr.frmBrandBatchPrice)(Function(m) m.m_store_brandprice)
    Assert.Equal("品牌" & w, f.lblBrand.Text)
    f.txtPrice1.Text = "5"
    f.btnEdit.PerformClick()
    Assert.Equal("40", New hr.clsCommon().ReturnValue("inventory", "sum(price)", "brandscode='" & w & "'"))
    f.Dispose()
  End Sub

End Class
