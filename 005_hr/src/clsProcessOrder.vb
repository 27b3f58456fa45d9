''' <summary>
''' Saves a document (head and detail DataSets) of table m_TableName through the order service on a thread slot.
''' </summary>
Public Class clsProcessOrder
    Friend m_TableName As String
    Friend m_AddMode As Boolean
    Friend m_headDs As DataSet
    Friend m_dtDs As DataSet
    Friend m_ThreadId As String
    Public Event ProcessComplete_SaveOrder(ByVal e As String, ByVal ThreadId As Integer)

    Public Sub ProcessSaveOrder()
        Throw New NotImplementedException
    End Sub
End Class
