''' <summary>
''' Fetches one page of a grouped list into ThreadDs(m_ThreadId) on a thread slot.
''' </summary>
Public Class clsProcessGroupPageDataSet
    ''' <summary>
    ''' After the user name and password, these fields go to GetGroupPageDataSet in declaration
    ''' order, except m_ThreadId, which only picks the slot.
    ''' </summary>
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
        ' Val turns an empty or non-numeric m_ThreadId into 0, so such a job uses slot 0 of
        ' ThreadDs.
        Dim mThreadId As Integer = Val(Me.m_ThreadId)
        Try
            '先清空传递的数据集
            ThreadDs(mThreadId) = New DataSet
            Dim MobjClass As Type = Reflection.Assembly.LoadFrom(pub_DllPath & "viewservice.dll").GetType("ViewData")
            Dim MobjCivils() As Object = New Object() {pub_UserName, pub_Password, Me.m_ViewSQLStr, Me.m_tbNameStr, Me.m_whereStr, Me.m_whereDs, Me.m_idkey, Me.m_groupKey, Me.m_orderKey, Me.m_Page, Me.m_PageSize}
            ' If the call throws, the slot keeps the empty DataSet set just before.
            ThreadDs(mThreadId) = MobjClass.GetMethod("GetGroupPageDataSet").Invoke(Activator.CreateInstance(MobjClass), MobjCivils)
            ' Only "OK" tells the handler that the slot holds the fetched page.
            RaiseEvent ProcessComplete_GetGroupPageDataSet("OK", mThreadId)
        Catch ex As Exception
            RaiseEvent ProcessComplete_GetGroupPageDataSet(ex.ToString, mThreadId)
        End Try
    End Sub
End Class
