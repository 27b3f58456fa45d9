''' <summary>
''' What the edit dialogs share: a one-row DataSet of a record, and the services that read and save it
''' (the values a read looks for go to the service as parameters).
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
        Dim ds As DataSet = GetWhereDs(tbName, Fields, "", "", "seqid", "=", SeqId)
        If ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then Return False
        For i As Integer = 0 To Boxes.Length - 1
            Dim v As String = ds.Tables(0).Rows(0)(i) & ""
            If TypeOf Boxes(i) Is DateTimePicker Then
                If IsDate(v) Then CType(Boxes(i), DateTimePicker).Value = CDate(v)
            ElseIf IsValueList(Boxes(i)) Then
                CType(Boxes(i), ComboBox).SelectedValue = v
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
            If TypeOf b Is DateTimePicker Then
                v.Add(CType(b, DateTimePicker).Value.ToString("yyyy-MM-dd"))
            ElseIf IsValueList(b) Then
                v.Add(CType(b, ComboBox).SelectedValue & "")
            Else
                v.Add(b.Text)
            End If
        Next
        Return RecordDs(tbName, "seqid," & Fields, v.ToArray)
    End Function
    ' A combo box filled by clsProcessTree.AssignComBomList_ByDataSet: it shows descn and holds idvalue.
    Private Function IsValueList(ByVal b As Control) As Boolean
        Return TypeOf b Is ComboBox AndAlso Len(CType(b, ComboBox).ValueMember) > 0
    End Function
    ' The name of item ItemNo in lblDescn and its unit and second unit in cboUnit; False when there is no such item.
    Public Function GetItemUnits(ByVal ItemNo As String, ByVal lblDescn As Label, ByVal cboUnit As ComboBox) As Boolean
        Dim u0 As String = cboUnit.Text
        lblDescn.Text = ""
        cboUnit.Items.Clear()
        Dim ds As DataSet = GetWhereDs("inventory", "descn,unit,units", "", "", "itemno", "=", ItemNo)
        If ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then Return False
        lblDescn.Text = ds.Tables(0).Rows(0)("descn") & ""
        For Each u As String In New String() {ds.Tables(0).Rows(0)("unit") & "", ds.Tables(0).Rows(0)("units") & ""}
            If Len(u) > 0 Then cboUnit.Items.Add(u)
        Next
        If cboUnit.Items.Contains(u0) Then
            cboUnit.Text = u0
        ElseIf cboUnit.Items.Count > 0 Then
            cboUnit.SelectedIndex = 0
        End If
        Return True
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
    ' Conditions in threes (field, operator, value) as the rows of a where DataSet; the services bind the values.
    ' A field list ("a,b") holds when one of them does; like looks for the value anywhere unless it has a % or _ of its own.
    Public Function ConditionDs(ByVal ParamArray Conditions() As String) As DataSet
        Dim ds As New DataSet
        Dim tb As DataTable = ds.Tables.Add("where")
        tb.Columns.Add("fieldname") : tb.Columns.Add("operator") : tb.Columns.Add("fieldvalue")
        For i As Integer = 0 To Conditions.Length - 1 Step 3
            tb.Rows.Add(Conditions(i), Conditions(i + 1), Conditions(i + 2))
        Next
        Return ds
    End Function
    ' The rows of tbName (fields SQLStr, in OrderKey order) where WhereStr and the Conditions (as ConditionDs) hold.
    Public Function GetWhereDs(ByVal tbName As String, ByVal SQLStr As String, ByVal WhereStr As String, ByVal OrderKey As String, ByVal ParamArray Conditions() As String) As DataSet
        Try
            Return CallService("searchservice.dll", "SearchData", "GetCustomerGroupSQLDsWithCustWhereDs", tbName, SQLStr, WhereStr, ConditionDs(Conditions), "", OrderKey)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return New DataSet
    End Function
    ' FieldName of the first row of tbName where the Conditions hold; "" when there is none.
    Public Function WhereValue(ByVal tbName As String, ByVal FieldName As String, ByVal ParamArray Conditions() As String) As String
        Dim ds As DataSet = GetWhereDs(tbName, FieldName & " as fvalue", "", "", Conditions)
        If ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then Return ""
        Return ds.Tables(0).Rows(0)("fvalue") & ""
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
