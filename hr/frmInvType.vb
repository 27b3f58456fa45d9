' Maintains a tree of inventory categories stored in one of two tables, "invtype" or
' "invtype_web", chosen by two radio buttons and held in tbname. The tree is filled through
' clsProcessTree. Selecting a node loads its fields through SearchData.GetSQLDataSetByOrderKey.
' Add, edit and delete call InsertData, UpdateData and DeleteData, each created by reflection from
' a DLL under pub_DllPath; every call takes the stored user name, password and tbname first.
' TagCode holds the selected node's code and ties these steps together, with the root's "000000"
' tag turned into an empty code before any service call.
Imports System.Reflection

Public Class frmInvType
    ''' <summary>
    ''' Read by position in GetUserRight: character 1 gates opening the form, character 2 gates add
    ''' and edit, character 3 gates delete, and a "0" in a position turns that right off.
    ''' </summary>
    Private RightStr As String = "" '用户权限
    ''' <summary>
    ''' Code of the node last selected in the tree, or "000000" for the root. Add, edit and delete
    ''' reset "000000" to "" in this field itself, and SwitchTable and delete also clear it.
    ''' </summary>
    Private TagCode As String = ""

    ''' <summary>
    ''' Captured when the form is created and passed as the first two arguments of every service
    ''' call.
    ''' </summary>
    Private mUserId As String = pub_UserName  '用户名
    Private mPassword As String = pub_Password '密码
    Private tbname As String = ""
    Private FocusId As String = ""
    Private mTagCode As String = ""

    ''' <summary>
    ''' tbname must be set before the tree is built, because every query reads it.
    ''' </summary>
    Private Sub frmInvType_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If rdInvType.Checked = True Then
            tbname = "invtype"
        Else
            tbname = "invtype_web"
        End If
        Me.Show()
        Me.GetUserRight()
        ' GetUserRight disposes the form when rights are missing, so the tree is only built for a
        ' form that survived the check.
        If Me.IsDisposed Then Exit Sub
        Me.GetTreeViewList("")
    End Sub


    Private Sub GetTreeViewList(ByVal TagCode2 As String)
        Dim clsPTree As clsProcessTree
        ' An empty code rebuilds the tree from nothing, under a single root tagged "000000" that
        ' stands for the top level.
        If Len(TagCode2) = 0 Then
            Dim TN As TreeNode = New TreeNode

            Me.TV.Nodes.Clear()
            TN = New TreeNode
            TN.Text = "主节点"
            TN.Tag = "000000"
            Me.TV.Nodes.Add(TN)

        End If

        '取叶节点
        clsPTree = New clsProcessTree

        ' The column list reads code and returns type under the alias descn, and "seq" is passed
        ' as the last argument.
        clsPTree.ReturnTreeViewNodeList(TV, tbname, "code,type as descn", TagCode2, "", "seq")
    End Sub
    Private Sub TV_AfterSelect_1(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TV.AfterSelect
        ' e.Node.Tag must be set on every node, or ToString fails here.
        Dim tgCode As String = e.Node.Tag.ToString
        ' Children are cleared only when a different code is selected, so the leaf call that
        ' follows starts from an empty branch; reselecting the same code keeps them.
        If TagCode <> tgCode Then
            Me.TV.SelectedNode.Nodes.Clear()
        End If
        TagCode = tgCode
        '取叶节点
        Dim clsPTree As New clsProcessTree

        clsPTree.ReturnTreeViewLeafNodeList(TV, tbname, "code,type as descn", TagCode, "", "", "seq")
        '取当前节点的基本资料
        GetNodeValueDs(tgCode)
    End Sub
    Private Sub GetNodeValueDs(ByVal myCode As String)
        ' The root has no row of its own, so it is queried as code ''.
        If myCode = "000000" Then myCode = ""
        ' Fields are emptied first, so a query that finds no row or throws leaves a blank form
        ' rather than the previous node's values.
        txtSeq.Text = ""
        txtType.Text = ""
        lblType.Text = ""

        txtRetailAPer.Text = ""
        txtRetailBPer.Text = ""
        txtLimitPricePer.Text = ""
        txtBonusPer.Text = ""
        txtRemk.Text = ""

        Dim myDecNum As Integer = pub_PriceDotLen
        Dim retds As New DataSet
        Dim mDbAssembly As System.Reflection.Assembly
        Dim DllAsmName As String = pub_DllPath & "searchservice.dll"
        Dim DllTypeName As String
        Dim tb2 As System.Type
        Dim DllMethod As System.Reflection.MethodInfo
        Dim DllObj As Object

        Dim retRows As Integer
        Dim NewProdRetStr As String = ""
        Dim Str() As String

        mDbAssembly = System.Reflection.Assembly.LoadFrom(DllAsmName)
        DllTypeName = "SearchData"
        tb2 = mDbAssembly.GetType(DllTypeName)
        '创建对象实例
        DllObj = System.Activator.CreateInstance(tb2)

        '取得方法GetSQLDataSetByOrderKey
        DllMethod = tb2.GetMethod("GetSQLDataSetByOrderKey")
        '设置参数值
        Str = New String() {mUserId, mPassword, tbname, "seq,code,type,retailaper,retailbper,limitpriceper,bonusper,remk", "code='" & Replace(myCode, "'", "''") & "'", "code"}
        ' Arguments in order: user, password, table, column list, filter with single quotes
        ' doubled for the SQL literal, and "code" as the last argument.
        Try
            retds = DllMethod.Invoke(DllObj, Str)  '执行方法

            retRows = retds.Tables(0).Rows.Count
            If retRows > 0 Then
                txtSeq.Text = retds.Tables(0).Rows(0)("seq").ToString
                txtType.Text = retds.Tables(0).Rows(0)("type").ToString
                lblType.Text = retds.Tables(0).Rows(0)("type").ToString
                ' Val reads the leading number of the text and gives 0 for an empty value, and the
                ' result is rounded to pub_PriceDotLen decimals; with 2 decimals "12.3456" becomes
                ' 12.35.
                txtRetailAPer.Text = Math.Round(Val(retds.Tables(0).Rows(0)("retailaper").ToString & ""), myDecNum)
                txtRetailBPer.Text = Math.Round(Val(retds.Tables(0).Rows(0)("retailbper").ToString & ""), myDecNum)
                txtLimitPricePer.Text = Math.Round(Val(retds.Tables(0).Rows(0)("limitpriceper").ToString & ""), myDecNum)
                txtBonusPer.Text = Math.Round(Val(retds.Tables(0).Rows(0)("bonusper").ToString & ""), myDecNum)

                txtRemk.Text = retds.Tables(0).Rows(0)("remk").ToString
            End If
        Catch ex As Exception
            MsgBox(ex.ToString(), MsgBoxStyle.Question, "信息提示")
        End Try
        retds.Dispose()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If Len(txtType.Text) = 0 Then
            MsgBox("请输入商品名称！", MsgBoxStyle.OkCancel)
            txtType.Focus()
            Exit Sub
        ElseIf Len(TagCode) = 22 Then
            MsgBox("已达到最大层数，不能再往下添加！", MsgBoxStyle.OkCancel)
            txtType.Focus()
            Exit Sub
        End If
        Dim myDecNum As Integer = pub_PriceDotLen
        ' Under the root the new node goes in with an empty parent code, and TagCode stays "" for
        ' later adds until another node is selected.
        If TagCode = "000000" Then TagCode = ""

        Dim myseq As Integer
        Dim mytype As String
        Dim myRetailA As Double
        Dim myRetailB As Double
        Dim myLimitprice As Double
        Dim myBonus As Double
        Dim myRemk As String
        Dim tbcol As String
        Dim tbvalue As String

        ' Val then conversion to Integer, so "3.7" stores 4 and text that is not a number stores
        ' 0.
        myseq = Val(txtSeq.Text)
        mytype = txtType.Text
        myRetailA = Math.Round(Val(txtRetailAPer.Text & ""), myDecNum)
        myRetailB = Math.Round(Val(txtRetailBPer.Text & ""), myDecNum)
        myLimitprice = Math.Round(Val(txtLimitPricePer.Text & ""), myDecNum)
        myBonus = Math.Round(Val(txtBonusPer.Text & ""), myDecNum)
        myRemk = txtRemk.Text

        '设置要插入的数据
        tbcol = "seq,type,retailaper,retailbper,limitpriceper,bonusper,remk"
        ' seq is quoted as text, the four rates go in as bare numbers, and type and remark have
        ' their single quotes doubled.
        tbvalue = "'" & myseq & "','" & Replace(mytype, "'", "''") & "'," & myRetailA & "," & myRetailB & "," & myLimitprice & "," & myBonus & ",'" & Replace(myRemk, "'", "''") & "'"
        Try
            Dim DllAsmName As String = pub_DllPath & "insertservice.dll"
            Dim mDbAssembly As System.Reflection.Assembly
            '加载类库
            mDbAssembly = System.Reflection.Assembly.LoadFrom(DllAsmName)
            Dim DllTypeName As String = "InsertData"
            '创建对象类型
            Dim tb2 As System.Type = mDbAssembly.GetType(DllTypeName)
            '创建对象实例
            Dim DllObj As Object = System.Activator.CreateInstance(tb2)
            '取得方法InsertTreeNodes
            Dim DllMethod As System.Reflection.MethodInfo = tb2.GetMethod("InsertTreeNodes")
            '设置参数值
            Dim DllArgs() As Object = New Object() {mUserId, mPassword, tbname, "code", TagCode, tbcol, tbvalue}
            ' A reply starting with "err" is an error message; any other reply is the code of the
            ' new node.
            Dim InsertRetStr As String = DllMethod.Invoke(DllObj, DllArgs)
            '=========处理返回信息，成功or失败=============
            If Microsoft.VisualBasic.Left(InsertRetStr, 3) = "err" Then
                MsgBox(InsertRetStr, MsgBoxStyle.Information, "信息提示")
                Exit Sub
            Else
                '返回成功信息
                ' A two-character returned code goes through GetTreeViewList, which keeps the
                ' existing nodes. A longer code is added as a leaf under the selected node.
                If Len(InsertRetStr) = 2 Then
                    GetTreeViewList(InsertRetStr)
                Else
                    '取叶节点
                    Dim clsPTree As New clsProcessTree
                    clsPTree.ReturnTreeViewLeafNodeList(TV, tbname, "code,type as descn", TagCode, InsertRetStr, "", "seq")
                End If
                ' The inputs are cleared only after a successful insert, so a failed one keeps
                ' what the user typed.
                Call ClearValue()
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If TagCode = "000000" Then TagCode = ""
        ' Neither the root nor an empty selection can be edited.
        If Len(TagCode) = 0 Then
            MsgBox("没有选择内容！")
            Exit Sub
        End If
        If Len(txtType.Text) = 0 Then
            MsgBox("请输入商品名称！", MsgBoxStyle.OkCancel)
            txtType.Focus()
            Exit Sub
        End If

        Dim myDecNum As Integer = pub_PriceDotLen

        Dim myseq As String
        Dim mytype As String
        Dim myRetailA As String
        Dim myRetailB As String
        Dim myLimitprice As String
        Dim myBonus As String
        Dim myRemk As String


        myseq = Val(txtSeq.Text)
        mytype = txtType.Text

        ' These fields are strings, so each rounded rate is passed as text.
        myRetailA = Math.Round(Val(txtRetailAPer.Text & ""), myDecNum)
        myRetailB = Math.Round(Val(txtRetailBPer.Text & ""), myDecNum)
        myLimitprice = Math.Round(Val(txtLimitPricePer.Text & ""), myDecNum)
        myBonus = Math.Round(Val(txtBonusPer.Text & ""), myDecNum)

        myRemk = txtRemk.Text

        Try

            Dim DllAsmName As String = pub_DllPath & "updateservice.dll"
            Dim mDbAssembly As System.Reflection.Assembly = System.Reflection.Assembly.LoadFrom(DllAsmName)
            Dim DllTypeName As String = "UpdateData"
            Dim tb2 As System.Type = mDbAssembly.GetType(DllTypeName)
            Dim DllObj As Object = System.Activator.CreateInstance(tb2)
            Dim DllMethod As System.Reflection.MethodInfo = tb2.GetMethod("UpdateTreeNodes")
            Dim DllArgs() As Object
            ' Nineteen arguments: credentials, table, node code, the seven field values, then
            ' eight empty strings.
            DllArgs = New Object() {mUserId, mPassword, tbname, TagCode, myseq, mytype, myRetailA, myRetailB, myLimitprice, myBonus, myRemk, "", "", "", "", "", "", "", ""}

            Dim UpdateRetStr As String = DllMethod.Invoke(DllObj, DllArgs)

            If Microsoft.VisualBasic.Left(UpdateRetStr, 3) = "err" Then
                MsgBox(UpdateRetStr, MsgBoxStyle.Information, "信息提示")

                Exit Sub
            Else

                ' Only the node caption changes on success; lblType keeps the name loaded at
                ' selection.
                Me.TV.SelectedNode.Text = mytype
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        If TagCode = "000000" Then TagCode = ""
        If Len(TagCode) = 0 Then
            MsgBox("没有选择内容！")
            Exit Sub
        End If
        If MsgBox("确定删除当前分类及下级所有分类吗？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Try
                Dim DllAsmName As String = pub_DllPath & "deleteservice.dll"
                Dim mDbAssembly As System.Reflection.Assembly = System.Reflection.Assembly.LoadFrom(DllAsmName)
                Dim DllTypeName As String = "DeleteData"
                Dim tb2 As System.Type = mDbAssembly.GetType(DllTypeName)
                Dim DllObj As Object = System.Activator.CreateInstance(tb2)
                Dim DllMethod As System.Reflection.MethodInfo = tb2.GetMethod("DeleteTreeNodes")
                Dim DllArgs() As Object = New Object() {mUserId, mPassword, tbname, TagCode}

                Dim DeleteRetStr As String = DllMethod.Invoke(DllObj, DllArgs)

                ' Success is judged by a leading "OK" in any case, unlike insert and update, which
                ' test for a leading "err".
                If UCase(Mid(DeleteRetStr, 1, 2)) = "OK" Then
                    ' TagCode is cleared before the node is removed. It is then read back from
                    ' whichever node the tree selects next, and the form shows that node's data;
                    ' under Mono there may be none, and the form stays cleared.
                    TagCode = ""
                    Me.TV.SelectedNode.Remove()
                    Call ClearValue()
                    ' Removing the last node under the root can leave no selection.
                    If Me.TV.SelectedNode Is Nothing Then Exit Sub
                    ' Tag is an Object, converted here to the String field.
                    TagCode = Me.TV.SelectedNode.Tag
                    GetNodeValueDs(TagCode)
                Else
                    MsgBox(DeleteRetStr, MsgBoxStyle.Information, "信息提示")
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' lblType is not cleared here, so after a clear it still shows the last loaded name.
    ''' </summary>
    Private Sub ClearValue()
        txtSeq.Text = ""
        txtType.Text = ""

        txtRetailAPer.Text = ""
        txtRetailBPer.Text = ""
        txtLimitPricePer.Text = ""
        txtBonusPer.Text = ""
        txtRemk.Text = ""
        txtSeq.Focus()

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Rights are fetched for "invtype" whichever table is active.
    ''' </summary>
    Private Sub GetUserRight()
        Dim mypub_LoginC As New clsLoginChecking
        RightStr = mypub_LoginC.GetUserRight("invtype", True)
        ' An empty rights string closes the form with no message.
        If Len(RightStr) > 0 Then
            ' Example: "110" keeps add and edit but disables delete, while "0xx" shows the message
            ' and closes the form.
            If Mid(RightStr, 1, 1) = 0 Then
                MsgBox("没有打开可查询权限！", MsgBoxStyle.Exclamation, "信息提示")
                Me.Dispose()
                Exit Sub
            Else
                If Mid(RightStr, 2, 1) = 0 Then
                    Me.btnAdd.Enabled = False
                    Me.btnEdit.Enabled = False
                End If

                If Mid(RightStr, 3, 1) = 0 Then Me.btnDel.Enabled = False

            End If
        Else
            Me.Dispose()
            Exit Sub
        End If

        ' Reached only when the form is kept.
        mypub_LoginC = Nothing
    End Sub

    ''' <summary>
    ''' Each change event rebuilds the tree through SwitchTable.
    ''' </summary>
    Private Sub rdInvType_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdInvType.CheckedChanged
        SwitchTable()
    End Sub

    Private Sub rdWebType_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdWebType.CheckedChanged
        SwitchTable()
    End Sub

    ''' <summary>
    ''' TagCode is cleared, so an add straight after the switch goes to the top level of the new
    ''' table.
    ''' </summary>
    Private Sub SwitchTable()
        If rdInvType.Checked = True Then
            tbname = "invtype"
        Else
            tbname = "invtype_web"
        End If

        TagCode = ""
        Call ClearValue()
        Call GetTreeViewList("")
    End Sub

End Class
