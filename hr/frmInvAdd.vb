''' <summary>
''' Adds the cost prices of an item in one unit (invcost), or edits the row whose seqid frmInvCost
''' puts in pub_tmpId.
''' </summary>
Public Class frmInvAdd
    ''' <summary>
    ''' The field order must match Boxes, because LoadRecord and BoxesDs pair each field with the
    ''' control at the same position.
    ''' </summary>
    Const Fields As String = "itemno,unit,price,lastprice,nowprice"
    Dim CurrentSeqid As String = ""
    Dim MyCommon As New clsCommon
    Private Sub frmInvAdd_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Appending an empty string turns a Nothing pub_tmpId into an empty string, and an empty
        ' seqid means a new row is added.
        CurrentSeqid = pub_tmpId & ""
        If Len(CurrentSeqid) > 0 Then
            If MyCommon.LoadRecord("invcost", Fields, CurrentSeqid, Boxes) Then
                MyCommon.GetItemUnits(txtItemNo.Text, lblDescn, txtUnit)
            Else
                ' If the record cannot be loaded, the form falls back to adding a new row.
                CurrentSeqid = ""
            End If
        End If
    End Sub
    Private Function Boxes() As Control()
        Return New Control() {txtItemNo, txtUnit, txtPrice, txtLastPrice, txtNowPrice}
    End Function
    Private Sub frmInvAdd_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    Private Sub txtItemNo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtItemNo.Validated
        MyCommon.GetItemUnits(txtItemNo.Text, lblDescn, txtUnit)
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Not MyCommon.GetItemUnits(txtItemNo.Text, lblDescn, txtUnit) Then
            MsgBox("商品编号不存在!")
            txtItemNo.Focus()
            Exit Sub
        End If
        ' Prices left empty are saved as 0, as frmInvCost saves a cleared price cell.
        For Each t As TextBox In New TextBox() {txtPrice, txtLastPrice, txtNowPrice}
            ' Val reads only the leading number, so "abc" becomes 0 and "12.346abc" becomes
            ' 12.346, which is 12.35 when pub_PriceDotLen is 2.
            t.Text = Math.Round(Val(t.Text), pub_PriceDotLen)
        Next
        If Len(CurrentSeqid) = 0 Then
            ' Only a new row is checked for an existing itemno and unit pair; a non-empty seqid
            ' that WhereValue returns means a cost price already exists.
            If Len(MyCommon.WhereValue("invcost", "seqid", "itemno", "=", txtItemNo.Text, "unit", "=", txtUnit.Text)) > 0 Then
                MsgBox("该商品此单位已有成本价!")
                Exit Sub
            End If
        End If
        ' The last argument tells SaveRecord to insert when no seqid was loaded, and the form
        ' closes only when the save reports success.
        If MyCommon.SaveRecord("invcost", MyCommon.BoxesDs("invcost", Fields, CurrentSeqid, Boxes), Len(CurrentSeqid) = 0) Then Me.Close()
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
