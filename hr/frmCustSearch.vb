''' <summary>
''' Advanced search of a list. The fields offered are the fieldlist rows of the table id the caller
''' puts in pub_tmpId, and the caller's current conditions come in pub_tmpDs. On OK pub_tmpDs holds
''' the new conditions, one row each in table 0 (fieldname, operator, fieldvalue, which the
''' server's ...WithCustWhereDs methods read; fielddescn only for display) or no table when none are
''' left, and pub_tmpId stays set. On cancel pub_tmpId is cleared and pub_tmpDs is not touched.
''' </summary>
Public Class frmCustSearch
    Dim mTableId As String = ""
    Dim WhereDs As New DataSet
    Dim IsOK As Boolean = False

    Private Sub frmCustSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mTableId = pub_tmpId
        Dim MyCommon As New clsCommon
        Dim ds As DataSet = MyCommon.GetWhereDs("fieldlist", "fieldname,fielddescn", "", "seq", "viewtable", "=", mTableId)
        MyCommon = Nothing
        If ds.Tables.Count > 0 Then
            cboField.DataSource = ds.Tables(0)
            cboField.DisplayMember = "fielddescn"
            cboField.ValueMember = "fieldname"
        End If
        cboOperator.Items.AddRange(New Object() {"=", "<>", ">", ">=", "<", "<=", "like"})
        cboOperator.SelectedIndex = 0
        ' The caller's DataSet is copied, so rows edited here never reach it on cancel.
        If pub_tmpDs IsNot Nothing AndAlso pub_tmpDs.Tables.Count > 0 Then
            WhereDs = pub_tmpDs.Copy
        Else
            Dim tb As DataTable = WhereDs.Tables.Add("custwhere")
            tb.Columns.Add("fielddescn", GetType(String))
            tb.Columns.Add("operator", GetType(String))
            tb.Columns.Add("fieldvalue", GetType(String))
            tb.Columns.Add("fieldname", GetType(String))
        End If
        dgWhere.DataSource = WhereDs.Tables(0)
        dgWhere.Columns("fieldname").Visible = False
        dgWhere.Columns("fielddescn").HeaderText = "查询项目"
        dgWhere.Columns("operator").HeaderText = "条件"
        dgWhere.Columns("fieldvalue").HeaderText = "查询内容"
        dgWhere.Columns("fieldvalue").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
    End Sub

    Private Sub frmCustSearch_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Not IsOK Then pub_tmpId = ""
        Me.Dispose()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If cboField.SelectedIndex < 0 Then
            MsgBox("请选择查询项目！", MsgBoxStyle.Information, "信息提示")
            cboField.Focus()
            Exit Sub
        End If
        Dim r As DataRow = WhereDs.Tables(0).NewRow
        r("fielddescn") = cboField.Text
        r("fieldname") = cboField.SelectedValue
        r("operator") = cboOperator.Text
        r("fieldvalue") = txtValue.Text
        WhereDs.Tables(0).Rows.Add(r)
        txtValue.Text = ""
        txtValue.Focus()
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        If dgWhere.CurrentRow Is Nothing Then Exit Sub
        WhereDs.Tables(0).Rows.Remove(CType(dgWhere.CurrentRow.DataBoundItem, DataRowView).Row)
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        WhereDs.Tables(0).Rows.Clear()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' A value typed but not yet added counts as one more condition.
        If Len(txtValue.Text) > 0 Then btnAdd_Click(sender, e)
        If WhereDs.Tables(0).Rows.Count > 0 Then
            pub_tmpDs = WhereDs
        Else
            pub_tmpDs = New DataSet
        End If
        pub_tmpId = mTableId
        IsOK = True
        Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
