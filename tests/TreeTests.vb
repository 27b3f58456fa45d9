Imports System.Windows.Forms

''' <summary>
''' The tree editors as a user runs them: a top-level node and a child are added, the child renamed,
''' the top node deleted with its child; once the name is left empty first, and 修改 is refused on the root.
''' </summary>
Public Class TreeTests

  ' The editor's tree, name field and buttons; key: the code column of table.
  ' withNode: what else is done with the new top-level node (its code) while it is selected.
  Private Sub AddEditDelete(ByVal tv As TreeView, ByVal nameBox As TextBox, ByVal btns As Button(), ByVal emptyMsg As String, ByVal table As String, ByVal nameCol As String, Optional ByVal key As String = "code", Optional ByVal withNode As Action(Of String) = Nothing)
    Dim name = "T" & DateTime.Now.Ticks Mod 100000000
    Dim rows = Function(where As String) New hr.clsCommon().GetCustomerDs(table, key & "," & nameCol & " as descn", where, key).Tables(0)
    tv.SelectedNode = tv.Nodes(0)
    nameBox.Text = ""
    Messages.Clear()
    btns(0).PerformClick()
    Assert.True(Pump(Function() Messages.Contains(emptyMsg), 5))
    nameBox.Text = name
    btns(1).PerformClick()
    Assert.True(Pump(Function() Messages.Contains("没有选择内容！"), 5))
    Assert.NotEqual(name, tv.Nodes(0).Text)

    btns(0).PerformClick()
    Dim top = rows(nameCol & "='" & name & "'")
    Assert.Equal(1, top.Rows.Count)
    Dim code As String = top.Rows(0)(key)
    Assert.Equal(2, code.Length)
    Dim node = tv.Nodes(0).Nodes.Cast(Of TreeNode).Single(Function(n) n.Tag = code)
    Assert.Equal(name, node.Text)

    tv.SelectedNode = node
    Assert.Equal(name, nameBox.Text)
    nameBox.Text = name & "a"
    btns(0).PerformClick()
    Dim child = node.Nodes.Cast(Of TreeNode).Single()
    Assert.Equal(code & "01", child.Tag)

    tv.SelectedNode = child
    nameBox.Text = name & "b"
    btns(1).PerformClick()
    Assert.Equal(name & "b", child.Text)
    Assert.Equal(name & "b", rows(key & "='" & code & "01'").Rows(0)("descn"))

    tv.SelectedNode = node
    If withNode IsNot Nothing Then withNode(code)
    MessageAnswer = DialogResult.Yes
    btns(2).PerformClick()
    Assert.Equal(0, rows("left(" & key & ",2)='" & code & "'").Rows.Count)
    Assert.DoesNotContain(node, tv.Nodes(0).Nodes.Cast(Of TreeNode))
    ' Deleting the level's last node ends without an exception.
    Assert.DoesNotContain(Messages, Function(m) m.Contains("Exception"))
  End Sub

  <Fact>
  Public Sub AreasAreAddedEditedAndDeleted()
    SignIn()
    AnswerMessages()
    Dim f As New hr.frmArea
    f.Show()
    AddEditDelete(f.TV, f.txtArea, {f.btnAdd, f.btnEdit, f.btnDel}, "请输入区域名称！", "area", "area")
    f.Dispose()
  End Sub

  <Fact>
  Public Sub PositionsAreAddedEditedAndDeleted()
    SignIn()
    AnswerMessages()
    Dim f As New hr.frmPos
    f.Show()
    AddEditDelete(f.TV, f.txtPos, {f.btnAdd, f.btnEdit, f.btnDel}, "请输入职位名称！", "pos", "pos")
    f.Dispose()
  End Sub

  <Fact>
  Public Sub CategoriesAreAddedEditedAndDeleted()
    SignIn()
    AnswerMessages()
    Dim f As New hr.frmInvType
    f.Show()
    AddEditDelete(f.TV, f.txtType, {f.btnAdd, f.btnEdit, f.btnDel}, "请输入商品名称！", "invtype", "type")
    ' A category chosen in the other table is not deleted from this one.
    f.TV.SelectedNode = f.TV.Nodes(0).Nodes(0)
    f.rdWebType.Checked = True
    Messages.Clear()
    f.btnDel.PerformClick()
    Assert.True(Pump(Function() Messages.Contains("没有选择内容！"), 5))
    f.Dispose()
  End Sub

  <Fact>
  Public Sub WarehousesAreAddedEditedAndDeleted()
    SignIn()
    AnswerMessages()
    Dim f As New hr.frmWrh
    f.Show()
    AddEditDelete(f.TV, f.txtWrh, {f.btnAdd, f.btnEdit, f.btnDel}, "请输入仓库名称！", "wrh", "wrh", "strid")
    ' A warehouse the server does not delete (here one deleted already) keeps its node, and the reply is shown.
    f.TV.SelectedNode = f.TV.Nodes(0)
    Dim name = "W" & DateTime.Now.Ticks Mod 100000000
    f.txtWrh.Text = name
    f.btnAdd.PerformClick()
    Dim node = f.TV.Nodes(0).Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = name)
    Assert.Equal("OK", Service("deleteservice.dll", "DeleteData").DeleteTreeNodes(hr.pub_UserName, hr.pub_Password, "wrh", node.Tag))
    f.TV.SelectedNode = node
    Messages.Clear()
    f.btnDel.PerformClick()
    Assert.Contains(node, f.TV.Nodes(0).Nodes.Cast(Of TreeNode))
    Assert.Contains(Messages, Function(m) m.StartsWith("err:"))
    f.Dispose()
  End Sub

  <Fact>
  Public Sub RolesAreAddedEditedAndDeletedAndGivenRights()
    SignIn()
    AnswerMessages()
    Dim f As New hr.frmRoleRight
    f.Show()
    AddEditDelete(f.TV, f.txtRole, {f.btnAdd, f.btnEdit, f.btnDel}, "请输入角色名称！", "role", "role", withNode:=
      Sub(code)
        Messages.Clear()
        f.btnSelRight.PerformClick()
        Assert.Equal({"请选择源权限组!"}, Messages)
        f.Stv.SelectedNode = f.Stv.Nodes.Cast(Of TreeNode).Single(Function(n) n.Tag = "02")
        f.btnSelRight.PerformClick()
        Assert.Equal("02", f.Dtv.Nodes.Cast(Of TreeNode).Single().Tag)
        f.tabControl.SelectedIndex = 1
        GetType(Control).GetMethod("OnMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.tabControl, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
        Dim rights = New hr.clsCommon().GetCustomerDs("rolerights as A,role as B", "A.seqid,A.isview", "A.roleid=B.seqid and B.code='" & code & "'", "A.seqid").Tables(0)
        Assert.Equal(rights.Rows.Count, f.dgRole.Rows.Count)
        Assert.True(rights.Rows.Count > 1)
        f.dgRole.Rows(0).Cells(3).Value = True
        Assert.True(New hr.clsCommon().CheckExist("rolerights", "seqid=" & rights.Rows(0)("seqid") & " and isview=1"))
      End Sub)
    f.Dispose()
  End Sub
End Class
