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
    ' Shows the record of tbName with this seqid in Boxes, one control for each field of Fields; False when there is none.
    Public Function LoadRecord(ByVal tbName As String, ByVal Fields As String, ByVal SeqId As String, ByVal ParamArray Boxes() As Control) As Boolean
        Dim ds As DataSet = GetCustomerDs2(tbName, Fields, "seqid=" & CLng(Val(SeqId)))
        If ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then Return False
        For i As Integer = 0 To Boxes.Length - 1
            Dim v As String = ds.Tables(0).Rows(0)(i) & ""
            If TypeOf Boxes(i) Is DateTimePicker Then
                If IsDate(v) Then CType(Boxes(i), DateTimePicker).Value = CDate(v)
            Else
                Boxes(i).Text = v
            End If
        Next
        Return True
    End Function
    ' What Boxes hold, as the record of tbName with this seqid ("" for a new one); dates as yyyy-MM-dd.
    Public Function BoxesDs(ByVal tbName As String, ByVal Fields As String, ByVal SeqId As String, ByVal ParamArray Boxes() As Control) As DataSet
        Dim v As New List(Of Object)
        v.Add(SeqId)
        For Each b As Control In Boxes
            If TypeOf b Is DateTimePicker Then v.Add(CType(b, DateTimePicker).Value.ToString("yyyy-MM-dd")) Else v.Add(b.Text)
        Next
        Return RecordDs(tbName, "seqid," & Fields, v.ToArray)
    End Function
    ' InsertRecords (IsNew) or UpdateRecords (by seqid) of the rows of ds; a reply other than "OK…" is shown.
    Public Function SaveRecord(ByVal tbName As String, ByVal ds As DataSet, ByVal IsNew As Boolean) As Boolean
        Try
            Dim ErrMsg As String
            If IsNew Then
                ErrMsg = CallService("insertservice.dll", "InsertData", "InsertRecords", tbName, ds)
            Else
                ErrMsg = CallService("updateservice.dll", "UpdateData", "UpdateRecords", tbName, ds)
            End If
            If Mid(ErrMsg, 1, 2) = "OK" Then Return True
            MsgBox(ErrMsg, MsgBoxStyle.Information, "信息提示")
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
        Return False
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
