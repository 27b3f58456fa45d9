''' <summary>
''' Adds a client's quoted price of an item (clientprice), the client picked in frmSelectClient, or
''' edits the quotation whose seqid frmClientQutation puts in pub_tmpId.
''' </summary>
Public Class frmClientQutationEdit
    ''' <summary>
    ''' Fields and Boxes go together to LoadRecord and BoxesDs and list the same four values in the
    ''' same order, so change them together.
    ''' </summary>
    Const Fields As String = "code,itemno,unit,price"
    Dim CurrentSeqid As String = ""
    Dim MyCommon As New clsCommon
    Private Sub frmClientQutationEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Adding "" turns an unset pub_tmpId into empty text, which puts the form in add mode.
        CurrentSeqid = pub_tmpId & ""
        If Len(CurrentSeqid) > 0 Then
            If MyCommon.LoadRecord("clientprice", Fields, CurrentSeqid, Boxes) Then
                Me.Text = "修改报价"
                lblShortName.Text = MyCommon.WhereValue("client", "shortname", "code", "=", txtCode.Text)
                ' Refreshes the item description and unit box from the loaded item number, just as
                ' leaving txtItemNo does.
                MyCommon.GetItemUnits(txtItemNo.Text, lblDescn, txtUnit)
            Else
                ' When no record loads, the seqid is dropped so that a save inserts a new
                ' quotation instead of updating one.
                CurrentSeqid = ""
            End If
        End If
    End Sub
    Private Function Boxes() As Control()
        Return New Control() {txtCode, txtItemNo, txtUnit, txtPrice}
    End Function
    Private Sub frmClientQutationEdit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    Private Sub btnSelectClient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectClient.Click
        frmSelectClient.ShowDialog()
        ' It disposes itself, which under Mono leaves this dialog disabled.
        Me.Enabled = True
        ' frmSelectClient leaves table "con" in pub_tmpDs only when a client was chosen.
        If pub_tmpDs.Tables.Contains("con") Then
            txtCode.Text = pub_tmpDs.Tables("con").Rows(0)("code") & ""
            lblShortName.Text = pub_tmpDs.Tables("con").Rows(0)("shortname") & ""
        End If
    End Sub
    Private Sub txtItemNo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtItemNo.Validated
        ' Refreshes the description and unit list from the item number whenever the field is left.
        MyCommon.GetItemUnits(txtItemNo.Text, lblDescn, txtUnit)
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Len(txtCode.Text) = 0 Then
            MsgBox("请选择客户!")
            Exit Sub
        End If
        ' The Boolean result of GetItemUnits doubles as the check that the item exists, and a
        ' False result stops the save.
        If Not MyCommon.GetItemUnits(txtItemNo.Text, lblDescn, txtUnit) Then
            MsgBox("商品编号不存在!")
            txtItemNo.Focus()
            Exit Sub
        End If
        ' IsNumeric rejects empty text and text such as "abc", but it accepts "12.5".
        If Not IsNumeric(txtPrice.Text) Then
            MsgBox("请输入报价!")
            txtPrice.Focus()
            Exit Sub
        End If
        ' Only new quotations are checked for an existing price with the same client, item and
        ' unit.
        If Len(CurrentSeqid) = 0 Then
            If Len(MyCommon.WhereValue("clientprice", "seqid", "code", "=", txtCode.Text, "itemno", "=", txtItemNo.Text, "unit", "=", txtUnit.Text)) > 0 Then
                MsgBox("此客户已有该商品的报价!")
                Exit Sub
            End If
        End If
        ' An empty seqid makes the third argument True, which means insert. The form closes only
        ' when the save succeeds.
        If MyCommon.SaveRecord("clientprice", MyCommon.BoxesDs("clientprice", Fields, CurrentSeqid, Boxes), Len(CurrentSeqid) = 0) Then Me.Close()
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
