''' <summary>
''' Adds a training record (emp_train), or edits the one whose seqid frmTrainList puts in pub_tmpId.
''' A new record is stamped with today and the user (录入日期, searched by the list).
''' </summary>
Public Class frmTrainAdd
    ''' <summary>
    ''' Seven columns that pair with the seven controls Boxes returns; both lists are always handed
    ''' together to LoadRecord and BoxesDs.
    ''' </summary>
    Const Fields As String = "descn,startdate,enddate,orgain,trainuser,result,permit"
    ''' <summary>
    ''' Empty means the form adds a new record; a seqid means it edits, and it also decides between
    ''' insert and update on save.
    ''' </summary>
    Dim CurrentSeqid As String = ""
    Dim MyCommon As New clsCommon
    Private Sub frmTrainAdd_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        txtResult.Items.AddRange(New Object() {"合格", "不合格", "不录用"})
        ' Appending "" turns a Nothing pub_tmpId into an empty string, so Len never sees Nothing.
        CurrentSeqid = pub_tmpId & ""
        If Len(CurrentSeqid) > 0 Then
            ' If the record cannot be loaded, the seqid is cleared and the form falls back to
            ' adding a new record.
            If Not MyCommon.LoadRecord("emp_train", Fields, CurrentSeqid, Boxes) Then CurrentSeqid = ""
        End If
    End Sub
    Private Function Boxes() As Control()
        Return New Control() {txtDescn, txtStartDate, txtEndDate, txtOrgain, txtTrainUser, txtResult, txtPermit}
    End Function
    Private Sub frmTrainAdd_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Len(Trim(txtDescn.Text)) = 0 Then
            MsgBox("请输入培训内容!")
            txtDescn.Focus()
            Exit Sub
        End If
        ' Only the date parts are compared, so times on the pickers don't matter and a one-day
        ' course with equal dates passes.
        If txtEndDate.Value.Date < txtStartDate.Value.Date Then
            MsgBox("结束日期不能早于起始日期!")
            Exit Sub
        End If
        Dim ds As DataSet = MyCommon.BoxesDs("emp_train", Fields, CurrentSeqid, Boxes)
        ' Only a new row gets idate (today as yyyy-MM-dd text) and iuser; an edit sends neither
        ' column, so the original entry stamp stays.
        If Len(CurrentSeqid) = 0 Then
            With ds.Tables(0)
                .Columns.Add("idate")
                .Columns.Add("iuser")
                .Rows(0)("idate") = Today.ToString("yyyy-MM-dd")
                .Rows(0)("iuser") = pub_UserName
            End With
        End If
        ' True as the last argument means insert; the form closes only when the save reports
        ' success, otherwise it stays open with the entered values.
        If MyCommon.SaveRecord("emp_train", ds, Len(CurrentSeqid) = 0) Then Me.Close()
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
