''' <summary>
''' Item picker of the frmShipAdd grid: in, pub_tmpId = the grid row, pub_tmpSeqId = 1 for a new
''' line, pub_tmpValue = the client code (its quoted prices are shown). The pick goes back through
''' frmShipAdd.AddSearchItem_Ship; a price or discount left at 0 takes the item's own there.
''' </summary>
Public Class frmShipAddEdit
    Dim mRow As Integer
    Dim mCode As String = ""
    Private Sub frmShipAddEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        mRow = CInt(Val(pub_tmpId & ""))
        mCode = pub_tmpValue & ""
        ' Cleared once taken, so that the next form opened (frmClientAdd, frmBankInOutAdd) starts on a new record.
        pub_tmpSeqId = ""
        Call GetItemList()
    End Sub
    Private Sub frmShipAddEdit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    Private Sub GetItemList()
        Dim MyCommon As New clsCommon
        Dim ds As DataSet = MyCommon.GetWhereDs("inventory as A", _
            "A.itemno as '商品编号',A.descn as '商品名称',A.norm as '规格',A.unit as '单位',A.units as '副单位',A.retailb as '零售价'", _
            "", "A.itemno", "A.itemno,A.descn,A.pym,A.barcode", "like", "%" & txtFind.Text & "%")
        If ds.Tables.Count = 0 Then Exit Sub
        ' 客户报价: the client's quoted price of the item in that unit.
        ds.Tables(0).Columns.Add("客户报价", GetType(Double))
        For Each q As DataRow In MyCommon.GetWhereDs("clientprice", "itemno,unit,price", "", "", "code", "=", mCode).Tables(0).Rows
            For Each r As DataRow In ds.Tables(0).Rows
                If r(0) & "" = q(0) & "" AndAlso r(3) & "" = q(1) & "" Then r(6) = q(2)
            Next
        Next
        GV.DataSource = ds.Tables(0)
    End Sub
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Call GetItemList()
    End Sub
    Private Sub GV_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GV.SelectionChanged
        ' The unit list holds the item's unit and its second unit.
        txtUnit.Items.Clear()
        If GV.CurrentRow Is Nothing Then Exit Sub
        For Each i As Integer In New Integer() {3, 4}
            If Len(GV.CurrentRow.Cells(i).Value & "") > 0 Then txtUnit.Items.Add(GV.CurrentRow.Cells(i).Value & "")
        Next
        If txtUnit.Items.Count > 0 Then txtUnit.SelectedIndex = 0
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click, GV.CellDoubleClick
        If GV.CurrentRow Is Nothing Then
            MsgBox("请选择商品！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        ' The delivery note that opened this picker is the open frmShipAdd.
        Dim ship As frmShipAdd = Nothing
        For Each f As Form In Application.OpenForms
            If TypeOf f Is frmShipAdd Then ship = f
        Next
        If ship IsNot Nothing Then ship.AddSearchItem_Ship(mRow, GV.CurrentRow.Cells(0).Value & "", Val(txtQty.Text), txtUnit.Text, _
            Val(txtPrice.Text), Val(txtDiscount.Text), txtRemk.Text)
        Me.Close()
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
