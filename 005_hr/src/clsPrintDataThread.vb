''' <summary>
''' Fetches the rows of a report through the print service on a thread slot; set the m_* inputs, then run PrintData.
''' </summary>
Public Class clsPrintDataThread
    Friend m_procedureName As String
    Public Property set_m_procedureName() As String
        Get
            Return Me.m_procedureName
        End Get
        Set(ByVal Value As String)
            Me.m_procedureName = Value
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
    Friend m_WhereDsSubWhereStr As String
    Public Property set_m_WhereDsSubWhereStr() As String
        Get
            Return Me.m_WhereDsSubWhereStr
        End Get
        Set(ByVal Value As String)
            Me.m_WhereDsSubWhereStr = Value
        End Set
    End Property
    Friend m_reportfilename As String
    Public Property set_m_reportfilename() As String
        Get
            Return Me.m_reportfilename
        End Get
        Set(ByVal Value As String)
            Me.m_reportfilename = Value
        End Set
    End Property
    Friend m_ThreadId As String
    Public Property set_m_ThreadId() As String
        Get
            Return Me.m_ThreadId
        End Get
        Set(ByVal Value As String)
            Me.m_ThreadId = Value
        End Set
    End Property
    Public Event ProcessComplete_PrintData(ByVal e As String, ByVal ds As DataSet, ByVal ReportFileName As String, ByVal ThreadId As Integer)

    Public Sub PrintData()
        Throw New NotImplementedException
    End Sub
End Class
