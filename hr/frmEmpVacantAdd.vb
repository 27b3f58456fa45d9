''' <summary>
''' Adds a recruitment record (empvacant), or edits the one whose seqid frmEmpVacant puts in
''' pub_tmpId.
''' </summary>
Public Class frmEmpVacantAdd
    Const Fields As String = "reqdate,name,sex,wed,clan,native,degree,reqpos,reqsalary,status,tel,phone,id,address"
    Dim CurrentSeqid As String = ""
    Dim MyCommon As New clsCommon
    Private Sub frmEmpVacantAdd_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        txtSex.Items.AddRange(New Object() {"男", "女"})
        txtWed.Items.AddRange(New Object() {"未婚", "已婚"})
        txtStatus.Items.AddRange(New Object() {"待定", "录用", "不录用"})
        CurrentSeqid = pub_tmpId & ""
        If Len(CurrentSeqid) > 0 Then
            If Not MyCommon.LoadRecord("empvacant", Fields, CurrentSeqid, Boxes) Then CurrentSeqid = ""
        End If
    End Sub
    Private Function Boxes() As Control()
        Return New Control() {txtReqDate, txtName, txtSex, txtWed, txtClan, txtNative, txtDegree, txtReqPos, txtReqSalary, txtStatus, txtTel, txtPhone, txtId, txtAddress}
    End Function
    Private Sub frmEmpVacantAdd_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Len(Trim(txtName.Text)) = 0 Then
            MsgBox("请输入姓名!")
            txtName.Focus()
            Exit Sub
        End If
        If MyCommon.SaveRecord("empvacant", MyCommon.BoxesDs("empvacant", Fields, CurrentSeqid, Boxes), Len(CurrentSeqid) = 0) Then Me.Close()
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
