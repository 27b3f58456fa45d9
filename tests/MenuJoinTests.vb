Imports System.Windows.Forms

''' <summary>Rows a test puts on the server stand-in through its InsertData service.</summary>
Public Module ServerRows
  Public Function NewName() As String
    Return "t" & Guid.NewGuid.ToString("N").Substring(0, 8)
  End Function

  ''' <summary>One row per array of values, in the order of the comma-separated cols.</summary>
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
End Module
