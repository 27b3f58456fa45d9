' Provides two steps for importing inventory from a spreadsheet, and each step reports through its
' own event with the thread id from m_ThreadId. OpenExcelFile reads the first sheet of the
' workbook at m_FileName into a DataSet through Jet OLE DB. ImportToInventory passes the DataSet
' in m_invDs, together with the decimal-length globals, to a plugin method loaded by reflection.
' Success shows as "ok" for the file read and as the plugin's returned string for the import.
Option Strict Off
Option Explicit On
Public Class clsImportInventoryProcess

    Friend m_FileName As String
    Public Property set_m_FileName() As String
        Get
            set_m_FileName = m_FileName
        End Get
        Set(ByVal Value As String)
            m_FileName = Value
        End Set
    End Property

    Friend m_SheetName As String
    Public Property set_m_SheetName() As String
        Get
            set_m_SheetName = m_SheetName
        End Get
        Set(ByVal Value As String)
            m_SheetName = Value
        End Set
    End Property

    Friend m_invDs As DataSet
    Public Property set_m_invDs() As DataSet
        Get
            set_m_invDs = m_invDs
        End Get
        Set(ByVal Value As DataSet)
            m_invDs = Value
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
    Public Event ProcessComplete_OpenExcelFile(ByVal ds As DataSet, ByVal e As String, ByVal threadid As Integer)

    Public Sub OpenExcelFile()
        Dim FileName As String = m_FileName
        Dim SheetName As String = m_SheetName
        Dim threadid As Integer = Val(m_ThreadId)
        Dim errstr As String = ""
        Dim ds As New DataSet

        Dim strConn As String = ""
        ' Jet 4.0 with Excel 8.0 reads legacy .xls workbooks and, by default, takes the first row
        ' as column headers.
        strConn = String.Format(" Provider = Microsoft.Jet.OLEDB.4.0 ; Data Source = {0};Extended Properties=Excel 8.0", FileName)
        Dim oleConn As New OleDb.OleDbConnection(strConn)
        Try
            oleConn.Open()

            Dim dtSheetName As DataTable = oleConn.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, Nothing)
            ' In the schema table, column 2 is TABLE_NAME, and the first listed table is taken; a
            ' workbook with no tables makes Rows(0) throw, which the Catch reports.
            Dim sheetNames As String = dtSheetName.Rows(0)(2).ToString.Trim
            Dim tableName As String = "[" + sheetNames.Replace(" ' ", " ") + "]"


            Dim strSql As String = " SELECT * FROM " + tableName
            Dim daImportData As New OleDb.OleDbDataAdapter(strSql, oleConn)
            ds = New DataSet()
            ' The DataTable is named with the brackets included, for example "[Sheet1$]".
            daImportData.Fill(ds, tableName)

            errstr = "ok"
            RaiseEvent ProcessComplete_OpenExcelFile(ds, errstr, threadid)
        Catch ex As Exception
            errstr = ex.ToString
            ' On failure ds may be empty or partly filled, so handlers should check e for "ok"
            ' before using it.
            RaiseEvent ProcessComplete_OpenExcelFile(ds, errstr, threadid)
        Finally
            ' Finally closes the connection on every path; calling Close on a connection that
            ' never opened does nothing.
            oleConn.Close()
        End Try
    End Sub

    Public Event ProcessComplete_ImportToInventory(ByVal e As String, ByVal threadid As Integer)
    Public Sub ImportToInventory()
        Dim invDs As DataSet = m_invDs
        Dim userId, Password As String
        Dim ThreadId As Integer = Val(m_ThreadId)
        userId = pub_UserName : Password = pub_Password
        ' The quantity, price and amount decimal lengths come from globals and are passed along
        ' with the data for the import to use.
        Dim dotLen As Integer = pub_DotLen, PriceDotLen As Integer = pub_PriceDotLen, AmtDotLen As Integer = pub_AmtDotLen

        Dim errstr As String = ""
        Try
            Dim dllpath1 As String
            dllpath1 = pub_DllPath + "insertservice.dll"
            Dim dllAss1 As System.Reflection.Assembly = System.Reflection.Assembly.LoadFrom(dllpath1)
            Dim typ1 As Type = dllAss1.GetType("InsertData")
            Dim o1 As Object = Activator.CreateInstance(typ1)
            Dim m1 As System.Reflection.MethodInfo = typ1.GetMethod("ImportInventory")
            Dim args1() As Object = {userId, Password, invDs, dotLen, PriceDotLen, AmtDotLen}
            ' With Option Strict Off, the Object returned by Invoke converts to String implicitly,
            ' and that string is passed to the event unchanged.
            errstr = m1.Invoke(o1, args1)
            RaiseEvent ProcessComplete_ImportToInventory(errstr, ThreadId)

        Catch ex As Exception

            errstr = ex.ToString
            RaiseEvent ProcessComplete_ImportToInventory(errstr, ThreadId)

        End Try
    End Sub
End Class
