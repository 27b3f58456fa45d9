' Maintains a tree of warehouse records kept in the "wrh" table; each node's Tag holds its strid
' code, and the added root node carries "000000". Selecting a node loads its children and fills
' the edit boxes. Add, edit and delete each load a service DLL from pub_DllPath by reflection and
' invoke one method, passing the login name and password. The form-level TagCode holds the
' selected node's code and is shared by every handler, which turn the root code "000000" into an
' empty string before calling a service.
Imports System.Reflection
Imports System.Data

Public Class frmWrh

    ''' <summary>
    ''' Rights string for the "wrh" module. Character 2 gates add and edit, and character 3 gates
    ''' delete.
    ''' </summary>
    Dim RightStr As String = ""
    ''' <summary>
    ''' Code of the node selected last. AfterSelect sets it, delete changes it, and add, edit and
    ''' delete read it.
    ''' </summary>
    Dim TagCode As String = ""
    ''' <summary>
    ''' Copied from the globals when the form instance is created, so later changes to pub_UserName
    ''' or pub_Password do not reach add and edit.
    ''' </summary>
    Dim mUserId As String = pub_UserName
    Dim mPassword As String = pub_Password

    Private Sub frmWrh_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The form is shown before the rights check, so a user without rights sees it open and
        ' then close through Dispose.
        Me.Show()
        Dim objLoginChecking As clsLoginChecking = New clsLoginChecking
        RightStr = objLoginChecking.GetUserRight("wrh", True)
        If Len(RightStr) = 0 Then Me.Dispose() : Exit Sub
        ' Mid returns a one-character string, and VB converts it for the numeric compare, so "0"
        ' disables the buttons.
        If Mid(RightStr, 2, 1) = 0 Then btnAdd.Enabled = False : btnEdit.Enabled = False
        If Mid(RightStr, 3, 1) = 0 Then btnDel.Enabled = False
        objLoginChecking = Nothing
        ' An empty code builds the tree from scratch, starting with the root node.
        GetTreeViewList("")

    End Sub
    ' 显示第一层部门列表
    Private Sub GetTreeViewList(ByVal TagCode2 As String)

        ' Only the initial call clears the tree and adds the root. A call with a code adds to the
        ' existing nodes.
        If Len(TagCode2) = 0 Then ' 显示第一层部门列表
            Dim trnstru As New TreeNode
            TV.Nodes.Clear()
            trnstru = New TreeNode
            trnstru.Text = "主节点"
            trnstru.Tag = "000000"
            TV.Nodes.Add(trnstru)
        End If
        ' 查询第一层下的内容
        Dim clsTree As clsProcessTree = New clsProcessTree
        clsTree.ReturnTreeViewNodeList(TV, "wrh", "strid,wrh as descn", TagCode2, "", "seq")

    End Sub

    Private Sub TV_AfterSelect_1(sender As Object, e As TreeViewEventArgs) Handles TV.AfterSelect
        Dim Temp As String = e.Node.Tag.ToString()
        ' Clearing the children of a newly selected node before reloading them stops the same
        ' child nodes being added twice. Reselecting the same node skips the clear.
        If (TagCode <> Temp) Then '不在同一目录时，清除已展开的节点。
            Me.TV.SelectedNode.Nodes.Clear()
        End If

        TagCode = Temp
        '查询下一极节点的内容
        Dim clsTree As clsProcessTree = New clsProcessTree
        clsTree.ReturnTreeViewLeafNodeList(TV, "wrh", "strid,wrh as descn", TagCode, "", "", "seq")
        ' Uses Temp, the raw tag, so the root's "000000" reaches GetNodeValueDs, which maps it to
        ' an empty code.
        GetNodeValueDs(Temp)
    End Sub

    '显示节点值。
    Private Sub GetNodeValueDs(ByVal myCode As String)
        ' With an empty code the filter becomes strid='', so for the root the boxes are left blank
        ' unless some row has an empty strid.
        If myCode = "000000" Then myCode = ""
        ' Every box is cleared before the query, so a lookup that finds no row never leaves the
        ' previous node's values on screen.
        txtSeq.Text = ""
        txtWrh.Text = ""
        lblWrh.Text = ""
        txtContact.Text = ""
        txtTel.Text = ""
        txtPhone.Text = ""
        txtAddress.Text = ""
        txtRemk.Text = ""

        Dim ds As New DataSet
        Try
            Dim ModuleFilename As String = pub_DllPath + "searchservice.dll"
            Dim MyAssembly As Reflection.Assembly = Reflection.Assembly.LoadFrom(ModuleFilename)
            Dim myType As Type = MyAssembly.GetType("SearchData")
            Dim Obj As Object = Activator.CreateInstance(myType)
            Dim method As Reflection.MethodInfo = myType.GetMethod("GetSQLDataSetByOrderKey")
            Dim args As Object() = New Object() {mUserId, mPassword, "wrh", "seq,strid,wrh,contact,tel,phone,address,remk", "strid='" & Replace(myCode, "'", "''") & "'", "strid"}
            ' The inner Try reports errors from the invoke and the row read. The outer one reports
            ' failures to load the assembly or find the type or method.
            Try
                ds = CType(method.Invoke(Obj, args), DataSet)
                Dim iRowtotal As Integer = ds.Tables(0).Rows.Count()
                If iRowtotal > 0 Then
                    txtSeq.Text = ds.Tables(0).Rows(0).Item("seq").ToString()
                    txtWrh.Text = ds.Tables(0).Rows(0).Item("wrh").ToString()
                    ' lblWrh keeps the saved name while txtWrh can be edited. ClearValue does not
                    ' reset it.
                    lblWrh.Text = ds.Tables(0).Rows(0).Item("wrh").ToString()
                    txtContact.Text = ds.Tables(0).Rows(0).Item("contact").ToString()
                    txtTel.Text = ds.Tables(0).Rows(0).Item("tel").ToString()
                    txtPhone.Text = ds.Tables(0).Rows(0).Item("phone").ToString()
                    txtAddress.Text = ds.Tables(0).Rows(0).Item("address").ToString()
                    txtRemk.Text = ds.Tables(0).Rows(0).Item("remk").ToString()
                End If
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
            End Try
        Catch Excep As System.Exception
            MsgBox(Excep.ToString)
        End Try
        ds.Dispose()
    End Sub


    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        If Len(txtWrh.Text) = 0 Then
            MsgBox("请输入仓库名称！", MsgBoxStyle.OkCancel)
            txtWrh.Focus()
            Exit Sub
        End If
        ' A code length of 22 counts as the deepest level, so no child can be added under such a
        ' node.
        If Len(TagCode) = 22 Then
            MsgBox("已达到最大层数，不能再往下添加！", MsgBoxStyle.OkCancel)
            txtWrh.Focus()
            Exit Sub
        End If
        If TagCode = "000000" Then
            TagCode = ""
        End If

        ' Val reads only the leading number, so "12abc" gives 12 and "" gives 0.
        Dim Seq As Integer = Val(txtSeq.Text)
        Dim wrh As String = txtWrh.Text
        Dim contact As String = txtContact.Text
        Dim tel As String = txtTel.Text
        Dim phone As String = txtPhone.Text
        Dim address As String = txtAddress.Text
        Dim remk As String = txtRemk.Text

        Dim strFields As String = "seq,wrh,contact,tel,phone,address,remk"
        ' Values must stay in the same order as the columns in strFields. Each is quoted and has
        ' its single quotes doubled.
        Dim strValue2 As String = "'" & Seq & "','" & Replace(wrh, "'", "''") & "','" & Replace(contact, "'", "''") & "','" & Replace(tel, "'", "''") & "','" & Replace(phone, "'", "''") & "','" & Replace(address, "'", "''") & "','" & Replace(remk, "'", "''") & "'"

        Try
            Dim ModuleFilename As String = pub_DllPath + "insertservice.dll"
            Dim MyAssembly As Reflection.Assembly = Reflection.Assembly.LoadFrom(ModuleFilename)
            Dim myType As Type = MyAssembly.GetType("InsertData")
            Dim Obj As Object = Activator.CreateInstance(myType)
            Dim method As Reflection.MethodInfo = myType.GetMethod("InsertTreeNodes")
            Dim args As Object() = New Object() {mUserId, mPassword, "wrh", "strid", TagCode, strFields, strValue2} '值
            ' InsertTreeNodes builds the new row's code under TagCode and returns it as a string,
            ' which is then used to show the new node.
            Dim strNewCode As String = method.Invoke(Obj, args)
            Dim NewCode As String = strNewCode
            ' A two-character code is handled by GetTreeViewList. Any other code reloads the
            ' children of the parent TagCode and passes NewCode along.
            If Len(NewCode) = 2 Then
                GetTreeViewList(NewCode)
            Else
                Dim clsTree As clsProcessTree = New clsProcessTree
                clsTree.ReturnTreeViewLeafNodeList(TV, "wrh", "strid,wrh as descn", TagCode, NewCode, "", "seq")
            End If
            ClearValue()

        Catch Excep As System.Exception
            MsgBox(Excep.ToString)
        End Try
    End Sub

    '修改节点值【不要求节点唯一】
    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        If TagCode = "000000" Then
            TagCode = ""
        End If
        ' The root counts as no selection, so it cannot be edited.
        If Len(TagCode) = 0 Then
            MsgBox("没有选择内容！")
            Exit Sub
        End If

        If Len(txtWrh.Text) = 0 Then
            MsgBox("请输入仓库名称！", MsgBoxStyle.OkCancel)
            txtWrh.Focus()
            Exit Sub
        End If
        ' Seq is stored as text, so an empty box is sent as "0".
        Dim Seq As String = Val(txtSeq.Text)
        Dim wrh As String = txtWrh.Text
        Dim contact As String = txtContact.Text
        Dim tel As String = txtTel.Text
        Dim phone As String = txtPhone.Text
        Dim address As String = txtAddress.Text
        Dim remk As String = txtRemk.Text

        Try
            Dim ModuleFilename As String = pub_DllPath + "updateservice.dll"
            Dim MyAssembly As Reflection.Assembly = Reflection.Assembly.LoadFrom(ModuleFilename)
            Dim myType As Type = MyAssembly.GetType("UpdateData")
            Dim Obj As Object = Activator.CreateInstance(myType)
            Dim method As Reflection.MethodInfo = myType.GetMethod("UpdateTreeNodes")
            ' Arguments are positional and must match the parameters of UpdateTreeNodes in count
            ' and order. The trailing empty strings fill the remaining slots.
            Dim args As Object() = New Object() {mUserId, mPassword, "wrh", TagCode, Seq, wrh, contact, tel, phone, address, remk, "", "", "", "", "", "", "", ""}
            Dim strMsg As String = method.Invoke(Obj, args)
            ' A reply starting with "err" is a failure and is shown to the user. Any other reply
            ' counts as success, and only the node text is updated.
            If Microsoft.VisualBasic.Left(strMsg, 3) = "err" Then
                MsgBox(strMsg)
            Else
                Me.TV.SelectedNode.Text = wrh
            End If

        Catch Excep As System.Exception
            MsgBox(Excep.ToString)
        End Try
    End Sub

    '删除节点及其所有子节点【慎用】
    Private Sub btnDel_Click(sender As Object, e As EventArgs) Handles btnDel.Click
        If TagCode = "000000" Then
            TagCode = ""
        End If
        If Len(TagCode) = 0 Then
            MsgBox("没有选择内容！")
            Exit Sub
        End If

        ' The prompt warns that the warehouse and every warehouse below it will be deleted.
        If MsgBox("确定删除当前仓库及下级所有仓库吗？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' These locals hide the form fields and read the globals as they are now.
            Dim mUserId As String = pub_UserName
            Dim mPassword As String = pub_Password

            Try
                Dim ModuleFilename As String = pub_DllPath + "deleteservice.dll"
                Dim MyAssembly As Reflection.Assembly = Reflection.Assembly.LoadFrom(ModuleFilename)
                Dim myType As Type = MyAssembly.GetType("DeleteData")
                Dim Obj As Object = Activator.CreateInstance(myType)
                Dim method As Reflection.MethodInfo = myType.GetMethod("DeleteTreeNodes")
                Dim args As Object() = New Object() {mUserId, mPassword, "wrh", TagCode}
                Dim strMsg As String = method.Invoke(Obj, args)
                ' Only a reply whose first two characters are "OK", in any case, counts as
                ' success. Any other reply is shown, and the tree is left unchanged.
                If UCase(Mid(strMsg, 1, 2)) <> "OK" Then
                    MsgBox(strMsg, MsgBoxStyle.Information, "信息提示")
                    Exit Sub
                End If
                ' TagCode is reset first, so if no node is selected after the removal, no deleted
                ' code is left behind.
                TagCode = ""
                TV.SelectedNode.Remove()
                ClearValue()
                If TV.SelectedNode Is Nothing Then Exit Sub
                ' After the removal, the code and details of whichever node the tree now selects
                ' are loaded.
                TagCode = TV.SelectedNode.Tag
                GetNodeValueDs(TagCode)
            Catch Excep As System.Exception
                MsgBox(Excep.ToString)
            End Try
        End If
    End Sub

    '清除已输入的值
    Private Sub ClearValue()
        txtSeq.Text = ""
        txtWrh.Text = ""
        txtContact.Text = ""
        txtTel.Text = ""
        txtPhone.Text = ""
        txtAddress.Text = ""
        txtRemk.Text = ""
        ' Focus returns to the sequence box, ready for the next entry.
        txtSeq.Focus()
    End Sub


    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Dispose closes the form and frees its controls.
        Me.Dispose()
    End Sub


End Class
