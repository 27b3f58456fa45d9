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

    ''' <summary>
    ''' Runs the m_procedureName report procedure of the print service; the rows go to ThreadDs and to the
    ''' event, whose first argument is "OK", or "N" and the reason when the rows can't be had.
    ''' </summary>
    Public Sub PrintData()
        Dim mThreadId As Integer = Val(Me.m_ThreadId)
        Dim mDS As New DataSet
        Try
            ThreadDs(mThreadId) = New DataSet
            Dim MobjClass As Type = Reflection.Assembly.LoadFrom(pub_DllPath & "printservice.dll").GetType("PrintData")
            Dim MobjCivils() As Object = New Object() {pub_UserName, pub_Password, Me.m_procedureName, Me.m_whereStr, Me.m_whereDs, Me.m_WhereDsSubWhereStr}
            mDS = MobjClass.GetMethod("GetPrintDataSet").Invoke(Activator.CreateInstance(MobjClass), MobjCivils)
            ThreadDs(mThreadId) = mDS
            RaiseEvent ProcessComplete_PrintData("OK", mDS, Me.m_reportfilename, mThreadId)
        Catch ex As Exception
            RaiseEvent ProcessComplete_PrintData("N " & ex.GetBaseException.Message, mDS, Me.m_reportfilename, mThreadId)
        End Try
    End Sub
End Class
