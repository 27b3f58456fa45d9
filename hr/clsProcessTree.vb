''' <summary>
''' Fills tree views and combo boxes from the search service, and places the drop-down tree panel.
''' A tree table's key is the first field of FieldStr (code or strid), 2 characters a level; the
''' node text is the descn field.
''' </summary>
Public Class clsProcessTree

    ''' <summary>
    ''' Adds the top-level (2-character) nodes that are not there yet, under the "000000" root
    ''' node when the caller added one. A TagCode (a node just added) is made visible.
    ''' </summary>
    Public Sub ReturnTreeViewNodeList(ByVal tv As TreeView, ByVal tbName As String, ByVal FieldStr As String, ByVal TagCode As String, ByVal WhereStr As String, ByVal OrderKey As String)
        Dim mNodes As TreeNodeCollection = tv.Nodes
        If tv.Nodes.Count > 0 AndAlso tv.Nodes(0).Tag & "" = "000000" Then mNodes = tv.Nodes(0).Nodes
        AddNodes(mNodes, tbName, FieldStr, "", TagCode, WhereStr, OrderKey)
        If mNodes IsNot tv.Nodes Then tv.Nodes(0).Expand()
    End Sub

    ''' <summary>
    ''' Adds the children of ParentCode ("000000", the root, has the top level) that are not there
    ''' yet under the selected node; a NewCode (a node just added) is made visible.
    ''' </summary>
    Public Sub ReturnTreeViewLeafNodeList(ByVal tv As TreeView, ByVal tbName As String, ByVal FieldStr As String, ByVal ParentCode As String, ByVal NewCode As String, ByVal WhereStr As String, ByVal OrderKey As String)
        If tv.SelectedNode Is Nothing Then Exit Sub
        If ParentCode = "000000" Then ParentCode = ""
        AddNodes(tv.SelectedNode.Nodes, tbName, FieldStr, ParentCode, NewCode, WhereStr, OrderKey)
        tv.SelectedNode.Expand()
    End Sub

    Private Sub AddNodes(ByVal mNodes As TreeNodeCollection, ByVal tbName As String, ByVal FieldStr As String, ByVal ParentCode As String, ByVal ShowCode As String, ByVal WhereStr As String, ByVal OrderKey As String)
        Dim KeyField As String = Trim(Split(FieldStr, ",")(0))
        ' The children of ParentCode: its code and two characters more.
        Dim ds As DataSet = New clsCommon().GetWhereDs(tbName, FieldStr, WhereStr, OrderKey, KeyField, "like", ParentCode & "__")
        If ds.Tables.Count = 0 Then Exit Sub
        For Each dr As DataRow In ds.Tables(0).Rows
            Dim mCode As String = dr(KeyField) & ""
            Dim mNode As TreeNode = Nothing
            For Each n As TreeNode In mNodes
                If n.Tag & "" = mCode Then mNode = n
            Next
            If mNode Is Nothing Then
                mNode = New TreeNode
                mNode.Tag = mCode
                mNodes.Add(mNode)
            End If
            mNode.Text = dr("descn") & ""
            If mCode = ShowCode Then mNode.EnsureVisible()
        Next
    End Sub

    ''' <summary>
    ''' Lists the descn field of the query in the combo box and keeps the text shown.
    ''' </summary>
    Public Sub AssignComBomList(ByVal tbName As String, ByVal FieldStr As String, ByVal WhereStr As String, ByVal OrderKey As String, ByVal cbo As ComboBox, ByVal CurrentText As String)
        Dim ds As DataSet = New clsCommon().GetCustomerDs(tbName, FieldStr, WhereStr, OrderKey)
        cbo.Items.Clear()
        If ds.Tables.Count > 0 Then
            For Each dr As DataRow In ds.Tables(0).Rows
                cbo.Items.Add(dr("descn") & "")
            Next
        End If
        cbo.Text = CurrentText
    End Sub

    ''' <summary>
    ''' Binds the query to the combo box: descn is shown, idvalue is the SelectedValue. The item
    ''' whose text is CurrentText stays selected; no item when there is none.
    ''' </summary>
    Public Sub AssignComBomList_ByDataSet(ByVal tbName As String, ByVal FieldStr As String, ByVal WhereStr As String, ByVal OrderKey As String, ByVal cbo As ComboBox, ByVal CurrentText As String)
        Dim ds As DataSet = New clsCommon().GetCustomerDs(tbName, FieldStr, WhereStr, OrderKey)
        If ds.Tables.Count = 0 Then Exit Sub
        cbo.DataSource = Nothing
        cbo.DisplayMember = "descn"
        cbo.ValueMember = "idvalue"
        cbo.DataSource = ds.Tables(0)
        cbo.SelectedIndex = cbo.FindStringExact(CurrentText)
    End Sub

    ''' <summary>
    ''' Shows the drop-down tree panel at the given place and size, above the other controls.
    ''' </summary>
    Public Sub DealTVPositions(ByVal pnl As Panel, ByVal mLeft As Integer, ByVal mTop As Integer, ByVal mWidth As Integer, ByVal mHeight As Integer)
        pnl.SetBounds(mLeft, mTop, mWidth, mHeight)
        pnl.Visible = True
        pnl.BringToFront()
    End Sub
End Class
