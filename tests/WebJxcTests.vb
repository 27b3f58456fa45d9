''' <summary>
''' clsCommonServiceDataSet and clsExportServiceDataThread, which nothing in the program calls, against the
''' stand-in's webjxc_service (the client's second server): three records of a name of their own.
''' </summary>
Public Class WebJxcTests
  ReadOnly tag As String = "w" & Guid.NewGuid.ToString("N").Substring(0, 8)
  ReadOnly slot As String

  Public Sub New()
    Session.SignIn()
    For Each n In {"1", "2", "3"}
      ProcessTests.Add("empvacant", "name", tag & n, "status", "面试")
    Next
    slot = New hr.clsCommon().GetEmptyThreadLine()
  End Sub

  Private Function Loader() As hr.clsCommonServiceDataSet
    Dim l As New hr.clsCommonServiceDataSet
    l.set_m_tbNameStr = "empvacant"
    l.set_m_whereStr = "name like '" & tag & "%'"
    l.set_m_orderKey = "name desc"
    l.set_m_SQLStr = "name,status"
    l.set_m_ThreadId = slot
    Return l
  End Function

  Private Function Names() As String()
    Dim ds = hr.ThreadDs(CInt(slot))
    hr.ThreadIsLock(CInt(slot)) = False
    Return ds.Tables(0).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("name"))).ToArray()
  End Function

  <Fact>
  Public Sub PageCountCountsTheRecords()
    Dim l = Loader(), count = -1
    AddHandler l.ProcessComplete_GetPageCount, Sub(e, size, id) count = size
    l.ProcessGetPageCount()
    hr.ThreadIsLock(CInt(slot)) = False
    Assert.Equal(3, count)
    Assert.Equal("3", hr.ThreadStr(CInt(slot)))
  End Sub

  <Fact>
  Public Sub APageHoldsItsRecords()
    Dim l = Loader()
    l.set_m_Page = "2"
    l.set_m_PageSize = "2"
    l.ProcessGetCustomerDataSetByPage()
    Assert.Equal({tag & "1"}, Names())
  End Sub

  <Fact>
  Public Sub TheCommonDataSetHoldsAllRecordsInOrder()
    Loader().ProcessGetCommonDataset()
    Assert.Equal({tag & "3", tag & "2", tag & "1"}, Names())
  End Sub

  <Fact>
  Public Sub ExportWritesTheRecordsToAWorkbook()
    Dim file = Path.Combine(NewFolder(), "empvacant.xls"), msg = ""
    Dim x As New hr.clsExportServiceDataThread
    x.set_m_tbNameStr = "empvacant"
    x.set_m_SQLStr = "name as '姓名',status as '状态'"
    x.set_m_orderKey = "name"
    x.set_m_filename = file
    x.set_m_ThreadId = slot
    AddHandler x.ProcessComplete_ExportData, Sub(e, id) msg = e
    x.set_m_whereStr = "name='" & tag & "'"
    x.ExportDsToExcel()
    Assert.Equal("条件范围内找不到记录", msg)
    x.set_m_whereStr = "name like '" & tag & "%'"
    x.ExportDsToExcel()
    hr.ThreadIsLock(CInt(slot)) = False
    Assert.Equal("记录已成功导出到:" & file, msg)
    Assert.True(New FileInfo(file).Length > 0)
    Directory.Delete(Path.GetDirectoryName(file), True)
  End Sub

End Class
