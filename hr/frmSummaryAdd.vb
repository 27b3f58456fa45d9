''' <summary>
''' Adds a summary text (summary) with its account subject, or edits the one whose seqid
''' frmSummaryList puts in pub_tmpSeqId.
''' </summary>
Public Class frmSummaryAdd
    ''' <summary>
    ''' The field order must match Boxes(): summid to txtSummId, summary to txtSummary, acctypecode
    ''' to txtAccTypeCode.
    ''' </summary>
    Const Fields As String = "summid,summary,acctypecode"
    ''' <summary>
    ''' Empty means a new record, and the save below then inserts.
    ''' </summary>
    Dim CurrentSeqid As String = ""
    Dim MyCommon As New clsCommon
    Private Sub frmSummaryAdd_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim PT As New clsProcessTree
        ' Fills the subject combo with account type codes as values and "typeid-type" as the text.
        PT.AssignComBomList_ByDataSet("acctype", "code as idvalue,typeid+'-'+type as descn", "code>''", "code", txtAccTypeCode, "")
        CurrentSeqid = pub_tmpSeqId & ""
        If Len(CurrentSeqid) > 0 Then
            ' If the record cannot be loaded, CurrentSeqid is cleared, so saving adds a new
            ' summary instead.
            If MyCommon.LoadRecord("summary", Fields, CurrentSeqid, Boxes) Then Me.Text = "修改" Else CurrentSeqid = ""
        End If
    End Sub
    Private Function Boxes() As Control()
        Return New Control() {txtSummId, txtSummary, txtAccTypeCode}
    End Function
    Private Sub frmSummaryAdd_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Len(Trim(txtSummary.Text)) = 0 Then
            MsgBox("请输入摘要内容!")
            txtSummary.Focus()
            Exit Sub
        End If
        If txtAccTypeCode.SelectedIndex < 0 Then
            MsgBox("请选择对应科目!")
            Exit Sub
        End If
        ' The last argument asks for an insert only when no record was loaded. The form closes
        ' only after a successful save.
        If MyCommon.SaveRecord("summary", MyCommon.BoxesDs("summary", Fields, CurrentSeqid, Boxes), Len(CurrentSeqid) = 0) Then Me.Close()
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
