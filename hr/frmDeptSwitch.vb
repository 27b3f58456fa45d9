''' <summary>
''' Picks the new department of one salary record. In: pub_tmpId = the record's seqid. Out: pub_tmpId
''' = the chosen department code, empty when cancelled; the caller writes it.
''' </summary>
Public Class frmDeptSwitch
    Dim mTagCode As String = ""

    Private Sub frmDeptSwitch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim mSeqId As String = pub_tmpId
        pub_tmpId = ""
        Dim MyCommon As New clsCommon
        Dim ds As DataSet = MyCommon.GetWhereDs("salary", "name,workno,deptcode", "", "", "seqid", "=", mSeqId)
        If ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
            With ds.Tables(0).Rows(0)
                lblEmp.Text = "姓名: " & .Item("name") & "    工号: " & .Item("workno") & "    现部门: " & _
                    MyCommon.WhereValue("dept", "dept", "code", "=", .Item("deptcode") & "")
            End With
        End If
        MyCommon = Nothing
        Dim TempClass As New clsProcessTree
        Call TempClass.ReturnTreeViewNodeList(tv, "dept", "code,dept as descn", "", "", "seq")
    End Sub

    Private Sub frmDeptSwitch_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub tv_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tv.AfterSelect
        Dim SelTag As String = e.Node.Tag.ToString
        ' The sub-departments are loaded when a department is selected.
        If mTagCode <> SelTag Then
            tv.SelectedNode.Nodes.Clear()
            Dim TempClass As New clsProcessTree
            Call TempClass.ReturnTreeViewLeafNodeList(tv, "dept", "code,dept as descn", SelTag, "", "", "seq")
            mTagCode = SelTag
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If tv.SelectedNode Is Nothing Then
            MsgBox("请选择部门！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        pub_tmpId = tv.SelectedNode.Tag.ToString
        Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
