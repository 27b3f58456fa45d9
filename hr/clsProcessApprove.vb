''' <summary>
''' Approves the documents m_OdrStr of form m_FormId through the approve service on a thread slot.
''' </summary>
Public Class clsProcessApprove
    Friend m_OdrStr As String
    Friend m_FormId As String
    Friend m_ThreadId As String
    ' e is the service's answer ("Y…" when approved) or the exception text.
    Public Event ProcessComplete_Approve(ByVal e As String, ByVal ThreadId As Integer)

    Public Sub ProcessApproveOrder()
        Dim mThreadId As Integer = Val(Me.m_ThreadId)
        Try
            Dim MobjClass As Type = Reflection.Assembly.LoadFrom(pub_DllPath & "approveservice.dll").GetType("ApproveData")
            Dim e As String = MobjClass.GetMethod("ApproveFormOrder").Invoke(Activator.CreateInstance(MobjClass), New Object() {pub_UserName, pub_Password, Me.m_FormId, Me.m_OdrStr})
            RaiseEvent ProcessComplete_Approve(e, mThreadId)
        Catch ex As Exception
            RaiseEvent ProcessComplete_Approve(ex.ToString, mThreadId)
        End Try
    End Sub
End Class
