''' <summary>
''' Maintains a tree of inventory-type properties stored in the invtype_property table, letting the
''' user browse, add, rename and delete nodes. On load the user's right string decides which buttons
''' work, and the tree is then built under a root node tagged "000000". Selecting a node stores its
''' code in TagCode, which the add, edit and delete handlers all read, and also reloads that node's
''' children and fills the text boxes. Each data operation loads a service assembly from pub_DllPath
''' at run time and calls one of its methods by reflection, always passing the stored user id and
''' password first.
''' </summary>
Public Class frmInvType_Property
    ''' <summary>
    ''' Permission flags by position: the second character gates both add and edit, and the third
    ''' gates delete.
    ''' </summary>
    Dim RightStr As String = ""
    ''' <summary>
    ''' Code of the selected node, or "000000" for the root; the add, edit and delete handlers map
    ''' the root to an empty code before using it.
    ''' </summary>
    Dim TagCode As String = ""
    ''' <summary>
    ''' Credentials are read once, when the form is created, and are sent as the first two arguments
    ''' of every reflective call.
    ''' </summary>
    Dim mUserId As String = pub_UserName
    Dim mPassword As String = pub_Password
    Private Sub frmInvType_Property_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Show()
        Dim MyRights As New clsLoginChecking
        RightStr = MyRights.GetUserRight("invtype", True)
        ' An empty right string closes the form at once, before any buttons or tree are set up.
        If Len(RightStr) = 0 Then
            Me.Dispose()
            Exit Sub
        End If
        If Mid(RightStr, 2, 1) = 0 Then '添加
            btnAdd.Enabled = False
            btnEdit.Enabled = False
        End If
        '权限 增加 修改 删除 浏览分解
        If Mid(RightStr, 3, 1) = 0 Then '删除
            btnDel.Enabled = False
        End If
        MyRights = Nothing
        ' An empty code rebuilds the whole tree from the root.
        GetTreeViewList("")
    End Sub

    Private Sub GetTreeViewList(ByVal TagCode2 As String)
        Dim myTreeNode As New TreeNode
        ' Only a full reload clears the tree and recreates the root; a non-empty code, as passed
        ' after adding a first-level node, keeps the existing nodes.
        If Len(TagCode2) = 0 Then
            TV.Nodes.Clear()
            myTreeNode = New TreeNode
            myTreeNode.Text = "主节点"
            myTreeNode.Tag = "000000"
            TV.Nodes.Add(myTreeNode)
        End If
        Dim myProcessTree As New clsProcessTree
        myProcessTree.ReturnTreeViewNodeList( _
        TV, "invtype_property", "code,descn as descn", TagCode2, "", "seq")
    End Sub

    Private Sub TV_AfterSelect_1(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TV.AfterSelect
        Dim myCode As String = e.Node.Tag.ToString()
        ' Children are cleared only when the selection moves to a different node, so that the leaf
        ' reload below does not add duplicates under it.
        If TagCode <> myCode Then
            TV.SelectedNode.Nodes.Clear()
        End If
        TagCode = myCode
        Dim myProcessTree As New clsProcessTree
        myProcessTree.ReturnTreeViewLeafNodeList( _
            TV, "invtype_property", "code,descn as descn", TagCode, "", "", "seq")
        '----加载点击上的数据
        GetNodeValueDs(myCode)
    End Sub

    Private Sub GetNodeValueDs(ByVal myCode As String)
        ' The root has no row of its own, so its code is sent as empty.
        If myCode = "000000" Then
            myCode = ""
        End If
        ' The fields are cleared first so that when no row is found, or the query fails, they stay
        ' blank instead of showing the previous node.
        txtSeq.Text = ""
        txtDescn.Text = ""
        lblDescn.Text = ""
        txtRemk.Text = ""
        Dim MyDs As New DataSet
        Dim RowCount As Integer
        Dim myPath As String = pub_DllPath & "searchservice.dll"
        Dim myAsm As Reflection.Assembly
        myAsm = Reflection.Assembly.LoadFrom(myPath)
        Dim myObject As Object
        Dim myType As Type
        myType = myAsm.GetType("SearchData")
        myObject = Activator.CreateInstance(myType)
        Dim myMethodInfo As Reflection.MethodInfo
        myMethodInfo = myType.GetMethod("GetSQLDataSetByOrderKey")
        ' Arguments are the table, the columns, a filter on the code and the order column.
        Dim args() As Object = New Object() {mUserId, mPassword, "invtype_property", _
                    "seq,code,descn,remk", "code='" & myCode & "'", "code"}
        Try
            MyDs = myMethodInfo.Invoke(myObject, args)
            RowCount = MyDs.Tables(0).Rows.Count
            ' Only the first matching row is shown.
            If RowCount > 0 Then
                txtSeq.Text = MyDs.Tables(0).Rows(0)("seq").ToString
                txtDescn.Text = MyDs.Tables(0).Rows(0)("descn").ToString
                lblDescn.Text = MyDs.Tables(0).Rows(0)("descn").ToString
                txtRemk.Text = MyDs.Tables(0).Rows(0)("remk").ToString
            End If
        Catch Err As Exception
            MsgBox(Err.ToString, vbQuestion, "信息提示")
        End Try
        MyDs.Dispose()
    End Sub
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If Len(txtDescn.Text) = 0 Then
            MsgBox("请输入属性名称！", vbOKCancel)
            txtDescn.Focus()
            Exit Sub
        End If
        ' A selected non-root code of length 6 is refused as the deepest level; the root and
        ' shorter codes pass.
        If TagCode <> "000000" And Len(TagCode) = 6 Then
            MsgBox("已达到最大层数，不能再往下添加！", vbOKCancel)
            txtDescn.Focus()
            Exit Sub
        End If
        ' When the root is selected, the empty parent code places the new node at the first level.
        If TagCode = "000000" Then
            TagCode = ""
        End If
        Dim myDescn, myRemk As String
        Dim mySeq As Integer
        ' Val returns 0 for empty or non-numeric text, so a blank sequence is saved as 0.
        mySeq = Val(txtSeq.Text) '序号
        myDescn = txtDescn.Text
        myRemk = txtRemk.Text '备注
        '----
        Dim Col As String = "seq,descn,remk"
        ' Single quotes in the text are doubled so they survive inside the quoted values.
        Dim Value As String = "'" & mySeq & "','" & myDescn.Replace("'", "''") & "','" & myRemk.Replace("'", "''") & "'"
        Dim myPath As String
        Dim myAsm As Reflection.Assembly
        Dim args() As Object
        Dim myType As Type
        Dim myProcessTree As clsProcessTree
        Dim myObject As Object
        Dim myMethodInfo As Reflection.MethodInfo
        Dim FocusNode As String
        Try
            myPath = pub_DllPath & "insertservice.dll"
            myAsm = Reflection.Assembly.LoadFrom(myPath)
            myType = myAsm.GetType("InsertData")
            myObject = Activator.CreateInstance(myType)
            myMethodInfo = myType.GetMethod("InsertTreeNodes")
            args = New Object() {mUserId, mPassword, "invtype_property", _
                                 "code", TagCode, Col, Value}
            ' The returned code of the new node decides how the tree is refreshed.
            FocusNode = myMethodInfo.Invoke(myObject, args)
            ' A two-character code is a first-level node, which is reloaded from the top; a deeper
            ' node reloads the parent's leaves with the new code passed as the focus.
            If Len(FocusNode) = 2 Then '第一层
                GetTreeViewList(FocusNode)
            Else
                myProcessTree = New clsProcessTree
                myProcessTree.ReturnTreeViewLeafNodeList(TV, "invtype_property", "code,descn as descn", TagCode, FocusNode, "", "seq")
            End If
            ' Clears only the sequence and name, so the remark stays for the next entry.
            ClearValue()
        Catch Err As Exception
            MsgBox(Err.ToString)
        End Try
    End Sub

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' The root cannot be edited: it maps to an empty code and is rejected below.
        If TagCode = "000000" Then
            TagCode = ""
        End If
        If Len(TagCode) = 0 Then
            MsgBox("没有选择内容！")
            Exit Sub
        End If
        If Len(txtDescn.Text) = 0 Then
            MsgBox("请输入部门名称！", vbOKCancel)
            txtDescn.Focus()
            Exit Sub
        End If
        Dim mySeq, myDescn, myRemk As String
        Dim result As String
        mySeq = Val(txtSeq.Text) '序号
        myDescn = txtDescn.Text
        myRemk = txtRemk.Text '备注
        Dim myPath As String
        Dim myAsm As Reflection.Assembly
        Dim args() As Object
        Dim myType As Type
        Dim myObject As Object
        Dim myMethodInfo As Reflection.MethodInfo
        Try
            myPath = pub_DllPath & "updateservice.dll"
            myAsm = Reflection.Assembly.LoadFrom(myPath)
            myType = myAsm.GetType("UpdateData")
            myObject = Activator.CreateInstance(myType)
            myMethodInfo = myType.GetMethod("UpdateTreeNodes")
            ' The trailing empty strings fill the remaining parameters, because a reflective
            ' Invoke needs the argument count to match the method.
            args = New Object() {mUserId, mPassword, "invtype_property", TagCode, mySeq, myDescn, myRemk, _
                             "", "", "", "", "", "", "", "", "", "", "", ""}
            result = myMethodInfo.Invoke(myObject, args)
            ' Failure is reported through a result starting with "err", not through an exception.
            If Strings.Left(result, 3) = "err" Then
                MsgBox(result)
                Exit Sub
            End If
            ' Only the tree label is updated; the sequence and remark are shown again on the next
            ' selection.
            TV.SelectedNode.Text = myDescn
        Catch Err As Exception
            MsgBox(Err.ToString)
        End Try
    End Sub

    Private Sub btnDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDel.Click
        If TagCode = "000000" Then
            TagCode = ""
        End If
        '一个是商品目录，再一个是部门，没有关联的操作，所以不需要添加过滤
        If Len(TagCode) = 0 Then
            MsgBox("没有选择内容！")
            Exit Sub
        End If
        Dim result As String
        If MsgBox("确定删除当前部门及下级所有部门吗？", vbYesNo) = vbYes Then
            Dim myPath As String
            Dim myAsm As Reflection.Assembly
            Dim args() As Object
            Dim myType As Type
            Dim myObject As Object
            Dim myMethodInfo As Reflection.MethodInfo
            Try
                myPath = pub_DllPath & "deleteservice.dll"
                myAsm = Reflection.Assembly.LoadFrom(myPath)
                myType = myAsm.GetType("DeleteData")
                myObject = Activator.CreateInstance(myType)
                myMethodInfo = myType.GetMethod("DeleteTreeNodes")
                args = New Object() {mUserId, mPassword, "invtype_property", TagCode}
                result = myMethodInfo.Invoke(myObject, args)
                ' Success requires the result to begin with "OK", in any letter case; anything
                ' else is shown to the user.
                If UCase(Mid(result, 1, 2)) <> "OK" Then
                    MsgBox(result, MsgBoxStyle.Information, "信息提示")
                    Exit Sub
                End If
                ' TagCode is cleared first, so if no node stays selected after the removal, no
                ' stale code is left.
                TagCode = ""
                TV.SelectedNode.Remove()
                ClearValue()
                If TV.SelectedNode Is Nothing Then Exit Sub
                ' The node the tree selects after the removal becomes current, and its details are
                ' loaded.
                TagCode = TV.SelectedNode.Tag
                GetNodeValueDs(TagCode)
            Catch err As Exception
                MsgBox(err.ToString)
            End Try
        End If
    End Sub

    Private Sub ClearValue()
        txtSeq.Text = ""
        txtDescn.Text = ""
        txtSeq.Focus()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Dispose()
    End Sub

End Class
