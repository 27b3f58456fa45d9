''' <summary>
''' Puts the columns of m_GridView in the order and captions of the custom view m_ViewName.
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

    Public Sub SetColumnsSequence()
        Throw New NotImplementedException
    End Sub
End Class
