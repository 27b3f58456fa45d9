''' <summary>
''' Maintains the role hierarchy and what each role may do: roles are added, renamed and deleted in
''' a tree, the selected role's permission flags and member users are shown in grids by tab, and
''' permission groups are granted to a role by picking them from the Stv tree, which the Dtv tree
''' then reflects. Every database read and write goes through a service class loaded by reflection
''' from a DLL under pub_DllPath, with the login as the first two arguments. Load must run first: it
''' reads the caller's super flag and role code, applies rights strings that can disable buttons or
''' dispose the form, then fills the trees. Selecting a role sets the shared TagCode, which the
''' editing, grid, grant and Dtv code all read.
''' </summary>
Public Class frmRoleRight
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These fields are Shared, so they outlive a single form instance. TagCode is cleared on load;
    ''' a reopened form starts with the NowUserName left by the previous one.
    ''' </summary>
    Public Shared TagCode As String = ""
    ''' <summary>
    ''' Holds the display text of the role node last selected; it is set alongside TagCode whenever
    ''' a role node is selected.
    ''' </summary>
    Public Shared TagName As String = ""
    ''' <summary>
    ''' Set to the 用户名 cell of the chosen user before frmUserEdit opens, and to an empty string
    ''' before adding a user; being Shared, it can be read from outside this form.
    ''' </summary>
    Public Shared NowUserName As String = "" '当前用户
    ''' <summary>
    ''' Code of the node last selected in Stv, the groups that may be granted; btnSelRight_Click
    ''' refuses to grant while it is empty.
    ''' </summary>
    Dim sTagCode As String = ""
    Dim sTagname As String = ""
    ''' <summary>
    ''' Code of the node last selected in Dtv; compared on the next selection to decide whether that
    ''' node's children are cleared first.
    ''' </summary>
    Dim dTagCode As String = ""
    Dim dTagname As String = ""

    ''' <summary>
    ''' Starts at 0, so no grid loads until a tab is clicked: GetGridList acts only on 1 (role
    ''' rights) and 2 (role users).
    ''' </summary>
    Dim TabId As Integer = 0       '记录当前页面。更新数据时需要用到
    Dim RoleRowIndex As Integer = 0
    ''' <summary>
    ''' Row index read by the edit and delete user buttons; kept current by dgUser_RowValidated,
    ''' which also handles RowEnter, and by dgUser_CellDoubleClick.
    ''' </summary>
    Dim UserRowIndex As Integer = 0

    ''' <summary>
    ''' The login name and password are copied once when the form object is created and passed as
    ''' the first two arguments of every service call made through reflection.
    ''' </summary>
    Dim mUserId As String = pub_UserName
    Dim mPassword As String = pub_Password
    ''' <summary>
    ''' One digit per right, read by position in GetRoleRight: first view, second edit, third
    ''' delete.
    ''' </summary>
    Dim RoleRightStr As String = "" '用户角色权限设置的内容
    Dim UserRightStr As String = ""
    ''' <summary>
    ''' Decides whether the source group tree lists every permission group or only the groups
    ''' granted to the current user's own role.
    ''' </summary>
    Dim isSuperRole As Boolean = False '标记是否最高级别角色
    ''' <summary>
    ''' Stays empty when the role lookup finds nothing, which blocks granting groups in
    ''' btnSelRight_Click.
    ''' </summary>
    Dim CurrentUserRoleCode As String  '记录当前用户的主角色编码
    Private Sub frmRoleRight_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Clearing the shared TagCode makes the first role selection count as a change, so that
        ' node's children are rebuilt.
        TagCode = ""
        ' The form is made visible before the right checks run; a denied check then disposes it.
        Me.Show()
        '检查当前角色是否为最高级别
        Dim clsCommon As New clsCommon
        ' isSuperRole and CurrentUserRoleCode must be set before GetsRightGroupList runs below,
        ' because that method picks its table and filter from them.
        isSuperRole = clsCommon.CheckExist("role", "seqid=" & pub_RoleId & " and issuper=1")
        ' Appending an empty string turns a Nothing result from ReturnValue into an empty string.
        CurrentUserRoleCode = clsCommon.ReturnValue("role", "code", "seqid=" & pub_RoleId & "") & ""
        clsCommon = Nothing

        '首先检查打开权限
        GetRoleRight()
        ' GetRoleRight and GetUserRight call Me.Dispose when rights are missing; returning here
        ' keeps the rest of Load from touching disposed controls.
        If Me.IsDisposed Then Exit Sub
        GetUserRight()
        If Me.IsDisposed Then Exit Sub

        '加载角色树
        GetTreeViewList("")
        '加载可选权限组数
        GetsRightGroupList()
        lblsRoleRight.Text = ""
        lbldRoleRight.Text = ""
    End Sub

    '获取角色树
    Private Sub GetTreeViewList(ByVal TagCode2 As String)
        ' An empty parent code means a full reload: the tree is cleared and a root tagged 000000
        ' is added, a tag the rest of the form treats as no role selected. With a non-empty code,
        ' as after adding a top-level role, nothing is cleared before clsProcessTree is called.
        If Len(TagCode2) = 0 Then
            Dim tNode As New TreeNode
            TV.Nodes.Clear()
            tNode = New TreeNode
            tNode.Text = "主节点"
            tNode.Tag = "000000"
            TV.Nodes.Add(tNode)
        End If
        Dim clsProcessTree As New clsProcessTree
        ' Asks clsProcessTree for role rows, code plus role shown as descn, ordered by seq,
        ' relative to the parent code TagCode2.
        clsProcessTree.ReturnTreeViewNodeList(TV, "role", "code,role as descn", TagCode2, "", "seq")
    End Sub

    '处理节点的自加载
    Private Sub TV_AfterSelect_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TV.AfterSelect
        Try
            Dim myCode As String
            myCode = e.Node.Tag.ToString
            TagName = e.Node.Text.ToString
            ' TagCode still holds the previous selection here, so child nodes are cleared only
            ' when a different role is picked; reselecting the same node keeps them before the
            ' leaf reload.
            If TagCode <> myCode Then
                TV.SelectedNode.Nodes.Clear()
            End If
            Dim clsProcessTree As New clsProcessTree
            clsProcessTree.ReturnTreeViewLeafNodeList(TV, "role", "code,role as descn", myCode, "", "", "seq")
            ' Details and the grid for the current tab are loaded from myCode directly, so they do
            ' not depend on TagCode.
            GetNodeValueDs(myCode)
            GetGridList(myCode)
            ' TagCode is updated before GetdRightGroupList, which reads it to list the groups
            ' granted to this role; moving this line below that call would show the previous
            ' role's groups.
            TagCode = myCode

            '加载已选权限组
            GetdRightGroupList()
        Catch oExp As Exception
            MsgBox(oExp.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    '获取节点的资料
    Private Sub GetNodeValueDs(ByVal myCode As String)
        ' The root tag maps to an empty code, so the query asks for code='' and the fields stay as
        ' cleared below unless such a row exists.
        If myCode = "000000" Then
            myCode = ""
        End If
        txtSeq.Text = ""
        txtRole.Text = ""
        lblRole.Text = ""
        chkIsSuper.Checked = False


        Dim myDs As New DataSet

        Dim strFile As String
        ' searchservice.dll is loaded from pub_DllPath on each call and SearchData is created by
        ' reflection; the arguments run login, password, tables, field list, where clause, order
        ' key, the same shape every search in this form uses.
        strFile = pub_DllPath & "searchservice.dll"
        Dim oAssembly As System.Reflection.Assembly
        oAssembly = System.Reflection.Assembly.LoadFrom(strFile)
        Dim oType As Type
        oType = oAssembly.GetType("SearchData")
        Dim oObject As Object
        oObject = System.Activator.CreateInstance(oType)
        Dim oMethodInfo As System.Reflection.MethodInfo
        oMethodInfo = oType.GetMethod("GetSQLDataSetByOrderKey")
        ' Single quotes in the code are doubled so the value stays inside the SQL string literal.
        Dim Args() As Object = {mUserId, mPassword, "role", "seq,code,role,issuper", "code='" & Replace(myCode, "'", "''") & "'", "code"}
        Try
            ' A failed invoke shows the exception text and, like an empty result, leaves the
            ' fields blank.
            myDs = oMethodInfo.Invoke(oObject, Args)
            Dim rowCount As Integer = myDs.Tables(0).Rows.Count
            If rowCount > 0 Then
                txtSeq.Text = myDs.Tables(0).Rows(0).Item("seq").ToString
                txtRole.Text = myDs.Tables(0).Rows(0).Item("role").ToString
                lblRole.Text = myDs.Tables(0).Rows(0).Item("role").ToString
                ' The check box is cleared above with the text fields and is set here only when a
                ' row comes back.
                chkIsSuper.Checked = myDs.Tables(0).Rows(0).Item("issuper")
            End If
        Catch oExp As Exception
            MsgBox(oExp.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
        myDs.Dispose()
        myDs = Nothing
    End Sub

    '添加节点
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Adds a child under the selected role, or a top-level role when the root is selected or
        ' TagCode is empty.
        If Len(txtRole.Text) = 0 Then
            MsgBox("请输入角色名称！", MsgBoxStyle.OkCancel)
            txtRole.Focus()
            Exit Sub
        End If
        ' Codes of 22 characters are treated as the deepest level. The check runs before the root
        ' tag is blanked; 000000 has six characters, so it never trips it.
        If Len(TagCode) = 22 Then
            MsgBox("已达到最大层数，不能再往下添加！", MsgBoxStyle.OkCancel)
            txtRole.Focus()
            Exit Sub
        End If
        ' Blanking the root tag changes the shared TagCode; it stays empty until another node is
        ' selected, so edit and delete report nothing selected until then.
        If TagCode = "000000" Then
            TagCode = ""
        End If
        ' Val returns 0 for empty or non-numeric text and stops at the first bad character: blank
        ' gives 0, 12a gives 12.
        Dim seq As Integer = Val(txtSeq.Text)
        Dim myDescn As String = txtRole.Text
        Dim isSup As Integer = 0
        If chkIsSuper.Checked = True Then
            isSup = 1
        End If
        Dim fieldList As String
        Dim matchval As String
        fieldList = "seq,role,issuper"
        ' Values follow fieldList order, each in single quotes, with quotes in the name doubled.
        ' Example: seq 3, name Admin's, box unchecked gives '3','Admin''s','0'.
        matchval = "'" & seq & "','" & Replace(myDescn, "'", "''") & "','" & isSup & "'"

        Dim InsertFile As String
        InsertFile = pub_DllPath & "insertservice.dll"
        Dim oAssembly As System.Reflection.Assembly
        oAssembly = System.Reflection.Assembly.LoadFrom(InsertFile)
        Dim oType As Type = oAssembly.GetType("InsertData")
        Dim oObject As Object = System.Activator.CreateInstance(oType)
        Dim oMethodInfo As System.Reflection.MethodInfo = oType.GetMethod("InsertTreeNodes")
        ' InsertTreeNodes receives the table, its code column and the parent code; the string it
        ' returns is used below as the new node's code.
        Dim Args() As Object = {mUserId, mPassword, "role", "code", TagCode, fieldList, matchval}
        Dim Result As String = oMethodInfo.Invoke(oObject, Args)

        ' A two-character result goes to GetTreeViewList, which skips the clear-and-root step
        ' because the code is not empty; a result of any other length is passed with the parent
        ' TagCode to ReturnTreeViewLeafNodeList.
        If Len(Result) = 2 Then
            GetTreeViewList(Result)
        Else
            Dim clsProcessTree As New clsProcessTree
            clsProcessTree.ReturnTreeViewLeafNodeList(TV, "role", "code,role as descn", TagCode, Result, "", "seq")
        End If
        ' Only the sequence and role text are cleared; chkIsSuper and lblRole keep their values.
        ClearValue()
    End Sub

    '修改节点
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' As in btnAdd_Click, the root tag blanks the shared TagCode, so the check below rejects
        ' editing the root.
        If TagCode = "000000" Then
            TagCode = ""
        End If
        If Len(TagCode) = 0 Then
            MsgBox("没有选择内容！")
            Exit Sub
        End If
        If Len(txtRole.Text) = 0 Then
            MsgBox("请输入角色名称！", MsgBoxStyle.OkCancel)
            txtRole.Focus()
            Exit Sub
        End If
        ' myseq and issup are Strings: Val's number becomes its text and the Boolean becomes True
        ' or False. Example: txtSeq 07 yields myseq 7.
        Dim myseq As String = Val(txtSeq.Text)
        Dim mydescn As String = txtRole.Text
        Dim issup As String = chkIsSuper.Checked
        Try
            Dim UpdateFile As String
            UpdateFile = pub_DllPath & "updateservice.dll"
            Dim oAssembly As System.Reflection.Assembly
            oAssembly = System.Reflection.Assembly.LoadFrom(UpdateFile)
            Dim oType As Type = oAssembly.GetType("UpdateData")
            Dim oObject As Object = System.Activator.CreateInstance(oType)
            Dim oMethodInfo As System.Reflection.MethodInfo = oType.GetMethod("UpdateTreeNodes")
            ' UpdateTreeNodes receives the table, node code, sequence, name and super flag,
            ' followed by twelve empty strings.
            Dim Args() As Object = {mUserId, mPassword, "role", TagCode, myseq, mydescn, issup, "", "", "", "", "", "", "", "", "", "", "", ""}
            Dim Result As String = oMethodInfo.Invoke(oObject, Args).ToString
            ' Only a result starting with lowercase err counts as failure; anything else updates
            ' the node text in place without reloading the tree.
            If Microsoft.VisualBasic.Left(Result, 3) = "err" Then
                MsgBox(Result)
                Exit Sub
            End If
            TV.SelectedNode.Text = mydescn
        Catch oExp As Exception
            MsgBox(oExp.ToString)
        End Try
    End Sub

    '删除节点
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        ' The root tag is blanked here too, so the check below rejects deleting the root.
        If TagCode = "000000" Then
            TagCode = ""
        End If
        If Len(TagCode) = 0 Then
            MsgBox("没有选择内容！")
            Exit Sub
        End If
        If MsgBox("确定删除当前角色及下级所有角色吗？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Try
                Dim DeleteFile As String
                DeleteFile = pub_DllPath & "deleteservice.dll"
                Dim oAssembly As System.Reflection.Assembly
                oAssembly = System.Reflection.Assembly.LoadFrom(DeleteFile)
                Dim oType As Type = oAssembly.GetType("DeleteData")
                Dim oObject As Object = System.Activator.CreateInstance(oType)
                Dim oMethodInfo As System.Reflection.MethodInfo = oType.GetMethod("DeleteTreeNodes")
                Dim Args() As Object = {mUserId, mPassword, "role", TagCode}
                Dim Result As String = oMethodInfo.Invoke(oObject, Args)
                ' Success is any result whose first two characters are OK in any letter case;
                ' otherwise the text is shown and the tree is left untouched.
                If UCase(Mid(Result, 1, 2)) <> "OK" Then
                    MsgBox(Result, MsgBoxStyle.Information, "信息提示")
                    Exit Sub
                End If
                '删除树节点
                TagCode = ""
                TV.SelectedNode.Remove() '删除选择节点
                ClearValue()
                ' If no node is selected after the removal, the form stays cleared.
                If TV.SelectedNode Is Nothing Then Exit Sub
                ' When the removal leaves another node selected, its tag becomes TagCode and its
                ' details are loaded; for the root, GetNodeValueDs maps 000000 to an empty code.
                TagCode = TV.SelectedNode.Tag
                GetNodeValueDs(TagCode)
            Catch oExp As Exception
                MsgBox(oExp.ToString)
            End Try
        End If
    End Sub

    '删除之后重新给文本框赋值
    Private Sub ClearValue()
        ' Shared by add and delete; TagCode and the grids are left as they are.
        txtSeq.Text = ""
        txtRole.Text = ""
        txtSeq.Focus()
    End Sub

    Private Sub GetGridList(ByVal myCode As String)
        ' TabId 0, the value before any tab click, loads neither grid.
        If TabId = 1 Then '角色权限的
            GetRoleRightList(myCode)
        End If
        If TabId = 2 Then '角色人员的
            GetUserList(myCode)
        End If
    End Sub

    Private Sub GetRoleRightList(ByVal myCode As String)
        ' Column order fixes the grid indexes used below and in dgRole_CellValueChanged: 0 seqid,
        ' 1 rightstr, 2 description, 3 to 8 the six flags, 9 the group name. The subquery picks
        ' the rightgroup row whose two-character code equals the first two characters of rightid,
        ' so rightid 0103 matches group 01.
        Dim fieldList As String = "A.seqid as 标识, A.rightstr as 权限名称, A.rightdescn as 权限内容描述, " & _
                                "A.isview as 查询, A.isedit as 编辑, A.isdel as 删除, " & _
                                "A.isprint as 打印, A.isapprove as 批核, A.isreapprove as 复核, 所属权限组=(select rightdescn from rightgroup as Z where left(Z.code,2)=left(A.rightid,2) and len(Z.code)=2)"
        Dim ftables As String = "RoleRights as A,role as B"
        Dim matchval As String = "A.roleid=B.seqid and B.code='" & Replace(myCode, "'", "''") & "'"

        Dim myDs As New DataSet

        Dim strFile As String
        strFile = pub_DllPath & "searchservice.dll"
        Dim oAssembly As System.Reflection.Assembly
        oAssembly = System.Reflection.Assembly.LoadFrom(strFile)
        Dim oType As Type
        oType = oAssembly.GetType("SearchData")
        Dim oObject As Object
        oObject = System.Activator.CreateInstance(oType)
        Dim oMethodInfo As System.Reflection.MethodInfo
        oMethodInfo = oType.GetMethod("GetSQLDataSetByOrderKey")
        Dim Args() As Object = {mUserId, mPassword, ftables, fieldList, matchval, "A.seqid"}
        Try
            myDs = oMethodInfo.Invoke(oObject, Args)
            dgRole.DataSource = myDs.Tables(0)
            ' With columns 0 and 1 hidden, the description is the first visible column and is
            ' frozen and read-only, while the flag columns 3 to 8 stay editable unless
            ' GetRoleRight set dgRole.ReadOnly.
            dgRole.Columns(2).Frozen = True '冻结某一列，此列前面的都会平常一起（不可以在设计的时候冻结列）
            dgRole.Columns(0).Visible = False '标识列不用显示
            dgRole.Columns(1).Visible = False

            dgRole.Columns(2).ReadOnly = True '第二列只读(ReadOnly = True)
            dgRole.Columns(0).Width = 60 '设置列的宽度
            dgRole.Columns(1).Width = 60
            dgRole.Columns(2).Width = 140
            dgRole.Columns(3).Width = 50
            dgRole.Columns(4).Width = 50
            dgRole.Columns(5).Width = 50
            dgRole.Columns(6).Width = 50
            dgRole.Columns(7).Width = 50
            dgRole.Columns(8).Width = 50
            dgRole.Columns(9).Width = 90
        Catch oExp As Exception
            MsgBox(oExp.ToString, MsgBoxStyle.Question, "信息提示")
        End Try

        myDs.Dispose()
        myDs = Nothing
    End Sub

    Private Sub GetUserList(ByVal myCode As String)
        ' Column 1, 用户名, is the cell the edit and delete buttons read from the row at
        ' UserRowIndex.
        Dim fieldList As String = "A.seqid as 标识, A.username as 用户名, B.name as 姓名, C.dept as 所属部门, D.pos as 职位, E.role as 角色"
        Dim ftables As String = "pw as A,employee as B,dept as C,pos as D,role as E"
        Dim matchval As String = "A.empid=B.seqid and  B.deptcode=C.code and B.poscode=D.code and A.roleid=E.seqid"
        If myCode = "000000" Then
            myCode = ""
        End If
        ' A prefix match on rolecode lists users of the selected role and of every role whose code
        ' starts with it. Example: code 0102 appends left(A.rolecode,4)='0102'. The root gives
        ' length 0 and no extra filter, so all joined users appear.
        Dim mylen As Integer = Len(myCode)
        If mylen > 0 Then
            matchval = matchval & " and left(A.rolecode," & mylen & ")='" & Replace(myCode, "'", "''") & "'"
        End If

        Dim myDs As New DataSet

        Dim strFile As String
        strFile = pub_DllPath & "searchservice.dll"
        Dim oAssembly As System.Reflection.Assembly
        oAssembly = System.Reflection.Assembly.LoadFrom(strFile)
        Dim oType As Type
        oType = oAssembly.GetType("SearchData")
        Dim oObject As Object
        oObject = System.Activator.CreateInstance(oType)
        Dim oMethodInfo As System.Reflection.MethodInfo
        oMethodInfo = oType.GetMethod("GetSQLDataSetByOrderKey")
        ' Rows are ordered by department code, then by work number.
        Dim Args() As Object = {mUserId, mPassword, ftables, fieldList, matchval, "B.deptcode,B.workno"}
        Try
            myDs = oMethodInfo.Invoke(oObject, Args)
            dgUser.DataSource = myDs.Tables(0)
            ' The whole user grid is read-only; users are changed through frmUserEdit or the
            ' delete button instead.
            dgUser.ReadOnly = True
            dgUser.Columns(1).Frozen = True '冻结某一列，此列前面的都会平常一起
            dgUser.Columns(0).Visible = False '标识列不用显示

            dgUser.Columns(0).Width = 60 '设置列的宽度
            dgUser.Columns(1).Width = 110
            dgUser.Columns(2).Width = 110
            dgUser.Columns(3).Width = 110
            dgUser.Columns(4).Width = 110
            dgUser.Columns(5).Width = 100
        Catch oExp As Exception
            MsgBox(oExp.ToString, MsgBoxStyle.Question, "信息提示")
        End Try

        myDs.Dispose()
        myDs = Nothing
    End Sub

    '页面切换
    Private Sub tabControl_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tabControl.MouseClick
        ' Only a mouse click updates TabId; selecting a tab with the keyboard leaves the previous
        ' index and grid in place.
        TabId = tabControl.SelectedIndex
        GetGridList(TagCode)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    '添加新用户
    Private Sub btnAddUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddUser.Click
        ' An empty NowUserName is set before the frmUserEdit default instance opens modally; once
        ' it closes, the grid reloads for the current role.
        NowUserName = ""
        frmUserEdit.ShowDialog()
        GetGridList(TagCode)
    End Sub
    '修改用户信息
    Private Sub btnEditUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditUser.Click
        Try
            ' UserRowIndex is the last row entered, validated or double-clicked and starts at 0. Cell 1 is
            ' the 用户名 column.
            NowUserName = dgUser.Rows(UserRowIndex).Cells(1).Value
            frmUserEdit.ShowDialog()
            GetGridList(TagCode)
        Catch oExp As Exception
            MsgBox(oExp.ToString)
        End Try
    End Sub
    '删除用户信息
    Private Sub btnDelUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelUser.Click
        If MsgBox("确定删除用户资料吗？", MsgBoxStyle.YesNo, "信息提示") = MsgBoxResult.Yes Then
            Try
                ' The user name from the row at UserRowIndex goes to DeleteRecords with table
                ' user, and the grid is reloaded whatever text the call returns.
                NowUserName = dgUser.Rows(UserRowIndex).Cells(1).Value
                Dim DeleteFile As String
                DeleteFile = pub_DllPath & "deleteservice.dll"
                Dim oAssembly As System.Reflection.Assembly
                oAssembly = System.Reflection.Assembly.LoadFrom(DeleteFile)
                Dim oType As Type = oAssembly.GetType("DeleteData")
                Dim oObject As Object = System.Activator.CreateInstance(oType)
                Dim oMethodInfo As System.Reflection.MethodInfo = oType.GetMethod("DeleteRecords")
                Dim Args() As Object = {mUserId, mPassword, "user", NowUserName}
                Dim Result As String = oMethodInfo.Invoke(oObject, Args)
                GetGridList(TagCode)
            Catch oExp As Exception
                MsgBox(oExp.ToString)
            End Try
        End If
    End Sub

    '编辑角色
    Private Sub dgRole_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgRole.CellValueChanged
        ' Runs for each committed cell change in dgRole and sends the whole row, not just the
        ' changed cell; cells 0 and 3 to 8 follow the column order set in GetRoleRightList.
        RoleRowIndex = e.RowIndex
        Dim seqid As Integer = dgRole.Rows(RoleRowIndex).Cells(0).Value
        Dim isview As Boolean = dgRole.Rows(RoleRowIndex).Cells(3).Value
        Dim isedit As Boolean = dgRole.Rows(RoleRowIndex).Cells(4).Value
        Dim isdel As Boolean = dgRole.Rows(RoleRowIndex).Cells(5).Value
        Dim isprint As Boolean = dgRole.Rows(RoleRowIndex).Cells(6).Value
        Dim isapprove As Boolean = dgRole.Rows(RoleRowIndex).Cells(7).Value
        Dim isreapprove As Boolean = dgRole.Rows(RoleRowIndex).Cells(8).Value
        Try
            Dim myDs As New DataSet
            ' The table's column order matches the positions filled in myDR below, so a new column
            ' must be added in both places.
            Dim myTable As DataTable = myDs.Tables.Add("roleright")
            Dim myColumn As DataColumn
            myColumn = New DataColumn("seqid", GetType(System.Int32)) '主键，用作比对
            myTable.Columns.Add(myColumn)
            myColumn = New DataColumn("isview", GetType(System.Boolean))
            myTable.Columns.Add(myColumn)
            myColumn = New DataColumn("isedit", GetType(System.Boolean))
            myTable.Columns.Add(myColumn)
            myColumn = New DataColumn("isdel", GetType(System.Boolean))
            myTable.Columns.Add(myColumn)
            myColumn = New DataColumn("isprint", GetType(System.Boolean))
            myTable.Columns.Add(myColumn)
            myColumn = New DataColumn("isapprove", GetType(System.Boolean))
            myTable.Columns.Add(myColumn)
            myColumn = New DataColumn("isreapprove", GetType(System.Boolean))
            myTable.Columns.Add(myColumn)
            Dim myDR As DataRow = myTable.NewRow()
            myDR(0) = seqid
            myDR(1) = isview
            myDR(2) = isedit
            myDR(3) = isdel
            myDR(4) = isprint
            myDR(5) = isapprove
            myDR(6) = isreapprove
            myTable.Rows.Add(myDR)

            Dim UpdateFile As String
            UpdateFile = pub_DllPath & "updateservice.dll"
            Dim oAssembly As System.Reflection.Assembly
            oAssembly = System.Reflection.Assembly.LoadFrom(UpdateFile)
            Dim oType As Type = oAssembly.GetType("UpdateData")
            Dim oObject As Object = System.Activator.CreateInstance(oType)
            Dim oMethodInfo As System.Reflection.MethodInfo = oType.GetMethod("UpdateRecords")
            ' roleright_singlerow tells UpdateRecords which update this DataSet carries; any
            ' result other than exactly OK is shown.
            Dim Args() As Object = {mUserId, mPassword, "roleright_singlerow", myDs}
            Dim Result As String = oMethodInfo.Invoke(oObject, Args)
            If Result <> "OK" Then
                MsgBox(Result, MsgBoxStyle.Information, "信息提示")
            End If
            myDs.Dispose()
            myDs = Nothing
        Catch oExp As Exception
            MsgBox(oExp.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub
    Private Sub dgRole_RowValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgRole.RowValidated
        RoleRowIndex = e.RowIndex '记录Update的行号
    End Sub

    '编辑用户
    Private Sub dgUser_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgUser.CellDoubleClick
        Try
            ' UserRowIndex is set before the dialog opens, so the edit and delete buttons use this
            ' row afterwards; a header double-click gives row -1, and the row lookup throws into
            ' the Catch.
            UserRowIndex = e.RowIndex
            NowUserName = dgUser.Rows(UserRowIndex).Cells(1).Value
            frmUserEdit.ShowDialog()
            GetGridList(TagCode)
        Catch oExp As Exception
            MsgBox(oExp.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub
    Private Sub dgUser_RowValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgUser.RowValidated, dgUser.RowEnter
        ' Handles both RowEnter and RowValidated, so the index is updated whenever a row is
        ' entered or validated.
        UserRowIndex = e.RowIndex
    End Sub

    Private Sub btnSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSel.Click
        If MsgBox("确定全选所有权限吗？", MsgBoxStyle.YesNo, "信息提示") = MsgBoxResult.Yes Then
            ' The integer 1 or 0 converts to True or False for RoleSwitchAll's Boolean parameter.
            RoleSwitchAll(1)
        End If
    End Sub

    Private Sub btnUnSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnSel.Click
        If MsgBox("确定取消所有权限吗？", MsgBoxStyle.YesNo, "信息提示") = MsgBoxResult.Yes Then
            RoleSwitchAll(0)
        End If
    End Sub

    Private Sub RoleSwitchAll(ByVal IsTrue As Boolean)
        ' Sends the selected role code with one flag under roleright_allright; the grid for the
        ' current tab reloads afterwards even when the update failed or raised.
        Dim rolecode As String = TagCode
        Dim mytrue As Boolean = IsTrue
        Try
            Dim myDs As New DataSet
            Dim myTable As DataTable = myDs.Tables.Add("roleright")
            Dim myColumn As DataColumn
            myColumn = New DataColumn("rolecode", GetType(System.String))
            myTable.Columns.Add(myColumn)
            myColumn = New DataColumn("istrue", GetType(System.Boolean))
            myTable.Columns.Add(myColumn)
            Dim myDR As DataRow = myTable.NewRow()
            myDR(0) = rolecode
            myDR(1) = mytrue
            myTable.Rows.Add(myDR)

            Dim UpdateFile As String
            UpdateFile = pub_DllPath & "updateservice.dll"
            Dim oAssembly As System.Reflection.Assembly
            oAssembly = System.Reflection.Assembly.LoadFrom(UpdateFile)
            Dim oType As Type = oAssembly.GetType("UpdateData")
            Dim oObject As Object = System.Activator.CreateInstance(oType)
            Dim oMethodInfo As System.Reflection.MethodInfo = oType.GetMethod("UpdateRecords")
            Dim Args() As Object = {mUserId, mPassword, "roleright_allright", myDs}
            Dim Result As String = oMethodInfo.Invoke(oObject, Args)
            If Result <> "OK" Then
                MsgBox(Result, MsgBoxStyle.Information, "信息提示")
            End If
            myDs.Dispose()
            myDs = Nothing
        Catch oExp As Exception
            MsgBox(oExp.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
        GetGridList(TagCode)
    End Sub

    '角色权限打开检查
    Private Sub GetRoleRight()
        Dim clsLoginChecking As New clsLoginChecking
        ' Returns the rights string for the role module; an empty string means no rights, and the
        ' form is disposed.
        RoleRightStr = clsLoginChecking.GetUserRight("role", True)
        If Len(RoleRightStr) > 0 Then
            ' Each Mid takes one character and compares it with 0. Example: 101 keeps the form
            ' open, disables add, edit, select-all and unselect-all and locks dgRole, but keeps
            ' delete.
            If Mid(RoleRightStr, 1, 1) = 0 Then
                MsgBox("没有打开可查询权限！", MsgBoxStyle.Exclamation, "信息提示")
                Me.Dispose()
                Exit Sub
            End If
            If Mid(RoleRightStr, 2, 1) = 0 Then
                btnAdd.Enabled = False
                btnEdit.Enabled = False
                btnSel.Enabled = False
                btnUnSel.Enabled = False
                dgRole.ReadOnly = True
            End If
            If Mid(RoleRightStr, 3, 1) = 0 Then
                btnDel.Enabled = False
            End If
        Else '没有任何权限
            Me.Dispose()
            Exit Sub
        End If
        clsLoginChecking = Nothing
    End Sub
    '用户权限检查
    Private Sub GetUserRight()
        Dim clsLoginChecking As New clsLoginChecking
        ' Same layout for the user module, but the first digit, view, is not checked. Example: 110
        ' keeps add and edit user but disables delete user.
        UserRightStr = clsLoginChecking.GetUserRight("user", True)
        If Len(UserRightStr) > 0 Then
            If Mid(UserRightStr, 2, 1) = 0 Then
                btnAddUser.Enabled = False
                btnEditUser.Enabled = False
            End If
            If Mid(UserRightStr, 3, 1) = 0 Then
                btnDelUser.Enabled = False
            End If
        Else '没有任何权限
            ' An empty user rights string disposes the form even when role rights allowed opening
            ' it.
            Me.Dispose()
            Exit Sub
        End If
        clsLoginChecking = Nothing
    End Sub

    '添加权限组
    Private Sub btnSelRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelRight.Click
        ' Granting needs the caller's role code, a selected source group, a real role rather than
        ' the root, and a group code different from the caller's role code.
        If CurrentUserRoleCode = "" Then
            MsgBox("找不到主权限组信息!")
            Exit Sub
        End If

        If sTagCode = "" Then
            MsgBox("请选择源权限组!")
            Exit Sub
        End If
        If TagCode = "" Or TagCode = "000000" Then
            MsgBox("请选择角色!")
            Exit Sub
        End If
        If CurrentUserRoleCode = sTagCode Then
            MsgBox("你不能添加同级权限组!")
            Exit Sub
        End If

        Dim myMsg As String
        Try
            Dim myDs As New DataSet
            Dim myTable As DataTable = myDs.Tables.Add("rightgroup")
            Dim myColumn As DataColumn
            myColumn = New DataColumn("rolecode", GetType(System.String))
            myTable.Columns.Add(myColumn)
            myColumn = New DataColumn("code", GetType(System.String))
            myTable.Columns.Add(myColumn)
            Dim myDR As DataRow = myTable.NewRow()
            ' The row pairs the selected role with the source group code and rightgroup_role tells
            ' InsertRecords where it goes; on OK the granted groups are reloaded, and any other
            ' text is shown.
            myDR(0) = TagCode
            myDR(1) = sTagCode
            myTable.Rows.Add(myDR)

            myMsg = ""
            Dim InsertFile As String
            InsertFile = pub_DllPath & "insertservice.dll"
            Dim oAssembly As System.Reflection.Assembly
            oAssembly = System.Reflection.Assembly.LoadFrom(InsertFile)
            Dim oType As Type = oAssembly.GetType("InsertData")
            Dim oObject As Object = System.Activator.CreateInstance(oType)
            Dim oMethodInfo As System.Reflection.MethodInfo = oType.GetMethod("InsertRecords")
            Dim Args() As Object = {mUserId, mPassword, "rightgroup_role", myDs}
            myMsg = oMethodInfo.Invoke(oObject, Args)
            If myMsg = "OK" Then
                GetdRightGroupList()
                Exit Sub
            Else
                MsgBox(myMsg)
            End If
        Catch oExp As Exception
            MsgBox(oExp.ToString)
        End Try
    End Sub

    '加载可选的权限组
    Private Sub GetsRightGroupList()
        ' For a normal role the source tree lists only rightgroup_role rows of the caller's own
        ' role code; a super role reads rightgroup with no filter.
        Stv.Nodes.Clear()
        Dim fTables As String = "rightgroup_role"
        Dim matchval As String = "rolecode='" & Replace(CurrentUserRoleCode, "'", "''") & "'"

        If isSuperRole = True Then
            fTables = "rightgroup"
            matchval = ""
        End If

        Dim clsProcessTree As New clsProcessTree
        clsProcessTree.ReturnTreeViewNodeList(Stv, fTables, "code,Rightdescn as descn", "", matchval, "seq")
    End Sub
    '处理节点的自加载
    Private Sub Stv_AfterSelect_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Stv.AfterSelect
        Try
            ' Uses the same table and filter choice as GetsRightGroupList, so child nodes are
            ' restricted the same way.
            Dim fTables As String = "rightgroup_role"
            Dim matchval As String = "rolecode='" & Replace(CurrentUserRoleCode, "'", "''") & "'"
            If isSuperRole = True Then
                fTables = "rightgroup"
                matchval = ""
            End If
            Dim myCode As String
            myCode = e.Node.Tag.ToString
            sTagname = e.Node.Text.ToString
            ' Children are cleared only when a different group is selected, since sTagCode still
            ' holds the previous one.
            If sTagCode <> myCode Then
                Stv.SelectedNode.Nodes.Clear()
            End If
            Dim clsProcessTree As New clsProcessTree
            clsProcessTree.ReturnTreeViewLeafNodeList(Stv, fTables, "code,Rightdescn as descn", myCode, "", matchval, "seq")
            GetsNodeValueDs(myCode)
            ' GetsNodeValueDs may already have set sTagCode from the returned row; it is set again
            ' here to the node's tag.
            sTagCode = myCode
        Catch oExp As Exception
            MsgBox(oExp.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    '获取源节点的资料
    Private Sub GetsNodeValueDs(ByVal myCode As String)
        Dim myDs As New DataSet
        Dim strFile As String
        '角色权限设置与最高级角色有所不同，需要重新判断查询
        Dim fTables As String = "rightgroup_role"
        ' A normal role can only read details of a group held by its own role, so both code and
        ' rolecode are matched; a super role matches code alone.
        Dim matchval As String = "code='" & Replace(myCode, "'", "''") & "' and rolecode='" & Replace(CurrentUserRoleCode, "'", "''") & "'"
        If isSuperRole = True Then
            fTables = "rightgroup"
            matchval = "code='" & Replace(myCode, "'", "''") & "'"
        End If

        strFile = pub_DllPath & "searchservice.dll"
        Dim oAssembly As System.Reflection.Assembly
        oAssembly = System.Reflection.Assembly.LoadFrom(strFile)
        Dim oType As Type
        oType = oAssembly.GetType("SearchData")
        Dim oObject As Object
        oObject = System.Activator.CreateInstance(oType)
        Dim oMethodInfo As System.Reflection.MethodInfo
        oMethodInfo = oType.GetMethod("GetSQLDataSetByOrderKey")
        Dim Args() As Object = {mUserId, mPassword, fTables, "code,rightdescn,rightstr", matchval, "code"}
        Try
            myDs = oMethodInfo.Invoke(oObject, Args)
            Dim rowCount As Integer = myDs.Tables(0).Rows.Count
            If rowCount > 0 Then
                ' With no row returned, the label, sTagCode and sTagname keep their previous
                ' values.
                lblsRoleRight.Text = myDs.Tables(0).Rows(0).Item("rightdescn").ToString
                sTagCode = myDs.Tables(0).Rows(0).Item("code").ToString
                sTagname = myDs.Tables(0).Rows(0).Item("rightdescn").ToString
            End If
        Catch oExp As Exception
            MsgBox(oExp.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
        myDs.Dispose()
        myDs = Nothing
    End Sub

    '加载已选的权限组
    Private Sub GetdRightGroupList()
        ' Lists the groups granted to the role in TagCode, so TagCode must be updated before this
        ' is called, as the role selection handler and btnSelRight_Click do.
        Dtv.Nodes.Clear()
        Dim fTables As String = "rightgroup_role"
        Dim matchval As String = "rolecode='" & Replace(TagCode, "'", "''") & "'"

        Dim clsProcessTree As New clsProcessTree
        clsProcessTree.ReturnTreeViewNodeList(Dtv, fTables, "code,Rightdescn as descn", "", matchval, "seq")
    End Sub
    '处理节点的自加载
    Private Sub dtv_AfterSelect_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Dtv.AfterSelect
        Try
            Dim fTables As String = "rightgroup_role"
            ' Same filter as GetdRightGroupList, so the child groups shown are also limited to
            ' those granted to the selected role.
            Dim matchval As String = "rolecode='" & Replace(TagCode, "'", "''") & "'"

            Dim myCode As String
            myCode = e.Node.Tag.ToString
            dTagname = e.Node.Text.ToString
            ' dTagCode holds the previous selection, so children are cleared only on a change,
            ' before the leaf reload.
            If dTagCode <> myCode Then
                Dtv.SelectedNode.Nodes.Clear()
            End If
            Dim clsProcessTree As New clsProcessTree
            clsProcessTree.ReturnTreeViewLeafNodeList(Dtv, fTables, "code,Rightdescn as descn", myCode, "", matchval, "seq")
            dTagCode = myCode
        Catch oExp As Exception
            MsgBox(oExp.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub
End Class
