''' <summary>
''' The four checked-in proxies against the hr_service stand-in (stubs/hr_service/run --background must be running).
''' </summary>
Public Class ProxyTests

  ''' <summary>
  ''' Ends in "/" so that Proxy can append the .asmx name directly.
  ''' </summary>
  ReadOnly Server As String = "http://" & Setting("ServerName") & "/" & Setting("IISName") & "/"

  ''' <summary>A setting of the client's config (the server it is pointed at), copied beside the tests.</summary>
  Private Function Setting(ByVal key As String) As String
    ' Reads hr.exe.config from the test output folder. If the key is missing, Settings(key)
    ' returns Nothing and .Value throws a NullReferenceException.
    Dim map As New Configuration.ExeConfigurationFileMap With {.ExeConfigFilename = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "hr.exe.config")}
    Return Configuration.ConfigurationManager.OpenMappedExeConfiguration(map, Configuration.ConfigurationUserLevel.None).AppSettings.Settings(key).Value
  End Function
  Const User = "admin", Pw = "admin123"

  ''' <summary>
  ''' The New constraint lets any generated SOAP proxy be built here. Its Url is replaced so that
  ''' every call goes to Server.
  ''' </summary>
  Private Function Proxy(Of T As {Web.Services.Protocols.SoapHttpClientProtocol, New})(ByVal asmx As String) As T
    Dim p As New T
    p.Url = Server & asmx
    Return p
  End Function

  ''' <summary>
  ''' cols alternates column name and value and must have an even length. For example, ("hdtype", n,
  ''' "hddate", d) gives columns hdtype and hddate, and i \ 2 maps i = 0 and 2 to cells 0 and 1. An
  ''' odd count fails on cols(i + 1).
  ''' </summary>
  Private Function OneRow(ByVal table As String, ByVal ParamArray cols() As String) As DataSet
    Dim ds As New DataSet
    Dim t = ds.Tables.Add(table)
    For i = 0 To cols.Length - 1 Step 2
      t.Columns.Add(cols(i))
    Next
    Dim r = t.NewRow
    For i = 0 To cols.Length - 1 Step 2
      r(i \ 2) = cols(i + 1)
    Next
    t.Rows.Add(r)
    Return ds
  End Function

  ''' <summary>The seqid and the columns of sqlStr of the rows of table that match where.</summary>
  Private Function Rows(ByVal table As String, ByVal where As String, ByVal sqlStr As String) As DataRowCollection
    ' seqid serves both as the id column and the order key, so every returned row carries it
    ' beside the sqlStr columns.
    Return Proxy(Of ViewData)("viewdata.asmx").GetCommonWithIDNameDataSet(User, Pw, table, "seqid", where, "seqid", sqlStr).Tables(0).Rows
  End Function

  Private Function NewName() As String
    Return "t" & Guid.NewGuid.ToString("N").Substring(0, 12)
  End Function

  <Fact>
  Public Sub InsertDataInsertRecordsAddsTheRow()
    Dim name = NewName()
    Dim ds = OneRow("defaultholiday", "hdtype", name, "hddate", "2024/10/1")
    Assert.Equal("OK", Proxy(Of InsertData)("insertdata.asmx").InsertRecords(User, Pw, "defaultholiday", ds))
    Dim found = Rows("defaultholiday", "hdtype='" & name & "'", "hddate")
    Assert.Equal(1, found.Count)
    ' The text "2024/10/1" is expected back from the service as a Date value.
    Assert.Equal(New Date(2024, 10, 1), found(0)("hddate"))
  End Sub

  <Fact>
  Public Sub UpdateDataUpdateGridValueByIdChangesTheCell()
    Dim name = NewName()
    Proxy(Of InsertData)("insertdata.asmx").InsertRecords(User, Pw, "empvacant", OneRow("empvacant", "name", name, "status", "面试"))
    Dim id = Rows("empvacant", "name='" & name & "'", "status")(0)("seqid").ToString
    ' The row tells the service which record to change (seqid = id) and which field to set. The
    ' value keeps its SQL quotes, yet it reads back as 录用 without them.
    Dim ds = OneRow("common", "idname", "seqid", "idvalue", id, "fieldname", "status", "fieldvalue", "'录用'")
    Assert.Equal("OK", Proxy(Of UpdateData)("updatedata.asmx").UpdateGridValueById(User, Pw, "empvacant", ds))
    Assert.Equal("录用", Rows("empvacant", "seqid=" & id, "status")(0)("status"))
  End Sub

  <Fact>
  Public Sub ViewDataGetPageDataSetBySeqIdLeadsWithIdSelitemAndSeq()
    Dim t = Proxy(Of ViewData)("viewdata.asmx").GetPageDataSetBySeqId(User, Pw, "A.role as '角色'", "role as A", "A.code='01'", New DataSet, "A.code", "1", "25").Tables(0)
    Assert.Equal({"seqid", "selitem", "seq", "角色"}, t.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
    ' seqid and seq are 64-bit integers (1L) and selitem is False, ahead of the aliased role
    ' column.
    Assert.Equal(New Object() {1L, False, 1L, "系统管理员"}, t.Rows(0).ItemArray)
  End Sub

  <Fact>
  Public Sub ApproveDataApproveFormOrderApprovesTheRecord()
    Dim name = NewName()
    Proxy(Of InsertData)("insertdata.asmx").InsertRecords(User, Pw, "emp_train", OneRow("emp_train", "descn", name))
    Dim id = Rows("emp_train", "descn='" & name & "'", "appuser")(0)("seqid").ToString
    ' The id is sent followed by ":". A reply starting with "Y" counts as approved, after which
    ' appuser must equal User.
    Assert.StartsWith("Y", Proxy(Of Hr.ApproveData)("approvedata.asmx").ApproveFormOrder(User, Pw, "emp_train", id & ":"))
    Assert.Equal(User, Rows("emp_train", "seqid=" & id, "appuser")(0)("appuser"))
  End Sub

End Class
