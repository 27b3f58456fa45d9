''' <summary>
''' Runs the monthly stock account process for the period in m_ds on a thread slot.
''' </summary>
Public Class clsProcess
    Friend m_ds As DataSet
    Friend m_ThreadId As String
    Public Event GetDataComplete_MonthlyAccProcess(ByVal strError As String, ByVal ThreadId As String)

    Public Sub MonthlyAccProcess()
        Throw New NotImplementedException
    End Sub
End Class
