''' <summary>
''' What the edit dialogs share: a one-row DataSet of a record, and the services that save it.
''' </summary>
Partial Public Class clsCommon
    ' A DataSet with table tbName, the text columns named in Fields ("a,b,c") and one row of Values.
    Public Function RecordDs(ByVal tbName As String, ByVal Fields As String, ByVal ParamArray Values() As Object) As DataSet
        Dim ds As New DataSet
        Dim tb As DataTable = ds.Tables.Add(tbName)
        For Each f As String In Split(Fields, ",")
            tb.Columns.Add(f, GetType(String))
        Next
        tb.Rows.Add(Values)
        Return ds
    End Function
    ' InsertRecords (IsNew) or UpdateRecords (by seqid) of the rows of ds; the reply starts with "OK" on success.
    Public Function SaveRecords(ByVal tbName As String, ByVal ds As DataSet, ByVal IsNew As Boolean) As String
        If IsNew Then Return CallService("insertservice.dll", "InsertData", "InsertRecords", tbName, ds)
        Return CallService("updateservice.dll", "UpdateData", "UpdateRecords", tbName, ds)
    End Function
    ' A method of a service library in pub_DllPath, called with the user's name, password and Args.
    Public Function CallService(ByVal DllName As String, ByVal TypeName As String, ByVal MethodName As String, ByVal ParamArray Args() As Object) As Object
        Dim t As Type = Reflection.Assembly.LoadFrom(pub_DllPath & DllName).GetType(TypeName)
        Dim a As New List(Of Object)
        a.Add(pub_UserName)
        a.Add(pub_Password)
        a.AddRange(Args)
        Return t.GetMethod(MethodName).Invoke(Activator.CreateInstance(t), a.ToArray())
    End Function
End Class
