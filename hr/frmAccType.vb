' Maintains a tree of account categories stored in the "acctype" table, shown in the TV control,
' with text boxes for the selected entry's number, name and remark. The TagCode field holds the
' code of the current category or node and is shared by every handler: the menu items and tree
' selection set it, and the add, edit and delete buttons act on it. Each data operation loads a
' service assembly from pub_DllPath by reflection and calls a named method, always passing the
' credentials captured at construction first. A code two characters long is a top-level category.
Imports System.Reflection

Public Class frmAccType
    Dim RightStr As String = ""
    Dim mainCode As String = ""
    Dim TagCode As String = ""
    ''' <summary>
    ''' Copied from the globals once, when the form is constructed; later changes to pub_UserName or
    ''' pub_Password do not reach this form.
    ''' </summary>
    Dim mUserId As String = pub_UserName
    Dim mPassword As String = pub_Password

    Private Sub frmAccType_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form is shown before the rights check, so a user without rights sees it briefly
        ' before Dispose closes it.
        Me.Show()
        '权限检查
        Dim pClient As New clsLoginChecking
        RightStr = pClient.GetUserRight("acctype", True)

        ' An empty rights string means no access at all. Otherwise the second character gates both
        ' adding and editing, and the third character gates deleting.
        If Len(RightStr) = 0 Then
            Me.Dispose()
        Else
            If Mid(RightStr, 2, 1) = 0 Then
                btnAdd.Enabled = False
                btnEdit.Enabled = False
            End If
            If Mid(RightStr, 3, 1) = 0 Then
                btnDel.Enabled = False
            End If
            pClient = Nothing

            ' The tree opens on category "01" (assets, per the menu comments).
            TagCode = "01"
            Call GetTreeViewList()
        End If
    End Sub

    Private Sub s_menu_01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_01.Click
        TagCode = "01" '资产类
        Call GetTreeViewList()
    End Sub

    Private Sub s_menu_02_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_02.Click
        TagCode = "02" '负债类
        Call GetTreeViewList()
    End Sub

    Private Sub s_menu_03_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_03.Click
        TagCode = "03" '所有者权益
        Call GetTreeViewList()
    End Sub

    Private Sub s_menu_04_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_04.Click
        TagCode = "04" '成本类
        Call GetTreeViewList()
    End Sub

    Private Sub s_menu_05_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_05.Click
        TagCode = "05" '损益类(收)
        Call GetTreeViewList()
    End Sub

    Private Sub s_menu_06_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_06.Click
        TagCode = "06" '损益类(支)
        Call GetTreeViewList()
    End Sub

    ''' <summary>
    ''' With no argument, the tree and the text boxes are cleared before reloading. When a code is
    ''' passed, the existing nodes stay, so a newly inserted top-level code can be added without a
    ''' full rebuild.
    ''' </summary>
    Private Sub GetTreeViewList(Optional ByVal TagCode2 As String = "")
        If Len(TagCode2) = 0 Then
            Dim tn As New TreeNode
            TV.Nodes.Clear() 'Remove all nodes from the TreeView control.

            txtTypeId.Text = ""
            txtType.Text = ""
            txtRemk.Text = ""
        End If

        Dim pClient As New clsProcessTree
        ' left(code,2) has at most two characters, so this filter matches rows only while TagCode
        ' is a two-character category code.
        Dim pWhere As String = "left(code,2)='" & TagCode & "'"
        pClient.ReturnTreeViewNodeList(TV, "acctype", "code,type as descn", TagCode2, pWhere, "typeid")
    End Sub

    Private Sub TV_AfterSelect_1(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TV.AfterSelect

        'Get selected tree code
        Dim pCode As String
        pCode = e.Node.Tag.ToString
        ' Child nodes are dropped only when a different node is selected. Re-selecting the current
        ' node keeps the children it already shows.
        If TagCode <> pCode Then TV.SelectedNode.Nodes.Clear()
        TagCode = pCode

        Dim pClient As New clsProcessTree
        ' Leaf labels are built as "typeid-type", the same format btnEdit_Click writes back into
        ' the node text.
        pClient.ReturnTreeViewLeafNodeList(TV, "acctype", "code,typeid+'-'+type as descn", TagCode, "", "", "typeid")
        Call GetNodeValueDs(pCode)
    End Sub

    ''' <summary>
    ''' This fills the text boxes from the first row whose code equals myCode. It clears them first,
    ''' so a missing row leaves them empty. lblType keeps the stored name, while txtType can still
    ''' be edited.
    ''' </summary>
    Private Sub GetNodeValueDs(ByVal myCode As String)
        txtTypeId.Text = ""
        txtType.Text = ""
        lblType.Text = ""
        txtRemk.Text = ""

        Dim dsAccType As DataSet = New DataSet
        Dim pDllPath As String = pub_DllPath & "searchservice.dll"
        Dim DllAss As [Assembly] = [Assembly].LoadFrom(pDllPath)
        Dim ObjApp As Type
        Dim rmObj As Object

        ObjApp = DllAss.GetType("SearchData")
        rmObj = Activator.CreateInstance(ObjApp)

        Dim methodInfo As MethodInfo = ObjApp.GetMethod("GetSQLDataSetByOrderKey")
        ' Single quotes are doubled so that a code containing ' stays inside the SQL string
        ' literal.
        Dim args() As Object = New Object() {mUserId, mPassword, "acctype", "code,typeid,type,remk", "code='" & Replace(myCode, "'", "''") & "'", "code"}
        Try
            dsAccType = methodInfo.Invoke(rmObj, args)
            Dim irows As Integer = dsAccType.Tables(0).Rows.Count
            If irows > 0 Then
                txtTypeId.Text = dsAccType.Tables(0).Rows(0).Item("typeid").ToString
                txtType.Text = dsAccType.Tables(0).Rows(0).Item("type").ToString
                lblType.Text = dsAccType.Tables(0).Rows(0).Item("type").ToString
                txtRemk.Text = dsAccType.Tables(0).Rows(0).Item("remk").ToString
            End If
        Catch ex As Exception
            ' Load or invoke failures are only reported. The boxes stay cleared and the form stays
            ' open.
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
        dsAccType.Dispose()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If Len(txtTypeId.Text) = 0 Then
            MsgBox("请输入科目编号！", MsgBoxStyle.OkCancel)
            txtTypeId.Focus()
            Exit Sub
        End If
        If Len(txtType.Text) = 0 Then
            MsgBox("请输入科目名称！", MsgBoxStyle.OkCancel)
            txtType.Focus()
            Exit Sub
        End If
        ' A current code of 22 characters is the deepest allowed level, so nothing can be added
        ' beneath it.
        If Len(TagCode) = 22 Then
            MsgBox("已达到最大层数，不能再往下添加！", MsgBoxStyle.OkCancel)
            txtType.Focus()
            Exit Sub
        End If

        Dim pTypeId As String = txtTypeId.Text & ""
        Dim pType As String = txtType.Text
        Dim pRemk As String = txtRemk.Text

        Dim pField As String = "typeid,type,remk"
        ' pValue is a ready-made SQL value list, in the order of pField, with each value quoted
        ' and its single quotes doubled.
        Dim pValue As String = "'" & Replace(pTypeId, "'", "''") & "','" & Replace(pType, "'", "''") & "','" & Replace(pRemk, "'", "''") & "'"

        Try
            '调用添加函数实现数据新增
            Dim sTreeCode As String '返回树节点生成代码
            Dim DllPath As String = pub_DllPath & "insertservice.dll"
            Dim DllAss As [Assembly] = [Assembly].LoadFrom(DllPath)
            Dim ObjApp As Type
            Dim rmObj As Object

            ObjApp = DllAss.GetType("InsertData")
            rmObj = Activator.CreateInstance(ObjApp)
            Dim methodInfo As MethodInfo = ObjApp.GetMethod("InsertTreeNodes")
            ' The new row goes under TagCode, and the service returns the tree code it generated
            ' for it.
            Dim args() As Object = New Object() {mUserId, mPassword, "acctype", "code", TagCode, pField, pValue}

            sTreeCode = methodInfo.Invoke(rmObj, args)

            ' A two-character result is a new top-level code, so it is appended at the root. Any
            ' longer result is added as a leaf under the current node.
            If Len(sTreeCode) = 2 Then
                Call GetTreeViewList(sTreeCode)
            Else
                Dim pClient As New clsProcessTree
                pClient.ReturnTreeViewLeafNodeList(TV, "acctype", "code,type as descn", TagCode, sTreeCode, "", "typeid")
            End If

            Call ClearValue()

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' Top-level categories (two-character codes) are fixed, so editing is refused before any
        ' input is checked.
        If Len(TagCode) = 2 Then
            MsgBox("不能修改最顶层科目名称！", MsgBoxStyle.OkCancel)
            Exit Sub
        End If
        If Len(txtTypeId.Text) = 0 Then
            MsgBox("请输入科目编号！", MsgBoxStyle.OkCancel)
            txtTypeId.Focus()
            Exit Sub
        End If
        If Len(txtType.Text) = 0 Then
            MsgBox("请输入科目名称！", MsgBoxStyle.OkCancel)
            txtType.Focus()
            Exit Sub
        End If

        Dim pTypeId As String = txtTypeId.Text
        Dim pType As String = txtType.Text
        Dim pRemk As String = txtRemk.Text

        Try
            Dim DllPath As String = pub_DllPath & "updateservice.dll"
            Dim DllAss As [Assembly] = [Assembly].LoadFrom(DllPath)
            Dim ObjApp As Type
            Dim rmObj As Object

            ObjApp = DllAss.GetType("UpdateData")
            rmObj = Activator.CreateInstance(ObjApp)

            Dim strResult As String

            Dim methodInfo As MethodInfo = ObjApp.GetMethod("UpdateTreeNodes")
            ' The argument count must match the signature of UpdateTreeNodes exactly, which is why
            ' twelve empty strings pad the call. A mismatch makes Invoke throw, and the Catch
            ' below reports it.
            Dim args() As Object = New Object() {mUserId, mPassword, "acctype", TagCode, pTypeId, pType, pRemk, _
                                                 "", "", "", "", "", "", "", "", "", "", "", ""}
            strResult = methodInfo.Invoke(rmObj, args)
            ' Failures come back as text starting with "err" rather than as exceptions. In that
            ' case the tree label is left unchanged.
            If Strings.Left(strResult, 3) = "err" Then
                MsgBox(strResult)
                Exit Sub
            End If

            ' The node label is rebuilt locally in the "typeid-type" form instead of being
            ' reloaded from the table.
            TV.SelectedNode.Text = pTypeId & "-" & pType
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        If Len(TagCode) = 0 Then
            MsgBox("没有选择内容！")
            Exit Sub
        End If
        ' Two-character codes are the default top categories and can never be deleted.
        If Len(TagCode) = 2 Then
            MsgBox("不能删除默认顶层科目分类！")
            Exit Sub
        End If

        ' The prompt states that all sub-entries go with the entry. The cascade itself is left to
        ' DeleteTreeNodes, and only this node is removed from the tree.
        If MsgBox("确定删除当前科目及下级所有科目吗？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            '调用删除函数实现数据删除
            Try
                Dim DllPath As String = pub_DllPath & "deleteservice.dll"
                Dim DllAss As [Assembly] = [Assembly].LoadFrom(DllPath)
                Dim ObjApp As Type
                Dim rmObj As Object

                ObjApp = DllAss.GetType("DeleteData")
                rmObj = Activator.CreateInstance(ObjApp)
                Dim methodInfo As MethodInfo = ObjApp.GetMethod("DeleteTreeNodes")
                Dim args() As Object = New Object() {mUserId, mPassword, "acctype", TagCode}
                Dim strResult As String = methodInfo.Invoke(rmObj, args)
                ' Success is any reply beginning with "OK", in any letter case. Any other text is
                ' shown to the user as the reason.
                If UCase(Mid(strResult, 1, 2)) = "OK" Then
                    ' TagCode is cleared first, so that if nothing ends up selected, a later add
                    ' or edit does not act on the deleted code.
                    TagCode = ""
                    TV.SelectedNode.Remove()
                    Call ClearValue()

                    ' If the tree still has a selected node after removal, it becomes the current
                    ' node and its details are loaded.
                    If TV.SelectedNode Is Nothing Then Exit Sub
                    TagCode = TV.SelectedNode.Tag
                    Call GetNodeValueDs(TagCode)
                Else
                    MsgBox(strResult, MsgBoxStyle.Information, "信息提示")
                End If
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Information, "信息提示")
            End Try
        End If
    End Sub

    Private Sub ClearValue()
        txtTypeId.Text = ""
        txtType.Text = ""
        txtRemk.Text = ""
        ' Focus returns to the number box, ready for the next entry.
        txtTypeId.Focus()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Dispose()
    End Sub
End Class
