''' <summary>
''' Fetches one page of a grouped list into ThreadDs(m_ThreadId) on a thread slot.
''' </summary>
Public Class clsProcessGroupPageDataSet
    Friend m_tbNameStr As String
    Friend m_whereStr As String
    Friend m_whereDs As DataSet
    Friend m_ViewSQLStr As String
    Friend m_idkey As String
    Friend m_groupKey As String
    Friend m_orderKey As String
    Friend m_Page As String
    Friend m_PageSize As String
    Friend m_ThreadId As String
    Public Event ProcessComplete_GetGroupPageDataSet(ByVal e As String, ByVal ThreadId As Integer)

    Public Sub ProcessGetGroupPageDataset()
        Throw New NotImplementedException
    End Sub
End Class
