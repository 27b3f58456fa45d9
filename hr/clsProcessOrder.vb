''' <summary>
''' Saves a document (head and detail DataSets) of table m_TableName through the order service on a thread slot.
''' </summary>
Public Class clsProcessOrder
    Friend m_TableName As String
    Friend m_AddMode As Boolean
    Friend m_headDs As DataSet
    Friend m_dtDs As DataSet
    Friend m_ThreadId As String
    ' e is "OK" when saved, else the service's answer or the exception text.
    Public Event ProcessComplete_SaveOrder(ByVal e As String, ByVal ThreadId As Integer)

    Public Sub ProcessSaveOrder()
        Dim mThreadId As Integer = Val(Me.m_ThreadId)
        Try
            Dim MobjClass As Type = Reflection.Assembly.LoadFrom(pub_DllPath & "processorderservice.dll").GetType("ProcessOrder")
            Dim e As String = MobjClass.GetMethod("SaveOrder").Invoke(Activator.CreateInstance(MobjClass), New Object() {pub_UserName, pub_Password, Me.m_TableName, Me.m_AddMode, Me.m_headDs, Me.m_dtDs})
            RaiseEvent ProcessComplete_SaveOrder(e, mThreadId)
        Catch ex As Exception
            RaiseEvent ProcessComplete_SaveOrder(ex.ToString, mThreadId)
        End Try
    End Sub
End Class
