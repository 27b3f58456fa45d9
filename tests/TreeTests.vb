Imports System.Windows.Forms

''' <summary>
''' The tree editors as a user runs them: a top-level node and a child are added, the child renamed,
''' the top node deleted with its child; once the name is left empty first.
''' </summary>
Public Class TreeTests

  ' The editor's tree, name field and buttons; key: the code column of table.
  Private Sub AddEditDelete(ByVal tv As TreeView, ByVal nameBox As TextBox, ByVal btns As Button(), ByVal emptyMsg As String, ByVal table As String, ByVal nameCol As String, Optional ByVal key As String = "code")
    Dim name = "T" & DateTime.Now.Ticks Mod 100000000
    Dim rows = Function(where As String) New hr.clsCommon().GetCustomerDs(table, key & "," & nameCol & " as descn", where, key).Tables(0)
    tv.SelectedNode = tv.Nodes(0)
    nameBox.Text = ""
    Messages.Clear()
    btns(0).PerformClick()
    Assert.True(Pump(Function() Messages.Contains(emptyMsg), 5))

    nameBox.Text = name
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
    MessageAnswer = DialogResult.Yes
    btns(2).PerformClick()
    Assert.Equal(0, rows("left(" & key & ",2)='" & code & "'").Rows.Count)
    Assert.DoesNotContain(node, tv.Nodes(0).Nodes.Cast(Of TreeNode))
  End Sub

  <Fact>
  Public Sub J71AreasAreAddedEditedAndDeleted()
    SignIn()
    AnswerMessages()
    Dim f As New hr.frmArea
    f.Show()
    AddEditDelete(f.TV, f.txtArea, {f.btnAdd, f.btnEdit, f.btnDel}, "请输入区域名称！", "area", "area")
    f.Dispose()
  End Sub
End Class
