' Runs an export that the caller sets up through properties, then starts by calling
' ExportDsToExcel, with the result coming back through the ProcessComplete_ExportData event rather
' than as a return value. ExportDsToExcel copies the fields into locals and takes its DataSet from
' m_ExportDs or from GetExportDataSet. GetExportDataSet loads a plugin assembly from pub_DllPath
' by reflection and invokes a named method on it. ExportDsToExcel then writes each DataTable to
' its own worksheet through Excel automation and saves the workbook. clsExportServiceDataThread
' follows the same Excel path but always queries its own service assembly, with fewer filter
' inputs and no preset DataSet.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop

''' <summary>
''' The fields are Friend, so code in the same assembly can set them directly; each set_ property is
''' only a plain wrapper over one field.
''' </summary>
Public Class clsExportDataThread
    Friend m_tbNameStr As String
    Public Property set_m_tbNameStr() As String
        Get
            set_m_tbNameStr = m_tbNameStr
        End Get
        Set(ByVal Value As String)
            m_tbNameStr = Value
        End Set
    End Property

    Friend m_WhereStr As String
    Public Property set_m_whereStr() As String
        Get
            set_m_whereStr = m_WhereStr
        End Get
        Set(ByVal Value As String)
            m_WhereStr = Value
        End Set
    End Property

    Friend m_WhereDs As DataSet
    Public Property set_m_whereDs() As DataSet
        Get
            set_m_whereDs = m_WhereDs
        End Get
        Set(ByVal Value As DataSet)
            m_WhereDs = Value
        End Set
    End Property
    Friend m_WhereDsSubWhereStr As String


    Public Property set_m_WhereDsSubWhereStr() As String
        Get
            set_m_WhereDsSubWhereStr = m_WhereDsSubWhereStr
        End Get
        Set(ByVal Value As String)
            m_WhereDsSubWhereStr = Value
        End Set
    End Property


    Private m_CustViewName As String
    Public Property set_m_custViewName() As String
        Get
            set_m_custViewName = m_CustViewName
        End Get
        Set(ByVal Value As String)
            m_CustViewName = Value
        End Set
    End Property
    Friend m_SQLStr As String
    Public Property set_m_SQLStr() As String
        Get
            set_m_SQLStr = m_SQLStr
        End Get
        Set(ByVal Value As String)
            m_SQLStr = Value
        End Set
    End Property

    Friend m_GroupKey As String
    Public Property set_m_groupKey() As String
        Get
            set_m_groupKey = m_GroupKey
        End Get
        Set(ByVal Value As String)
            m_GroupKey = Value
        End Set
    End Property
    Friend m_OrderKey As String
    Public Property set_m_orderKey() As String
        Get
            set_m_orderKey = m_OrderKey
        End Get
        Set(ByVal Value As String)
            m_OrderKey = Value
        End Set
    End Property
    Friend m_Filename As String
    Public Property set_m_filename() As String
        Get
            set_m_filename = m_Filename
        End Get
        Set(ByVal Value As String)
            m_Filename = Value
        End Set
    End Property
    Friend m_ThreadId As String
    Public Property set_m_ThreadId() As String
        Get
            set_m_ThreadId = m_ThreadId
        End Get
        Set(ByVal Value As String)
            m_ThreadId = Value
        End Set
    End Property


    Friend m_ExportDs As DataSet
    Public Property set_m_ExportDs() As DataSet
        Get
            set_m_ExportDs = m_ExportDs
        End Get
        Set(ByVal Value As DataSet)
            m_ExportDs = Value
        End Set
    End Property

    ''' <summary>
    ''' e carries either a status message or exception text, and threadid is m_ThreadId converted
    ''' with Val.
    ''' </summary>
    Public Event ProcessComplete_ExportData(ByVal e As String, ByVal threadid As Integer)

    Public Sub ExportDsToExcel()
        Dim tbName As String = m_tbNameStr
        Dim WhereStr As String = m_WhereStr
        Dim WhereDs As DataSet = m_WhereDs
        Dim WhereDsSubWherestr As String = m_WhereDsSubWhereStr
        Dim CustViewName As String = m_CustViewName
        Dim SQLStr As String = m_SQLStr
        Dim GroupKey As String = m_GroupKey
        Dim OrderKey As String = m_OrderKey
        Dim FileName As String = m_Filename
        Dim msg As String = ""
        ' Val reads leading digits and gives 0 for non-numeric text, so "12a" becomes 12 and an
        ' empty id becomes 0.
        Dim threadid As Integer = Val(m_ThreadId)

        Dim clsCom As New clsCommon
        Dim ds As New DataSet
        Dim bState As Boolean = True
        Dim userId, password As String
        ' Credentials come from the global pub_UserName and pub_Password and are passed to the
        ' plugin call, not checked here.
        userId = pub_UserName : password = pub_Password
        Dim exportDs As DataSet = m_ExportDs
        Try
            ' m_ExportDs must be assigned before the call; if it is Nothing, reading Tables throws
            ' and the outer Catch reports the exception text through the event.
            If exportDs.Tables.Count > 0 Then   '如果dataset对象里面已有值了，则不重新到数据库里面读值
                ds = exportDs
                bState = True
            Else
                If Len(SQLStr) = 0 Then '如果输入的自定义导出格式语句没有，则取基本自定义导出SQL语句
                    SQLStr = clsCom.GetCustViewSQLStr(CustViewName, 1)    '自定义导出使用
                    ' If no SQL is found by custom view name either, bState turns False, so no
                    ' query runs and no Excel starts, and the event carries this message.
                    If Len(SQLStr) = 0 Then
                        msg = "找不到自定义导出模板格式！"
                        bState = False
                    End If
                End If
                If bState = True Then
                    '取数据集DataSet
                    ds = GetExportDataSet(userId, password, tbName, WhereStr, WhereDs, WhereDsSubWherestr, SQLStr, GroupKey, OrderKey)
                    ' GetExportDataSet returns an empty DataSet when its plugin call fails, so
                    ' zero tables signals that failure; only the first table is checked for rows.
                    If ds.Tables.Count = 0 Then
                        msg = "返回表信息时出错。"
                        bState = False
                    ElseIf ds.Tables(0).Rows.Count = 0 Then
                        msg = "条件范围内找不到记录"
                        bState = False
                    End If
                End If
            End If
            If bState = True Then   '表示可以导出
                ' Excel is started only after data is confirmed, so the earlier failure paths
                ' never launch an Excel process.
                Dim excelApp As New Excel.Application
                Try
                    Dim workBook As Excel.Workbook
                    workBook = excelApp.Workbooks.Add
                    Dim sheetNum As Integer = 0
                    Dim dt As DataTable
                    For Each dt In ds.Tables

                        Dim i, j As Integer
                        sheetNum += 1
                        ' VB array bounds are inclusive, so this holds a header row plus every
                        ' data row; for 5 rows and 3 columns it is 6 by 3, indices (0..5, 0..2).
                        Dim objData(dt.Rows.Count, dt.Columns.Count - 1) As Object
                        For j = 0 To dt.Columns.Count - 1
                            objData(0, j) = dt.Columns(j).ColumnName
                        Next
                        ' Row i of the table goes to array row i + 1 because row 0 holds the
                        ' column names.
                        For j = 0 To dt.Columns.Count - 1
                            For i = 0 To dt.Rows.Count - 1
                                objData(i + 1, j) = dt.Rows(i).ItemArray(j)

                            Next
                        Next
                        ' Builds the Excel letter of the last column: 3 columns gives (3-1) Mod 26
                        ' = 2, so "C"; 30 columns is over 26, so (29 \ 26) - 1 = 0 gives "A", then
                        ' 29 Mod 26 = 3 gives "D", so "AD".
                        Dim colName As String = String.Empty
                        Dim str As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
                        Dim leng As Integer = str.Length
                        If dt.Columns.Count > leng Then
                            colName = str.Substring(((dt.Columns.Count - 1) \ leng) - 1, 1)
                        End If
                        colName = colName + str.Substring(((dt.Columns.Count - 1) Mod leng), 1)
                        ' Each new sheet goes before sheet number sheetNum: the first table lands
                        ' at position 1, and then sheetNum 2 points at the workbook's original
                        ' first sheet, so the tables keep their DataSet order ahead of the default
                        ' sheets.
                        Dim workSheet As Excel.Worksheet = workBook.Sheets.Add(workBook.Sheets(sheetNum), Type.Missing, 1)
                        ' Excel rejects invalid or duplicate sheet names by throwing, which lands
                        ' in the inner Catch below.
                        workSheet.Name = dt.TableName
                        ' For 5 rows and 3 columns this gives "A1:C6", which has the same shape as
                        ' objData.
                        Dim selectString As String = String.Format("A1:{0}{1}", colName, dt.Rows.Count + 1)
                        ' Assigning the whole 2D array writes the block in one call instead of one
                        ' cell at a time.
                        workSheet.Range(selectString).Value2 = objData
                        workSheet.Rows(1).font.bold = True
                        workSheet = Nothing
                    Next
                    ' Saves in the classic binary workbook format with exclusive access, to the
                    ' path in m_Filename.
                    workBook.SaveAs(FileName, Excel.XlFileFormat.xlWorkbookNormal, , , , , Excel.XlSaveAsAccessMode.xlExclusive)
                    workBook.Close(True)
                    workBook = Nothing
                    excelApp.Quit()
                    excelApp = Nothing
                    ' Collecting after the references are cleared lets the runtime release its COM
                    ' wrappers, so the Excel process can end.
                    System.GC.Collect()
                    System.GC.WaitForPendingFinalizers()
                    msg = "记录已成功导出到:" + FileName
                Catch
                    If excelApp IsNot Nothing Then
                        excelApp.DisplayAlerts = False
                        excelApp.Quit()
                    End If
                    Throw
                End Try
            End If

            RaiseEvent ProcessComplete_ExportData(msg, threadid)
        Catch ex As Exception
            ' ex.ToString includes the exception type and stack trace, not just the message.
            RaiseEvent ProcessComplete_ExportData(ex.ToString, threadid)
        End Try
    End Sub

    ''' <summary>
    ''' Loads printservice.dll from pub_DllPath, creates a PrintData instance with its parameterless
    ''' constructor, and invokes ExportDataSetToExcel, whose returned DataSet becomes the result.
    ''' </summary>
    Public Function GetExportDataSet(ByVal userId As String, ByVal Password As String, ByVal tbName As String, ByVal WhereStr As String _
                                    , ByVal WhereDs As DataSet, ByVal WhereDsSubWhereStr As String, ByVal SQLStr As String, ByVal GroupKey As String, ByVal OrderKey As String) As DataSet
        Dim ds As New DataSet
        Try

            Dim dllpath1 As String
            dllpath1 = pub_DllPath + "printservice.dll"
            Dim dllAss1 As System.Reflection.Assembly = System.Reflection.Assembly.LoadFrom(dllpath1)
            Dim typ1 As Type = dllAss1.GetType("PrintData")
            Dim o1 As Object = Activator.CreateInstance(typ1)
            Dim m1 As System.Reflection.MethodInfo = typ1.GetMethod("ExportDataSetToExcel")
            ' The array order must match the target method's parameter list exactly, because
            ' Invoke binds by position.
            Dim args1() As Object = {userId, Password, tbName, WhereStr, WhereDs, WhereDsSubWhereStr, SQLStr, GroupKey, OrderKey}
            ds = m1.Invoke(o1, args1)
        Catch ex As Exception
            ' Any failure is shown in a message box and the empty DataSet from the start is
            ' returned, which ExportDsToExcel treats as the zero-tables case.
            MsgBox(ex.ToString())
        End Try
        Return ds
    End Function

End Class
''' <summary>
''' Same Excel export as clsExportDataThread, but the data always comes from the webjxc_service
''' assembly, filtered only by table, where, SQL and order inputs.
''' </summary>
Public Class clsExportServiceDataThread
    Private m_tbNameStr As String
    Public Property set_m_tbNameStr() As String
        Get
            set_m_tbNameStr = m_tbNameStr
        End Get
        Set(ByVal Value As String)
            m_tbNameStr = Value
        End Set
    End Property

    Private m_WhereStr As String
    Public Property set_m_whereStr() As String
        Get
            set_m_whereStr = m_WhereStr
        End Get
        Set(ByVal Value As String)
            m_WhereStr = Value
        End Set
    End Property


    Private m_CustViewName As String
    Public Property set_m_custViewName() As String
        Get
            set_m_custViewName = m_CustViewName
        End Get
        Set(ByVal Value As String)
            m_CustViewName = Value
        End Set
    End Property
    Private m_SQLStr As String
    Public Property set_m_SQLStr() As String
        Get
            set_m_SQLStr = m_SQLStr
        End Get
        Set(ByVal Value As String)
            m_SQLStr = Value
        End Set
    End Property


    Private m_OrderKey As String
    Public Property set_m_orderKey() As String
        Get
            set_m_orderKey = m_OrderKey
        End Get
        Set(ByVal Value As String)
            m_OrderKey = Value
        End Set
    End Property
    Private m_Filename As String
    Public Property set_m_filename() As String
        Get
            set_m_filename = m_Filename
        End Get
        Set(ByVal Value As String)
            m_Filename = Value
        End Set
    End Property
    Private m_ThreadId As String
    Public Property set_m_ThreadId() As String
        Get
            set_m_ThreadId = m_ThreadId
        End Get
        Set(ByVal Value As String)
            m_ThreadId = Value
        End Set
    End Property


    Private m_ShowSample As Boolean
    Public Event ProcessComplete_ExportData(ByVal e As String, ByVal threadid As Integer)

    Public Sub ExportDsToExcel()
        Dim tbName As String = m_tbNameStr
        Dim WhereStr As String = m_WhereStr
        Dim CustViewName As String = m_CustViewName
        Dim SQLStr As String = m_SQLStr
        Dim OrderKey As String = m_OrderKey
        Dim FileName As String = m_Filename
        Dim errMsg As String = ""
        Dim threadid As Integer = Val(m_ThreadId)

        Dim clsCom As New clsCommon
        Dim ds As New DataSet
        Dim bState As Boolean = True
        Dim ShowSample As Boolean = m_ShowSample
        Dim userId, password As String
        userId = pub_UserName : password = pub_Password
        Try
            '取数据集DataSet
            ds = GetExportDataSet(userId, password, tbName, WhereStr, SQLStr, OrderKey)
            ' If the service call fails, GetExportDataSet throws. The exception
            ' text is then reported through the event.
            If ds.Tables(0).Rows.Count = 0 Then
                ' If the returned DataSet has no tables at all, Tables(0) throws instead, and that
                ' exception text is what the event reports.
                errMsg = "条件范围内找不到记录"
                bState = False
            End If
            If bState = True Then   '表示可以导出
                Dim excelApp As New Excel.Application
                Try
                    Dim workBook As Excel.Workbook
                    workBook = excelApp.Workbooks.Add
                    Dim sheetNum As Integer = 0
                    Dim dt As DataTable
                    ' Sheet layout, column lettering and cleanup match
                    ' clsExportDataThread.ExportDsToExcel.
                    For Each dt In ds.Tables

                        Dim i, j As Integer
                        sheetNum += 1
                        Dim objData(dt.Rows.Count, dt.Columns.Count - 1) As Object
                        For j = 0 To dt.Columns.Count - 1
                            objData(0, j) = dt.Columns(j).ColumnName
                        Next
                        For j = 0 To dt.Columns.Count - 1
                            For i = 0 To dt.Rows.Count - 1
                                objData(i + 1, j) = dt.Rows(i).ItemArray(j)

                            Next
                        Next
                        Dim colName As String = String.Empty
                        Dim str As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
                        Dim leng As Integer = str.Length
                        If dt.Columns.Count > leng Then
                            colName = str.Substring(((dt.Columns.Count - 1) \ leng) - 1, 1)
                        End If
                        colName = colName + str.Substring(((dt.Columns.Count - 1) Mod leng), 1)
                        Dim workSheet As Excel.Worksheet = workBook.Sheets.Add(workBook.Sheets(sheetNum), Type.Missing, 1)
                        workSheet.Name = dt.TableName
                        Dim selectString As String = String.Format("A1:{0}{1}", colName, dt.Rows.Count + 1)
                        workSheet.Range(selectString).Value2 = objData
                        workSheet.Rows(1).font.bold = True
                        workSheet = Nothing
                    Next
                    workBook.SaveAs(FileName, Excel.XlFileFormat.xlWorkbookNormal, , , , , Excel.XlSaveAsAccessMode.xlExclusive)
                    workBook.Close(True)
                    workBook = Nothing
                    excelApp.Quit()
                    excelApp = Nothing
                    System.GC.Collect()
                    System.GC.WaitForPendingFinalizers()
                    errMsg = "记录已成功导出到:" + FileName
                Catch
                    ' Suppresses the save prompt before quitting, then rethrows so the outer Catch
                    ' sends the text through the event.
                    If excelApp IsNot Nothing Then
                        excelApp.DisplayAlerts = False
                        excelApp.Quit()
                    End If
                    Throw
                End Try
            End If

            RaiseEvent ProcessComplete_ExportData(errMsg, threadid)
        Catch ex As Exception
            RaiseEvent ProcessComplete_ExportData(ex.ToString, threadid)
        End Try
    End Sub

    ''' <summary>
    ''' There is no Try here, so errors from LoadFrom, a missing type or the invoked method reach
    ''' the caller. Invoke wraps errors from the target in TargetInvocationException, so the
    ''' reported text starts with that wrapper.
    ''' </summary>
    Public Function GetExportDataSet(ByVal userId As String, ByVal Password As String, ByVal tbName As String, ByVal WhereStr As String _
                                    , ByVal SQLStr As String, ByVal OrderKey As String) As DataSet
        Dim ds As New DataSet
        Dim dllpath1 As String
        dllpath1 = pub_DllPath + "webjxc_service.dll"
        Dim dllAss1 As System.Reflection.Assembly = System.Reflection.Assembly.LoadFrom(dllpath1)
        Dim typ1 As Type = dllAss1.GetType("webjxc_service")
        Dim o1 As Object = Activator.CreateInstance(typ1)
        Dim m1 As System.Reflection.MethodInfo = typ1.GetMethod("GetCustomerDataSet")
        ' SQLStr comes before WhereStr here, unlike the print service call; the order must follow
        ' GetCustomerDataSet's parameters.
        Dim args1() As Object = {userId, Password, tbName, SQLStr, WhereStr, OrderKey}
        ds = m1.Invoke(o1, args1)
        Return ds
    End Function
End Class
