''' <summary>
''' The stock jobs: stock on hand (frmOnHandList) and delivery sales summary (frmShipSummaryList).
''' Their records are put in through the server stand-in, under a name of their own.
''' </summary>
Public Class StockTests

  ''' <summary>
  ''' xunit creates a new class instance for each test, so each test gets its own key for its
  ''' stores, types, items and clients.
  ''' </summary>
  ReadOnly Key As String = "t" & Guid.NewGuid.ToString("N").Substring(0, 8)

  ''' <summary>
  ''' cols is a comma-separated list of column names, and each row array gives its values in that
  ''' order.
  ''' </summary>
  Private Sub Insert(ByVal table As String, ByVal cols As String, ByVal ParamArray rows()() As Object)
    Dim ds As New DataSet
    Dim t = ds.Tables.Add(table)
    For Each c In cols.Split(","c)
      t.Columns.Add(c)
    Next
    For Each r In rows
      t.Rows.Add(r)
    Next
    ' InsertRecords is called late bound on the Object that Service returns.
    Assert.Equal("OK", Service("insertservice.dll", "InsertData").InsertRecords(hr.pub_UserName, hr.pub_Password, table, ds))
  End Sub

  <Fact>
  Public Sub StockOnHandListsSearchesAndShowsTheInOutRecords()
    Session.SignIn()
    Dim k = Key
    Insert("wrh", "strid,wrh", {k, k & "仓"})
    Insert("invtype", "code,type", {k, "五金"})
    Insert("inventory", "itemno,typecode,descn,unit", {k & "A", k, "螺丝", "个"}, {k & "B", k, "螺母", "个"})
    ' Item A has 30 on hand and item B none, which the in-stock filter later uses to leave B out.
    Insert("stronhand", "itemno,unit,strid,recqty", {k & "A", "个", k, 30}, {k & "B", "个", k, 0})
    Insert("strinout", "formtype,formno,formdate,itemno,unit,strid,inqty,outqty",
           {"收货", k & "1", "2024-03-01", k & "A", "个", k, 50, 0}, {"收货", k & "2", "2024-03-05", k & "A", "个", k, 10, 0},
           {"送货", k & "3", "2024-03-08", k & "A", "个", k, 0, 30})
    Dim f As New hr.frmOnHandList
    f.Show()
    ' The search starts only after the form's opening load has stopped its timer.
    Assert.True(Pump(Function() Not f.Timer1.Enabled))
    f.txtFind.Text = k
    f.btnFind.PerformClick()
    ' Both items are found; item A has two receipts, 50 + 10, giving the 60 in total receipts.
    Assert.True(Pump(Function() f.GV.Rows.Count = 2 AndAlso f.txtTotInRec.Text = "2"), f.lblTotRec.Text)
    Assert.Equal("2条记录", f.lblTotRec.Text)
    Assert.Equal(k & "仓", f.lblWrh.Text)
    Assert.Equal("螺丝(" & k & "A)", f.lblDescn.Text)
    Assert.Equal("60", f.txtTotInQty.Text)
    ' The third tab lists all three of A's in and out records: 60 in and 30 out.
    f.TabControl.SelectedIndex = 2
    Assert.True(Pump(Function() f.txtTotInOutRec.Text = "3"))
    Assert.Equal({"60", "30"}, {f.txtTotInQtys.Text, f.txtTotOutQtys.Text})

    ' A date that is no date is cleared; a real one narrows the records.
    f.txtDateFm.Text = "2024-13-45"
    ' Moving ActiveControl onto the date box and then away makes it validate, which clears the
    ' impossible date.
    f.ActiveControl = f.txtDateFm
    f.ActiveControl = f.txtDateTo
    Assert.Equal("", f.txtDateFm.Text)
    ' From 2024-03-04 on, only the 03-05 receipt and the 03-08 delivery remain, so two records.
    f.txtDateFm.Text = "2024-03-04"
    f.btnFindDt.PerformClick()
    Assert.True(Pump(Function() f.txtTotInOutRec.Text = "2"))

    ' Only what is in stock: the nut with none is left out.
    f.txtOnHandType.Text = "有库存"
    f.btnFind.PerformClick()
    Assert.True(Pump(Function() f.lblTotRec.Text = "1条记录" AndAlso f.GV.Rows.Count = 1 AndAlso Not f.Timer1.Enabled))

    ' The ticked row gets its storage location (设置卡位).
    f.GV.Rows(0).Cells(1).Value = True
    ' When the storage-location dialog opens from the menu, it is filled with A-01 and saved.
    Session.Answer(Of hr.frmStrLocEdit)(Sub(d)
                                          d.txtStrLoc.Text = "A-01"
                                          d.btnSave.PerformClick()
                                        End Sub)
    f.s_menu_SetLoc.PerformClick()
    f.btnFind.PerformClick()
    ' After a new search, column 9 of the ticked row shows the saved location.
    Assert.True(Pump(Function() f.GV.Rows.Count = 1 AndAlso "A-01".Equals(f.GV.Rows(0).Cells(9).Value) AndAlso Not f.Timer1.Enabled))
    f.Dispose()
  End Sub

  <Fact>
  Public Sub DeliverySalesSummaryByProductAndByClient()
    Session.SignIn()
    Dim k = Key, today = Format(Date.Today, "yyyy-MM-dd")
    Insert("invtype", "code,type", {k, "五金"})
    Insert("inventory", "itemno,typecode,descn,unit", {k & "A", k, "螺丝", "个"}, {k & "B", k, "螺母", "个"})
    Insert("client", "code,shortname", {k & "C1", "甲公司"}, {k & "C2", "乙公司"})
    ' Client C1's ship holds A at 10 × 5 = 50 and B at 4 × 2 = 8; C2's holds A at 6 × 5 = 30, so
    ' the totals are 20 units and 88.
    Insert("ship", "shipno,shipdate,code,shortname", {k & "1", today, k & "C1", "甲公司"}, {k & "2", today, k & "C2", "乙公司"})
    Insert("ship_s", "shipno,itemno,descn,unit,qty,price,amount", {k & "1", k & "A", "螺丝", "个", 10, 5, 50},
           {k & "1", k & "B", "螺母", "个", 4, 2, 8}, {k & "2", k & "A", "螺丝", "个", 6, 5, 30})
    Dim guide As New hr.frmMonthlyOnhandList
    guide.Show()
    Dim f As hr.frmShipSummaryList = Nothing
    ' The summary form is opened by the guide's menu, so Answer captures the instance when it
    ' appears.
    Session.Answer(Of hr.frmShipSummaryList)(Sub(x) f = x)
    guide.m_guide_InOutHis.PerformClick()
    Assert.True(Pump(Function() f IsNot Nothing AndAlso Not f.Timer1.Enabled AndAlso Not guide.Timer1.Enabled))
    f.txtFind.Text = k
    f.btnFind.PerformClick()
    Assert.True(Pump(Function() f.GV.Rows.Count = 2 AndAlso f.txtTotQty.Text = "20"), f.lblTotRec.Text)
    ' Grouped by product, A's first row sums to 16 units and 80.
    Assert.Equal({"16", "80"}, {f.GV.Rows(0).Cells(5).FormattedValue, f.GV.Rows(0).Cells(7).FormattedValue})
    Assert.Equal("88", f.txtTotAmount.Text)
    ' List choice 2 groups by client: C1 has 10 + 4 = 14 units and 50 + 8 = 58, and C2 comes
    ' second.
    f.Lst.SelectedIndex = 2
    Assert.True(Pump(Function() Not f.Timer1.Enabled AndAlso f.GV.Rows.Count = 2 AndAlso f.GV.Columns(2).HeaderText = "客户名称"))
    Assert.Equal("乙公司", f.GV.Rows(1).Cells(2).Value)
    Assert.Equal({"14", "58"}, {f.GV.Rows(0).Cells(3).FormattedValue, f.GV.Rows(0).Cells(5).FormattedValue})

    ' Letters for the page size are put back to the size in use.
    f.txtPerPage.Text = "abc"
    ' Leaving the page-size box puts back the size in use, 25, in place of the letters.
    f.ActiveControl = f.txtPerPage
    f.ActiveControl = f.txtFind
    Assert.Equal("25", f.txtPerPage.Text)
    ' Letters typed for the page are passed over when the page box is entered again.
    f.txtGo.Text = "abc"
    ' OnGotFocus is protected, so it is invoked through reflection to run the page box's focus
    ' handling on the letters typed into it.
    GetType(Windows.Forms.Control).GetMethod("OnGotFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.txtGo, {EventArgs.Empty})
    f.Dispose()
    guide.Dispose()
  End Sub

End Class
