''' <summary>
''' Fetches one page of a list into ThreadDs(m_ThreadId) on a thread slot.
''' </summary>
Public Class clsProcessPageSizeDataSet
    ''' <summary>
    ''' Each set_m_ property reads and writes the Friend field just above it, so both ways of
    ''' filling the job reach the same value.
    ''' </summary>
    Friend m_tbNameStr As String
    Public Property set_m_tbNameStr() As String
        Get
            Return Me.m_tbNameStr
        End Get
        Set(ByVal Value As String)
            Me.m_tbNameStr = Value
        End Set
    End Property
    Friend m_whereStr As String
    Public Property set_m_whereStr() As String
        Get
            Return Me.m_whereStr
        End Get
        Set(ByVal Value As String)
            Me.m_whereStr = Value
        End Set
    End Property
    Friend m_whereDs As DataSet
    Public Property set_m_whereDs() As DataSet
        Get
            Return Me.m_whereDs
        End Get
        Set(ByVal Value As DataSet)
            Me.m_whereDs = Value
        End Set
    End Property
    ''' <summary>
    ''' Goes to the service before the table name; the argument order built in
    ''' ProcessGetPageDataset_SeqId must follow GetPageDataSetBySeqId's parameters.
    ''' </summary>
    Friend m_ViewSQLStr As String
    Public Property set_m_ViewSQLStr() As String
        Get
            Return Me.m_ViewSQLStr
        End Get
        Set(ByVal Value As String)
            Me.m_ViewSQLStr = Value
        End Set
    End Property
    Friend m_orderKey As String
    Public Property set_m_orderKey() As String
        Get
            Return Me.m_orderKey
        End Get
        Set(ByVal Value As String)
            Me.m_orderKey = Value
        End Set
    End Property
    ''' <summary>
    ''' Page number and page size travel as strings and are not checked or converted here.
    ''' </summary>
    Friend m_Page As String
    Public Property set_m_Page() As String
        Get
            Return Me.m_Page
        End Get
        Set(ByVal Value As String)
            Me.m_Page = Value
        End Set
    End Property
    Friend m_PageSize As String
    Public Property set_m_PageSize() As String
        Get
            Return Me.m_PageSize
        End Get
        Set(ByVal Value As String)
            Me.m_PageSize = Value
        End Set
    End Property
    Friend m_ThreadId As String
    ''' <summary>
    ''' Parsed with Val when the job runs, so "3" selects ThreadDs(3), and an empty or non-numeric
    ''' value selects slot 0.
    ''' </summary>
    Public Property set_m_ThreadId() As String
        Get
            Return Me.m_ThreadId
        End Get
        Set(ByVal Value As String)
            Me.m_ThreadId = Value
        End Set
    End Property
    ''' <summary>
    ''' e is "OK" on success, else the exception text; ThreadId is the parsed slot number.
    ''' </summary>
    Public Event ProcessComplete_GetPageDataSet_SeqId(ByVal e As String, ByVal ThreadId As Integer)

    ''' <summary>
    ''' Runs the fetch on the calling thread, and the event handler runs on that same thread when
    ''' the event is raised.
    ''' </summary>
    Public Sub ProcessGetPageDataset_SeqId()
        Dim mThreadId As Integer = Val(Me.m_ThreadId)
        Try
            '先清空传递的数据集
            ThreadDs(mThreadId) = New DataSet
            Dim MobjClass As Type = Reflection.Assembly.LoadFrom(pub_DllPath & "viewservice.dll").GetType("ViewData")
            ' Unlike the grouped fetch, no id key or group key is sent; these nine values follow
            ' the service method's parameter order.
            Dim MobjCivils() As Object = New Object() {pub_UserName, pub_Password, Me.m_ViewSQLStr, Me.m_tbNameStr, Me.m_whereStr, Me.m_whereDs, Me.m_orderKey, Me.m_Page, Me.m_PageSize}
            '获取完数据集，传递到主线程
            ThreadDs(mThreadId) = MobjClass.GetMethod("GetPageDataSetBySeqId").Invoke(Activator.CreateInstance(MobjClass), MobjCivils)
            ' Raised only after the slot has been replaced with the service's result.
            RaiseEvent ProcessComplete_GetPageDataSet_SeqId("OK", mThreadId)
        Catch ex As Exception
            ' The slot still holds the empty DataSet set at the start, not an earlier page.
            RaiseEvent ProcessComplete_GetPageDataSet_SeqId(ex.ToString, mThreadId)
        End Try
    End Sub
End Class
