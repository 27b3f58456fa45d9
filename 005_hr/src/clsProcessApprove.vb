''' <summary>
''' Approves the documents m_OdrStr of form m_FormId through the approve service on a thread slot.
''' </summary>
Public Class clsProcessApprove
    Friend m_OdrStr As String
    Friend m_FormId As String
    Friend m_ThreadId As String
    Public Event ProcessComplete_Approve(ByVal e As String, ByVal ThreadId As Integer)

    Public Sub ProcessApproveOrder()
        Throw New NotImplementedException
    End Sub
End Class
