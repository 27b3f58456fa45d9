''' <summary>
''' Runs the monthly stock account process for the period in m_ds on a thread slot.
''' </summary>
Public Class clsProcess
    Friend m_ds As DataSet
    Friend m_ThreadId As String
    ' strError is the service's answer ("OK…" when done) or the exception text.
    Public Event GetDataComplete_MonthlyAccProcess(ByVal strError As String, ByVal ThreadId As String)

    Public Sub MonthlyAccProcess()
        Try
            Dim MobjClass As Type = Reflection.Assembly.LoadFrom(pub_DllPath & "processservice.dll").GetType("ProcessData")
            Dim e As String = MobjClass.GetMethod("MonthlyAccProcess").Invoke(Activator.CreateInstance(MobjClass), New Object() {pub_UserName, pub_Password, Me.m_ds})
            RaiseEvent GetDataComplete_MonthlyAccProcess(e, Me.m_ThreadId)
        Catch ex As Exception
            RaiseEvent GetDataComplete_MonthlyAccProcess(ex.ToString, Me.m_ThreadId)
        End Try
    End Sub
End Class
