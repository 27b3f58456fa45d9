''' <summary>
''' Pays a client (payment entry): the client of the first ledger row (accclient) whose seqid the
''' caller lists in pub_tmpId ("12:15:"). The client's unpaid rows are listed; the amount paid goes
''' to them oldest first, through InsertData.InsertAccClientPay (one settlement, accclienthis).
''' frmClientRec is the same form on the receivable side.
''' </summary>
Public Class frmClientPay
    ' The ledger column settled (its paid part is the column with "ed"), the service method and the form-number prefix.
    Protected AccCol As String = "accpay"
    Protected SaveMethod As String = "InsertAccClientPay"
    Protected FormPrefix As String = "FK"
    Dim mCode As String = ""
    Dim MyCommon As New clsCommon
    Private Sub frmClientPay_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        txtPayMode.Items.AddRange(New Object() {"现金", "支票", "转账", "汇款"})
        txtPayMode.SelectedIndex = 0
        txtFormNo.Text = FormPrefix & Format(Now, "yyyyMMddHHmmss")
        mCode = MyCommon.WhereValue("accclient", "code", "seqid", "=", Split(pub_tmpId & "", ":")(0))
        lblClient.Text = "往来客户: " & mCode & " " & MyCommon.WhereValue("client", "shortname", "code", "=", mCode)
        Dim bal As String = "isnull(" & AccCol & ",0)-isnull(" & AccCol & "ed,0)"
        Dim ds As DataSet = MyCommon.GetWhereDs("accclient", "seqid,ticketno as '单号',convert(nvarchar(10),accdate,120) as '发生日期',descn as '摘要内容'," & bal & " as '未结金额'", _
            bal & ">0", "accdate,seqid", "code", "=", mCode)
        If ds.Tables.Count = 0 Then Exit Sub
        GV.DataSource = ds.Tables(0)
        GV.Columns(0).Visible = False
        txtAmount.Text = ds.Tables(0).Compute("sum([未结金额])", "") & ""
    End Sub
    Private Sub frmClientPay_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    Private Sub btnSummary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSummary.Click
        frmSelectSummary.ShowDialog()
        ' It disposes itself, which under Mono leaves this dialog disabled.
        Me.Enabled = True
        ' frmSelectSummary leaves table "con" in pub_tmpDs only when a summary was chosen.
        If pub_tmpDs.Tables.Contains("con") Then txtRemk.Text = pub_tmpDs.Tables("con").Rows(0)("summary") & ""
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim amount As Double = Math.Round(Val(txtAmount.Text), pub_AmtDotLen)
        Dim rest As Double = amount
        Dim rows As String = ""
        ' Each row gets what is left of the amount, up to its balance: "seqid,amount:".
        For Each r As DataGridViewRow In GV.Rows
            Dim part As Double = Math.Min(rest, Val(r.Cells(4).Value & ""))
            If part > 0 Then rows = rows & r.Cells(0).Value & "," & Trim(Str(part)) & ":"
            rest = Math.Round(rest - part, pub_AmtDotLen)
        Next
        If amount <= 0 Or rest > 0 Then
            MsgBox("金额必须大于零且不超过未结金额!")
            txtAmount.Focus()
            Exit Sub
        End If
        Try
            Dim ErrMsg As String = MyCommon.CallService("insertservice.dll", "InsertData", SaveMethod, mCode, txtFormNo.Text, txtAccDate.Value.ToString("yyyy-MM-dd"), _
                txtPayMode.Text, "0", "0", txtRemk.Text, pub_UserName, Trim(Str(amount)), rows)
            If Mid(ErrMsg, 1, 2) = "OK" Then
                Me.Close()
            Else
                MsgBox(ErrMsg, MsgBoxStyle.Information, "信息提示")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
