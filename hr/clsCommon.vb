' Shared helpers for forms. Several functions load searchservice.dll from pub_DllPath through
' reflection, create its SearchData type and call a query method with the global user name and
' password, then return a DataSet, a single value, an existence flag or a view name.
' GetCustViewSQLStr turns a custom view's field rows into a select list and fills the public
' width, align and field arrays. A pool of 30 work slots in ThreadIsLock and ThreadIsBegin is
' claimed through GetEmptyThreadLine or CheckAndGetThread and handed back with ReleaseThreadLine.
' The remaining helpers format dates, times and stock messages, and read or write DataGridView
' cells.
Imports Microsoft.VisualBasic.DateAndTime
Imports Microsoft.Office.Interop
Public Class clsCommon
    ''' <summary>
    ''' Returns a select list such as "a as 'A',b as 'B'" built from the view's rows in seq order.
    ''' It also resizes pub_tmpAlignArr, pub_tmpWidthArr and pub_tmpFieldArr to the row count plus
    ''' DftArrLen, which leaves the first DftArrLen slots free for the caller's own leading columns.
    ''' With 2 rows and DftArrLen 1, each array gets indexes 0 to 2 and the rows land in 1 and 2.
    ''' When the view has no rows or the call fails, the string is "" and the arrays keep their
    ''' previous size and contents.
    ''' </summary>
    Public Function GetCustViewSQLStr(ByVal mViewName As String, ByVal DftArrLen As Integer) As String
        Dim mStr As String = ""
        Dim strUser As String = pub_UserName
        Dim strPassWord As String = pub_Password
        Dim TbName, SelField, WhereStr, OrderKey As String
        Dim dllpatt As String
        Dim objAssembly As System.Reflection.Assembly
        Dim invokeArgs() As Object
        Dim SearchObj As Object
        Dim objTypes As System.Type
        Dim ds As New DataSet
        Dim objMethodInfo As System.Reflection.MethodInfo
        Try
            TbName = "custview_s"
            SelField = "fieldname,fielddescn,fieldwidth,fieldalign,havesample"
            ' Doubling each single quote keeps the view name inside one SQL literal, so a'b
            ' becomes viewname='a''b'.
            WhereStr = "viewname='" & Replace(mViewName & "", "'", "''") & "'"
            OrderKey = "seq"
            dllpatt = pub_DllPath + "searchservice.dll"
            ' The assembly is loaded and SearchData is created again on each call. The argument
            ' array must match the order of the invoked method's parameters, user and password
            ' first, or Invoke throws and the catch below shows the error.
            objAssembly = System.Reflection.Assembly.LoadFrom(dllpatt)
            objTypes = objAssembly.GetType("SearchData")
            SearchObj = Activator.CreateInstance(objTypes)
            objMethodInfo = objTypes.GetMethod("GetSQLDataSetByOrderKey")
            invokeArgs = New Object(5) {}
            invokeArgs(0) = strUser
            invokeArgs(1) = strPassWord
            invokeArgs(2) = TbName
            invokeArgs(3) = SelField
            invokeArgs(4) = WhereStr
            invokeArgs(5) = OrderKey
            ' Invoke returns Object, and assigning it to ds relies on late-bound conversion.
            ds = objMethodInfo.Invoke(SearchObj, invokeArgs)
            Dim mRowNum As Integer = 0
            Dim i As Integer = 0
            mRowNum = ds.Tables(0).Rows.Count
            Dim mFieldName As String = ""
            Dim mFieldDescn As String = ""
            Dim mFieldWidth As String = ""
            Dim mFieldAlign As String = ""
            Dim mHaveSample As Boolean = False
            i = 0
            If mRowNum > 0 Then
                ' ReDim without Preserve clears all three arrays, including the DftArrLen leading
                ' slots, so any entries written there before this call are lost.
                ReDim pub_tmpAlignArr(0 To mRowNum - 1 + DftArrLen)
                ReDim pub_tmpWidthArr(0 To mRowNum - 1 + DftArrLen)
                ReDim pub_tmpFieldArr(0 To mRowNum - 1 + DftArrLen)
                For i = 0 To mRowNum - 1
                    mFieldName = ds.Tables(0).Rows(i)("fieldname")
                    mHaveSample = ds.Tables(0).Rows(i)("havesample")
                    mFieldDescn = ds.Tables(0).Rows(i)("fielddescn")
                    mFieldWidth = ds.Tables(0).Rows(i)("fieldwidth")
                    mFieldAlign = ds.Tables(0).Rows(i)("fieldalign")
                    If Len(mStr) > 0 Then mStr = mStr & ","
                    ' The description goes in single quotes as a column alias, so each result
                    ' column is named by its description rather than by the raw field name.
                    mStr = mStr & mFieldName & " as '" & mFieldDescn & "'"
                    ' Using the index i + DftArrLen keeps the width, align and field entries of
                    ' one view row at the same position in all three arrays.
                    pub_tmpWidthArr(i + DftArrLen) = mFieldWidth
                    pub_tmpAlignArr(i + DftArrLen) = mFieldAlign
                    pub_tmpFieldArr(i + DftArrLen) = mFieldName
                Next i
            End If
        Catch ex As Exception
            ' The error is only shown, and the caller still receives whatever mStr held at that
            ' point.
            MsgBox(ex.ToString)
        End Try
        Return mStr
    End Function
    ''' <summary>
    ''' Runs GetSQLDataSetByOrderKey with the given table, field list, where clause and sort key. It
    ''' uses the same reflection steps as GetCustViewSQLStr. When an exception occurs, it shows the
    ''' error and returns the empty DataSet created above, which has no tables, so callers that
    ''' index Tables(0) need to check Tables.Count first.
    ''' </summary>
    Public Function GetCustomerDs(ByVal tbName As String, ByVal SQLStr As String, ByVal WhereStr As String, ByVal OrderKey As String) As DataSet
        Dim strUser As String = pub_UserName
        Dim strPassWord As String = pub_Password
        Dim YpsStockServerDll As String
        Dim YpsStockServerAss As Reflection.Assembly
        Dim invokeArgs() As Object
        Dim YpsStockObj As Object
        Dim YpsStockObjTypes As Type
        Dim ds As New DataSet
        Dim SearchMethodInfo As Reflection.MethodInfo
        Try
            YpsStockServerDll = pub_DllPath + "searchservice.dll"
            YpsStockServerAss = Reflection.Assembly.LoadFrom(YpsStockServerDll)
            YpsStockObjTypes = YpsStockServerAss.GetType("SearchData")
            YpsStockObj = Activator.CreateInstance(YpsStockObjTypes)
            SearchMethodInfo = YpsStockObjTypes.GetMethod("GetSQLDataSetByOrderKey")
            invokeArgs = New Object(5) {}
            invokeArgs(0) = strUser
            invokeArgs(1) = strPassWord
            invokeArgs(2) = tbName
            invokeArgs(3) = SQLStr
            invokeArgs(4) = WhereStr
            invokeArgs(5) = OrderKey
            ds = SearchMethodInfo.Invoke(YpsStockObj, invokeArgs)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return ds
    End Function
    ''' <summary>
    ''' Works like GetCustomerDs but calls GetSQLDataSet with five arguments and no sort key, so row
    ''' order is whatever the service returns.
    ''' </summary>
    Public Function GetCustomerDs2(ByVal tbName As String, ByVal SQLStr As String, ByVal WhereStr As String) As DataSet
        Dim strUser As String = pub_UserName
        Dim strPassWord As String = pub_Password
        Dim YpsStockServerDll As String
        Dim YpsStockServerAss As Reflection.Assembly
        Dim invokeArgs() As Object
        Dim YpsStockObj As Object
        Dim YpsStockObjTypes As Type
        Dim ds As New DataSet
        Dim SearchMethodInfo As Reflection.MethodInfo
        Try
            YpsStockServerDll = pub_DllPath + "searchservice.dll"
            YpsStockServerAss = Reflection.Assembly.LoadFrom(YpsStockServerDll)
            YpsStockObjTypes = YpsStockServerAss.GetType("SearchData")
            YpsStockObj = Activator.CreateInstance(YpsStockObjTypes)
            SearchMethodInfo = YpsStockObjTypes.GetMethod("GetSQLDataSet")
            invokeArgs = New Object(4) {}
            invokeArgs(0) = strUser
            invokeArgs(1) = strPassWord
            invokeArgs(2) = tbName
            invokeArgs(3) = SQLStr
            invokeArgs(4) = WhereStr
            ds = SearchMethodInfo.Invoke(YpsStockObj, invokeArgs)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return ds
    End Function
    ''' <summary>
    ''' Looks up the report names stored for form TargetName in ReportFiles, ordered by seq, through
    ''' GetCustomerDs. If that query fails, the result comes back as an empty DataSet after
    ''' GetCustomerDs has shown its own message.
    ''' </summary>
    Public Function GetReportFileDs(ByVal TargetName As String) As DataSet
        ' This creates a new clsCommon instead of calling its own method; the class has no fields,
        ' so the result is the same either way.
        Dim objCommon As New clsCommon
        Dim ds As New DataSet
        Dim tbName, SQLStr, WhereStr, OrderKey As String
        tbName = "ReportFiles"
        SQLStr = "RptName"
        WhereStr = "fmName='" & Replace(TargetName & "", "'", "''") & "'"
        OrderKey = "seq"
        Try
            ds = objCommon.GetCustomerDs(tbName, SQLStr, WhereStr, OrderKey)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return ds
    End Function
    ''' <summary>
    ''' Returns True when tbName has at least one row matching WhereStr, fetching all columns.
    ''' WhereStr is passed on as given, so any quoting inside it is the caller's job.
    ''' </summary>
    Public Function CheckExist(ByVal tbName As String, ByVal WhereStr As String) As Boolean
        Dim ds As New DataSet
        Dim dllpatt As String
        Dim objAssembly As System.Reflection.Assembly
        Dim invokeArgs() As Object
        Dim SearchObj As Object
        Dim objTypes As System.Type
        Dim objMethodInfo As System.Reflection.MethodInfo
        Dim strUser As String = pub_UserName
        Dim strPassWord As String = pub_Password
        Dim OtherfieldStr As String = "*"
        Dim rtnValue As Boolean = False
        Dim i As Integer = 0

        ' Loading the assembly and finding the method happen before the Try, so a missing DLL or
        ' type raises to the caller instead of showing a MsgBox.
        dllpatt = pub_DllPath + "searchservice.dll"
        objAssembly = System.Reflection.Assembly.LoadFrom(dllpatt)
        objTypes = objAssembly.GetType("SearchData")
        SearchObj = Activator.CreateInstance(objTypes)
        objMethodInfo = objTypes.GetMethod("GetSQLDataSet")
        invokeArgs = New Object(4) {}
        invokeArgs(0) = strUser
        invokeArgs(1) = strPassWord
        invokeArgs(2) = tbName
        invokeArgs(3) = OtherfieldStr
        invokeArgs(4) = WhereStr
        Try
            ds = objMethodInfo.Invoke(SearchObj, invokeArgs)
            ' A DataSet with no tables counts as not found, the same as a table with zero rows,
            ' and both leave rtnValue False.
            If ds.Tables.Count > 0 Then
                i = ds.Tables(0).Rows.Count
                If i > 0 Then rtnValue = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ds = Nothing
        Return rtnValue
    End Function
    ''' <summary>
    ''' Reads one column of the first matching row. For example, FieldName "qty" becomes the field
    ''' list "qty as fvalue", so the row is always read through the fixed alias. Returns "" when
    ''' nothing matches or the query fails. As in CheckExist, the DLL setup sits outside the Try.
    ''' </summary>
    Public Function ReturnValue(ByVal tbName As String, ByVal FieldName As String, ByVal WhereStr As String) As String
        Dim ds As New DataSet
        Dim dllpatt As String
        Dim objAssembly As System.Reflection.Assembly
        Dim invokeArgs() As Object
        Dim SearchObj As Object
        Dim objTypes As System.Type
        Dim objMethodInfo As System.Reflection.MethodInfo
        Dim strUser As String = pub_UserName
        Dim strPassWord As String = pub_Password
        Dim OtherfieldStr As String = FieldName + " as fvalue"
        Dim rtnValue As String = ""
        Dim i As Integer = 0


        dllpatt = pub_DllPath + "searchservice.dll"
        objAssembly = System.Reflection.Assembly.LoadFrom(dllpatt)
        objTypes = objAssembly.GetType("SearchData")
        SearchObj = Activator.CreateInstance(objTypes)
        objMethodInfo = objTypes.GetMethod("GetSQLDataSet")
        invokeArgs = New Object(4) {}
        invokeArgs(0) = strUser
        invokeArgs(1) = strPassWord
        invokeArgs(2) = tbName
        invokeArgs(3) = OtherfieldStr
        invokeArgs(4) = WhereStr
        Try
            ds = objMethodInfo.Invoke(SearchObj, invokeArgs)
            If ds.Tables.Count > 0 Then
                i = ds.Tables(0).Rows.Count
                ' Appending "" turns a DBNull field into "" and any other value into its string
                ' form.
                If i > 0 Then rtnValue = ds.Tables(0).Rows(0)("fvalue") & ""
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ds = Nothing
        Return rtnValue
    End Function
    ''' <summary>
    ''' Asks the service's GetDefaultCustViewName for the default view of TableId, passing
    ''' IsFilterHeader through unchanged. Returns "" when the call throws.
    ''' </summary>
    Public Function GetDefaultCustViewName(ByVal TableId As String, ByVal IsFilterHeader As Boolean) As String
        Dim dllpatt As String
        Dim objAssembly As System.Reflection.Assembly
        Dim invokeArgs() As Object
        Dim SearchObj As Object
        Dim objTypes As System.Type
        Dim objMethodInfo As System.Reflection.MethodInfo
        Dim strUser As String = pub_UserName
        Dim strPassWord As String = pub_Password
        Dim ReturnViewName As String = ""
        dllpatt = pub_DllPath + "searchservice.dll"
        objAssembly = System.Reflection.Assembly.LoadFrom(dllpatt)
        objTypes = objAssembly.GetType("SearchData")
        SearchObj = Activator.CreateInstance(objTypes)
        objMethodInfo = objTypes.GetMethod("GetDefaultCustViewName")
        invokeArgs = New Object(3) {}
        invokeArgs(0) = strUser
        invokeArgs(1) = strPassWord
        invokeArgs(2) = TableId
        invokeArgs(3) = IsFilterHeader
        Try
            ' The Object result is converted to String by late binding.
            ReturnViewName = objMethodInfo.Invoke(SearchObj, invokeArgs)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return ReturnViewName
    End Function
    ''' <summary>
    ''' Takes a free slot like GetEmptyThreadLine and hands its id back in mThreadId ("" when all
    ''' are in use). Returns True when no slot was free.
    ''' </summary>
    Public Function CheckAndGetThread(ByRef mThreadId As String) As Boolean
        mThreadId = GetEmptyThreadLine()
        Return Len(mThreadId) = 0
    End Function
    ''' <summary>
    ''' Drops the signed-in user's report data of the last print (pub_tmpDs, pub_tmpRptName), so a
    ''' new print job that fails shows nothing old.
    ''' </summary>
    Public Sub DeleteRptTmpData(ByVal userName As String)
        pub_tmpDs = New DataSet
        pub_tmpRptName = ""
    End Sub
    ''' <summary>
    ''' Scans slots 0 to 29 of ThreadIsLock and claims the first free one by setting both its lock
    ''' flag and its begin flag. It returns the slot index as a string, for example "3" when slots 0
    ''' to 2 are taken, and returns "" when all 30 are locked. Each claimed id has to be passed to
    ''' ReleaseThreadLine later, or the slot stays taken.
    ''' </summary>
    Public Function GetEmptyThreadLine() As String
        Dim ReturnStr As String = ""
        Dim i As Integer = 0
        i = 0
        Dim IsLock As Boolean
        For i = 0 To 29
            IsLock = ThreadIsLock(i)
            If IsLock = False Then
                ThreadIsLock(i) = True
                ThreadIsBegin(i) = True
                ReturnStr = i
                ' Setting i to 30 makes the Next step move past 29 and end the loop, so only the
                ' first free slot is claimed.
                i = 30
            End If
        Next i
        Return ReturnStr
    End Function
    ''' <summary>
    ''' Clears both flags of a slot id returned by GetEmptyThreadLine. The string id is converted to
    ''' an array index by late binding, and an empty id, as returned when no slot was free, is
    ''' ignored. Always returns "".
    ''' </summary>
    Public Function ReleaseThreadLine(ByVal ID As String) As String
        Dim ReturnStr As String = ""
        If Len(ID) > 0 Then
            ThreadIsBegin(ID) = False
            ThreadIsLock(ID) = False
        End If
        Return ReturnStr
    End Function
    ''' <summary>
    ''' Passes through any string that IsDate already accepts. Otherwise an 8-character value is
    ''' split as 4+2+2, so "12345678" gives "1234-56-78", and a 6-character value as 4+1+1, so
    ''' "123456" gives "1234-5-6". Any other length gives "". The rebuilt string is returned without
    ''' a further IsDate check.
    ''' </summary>
    Public Function GetDateFormat(ByVal objValue As String) As String
        Dim ReturnValue As String = ""
        ReturnValue = objValue
        If IsDate(ReturnValue) = False Then
            Select Case Len(ReturnValue)
                Case 8
                    ReturnValue = Mid(objValue, 1, 4) & "-" & Mid(objValue, 5, 2) & "-" & Mid(objValue, 7, 2)
                Case 6
                    ReturnValue = Mid(objValue, 1, 4) & "-" & Mid(objValue, 5, 1) & "-" & Mid(objValue, 6, 1)
                Case Else
                    ReturnValue = ""
            End Select
        End If
        Return ReturnValue
    End Function
    ''' <summary>
    ''' A 4-character value such as "0930" becomes "09:30". The result, whether rebuilt or not, must
    ''' pass IsDate or "" is returned, so "2575" becomes "25:75" and then "".
    ''' </summary>
    Public Function GetTimeFormat(ByVal objValue As String) As String
        Dim ReturnValue As String = ""
        ReturnValue = objValue
        If Len(ReturnValue) = 4 Then ReturnValue = Mid(objValue, 1, 2) & ":" & Mid(objValue, 3, 2)
        If IsDate(ReturnValue) = False Then ReturnValue = ""
        Return ReturnValue
    End Function
    ''' <summary>
    ''' Returns the zero-based row index in PageDs.Tables(0) of the first row whose key matches.
    ''' When OrderValue is non-empty it compares OrderFieldName against OrderValue, otherwise
    ''' SeqIdFieldName against SeqIdValue. With OrderValue "", SeqIdValue "7" and seq values "5",
    ''' "7", "7", it returns 1. No match returns 0, the same as a match in the first row.
    ''' </summary>
    Public Function ReturnOrderFormPageId(ByVal PageDs As DataSet, ByVal OrderFieldName As String, ByVal SeqIdFieldName As String, ByVal OrderValue As String, ByVal SeqIdValue As String) As Integer
        Dim ReturnValue As Integer = 0
        Dim ds As New DataSet
        ds = PageDs
        Dim RowNum, i As Integer
        Dim tmpIdValue, FieldName, KeyValue As String
        FieldName = SeqIdFieldName
        KeyValue = SeqIdValue
        Dim tmpObjValue As String
        If Len(OrderValue) > 0 Then
            FieldName = OrderFieldName
            KeyValue = OrderValue
        End If
        RowNum = ds.Tables(0).Rows.Count
        i = 0
        tmpIdValue = ""
        For i = 0 To RowNum - 1
            ' Appending "" makes DBNull compare as "", and the comparison is done on strings, so
            ' "07" does not match "7".
            tmpObjValue = ds.Tables(0).Rows(i)(FieldName) & ""
            If tmpObjValue = KeyValue Then
                ReturnValue = i
                ' Setting i to RowNum ends the loop after the first match.
                i = RowNum
            End If
        Next i
        Return ReturnValue
    End Function
    ''' <summary>
    ''' Replaces the cell object at rowIndex, colIndex with a new combo box cell whose list holds
    ''' exactly mValue1 and mValue2.
    ''' </summary>
    Public Sub AssignEditingComBoBoxList(ByVal mValue1 As String, ByVal mValue2 As String, ByVal rowIndex As Integer, ByVal colIndex As Integer, ByVal gvName As System.Windows.Forms.DataGridView)
        Dim dgvComCell As New DataGridViewComboBoxCell
        dgvComCell.Items.Add(mValue1)
        dgvComCell.Items.Add(mValue2)
        gvName.Rows(rowIndex).Cells(colIndex) = dgvComCell
    End Sub
    ''' <summary>
    ''' Works the same way, but the items come from the descn column of each row of the first table,
    ''' in row order. With no tables the cell is left as it was; with an empty table it becomes a
    ''' combo cell with no items.
    ''' </summary>
    Public Sub AssignEditingComBoBoxListByDs(ByVal ds As DataSet, ByVal rowIndex As Integer, ByVal colIndex As Integer, ByVal gvName As System.Windows.Forms.DataGridView)
        Dim rowCount As Integer = 0
        Dim i As Integer = 0
        Dim mValue As String = ""
        If ds.Tables.Count > 0 Then
            rowCount = ds.Tables(0).Rows.Count - 1
            Dim dgvComCell As New DataGridViewComboBoxCell
            For i = 0 To rowCount
                mValue = ds.Tables(0).Rows(i)("descn") & ""
                dgvComCell.Items.Add(mValue)
            Next i
            gvName.Rows(rowIndex).Cells(colIndex) = dgvComCell
        End If
    End Sub
    ''' <summary>
    ''' Builds a stock message from a fixed label, mOnhandQty rounded to pub_DotLen decimals and
    ''' mUnit, then a full-width comma and the second quantity and unit. With pub_DotLen 2, 12.346
    ''' "box" and 3 "pc", the label is followed by "12.35 box，3 pc".
    ''' </summary>
    Public Function ShowOnhandMsg(ByVal mOnhandQty As Double, ByVal mUnit As String, ByVal mOnhandQtys As Double, ByVal mUnits As String) As String
        Dim StockDotLen As Integer = pub_DotLen
        Dim rtn As String = ""
        If Len(mOnhandQty) > 0 Then
            rtn = "当前仓位有：" & Math.Round(mOnhandQty, StockDotLen) & " " & mUnit
        End If
        If Len(mOnhandQtys) > 0 Then
            rtn = rtn & "，" & Math.Round(mOnhandQtys, StockDotLen) & " " & mUnits
        End If
        Return rtn
    End Function
    ''' <summary>
    ''' Writes isSel into column col of every row, for example to tick or clear all the check boxes
    ''' in that column.
    ''' </summary>
    Public Sub SetGvSelection(ByVal obj As System.Windows.Forms.DataGridView, ByVal col As Integer, ByVal isSel As Boolean)
        Dim rowCount As Integer = obj.Rows.Count
        Dim i As Integer = 0
        If rowCount > 0 Then
            For i = 0 To rowCount - 1
                obj.Rows(i).Cells(col).Value = isSel
            Next i
        End If
    End Sub
    ''' <summary>
    ''' Collects the ValueCol value of each row whose chkCol cell converts to True, each followed by
    ''' ":", so ticked rows "A" and "C" give "A:C:". When no row is ticked the result is "".
    ''' </summary>
    Public Function GetGVSelection(ByVal obj As System.Windows.Forms.DataGridView, ByVal chkCol As Integer, ByVal ValueCol As Integer) As String
        Dim rtnValue As String = ""
        Dim rowCount As Integer = obj.Rows.Count
        Dim i As Integer = 0
        If rowCount > 0 Then
            For i = 0 To rowCount - 1
                If obj.Rows(i).Cells(chkCol).Value Then
                    rtnValue = rtnValue & obj.Rows(i).Cells(ValueCol).Value & ":"
                End If
            Next i
        End If
        Return rtnValue
    End Function
    ''' <summary>
    ''' Sets every entry of pub_tmpValueArr to "" and keeps the array's length.
    ''' </summary>
    Public Sub ClearTmpValueArr()
        Dim RowNum As Integer = pub_tmpValueArr.Length
        Dim i As Integer = 0
        If RowNum > 0 Then
            For i = 0 To RowNum - 1
                pub_tmpValueArr(i) = ""
            Next i
        End If
    End Sub
End Class
