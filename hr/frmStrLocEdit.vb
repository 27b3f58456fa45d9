''' <summary>
''' Sets the storage location (卡位) of the stock rows whose ids frmOnHandList hands over in
''' pub_tmpValue ("12:15:", the ticked rows of its list).
''' </summary>
Public Class frmStrLocEdit
    Dim IdList() As String
    Private Sub frmStrLocEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        IdList = (pub_tmpValue & "").Split(New Char() {":"c}, StringSplitOptions.RemoveEmptyEntries)
        lblItems.Text = "已选择 " & IdList.Length & " 项库存"
        ' One row: its present location is shown for editing.
        If IdList.Length = 1 Then
            txtStrLoc.Text = New clsCommon().WhereValue("stronhand", "strloc", "seqid", "=", IdList(0))
        End If
    End Sub
    Private Sub frmStrLocEdit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If IdList.Length = 0 Then
            MsgBox("没有选择要设置卡位的库存！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        Dim cls As New clsCommon
        Dim ds As DataSet = cls.RecordDs("stronhand", "seqid,strloc", CLng(Val(IdList(0))), txtStrLoc.Text)
        For i As Integer = 1 To IdList.Length - 1
            ds.Tables(0).Rows.Add(CLng(Val(IdList(i))), txtStrLoc.Text)
        Next
        If cls.SaveRecord("stronhand", ds, False) Then Me.Close()
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
