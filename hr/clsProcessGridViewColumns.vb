''' <summary>
''' Keeps the column order and widths a user gives a list in its custom view.
''' </summary>
Public Class clsProcessGridViewColumns
    Friend m_ViewName As String
    Public Property set_m_ViewName() As String
        Get
            Return Me.m_ViewName
        End Get
        Set(ByVal Value As String)
            Me.m_ViewName = Value
        End Set
    End Property
    Friend m_ViewTable As String
    Public Property set_m_ViewTable() As String
        Get
            Return Me.m_ViewTable
        End Get
        Set(ByVal Value As String)
            Me.m_ViewTable = Value
        End Set
    End Property
    Friend m_GridView As DataGridView
    Public Property set_m_GridView() As DataGridView
        Get
            Return Me.m_GridView
        End Get
        Set(ByVal Value As DataGridView)
            Me.m_GridView = Value
        End Set
    End Property
    Friend m_UserId As String
    Public Property set_m_UserId() As String
        Get
            Return Me.m_UserId
        End Get
        Set(ByVal Value As String)
            Me.m_UserId = Value
        End Set
    End Property
    Friend m_Password As String
    Public Property set_m_Password() As String
        Get
            Return Me.m_Password
        End Get
        Set(ByVal Value As String)
            Me.m_Password = Value
        End Set
    End Property
    Public Event ProcessComplete_GridviewColumns(ByVal e As String)
    Private mNames As List(Of String), mOrder As List(Of Integer), mWidths As List(Of Integer)

    ''' <summary>
    ''' Saves the order and widths of m_GridView's columns into the fields of the custom view m_ViewName
    ''' (custview_s seq and fieldwidth, a column is the field whose fielddescn is its name), so the view
    ''' loads so next time. A view with no stored fields (the default view) saves nothing.
    ''' </summary>
    Public Sub SetColumnsSequence()
        Try
            ' The grid belongs to the UI thread, so its columns are read there.
            m_GridView.Invoke(New MethodInvoker(AddressOf ReadColumns))
            Dim mType As Type = Reflection.Assembly.LoadFrom(pub_DllPath & "searchservice.dll").GetType("SearchData")
            Dim ds As DataSet = mType.GetMethod("GetCustomerGroupSQLDsWithCustWhereDs").Invoke(Activator.CreateInstance(mType), New Object() {m_UserId, m_Password, "custview_s", "seqid,fielddescn", "", New clsCommon().ConditionDs("viewname", "=", m_ViewName & ""), "", "seq"})
            Dim mSave As New DataSet
            Dim mTable As DataTable = mSave.Tables.Add("custview_s")
            mTable.Columns.Add("seqid")
            mTable.Columns.Add("seq")
            mTable.Columns.Add("fieldwidth")
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim i As Integer = mNames.IndexOf(dr("fielddescn") & "")
                If i >= 0 Then mTable.Rows.Add(dr("seqid"), mOrder(i), mWidths(i))
            Next
            Dim mMsg As String = "OK"
            If mTable.Rows.Count > 0 Then
                mType = Reflection.Assembly.LoadFrom(pub_DllPath & "updateservice.dll").GetType("UpdateData")
                mMsg = mType.GetMethod("UpdateRecords").Invoke(Activator.CreateInstance(mType), New Object() {m_UserId, m_Password, "custview_s", mSave})
            End If
            RaiseEvent ProcessComplete_GridviewColumns(mMsg)
        Catch ex As Exception
            RaiseEvent ProcessComplete_GridviewColumns(ex.ToString)
        End Try
    End Sub

    Private Sub ReadColumns()
        mNames = New List(Of String) : mOrder = New List(Of Integer) : mWidths = New List(Of Integer)
        For Each mCol As DataGridViewColumn In m_GridView.Columns
            mNames.Add(mCol.Name)
            mOrder.Add(mCol.DisplayIndex)
            mWidths.Add(mCol.Width)
        Next
    End Sub
End Class
