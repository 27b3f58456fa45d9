''' <summary>
''' clsCommonServiceDataSet and clsExportServiceDataThread, which nothing in the program calls, against the
''' stand-in's webjxc_service (the client's second server): three records of a name of their own. So too the
''' picture calls of clsProcessUploadImageToService and clsCollectEcardData.ProcessCollectCustomerData.
''' </summary>
Public Class WebJxcTests
  ''' <summary>
  ''' A random prefix, "w" plus eight hex digits. xUnit builds a new instance for each test, so each
  ''' test gets its own tag. The filter "name like tag%" then sees only the three rows that this
  ''' instance's constructor added.
  ''' </summary>
  ReadOnly tag As String = "w" & Guid.NewGuid.ToString("N").Substring(0, 8)
  ''' <summary>
  ''' A thread line number kept as text. It is converted with CInt each time it indexes hr.ThreadDs,
  ''' hr.ThreadIsLock or hr.ThreadStr.
  ''' </summary>
  ReadOnly slot As String

  Public Sub New()
    Session.SignIn()
    ' The names are tag1, tag2 and tag3. The page and order tests rely on these suffixes sorting
    ' as 1 < 2 < 3.
    For Each n In {"1", "2", "3"}
      ProcessTests.Add("empvacant", "name", tag & n, "status", "面试")
    Next
    slot = New hr.clsCommon().GetEmptyThreadLine()
  End Sub

  Private Function Loader() As hr.clsCommonServiceDataSet
    Dim l As New hr.clsCommonServiceDataSet
    ' The set_m_ properties make up the query: table, filter, order, column list and slot. With
    ' "name desc" the rows come back as tag3, tag2, tag1.
    l.set_m_tbNameStr = "empvacant"
    l.set_m_whereStr = "name like '" & tag & "%'"
    l.set_m_orderKey = "name desc"
    l.set_m_SQLStr = "name,status"
    l.set_m_ThreadId = slot
    Return l
  End Function

  Private Function Names() As String()
    ' The result is read from the slot's DataSet. The slot's lock flag is set back to False, as
    ' every test here does after its call.
    Dim ds = hr.ThreadDs(CInt(slot))
    hr.ThreadIsLock(CInt(slot)) = False
    Return ds.Tables(0).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("name"))).ToArray()
  End Function

  <Fact>
  Public Sub PageCountCountsTheRecords()
    Dim l = Loader(), count = -1
    ' The handler's size argument is taken as the count. With three matching rows, both it and
    ' hr.ThreadStr for the slot must read 3.
    AddHandler l.ProcessComplete_GetPageCount, Sub(e, size, id) count = size
    l.ProcessGetPageCount()
    hr.ThreadIsLock(CInt(slot)) = False
    Assert.Equal(3, count)
    Assert.Equal("3", hr.ThreadStr(CInt(slot)))
  End Sub

  <Fact>
  Public Sub APageHoldsItsRecords()
    Dim l = Loader()
    ' Page 2 of size 2 under "name desc": page 1 holds tag3 and tag2, so page 2 holds only tag1.
    l.set_m_Page = "2"
    l.set_m_PageSize = "2"
    l.ProcessGetCustomerDataSetByPage()
    Assert.Equal({tag & "1"}, Names())
  End Sub

  <Fact>
  Public Sub TheCommonDataSetHoldsAllRecordsInOrder()
    ' No page is set, so all three rows come back in descending order.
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
    ' No row is named exactly tag, since the rows end in 1 to 3. The first export therefore
    ' reports the no-records message, and the same object is then reused with the like filter.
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

  ''' <summary>A picture sent up as frmEmployeeAdd sends a photo, into a folder of the test's name; its class.</summary>
  Private Function Uploaded(ByVal dir As String) As hr.clsProcessUploadImageToService
    ' A 3×2 bitmap. Its width of 3 is checked after the download to show the same picture came
    ' back.
    Dim png = Path.Combine(dir, "up.png"), msg = ""
    Using b As New Drawing.Bitmap(3, 2)
      b.Save(png, Drawing.Imaging.ImageFormat.Png)
    End Using
    Dim up As New hr.clsProcessUploadImageToService
    up.set_m_FileName = png
    up.set_m_HttpPathSubDirectory = tag
    ' The destination name has no extension; the completion is expected to report "back.png".
    up.set_m_destFileName = "back"
    up.set_m_ThreadId = slot
    AddHandler up.ProcessComplete_UploadImageToLocation, Sub(e, id) msg = e
    up.UploadImageToLocation()
    Assert.Equal("OK:back.png", msg)
    ' The upload's row is found by its filepath containing tag, which was used as the
    ' subdirectory.
    up.set_m_imagetableid = Value("UploadImageInfo", "seqid", "filepath like '%" & tag & "%'")
    Return up
  End Function

  <Fact>
  Public Sub ADownloadedPictureLandsInItsSubfolder()
    Dim dir = NewFolder(), up = Uploaded(dir), msg = ""
    ' A folder that can't be made (a file stands in its way) is reported through the completion.
    up.set_m_Directory = Path.Combine(dir, "up.png")
    up.set_m_subDirectory = "sub"
    up.set_m_picname = "back.png"
    up.set_m_extensionType = ".PNG"
    AddHandler up.ProcessComplete_DownloadRemoteImage, Sub(e, id) msg = e
    up.DownloadRemoteImage()
    Assert.Contains("Exception", msg)
    ' The second run succeeds and writes dl/sub/back.png.
    up.set_m_Directory = Path.Combine(dir, "dl")
    up.DownloadRemoteImage()
    hr.ThreadIsLock(CInt(slot)) = False
    Assert.Equal("OK", msg)
    Using img = Drawing.Image.FromFile(Path.Combine(dir, "dl", "sub", "back.png"))
      Assert.Equal(3, img.Width)
    End Using
    Directory.Delete(dir, True)
  End Sub

  <Fact>
  Public Sub APictureSentToTheWebIsMarkedUploaded()
    Dim dir = NewFolder(), up = Uploaded(dir), msg = ""
    AddHandler up.ProcessComplete_UploadImageToWeb, Sub(e, id) msg = e
    up.UploadImageToWeb()
    hr.ThreadIsLock(CInt(slot)) = False
    Assert.Equal("OK", msg)
    Assert.Equal("True", Value("UploadImageInfo", "isupload", "seqid=" & up.set_m_imagetableid))
    Directory.Delete(dir, True)
  End Sub

  <Fact>
  Public Sub CollectedSwipesOfACardNumberAreSaved()
    ' The employee's cardno is tag, matching both swipe rows below, so both rows should land under
    ' empid E+tag.
    ProcessTests.Add("employee", "empid", "E" & tag, "name", tag, "cardno", tag)
    Dim ds As New DataSet, msg = ""
    ds.Tables.Add().Columns.AddRange({"cardno", "cardtime", "flag", "sn", "iscardno"}.Select(Function(n) New DataColumn(n)).ToArray())
    ds.Tables(0).Rows.Add(tag, "2024-03-01 08:00:00", "01", "1", "0")
    ds.Tables(0).Rows.Add(tag, "2024-03-01 17:30:00", "02", "1", "0")
    Dim c As New hr.clsCollectEcardData
    c.set_m_CustDs = ds
    c.set_m_ThreadId = slot
    AddHandler c.ProcessComplete_CollectCustomer, Sub(e, id) msg = e
    c.ProcessCollectCustomerData()
    hr.ThreadIsLock(CInt(slot)) = False
    Assert.Equal("OK", msg)
    Assert.Equal("2", Value("ecard", "count(*)", "empid='E" & tag & "'"))
  End Sub

End Class
