''' <summary>
''' Adds a cash or bank account (bank) when frmCashBankList puts "add" in pub_tmpValue, or edits the
''' account whose seqid it puts in pub_tmpSeqId ("edit"). A new account's balance starts at its
''' opening amount; transfers move it afterwards, so the opening amount is not edited.
''' </summary>
Public Class frmCashBankAdd
    Const Fields As String = "banktype,bankname,fullname,billno,createdate,baseamount"
    Dim CurrentSeqid As String = ""
    Dim MyCommon As New clsCommon
    Private Sub frmCashBankAdd_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        txtBankType.Items.AddRange(New Object() {"现金类", "银行存款类"})
        If pub_tmpValue = "edit" And Len(pub_tmpSeqId & "") > 0 Then
            If MyCommon.LoadRecord("bank", Fields, pub_tmpSeqId, Boxes) Then
                CurrentSeqid = pub_tmpSeqId
                Me.Text = "修改现金银行"
                txtBaseAmount.ReadOnly = True
            End If
        End If
    End Sub
    Private Function Boxes() As Control()
        Return New Control() {txtBankType, txtBankName, txtFullName, txtBillNo, txtCreateDate, txtBaseAmount}
    End Function
    Private Sub frmCashBankAdd_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Len(Trim(txtBankName.Text)) = 0 Then
            MsgBox("请输入账号名称!")
            txtBankName.Focus()
            Exit Sub
        End If
        If Len(Trim(txtBillNo.Text)) = 0 Then
            MsgBox("请输入银行账号!")
            txtBillNo.Focus()
            Exit Sub
        End If
        If Len(MyCommon.WhereValue("bank", "seqid", "billno", "=", txtBillNo.Text, "seqid", "<>", Val(CurrentSeqid))) > 0 Then
            MsgBox("银行账号已存在!")
            txtBillNo.Focus()
            Exit Sub
        End If
        txtBaseAmount.Text = Math.Round(Val(txtBaseAmount.Text), pub_AmtDotLen)
        Dim ds As DataSet = MyCommon.BoxesDs("bank", Fields, CurrentSeqid, Boxes)
        If Len(CurrentSeqid) = 0 Then
            ds.Tables(0).Columns.Add("amount")
            ds.Tables(0).Rows(0)("amount") = txtBaseAmount.Text
        End If
        If MyCommon.SaveRecord("bank", ds, Len(CurrentSeqid) = 0) Then Me.Close()
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
