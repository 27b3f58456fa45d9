' Maintains a tree of area records. On load it checks the user's rights, builds a root node tagged
' "000000" and fills the tree from the area table through clsProcessTree. Selecting a node stores
' its code in TagCode, reloads that node's children and fills the edit boxes from the matching
' row. The add, edit and delete buttons each load a service assembly from pub_DllPath by
' reflection and invoke a tree-node method with the stored credentials, the table name "area" and
' TagCode, then show any error text the service returns. TagCode is the shared state every button
' reads, and the root value "000000" is turned into an empty code before use.
Option Explicit On
Public Class frmArea
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Permission flags read by position: 1 is query, 2 is add and edit, 3 is delete, and a 0 in a
    ''' position removes that right.
    ''' </summary>
    Private RightStr As String = ""
    ''' <summary>
    ''' Code of the selected node: "000000" for the root and empty after a delete. Add uses it as
    ''' the parent, while edit and delete act on it.
    ''' </summary>
    Private TagCode As String = ""
    ''' <summary>
    ''' Credentials copied from the globals when the form is created and passed to every service
    ''' call.
    ''' </summary>
    Private mUserId As String = pub_UserName
    Private mPassword As String = pub_Password

    Private Sub frmArea_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form is shown before the rights check, and GetUserRight may dispose it, so the
        ' IsDisposed test stops the tree from loading on a closed form.
        Me.Show()
        GetUserRight()
        If Me.IsDisposed Then Exit Sub
        GetTreeViewList("")
    End Sub
    ''' <summary>
    ''' An empty code rebuilds the whole tree under a fresh root. A non-empty code only asks
    ''' clsProcessTree to add nodes for that code, without clearing.
    ''' </summary>
    Private Sub GetTreeViewList(ByVal TagCode2 As String)
        Dim oClsProcessTree As clsProcessTree
        If Len(TagCode2) = 0 Then
            Dim myNode As TreeNode = New TreeNode
            TV.Nodes.Clear()
            myNode = New TreeNode
            myNode.Text = "主节点"
            myNode.Tag = "000000"
            TV.Nodes.Add(myNode)
        End If
        oClsProcessTree = New clsProcessTree
        oClsProcessTree.ReturnTreeViewNodeList(TV, "area", "code,area as descn", TagCode2, "", "seq")
    End Sub

    Private Sub TV_AfterSelect_1(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TV.AfterSelect
        Dim Str1 As String
        Dim oClsProcessTree As clsProcessTree
        Str1 = e.Node.Tag.ToString
        ' A node's children are cleared only when a different code is selected, then reloaded from
        ' the table below.
        If TagCode <> Str1 Then
            TV.SelectedNode.Nodes.Clear()
        End If
        TagCode = Str1
        oClsProcessTree = New clsProcessTree
        oClsProcessTree.ReturnTreeViewLeafNodeList(TV, "area", "code,area as descn", TagCode, "", "", "seq")
        GetNodeValueDs(Str1)
    End Sub
    Private Sub GetNodeValueDs(ByVal myCode As String)
        Dim oDs As New DataSet
        Dim oArgs() As Object
        Dim Str1 As String
        Dim n As Double
        Dim oAssem As System.Reflection.Assembly
        Dim oMe As System.Reflection.MethodInfo
        Dim oSearch As Object
        Dim oType As Type
        Dim r As Integer
        ' The root sentinel becomes an empty code, so the lookup searches for code=''.
        If myCode = "000000" Then
            myCode = ""
        End If
        ' The boxes are cleared first, so a code with no matching row leaves them empty.
        txtSeq.Text = ""
        txtArea.Text = ""
        lblArea.Text = ""
        txtCharge.Text = ""
        txtBusiness.Text = ""
        txtRemk.Text = ""

        Try
            Str1 = pub_DllPath & "searchservice.dll"
            oAssem = Reflection.Assembly.LoadFrom(Str1)
            oType = oAssem.GetType("SearchData")
            oSearch = Activator.CreateInstance(oType)
            oMe = oType.GetMethod("GetSQLDataSetByOrderKey")
            ' The arguments are credentials, table, column list, WHERE text and order column.
            ' Single quotes are doubled, so code O'K is sent as code='O''K'.
            oArgs = New Object() {mUserId, mPassword, "area", "seq,code,area,charge,busincode,remk", "code='" & Replace(myCode, "'", "''") & "'", "code"}
            Try
                oDs = oMe.Invoke(oSearch, oArgs)
                r = oDs.Tables(0).Rows.Count
                If r > 0 Then
                    txtSeq.Text = oDs.Tables(0).Rows(0)("seq").ToString()
                    txtArea.Text = oDs.Tables(0).Rows(0)("area").ToString()
                    lblArea.Text = oDs.Tables(0).Rows(0)("area").ToString()
                    txtCharge.Text = oDs.Tables(0).Rows(0)("charge").ToString()
                    txtBusiness.Text = oDs.Tables(0).Rows(0)("busincode").ToString()
                    txtRemk.Text = oDs.Tables(0).Rows(0)("remk").ToString()
                End If
            Catch ex As Exception
                ' The inner handler covers the query and the row reads, and the outer one covers
                ' loading the assembly and type.
                MsgBox(ex.ToString, MsgBoxStyle.Question + MsgBoxStyle.OkOnly, "信息提示")
            End Try
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        oDs.Dispose()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim Str1 As String
        Dim FieldsVl As String
        Dim iSeq As Integer
        Dim Str2 As String
        Dim Str3 As String
        Dim Str4 As String
        Dim Str5 As String
        Dim FieldsNa As String
        If Len(txtArea.Text) = 0 Then
            MsgBox("请输入区域名称！", MsgBoxStyle.OkCancel)
            txtArea.Focus()
            Exit Sub
        End If
        ' This treats codes as two characters per level, so a 22-character code sits at the
        ' eleventh level and gets no children.
        If Len(TagCode) = 2 * 11 Then
            MsgBox("已达到最大层数，不能再往下添加！", MsgBoxStyle.OkCancel)
            txtArea.Focus()
            Exit Sub
        End If
        If TagCode = "000000" Then
            TagCode = ""
        End If
        ' Val keeps only the leading number, so "12abc" gives 12 and a blank box gives 0.
        iSeq = Val(txtSeq.Text)
        Str1 = txtArea.Text
        Str2 = txtCharge.Text
        Str3 = txtBusiness.Text
        Str4 = txtRemk.Text
        FieldsNa = "seq,area,charge,busincode,remk"
        ' Every value, including seq, is quoted, with embedded quotes doubled. For example, area
        ' O'Hare becomes 'O''Hare', in the same order as FieldsNa.
        FieldsVl = "'" & iSeq & "','" & Replace(Str1, "'", "''") & "','" & Replace(Str2, "'", "''") & "','" & Replace(Str3, "'", "''") & "','" & Replace(Str4, "'", "''") & "'"
        Try

            Dim Str0 As String
            Dim oAssem As System.Reflection.Assembly
            Dim oMe As System.Reflection.MethodInfo
            Dim oInsert As Object
            Dim oArgs() As Object
            Dim oType As Type

            Str0 = pub_DllPath & "insertservice.dll"
            oAssem = System.Reflection.Assembly.LoadFrom(Str0)
            oType = oAssem.GetType("InsertData")
            oInsert = Activator.CreateInstance(oType)
            oMe = oType.GetMethod("InsertTreeNodes")
            ' TagCode is passed as the parent code. The reply is either the new node's code or
            ' text starting with "err".
            oArgs = New Object() {mUserId, mPassword, "area", "code", TagCode, FieldsNa, FieldsVl}
            Str5 = oMe.Invoke(oInsert, oArgs)
            If Microsoft.VisualBasic.Left(Str5, 3) = "err" Then
                MsgBox(Str5, MsgBoxStyle.Information, "信息提示")
                Exit Sub
            End If
            ' A two-character code is treated as top level and added through GetTreeViewList. Any
            ' other code is added as a leaf under the parent TagCode.
            If Len(Str5) = 2 Then
                GetTreeViewList(Str5)
            Else
                Dim oClsProcessTree As clsProcessTree
                oClsProcessTree = New clsProcessTree
                oClsProcessTree.ReturnTreeViewLeafNodeList(TV, "area", "code,area as descn", TagCode, Str5, "", "seq")
            End If
            ' TagCode still holds the parent, so pressing Add again creates another sibling.
            ClearValue()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' The root has no record, so it counts as nothing selected.
        If TagCode = "000000" Then
            TagCode = ""
        End If
        If Len(TagCode) = 0 Then
            MsgBox("没有选择内容！")
            Exit Sub
        End If
        If Len(txtArea.Text) = 0 Then
            MsgBox("请输入区域名称！", MsgBoxStyle.OkCancel)
            txtArea.Focus()
            Exit Sub
        End If

        Dim Str1 As String
        Dim FieldsVl As String
        ' Declared as String, so the Val result is passed as text, for example "12".
        Dim iSeq As String
        Dim Str2 As String
        Dim Str3 As String
        Dim Str4 As String
        Dim Str5 As String
        iSeq = Val(txtSeq.Text)
        Str1 = txtArea.Text
        Str2 = txtCharge.Text
        Str3 = txtBusiness.Text
        Str4 = txtRemk.Text
        Try
            Dim Str0 As String
            Dim oAssem As System.Reflection.Assembly
            Dim oMe As System.Reflection.MethodInfo
            Dim oInsert As Object
            Dim oArgs() As Object
            Dim oType As Type


            Str0 = pub_DllPath & "updateservice.dll"
            oAssem = System.Reflection.Assembly.LoadFrom(Str0)
            oType = oAssem.GetType("UpdateData")
            oInsert = Activator.CreateInstance(oType)
            oMe = oType.GetMethod("UpdateTreeNodes")
            ' The field values follow table and code in the same order as the add column list, and
            ' the remaining slots are sent as empty strings.
            oArgs = New Object() {mUserId, mPassword, "area", TagCode, iSeq, Str1, Str2, Str3, Str4, "", "", "", "", "", "", "", "", "", ""}
            Str5 = oMe.Invoke(oInsert, oArgs)
            If Microsoft.VisualBasic.Left(Str5, 3) = "err" Then
                MsgBox(Str5, MsgBoxStyle.Information, "信息提示")
                Exit Sub
            End If
            ' Only the node caption is updated. The tree is not reloaded, so a changed seq does
            ' not reorder it.
            TV.SelectedNode.Text = Str1
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim Str1 As String
        If TagCode = "000000" Then
            TagCode = ""
        End If
        If Len(TagCode) = 0 Then
            MsgBox("没有选择内容！")
            Exit Sub
        End If
        ' The prompt warns that the selected area and all areas below it are removed.
        If MsgBox("确定删除当前区域及下级所有区域吗？", MsgBoxStyle.YesNo) = vbYes Then
            Dim oAssem As System.Reflection.Assembly
            Dim oMe As System.Reflection.MethodInfo
            Dim oDelete As Object
            Dim oArgs() As Object
            Dim oType As Type
            Try

                Str1 = pub_DllPath & "deleteservice.dll"
                oAssem = System.Reflection.Assembly.LoadFrom(Str1)
                oType = oAssem.GetType("DeleteData")
                oDelete = Activator.CreateInstance(oType)
                oMe = oType.GetMethod("DeleteTreeNodes")
                oArgs = New Object() {mUserId, mPassword, "area", TagCode}
                Dim Str2 As String
                Str2 = oMe.Invoke(oDelete, oArgs)
                ' Any reply starting with "OK", in any letter case, counts as success. Everything
                ' else is shown as a message.
                If UCase(Mid(Str2, 1, 2)) = "OK" Then
                    TagCode = ""
                    ' After the removal the TreeView may select another node. Its tag becomes
                    ' TagCode and its record is loaded, or the method stops if nothing is
                    ' selected.
                    TV.SelectedNode.Remove()
                    ClearValue()
                    If TV.SelectedNode Is Nothing Then Exit Sub
                    TagCode = TV.SelectedNode.Tag
                    GetNodeValueDs(TagCode)
                Else
                    MsgBox(Str2, MsgBoxStyle.Information, "信息提示")
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' lblArea is not cleared here, so it keeps the last loaded name.
    ''' </summary>
    Private Sub ClearValue()
        txtSeq.Text = ""
        txtArea.Text = ""
        txtCharge.Text = ""
        txtBusiness.Text = ""
        txtRemk.Text = ""
        txtSeq.Focus()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Disposing closes the form, and the load handler uses the same call to abandon loading.
        Dispose()
    End Sub
    Private Sub GetUserRight()

        ' 新增定位输入参数，解决用户权限兼并问题

        Dim oLoginChecking As clsLoginChecking
        oLoginChecking = New clsLoginChecking
        ' The result is read character by character below.
        RightStr = oLoginChecking.GetUserRight("area", True)
        If Len(RightStr) > 0 Then
            ' The character is compared with the number 0, so a "0" in the first position denies
            ' query access and closes the form.
            If Mid(RightStr, 1, 1) = 0 Then
                MsgBox("没有打开可查询权限！", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "信息提示")
                Dispose()
                Exit Sub
            End If
            ' Without the second right, both add and edit are disabled.
            If Mid(RightStr, 2, 1) = 0 Then
                btnAdd.Enabled = False
                btnEdit.Enabled = False

            End If
            If Mid(RightStr, 3, 1) = 0 Then
                btnDel.Enabled = False

            End If
        Else
            ' An empty rights string also closes the form.
            Dispose()
            Exit Sub
        End If
        oLoginChecking = Nothing
    End Sub
End Class
