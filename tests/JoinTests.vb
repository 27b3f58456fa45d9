Imports System.Windows.Forms

''' <summary>
''' The jobs whose missing form is the natural opener of present code, each run from the form the main
''' menu's handler opens (stubs/hr_service/run --background must be running).
''' </summary>
Public Class JoinTests

  Private Shared Function NewId(ByVal len As Integer) As String
    Return Guid.NewGuid.ToString("N").Substring(0, len).ToUpper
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
    Dim p As New InsertData With {.Url = "http://" & Setting("ServerName") & "/" & Setting("IISName") & "/insertdata.asmx"}
    Assert.Equal("OK", p.InsertRecords("admin", "admin123", table, ds))
  End Sub

  Private Shared Function Rows(ByVal table As String, ByVal fields As String, ByVal where As String) As DataRowCollection
    Return New hr.clsCommon().GetCustomerDs(table, fields, where, fields.Split(","c)(0)).Tables(0).Rows
  End Function

  <Fact>
  Public Sub J08_IniSystemDataReloadsTheMasterListsAndRefusesAWrongPassword()
    Session.SignIn()
    AnswerMessages()
    If Not File.Exists(hr.pub_DllPath & "nettongservice.dll") Then
      ' Nothing in the program builds this proxy yet: frmMainMenu's RefreshNetTongService is empty.
      Dim web As New hr.clsWebReferences2 With {.set_m_serverName1 = Setting("ServerName"), .set_m_IISName1 = Setting("IISName"),
        .set_m_asmxName1 = "service.asmx", .set_m_dllName1 = "nettongservice.dll", .set_m_ThreadId = New hr.clsCommon().GetEmptyThreadLine()}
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
  Public Sub J36_CollectEcardSavesTheTerminalsRecordsThenClearsIt()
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

  <Fact>
  Public Sub J67_InventoryImportsProductsFromAnExcelWorkbook()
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
    f.TabControl1.SelectedTab = f.TabPage2
    Assert.Equal(3, f.HeaderMatchGV.Rows.Count)

    f.HeaderMatchGV.Rows(0).Cells(1).Value = "商品编号"
    f.HeaderMatchGV.Rows(1).Cells(1).Value = "商品编号"
    f.btnImport.PerformClick()
    Assert.Contains("标题：商品编号 不能重复出现！", Messages)

    f.HeaderMatchGV.Rows(1).Cells(1).Value = "商品名称"
    f.HeaderMatchGV.Rows(2).Cells(1).Value = "零售价"
    f.btnImport.PerformClick()
    Assert.True(Pump(Function() Messages.Contains("成功导入了商品信息。")))
    Dim found = Rows("inventory", "itemno,descn,retailb", "itemno in ('" & String.Join("','", ids) & "')")
    Assert.Equal(3, found.Count)
    Assert.Equal("螺母", found.Cast(Of DataRow).First(Function(r) r("itemno").ToString = ids(1))("descn"))
    f.Dispose()
    inv.Dispose()
  End Sub

End Class
