''' <summary>
''' Sets one salary record in service or left. In: pub_tmpId = the record's seqid. Out: pub_tmpId =
''' "0" (在职) or "1" (离职), empty when cancelled; the caller writes it.
''' </summary>
Public Class frmRetireSwitch

    Private Sub frmRetireSwitch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The seqid is taken and pub_tmpId is cleared at once, so a close without OK leaves it
        ' empty, which the caller reads as cancelled.
        Dim mSeqId As String = pub_tmpId
        pub_tmpId = ""
        Dim MyCommon As New clsCommon
        Dim ds As DataSet = MyCommon.GetWhereDs("salary", "name,workno,retire", "", "", "seqid", "=", mSeqId)
        MyCommon = Nothing
        ' In service is the default, and it stays the default when no salary row matches the
        ' seqid.
        rdWork.Checked = True
        If ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
            With ds.Tables(0).Rows(0)
                lblEmp.Text = "姓名: " & .Item("name") & "    工号: " & .Item("workno")
                ' Val of the appended text turns a null or empty retire into 0, so only a value of
                ' 1 selects 离职.
                If Val(.Item("retire") & "") = 1 Then rdRetire.Checked = True
            End With
        End If
    End Sub

    Private Sub frmRetireSwitch_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If rdRetire.Checked Then
            pub_tmpId = "1"
        Else
            pub_tmpId = "0"
        End If
        Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
