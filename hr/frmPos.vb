' Maintains the tree of positions stored in the "pos" table and edits one position's fields at a
' time. On load, the user's right string decides which buttons are enabled, and the tree is built
' under a root node tagged "000000". Selecting a node stores its code in TagCode, loads its
' children and fills the text boxes. Add, edit and delete act on that last selected TagCode. Each
' of them loads a service DLL from pub_DllPath by reflection, creates a named type, and invokes
' one method with the user name, password, table name and field values.
Imports System.Data.OleDb

Public Class frmPos
    ''' <summary>
    ''' Right string from GetUserRight; its second and third characters decide which buttons stay
    ''' enabled.
    ''' </summary>
    Dim RightStr As String = ""
    ''' <summary>
    ''' Code of the last selected tree node, shared by all handlers; add, edit and delete overwrite
    ''' the root code "000000" with an empty string in place.
    ''' </summary>
    Dim TagCode As String = ""
    ''' <summary>
    ''' Copied from the public login values when the form is created; both are passed as the first
    ''' two arguments of every service call.
    ''' </summary>
    Dim mUserId As String = pub_UserName    '用户名
    Dim mPassword As String = pub_Password  '密码

    Private Sub frmPos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form is shown before the rights check; an empty right string disposes it and returns
        ' before any tree is built.
        Me.Show()
        Dim obj As New clsLoginChecking
        RightStr = obj.GetUserRight("pos", True)
        If Len(RightStr) = 0 Then
            Me.Dispose()
            Exit Sub
        End If
        ' A "0" in the second character disables add and edit, and a "0" in the third disables
        ' delete; for example "110" leaves add and edit on and turns delete off.
        If Mid(RightStr, 2, 1) = 0 Then
            btnAdd.Enabled = False
            btnEdit.Enabled = False
        End If
        If Mid(RightStr, 3, 1) = 0 Then
            btnDel.Enabled = False
        End If
        obj = Nothing

        GetTreeViewList()
    End Sub
    ''' <summary>
    ''' With no argument, clears the tree and adds the root node; with a code, keeps existing nodes
    ''' and only passes the code to clsProcessTree; in both cases rows come from pos, with pos read
    ''' as descn and ordered by seq.
    ''' </summary>
    Private Sub GetTreeViewList(Optional ByVal TagCode2 As String = "")
        If Len(TagCode2) = 0 Then
            Dim blankNode As New TreeNode
            TV.Nodes.Clear()
            '添加空节点
            blankNode = New TreeNode
            blankNode.Text = "主节点"
            blankNode.Tag = "000000"
            TV.Nodes.Add(blankNode)
        End If
        Dim objTree As New clsProcessTree
        objTree.ReturnTreeViewNodeList(TV, "pos", "code,pos as descn", TagCode2, "", "seq")
    End Sub
    Private Sub TV_AfterSelect_1(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TV.AfterSelect
        Dim myCode As String = e.Node.Tag.ToString
        ' Children are cleared only when the selection moves to a different code; reselecting the
        ' same node keeps them before the leaf list is requested again.
        If Not TagCode = myCode Then
            TV.SelectedNode.Nodes.Clear()
        End If
        TagCode = myCode
        Dim objTree As New clsProcessTree
        objTree.ReturnTreeViewLeafNodeList(TV, "pos", "code,pos as descn", TagCode, "", "", "seq")

        ' The detail fields are loaded after the children, using the raw tag, so the root still
        ' arrives as "000000".
        GetNodeValueDs(myCode)
    End Sub
    Private Sub GetNodeValueDs(ByVal myCode As String)
        ' The root has no row of its own, so it is queried as code=''.
        If myCode = "000000" Then
            myCode = ""
        End If
        ' The boxes are cleared first, so an empty result or a failed call leaves them blank
        ' rather than showing the previous node.
        txtSeq.Text = ""
        txtPos.Text = ""
        lblPos.Text = ""
        txtePos.Text = ""
        txtLevels.Text = ""
        txtFileSize.Text = ""
        txtEmailSize.Text = ""
        txtRemark.Text = ""
        Dim ds As New Data.DataSet
        Try
            Dim strDllName As String = pub_DllPath & "searchservice.dll"
            Dim ObjAss As [Reflection].Assembly
            ObjAss = [Reflection].Assembly.LoadFrom(strDllName)
            Dim objType As System.Type
            objType = ObjAss.GetType("SearchData")
            Dim objClass As Object
            objClass = System.Activator.CreateInstance(objType)
            Dim MyMethod As System.Reflection.MethodInfo
            MyMethod = objType.GetMethod("GetSQLDataSetByOrderKey")
            Dim objArgs() As Object
            ' Arguments are user, password, table, column list, filter and order key; single
            ' quotes in the code are doubled so they stay inside the quoted literal.
            objArgs = New Object() {mUserId, mPassword, "pos", "seq,code,pos,epos,levels,filesize,emailsize,remark", "code='" & Replace(myCode, "'", "''") & "'", "code"}
            'Code length is 6,level id length is 2
            Try
                ' Only the first row of the first table is read, since the filter matches a single
                ' code.
                ds = MyMethod.Invoke(objClass, objArgs)

                Dim iRowCount As Integer = ds.Tables(0).Rows.Count
                If iRowCount > 0 Then
                    txtSeq.Text = ds.Tables(0).Rows(0)("seq").ToString
                    txtPos.Text = ds.Tables(0).Rows(0)("pos").ToString
                    lblPos.Text = ds.Tables(0).Rows(0)("pos").ToString
                    txtePos.Text = ds.Tables(0).Rows(0)("epos").ToString
                    txtLevels.Text = ds.Tables(0).Rows(0)("levels").ToString
                    txtFileSize.Text = ds.Tables(0).Rows(0)("filesize").ToString
                    txtEmailSize.Text = ds.Tables(0).Rows(0)("emailsize").ToString
                    txtRemark.Text = ds.Tables(0).Rows(0)("remark").ToString
                End If
            Catch ee As Exception
                ' The inner handler reports failures of the call and of reading the row, while the
                ' outer one reports failures in loading the DLL or finding the type and method; in
                ' both cases the empty DataSet created above is disposed.
                MsgBox(ee.ToString, MsgBoxStyle.Question, "信息提示")
            End Try
        Catch eee As Exception
            MsgBox(eee.ToString)
        End Try
        ds.Dispose()
    End Sub
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' A name is required, and a selected code exactly 22 characters long is refused as the
        ' deepest level.
        If Len(txtPos.Text) = 0 Then
            MsgBox("请输入职位名称！", MsgBoxStyle.OkCancel)
            txtPos.Focus()
            Exit Sub
        ElseIf Len(TagCode) = 22 Then
            MsgBox("已达到最大层数，不能再往下添加！", MsgBoxStyle.OkCancel)
            txtPos.Focus()
            Exit Sub
        End If
        ' For the root, the service receives an empty parent code.
        If TagCode = "000000" Then
            TagCode = ""
        End If
        ' Val reads leading digits only, so "12a" gives 12 and empty or non-numeric text gives 0.
        Dim mySeq As Integer = Val(txtSeq.Text)
        Dim myPos As String = txtPos.Text                       '职位名称
        Dim myePos As String = txtePos.Text                       '英文名称
        Dim myLevel As String = txtLevels.Text                  '级别
        Dim myFileSize As String = txtFileSize.Text             '文件柜大小
        Dim myEmailSize As String = txtEmailSize.Text           '邮箱大小
        Dim myRemark As String = txtRemark.Text                 '备注
        ' Column names and values must stay in the same order; each value is quoted with its
        ' single quotes doubled, so O'Neil becomes 'O''Neil'.
        Dim FieldStr As String = "seq,pos,epos,levels,filesize,emailsize,remark"
        '若有保留字做为字段名，应加“”号，如“type”
        Dim ValueStr As String = "'" & mySeq & "','" & Replace(myPos, "'", "''") & "','" & Replace(myePos, "'", "''") & "','" & Replace(myLevel, "'", "''") & "','" & Replace(myFileSize, "'", "''") & "','" & Replace(myEmailSize, "'", "''") & "','" & Replace(myRemark, "'", "''") & "'"

        Try
            Dim strDllName As String = pub_DllPath & "insertservice.dll"
            Dim ObjAss As [Reflection].Assembly
            ObjAss = [Reflection].Assembly.LoadFrom(strDllName)
            Dim objType As System.Type
            objType = ObjAss.GetType("InsertData")
            Dim objClass As Object
            objClass = System.Activator.CreateInstance(objType)
            Dim MyMethod As System.Reflection.MethodInfo
            MyMethod = objType.GetMethod("InsertTreeNodes")

            Dim objArgs() As Object
            objArgs = New Object() {mUserId, mPassword, "pos", "code", TagCode, FieldStr, ValueStr}
            'Code length is 6,level id length is 2
            Dim re As String
            re = MyMethod.Invoke(objClass, objArgs)
            ' A result starting with "err" is an error message; anything else is taken as the code
            ' of the new node.
            If Strings.Left(re, 3) = "err" Then
                MsgBox(re, MsgBoxStyle.Information, "信息提示")
            Else
                Dim ReTagCode As String
                ReTagCode = re
                ' A two-character code is passed to GetTreeViewList without clearing the tree; a
                ' longer one is loaded as a leaf under the parent TagCode.
                If Len(ReTagCode) = 2 Then
                    GetTreeViewList(ReTagCode)
                Else
                    Dim objTree As New clsProcessTree
                    objTree.ReturnTreeViewLeafNodeList(TV, "pos", "code,pos as descn", TagCode, ReTagCode, "", "seq")
                End If
                ClearValue()
            End If

        Catch eee As Exception
            MsgBox(eee.ToString)
        End Try

    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If TagCode = "000000" Then
            TagCode = ""
        End If
        ' The root and an empty selection both end up as an empty TagCode here and are rejected.
        If Len(TagCode) = 0 Then
            MsgBox("没有选择内容！")
            Exit Sub
        End If
        If Len(txtPos.Text) = 0 Then
            MsgBox("请输入职位名称！", MsgBoxStyle.OkCancel)
            txtPos.Focus()
            Exit Sub
        End If
        ' Val's number is turned back into a string, so an empty box sends "0".
        Dim mySeq As String = Val(txtSeq.Text)
        Dim myPos As String = txtPos.Text                       '职位名称
        Dim myePos As String = txtePos.Text                       '英文名称
        Dim myLevel As String = txtLevels.Text                  '级别
        Dim myFileSize As String = txtFileSize.Text             '文件柜大小
        Dim myEmailSize As String = txtEmailSize.Text           '邮箱大小
        Dim myRemark As String = txtRemark.Text                 '备注

        Try
            Dim strDllName As String = pub_DllPath & "updateservice.dll"
            Dim ObjAss As [Reflection].Assembly
            ObjAss = [Reflection].Assembly.LoadFrom(strDllName)
            Dim objType As System.Type
            objType = ObjAss.GetType("UpdateData")
            Dim objClass As Object
            objClass = System.Activator.CreateInstance(objType)
            Dim MyMethod As System.Reflection.MethodInfo
            MyMethod = objType.GetMethod("UpdateTreeNodes")

            Dim objArgs() As Object
            ' Eight empty strings are passed after the remark to fill UpdateTreeNodes' remaining
            ' parameters.
            objArgs = New Object() {mUserId, mPassword, "pos", TagCode, mySeq, myPos, myePos, myLevel, myFileSize, myEmailSize, myRemark, "", "", "", "", "", "", "", ""}
            'Code length is 6,level id length is 2
            Dim re As String
            re = MyMethod.Invoke(objClass, objArgs)
            If Strings.Left(re, 3) = "err" Then
                MsgBox(re, MsgBoxStyle.OkOnly, Nothing)
            Else
                ' On success only the node's text changes; the detail boxes keep what was typed.
                TV.SelectedNode.Text = myPos
            End If
        Catch eee As Exception
            MsgBox(eee.ToString)
        End Try
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        If TagCode = "000000" Then
            TagCode = ""
        End If
        If Len(TagCode) = 0 Then
            MsgBox("没有选择内容！")
            Exit Sub
        End If
        If MsgBox("确定删除当前职位及下级所有职位吗？", MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
            ' These locals hide the fields but hold the same public values, read at click time.
            Dim mUserId As String = pub_UserName    '用户名
            Dim mPassword As String = pub_Password  '密码
            Try
                Dim strDllName As String = pub_DllPath & "deleteservice.dll"
                Dim ObjAss As [Reflection].Assembly
                ObjAss = [Reflection].Assembly.LoadFrom(strDllName)
                Dim objType As System.Type
                objType = ObjAss.GetType("DeleteData")
                Dim objClass As Object
                objClass = System.Activator.CreateInstance(objType)
                Dim MyMethod As System.Reflection.MethodInfo
                MyMethod = objType.GetMethod("DeleteTreeNodes")

                Dim objArgs() As Object
                objArgs = New Object() {mUserId, mPassword, "pos", TagCode}
                Dim re As String
                re = MyMethod.Invoke(objClass, objArgs)
                ' Success is a result starting with "OK" in any letter case; any other text is
                ' shown as the message.
                If UCase(Mid(re, 1, 2)) = "OK" Then
                    TagCode = ""
                    TV.SelectedNode.Remove()
                    ClearValue()

                    ' After removal, the node the tree now selects, if any, becomes TagCode and
                    ' its details are loaded; if that is the root, TagCode stays "000000".
                    If TV.SelectedNode Is Nothing Then Exit Sub
                    TagCode = TV.SelectedNode.Tag
                    GetNodeValueDs(TagCode)
                Else
                    MsgBox(re, MsgBoxStyle.Information, "信息提示")
                End If
            Catch ee As Exception
                MsgBox(ee.ToString)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Clears the editable boxes but not lblPos, then puts the cursor in the sequence box for the
    ''' next entry.
    ''' </summary>
    Private Sub ClearValue()
        txtSeq.Text = ""
        txtPos.Text = ""
        txtePos.Text = ""
        txtLevels.Text = ""
        txtFileSize.Text = ""
        txtEmailSize.Text = ""
        txtRemark.Text = ""
        txtSeq.Focus()

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Disposing the form closes it.
        Me.Dispose()
    End Sub

End Class
