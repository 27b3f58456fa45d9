''' <summary>
''' Fills tree views and combo boxes from the search service, and places the drop-down tree panel.
''' </summary>
Public Class clsProcessTree

    Public Sub ReturnTreeViewNodeList(ByVal tv As TreeView, ByVal tbName As String, ByVal FieldStr As String, ByVal TagCode As String, ByVal WhereStr As String, ByVal OrderKey As String)
        Throw New NotImplementedException
    End Sub

    Public Sub ReturnTreeViewLeafNodeList(ByVal tv As TreeView, ByVal tbName As String, ByVal FieldStr As String, ByVal ParentCode As String, ByVal NewCode As String, ByVal WhereStr As String, ByVal OrderKey As String)
        Throw New NotImplementedException
    End Sub

    Public Sub AssignComBomList(ByVal tbName As String, ByVal FieldStr As String, ByVal WhereStr As String, ByVal OrderKey As String, ByVal cbo As ComboBox, ByVal CurrentText As String)
        Throw New NotImplementedException
    End Sub

    Public Sub AssignComBomList_ByDataSet(ByVal tbName As String, ByVal FieldStr As String, ByVal WhereStr As String, ByVal OrderKey As String, ByVal cbo As ComboBox, ByVal CurrentText As String)
        Throw New NotImplementedException
    End Sub

    Public Sub DealTVPositions(ByVal pnl As Panel, ByVal mLeft As Integer, ByVal mTop As Integer, ByVal mWidth As Integer, ByVal mHeight As Integer)
        Throw New NotImplementedException
    End Sub
End Class
