' Shipment entry form logic: it fills and checks item rows in the GV grid, handles the menu bar,
' and loads defaults for a new order. DealGVChange runs after a grid cell is edited. It uses
' FieldArr to find which field changed, reads the item from inventory, writes back description,
' unit, prices and discount, and recomputes amount and gain. The navigation handlers move
' CurrentPageId inside 0..CurrentPageCount-1, then call AssignheaderValue and GetPageStatus in
' that order. AddOrderIni and EditOrderIni set the shared AddMode/EditMode flags, which cancel
' clears again.
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Partial Public Class frmShipAdd
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Credentials passed, with the query arguments, to the reflection-loaded GetSQLDataSet in
    ''' AddOrderIni.
    ''' </summary>
    Private mUserid As String
    Private mpassword As String
    ''' <summary>
    ''' Cleared to an empty string when a new order is started.
    ''' </summary>
    Private CurrentSeqId As String
    ''' <summary>
    ''' Default store taken from the dftvalue row in AddOrderIni; it is also pushed into txtStrId.
    ''' </summary>
    Private CurrentStrId As String
    ''' <summary>
    ''' Zero-based index of the record shown; the navigation handlers keep it between 0 and
    ''' CurrentPageCount-1 before reloading the header.
    ''' </summary>
    Private CurrentPageId As Int32
    Private CurrentPageCount As Int32

    ''' <summary>
    ''' Both are reset to False by AddOrderIni.
    ''' </summary>
    Private IsApprove As Boolean
    Private IsReApprove As Boolean

    ''' <summary>
    ''' Grid column positions that DealGVChange reads and writes through, so each must match the
    ''' actual column order of GV.
    ''' </summary>
    Private DescnColIdx As Int32
    Private normColIdx As Int32
    Private QtyColIdx As Int32
    Private PriceColIdx As Int32
    Private LastPriceColIdx As Int32
    Private DiscountColIdx As Int32
    Private AmountColIdx As Int32
    Private RemkColIdx As Int32

    '设置数量
    Private Sub DealGVChange(ByVal mRowIndex As Int32, ByVal mColIndex As Int32, ByVal mSearchValue As String, _
                ByVal dftQty As Double, ByVal dftUnit As String, ByVal dftPrice As Double, ByVal dftDiscount As Double, _
                ByVal dftRemk As String)
        ' Looks up the item in mSearchValue and updates row mRowIndex according to the field in
        ' column mColIndex. Positive dft arguments (and a non-empty dftUnit) override database
        ' defaults, so callers can replay saved lines.
        Dim ds As New DataSet
        Dim n_invCommon As New clsCommon
        Dim tName, tFieldStr, tWhere As String
        Dim mCode As String
        Dim mStrId As String
        Dim itemno, descn, norm, unit, units As String
        Dim qty As Double
        Dim unitprice, clientprice, purprice As Double
        Dim discount As Double

        Dim onhand As Double
        Dim onhands As Double
        Dim unitqty As Int32

        Dim dlen As Int32
        Dim amtlen As Int32
        Dim pricedlen As Int32

        Dim costprice As Double
        Dim limitprice As Double

        Dim Gain As Double
        Try
            ' The change flag is cleared first, so the edit counts as handled even if a later step
            ' fails or exits early.
            isChangedGV = False
            tFieldStr = "" : tName = "" : tWhere = ""
            itemno = "" : descn = "" : norm = "" : unit = "" : units = "" : unitqty = 0
            unitprice = 0 : qty = 0 : clientprice = 0 : purprice = 0 : limitprice = 0 : costprice = 0
            ' The customer code and the selected store limit the price and stock subqueries below.
            mCode = txtCode.Text : mStrId = txtStrId.SelectedValue
            ' Decimal places for quantities, amounts and prices; every rounding below uses one of
            ' these three.
            dlen = pub_DotLen
            amtlen = pub_AmtDotLen
            pricedlen = pub_PriceDotLen

            '1.查询库存材料表
            tName = "inventory as A"
            '信誉额度可以不检查，因已检查
            tFieldStr = "A.itemno,A.descn,A.norm,A.unit,A.units,A.unitqty,A.price,A.minorder,A.retaila,A.retailb,A.limitprice,A.limitprices, " & _
                "clientprice=(select Z1.price from clientprice as Z1 where Z1.itemno=A.itemno and Z1.unit=A.unit and Z1.code='" & Replace(mCode, "'", "''") & "' ), " & _
                "purprice=(select Z2.price from invcost as Z2 where Z2.itemno=A.itemno and Z2.unit=A.unit), " & _
                "onhand=(select Z3.recqty from stronhand as Z3 where Z3.itemno=A.itemno and Z3.unit=A.unit and Z3.strid='" & Replace(mStrId, "'", "''") & "'), " & _
                "onhands=(select Z4.recqty from stronhand as Z4 where Z4.itemno=A.itemno and Z4.unit=A.units and Z4.strid='" & Replace(mStrId, "'", "''") & "')"
            ' Correlated subqueries return the customer's recorded price for the base unit, the
            ' cost from invcost, and the store's stock in the base unit (onhand) and in the second
            ' unit (onhands). Quotes are doubled in every literal so the values stay inside their
            ' SQL strings.
            tWhere = "A.itemno='" & Replace(mSearchValue, "'", "''") & "'"
            ds = n_invCommon.GetCustomerDs2(tName, tFieldStr, tWhere)
            lblMsg.Text = ""
            If ds.Tables.Count > 0 Then
                If ds.Tables(0).Rows.Count > 0 Then
                    ' Appending "" turns DBNull into an empty string, and Val of that gives 0, so
                    ' missing columns fall back to zero defaults.
                    itemno = ds.Tables(0).Rows(0)("itemno") & ""
                    descn = ds.Tables(0).Rows(0)("descn") & ""
                    norm = ds.Tables(0).Rows(0)("norm") & ""
                    unit = ds.Tables(0).Rows(0)("unit") & ""
                    units = ds.Tables(0).Rows(0)("units") & ""

                    '(1)取数
                    unitqty = Math.Round(Val(ds.Tables(0).Rows(0)("unitqty") & ""), dlen)
                    ' A zero pack size becomes 1 because unitqty is the divisor when prices are
                    ' converted to the second unit further down.
                    If unitqty = 0 Then unitqty = 1
                    ' Without a caller quantity the item's minimum order quantity is used.
                    If dftQty > 0 Then
                        qty = Math.Round(dftQty, dlen)
                    Else
                        qty = Math.Round(Val(ds.Tables(0).Rows(0)("minorder") & ""), dlen)
                    End If

                    limitprice = Val(ds.Tables(0).Rows(0)("limitprice") & "")

                    '(2)取售价
                    If dftPrice > 0 Then
                        ' Price order: the caller's price, then this customer's recorded price,
                        ' then retailb. For example, clientprice 0 and retailb 12 give 12.
                        unitprice = dftPrice
                    Else
                        unitprice = Val(ds.Tables(0).Rows(0)("clientprice") & "")
                        If unitprice = 0 Then unitprice = Val(ds.Tables(0).Rows(0)("retailb") & "")
                    End If

                    ' The price is raised to the floor: a recorded price of 8 against a limitprice
                    ' of 9.5 becomes 9.5, and the user is told.
                    If unitprice < limitprice Then
                        unitprice = limitprice
                        MsgBox("注意：此客户以前的售价低于当前商品最低限售价", MsgBoxStyle.Information, "信息提示")
                    End If

                    unitprice = Math.Round(unitprice, pricedlen)

                    '(2)取客户价,采购价
                    clientprice = Val(ds.Tables(0).Rows(0)("clientprice") & "")
                    ' If invcost has no cost, the inventory price column is used as the purchase
                    ' price; the discount below defaults to 100, meaning full price.
                    purprice = Val(ds.Tables(0).Rows(0)("purprice") & "")
                    If purprice = 0 Then purprice = Val(ds.Tables(0).Rows(0)("price") & "")
                    purprice = Math.Round(purprice, pricedlen)

                    '(3)取折扣
                    discount = 100 : If dftDiscount > 0 Then discount = dftDiscount

                    '(4)可销售量
                    onhand = Val(ds.Tables(0).Rows(0)("onhand") & "")
                    ' Both stock figures and their units go to ShowOnhandMsg, and the result is
                    ' shown in lblMsg.
                    onhands = Val(ds.Tables(0).Rows(0)("onhands") & "")

                    '(5)提醒信息
                    lblMsg.Text = n_invCommon.ShowOnhandMsg(onhand, unit, onhands, units)
                End If
            Else
                ' This fires only when no table comes back. A table with no rows leaves itemno
                ' empty, and the ITEMNO branch then reports the item as missing.
                MsgBox("检查商品编号时返回表出错", MsgBoxStyle.Information, "信息提示")
            End If
            ' Field names are compared upper-cased, so the case used in FieldArr does not matter.
            If UCase(FieldArr(mColIndex)) = "ITEMNO" Then
                If Len(itemno) > 0 Then
                    ' A found item refills the whole row, and the remark is overwritten with
                    ' dftRemk.
                    GV.Rows(mRowIndex).Cells(ItemColIdx).Value = itemno
                    GV.Rows(mRowIndex).Cells(DescnColIdx).Value = descn
                    GV.Rows(mRowIndex).Cells(normColIdx).Value = norm
                    GV.Rows(mRowIndex).Cells(QtyColIdx).Value = qty
                    If Len(dftUnit) > 0 Then
                        GV.Rows(mRowIndex).Cells(UnitColIdx).Value = dftUnit
                    Else
                        GV.Rows(mRowIndex).Cells(UnitColIdx).Value = unit
                    End If
                    GV.Rows(mRowIndex).Cells(PriceColIdx).Value = unitprice
                    GV.Rows(mRowIndex).Cells(LastPriceColIdx).Value = clientprice
                    GV.Rows(mRowIndex).Cells(DiscountColIdx).Value = discount
                    GV.Rows(mRowIndex).Cells(PurPriceColIdx).Value = purprice
                    GV.Rows(mRowIndex).Cells(RemkColIdx).Value = dftRemk

                Else
                    MsgBox("商品编号:" & mSearchValue & "  不存在！", MsgBoxStyle.OkOnly, "信息提示")
                    ' An unknown item number puts back the cell's value from before the edit.
                    GV.Rows(mRowIndex).Cells(mColIndex).Value = oldGvValue
                End If
            End If
            If UCase(FieldArr(mColIndex)) = "UNIT" Then
                ' Unlike the other branches, the unit is read from the grid cell, not from the
                ' parameters.
                mSearchValue = GV.Rows(mRowIndex).Cells(UnitColIdx).Value & ""
                If Len(mSearchValue) > 0 Then
                    ' The base unit keeps the database price. Any other unit gets it divided by
                    ' the pack size, for example unitprice 120 with unitqty 12 gives 10.
                    If mSearchValue = unit Then
                        GV.Rows(mRowIndex).Cells(PriceColIdx).Value = Math.Round(unitprice, pricedlen)
                        GV.Rows(mRowIndex).Cells(LastPriceColIdx).Value = Math.Round(unitprice, pricedlen)
                        GV.Rows(mRowIndex).Cells(PurPriceColIdx).Value = Math.Round(purprice, pricedlen)
                    Else
                        clientprice = Math.Round(unitprice / unitqty, pricedlen)
                        costprice = Math.Round(purprice / unitqty, pricedlen)
                        GV.Rows(mRowIndex).Cells(PriceColIdx).Value = clientprice
                        GV.Rows(mRowIndex).Cells(LastPriceColIdx).Value = clientprice
                        GV.Rows(mRowIndex).Cells(PurPriceColIdx).Value = costprice
                    End If
                End If
            End If
            ' The edited price is checked against limitprice, converted to the selected unit and
            ' scaled by the row's discount.
            If UCase(FieldArr(mColIndex)) = "PRICE" Then
                Dim SelectUnit As Object
                Dim mprice As Double
                Dim mdiscount As Double

                SelectUnit = GV.Rows(mRowIndex).Cells(UnitColIdx).Value & ""
                mprice = Val(GV.Rows(mRowIndex).Cells(PriceColIdx).Value & "")
                mdiscount = Val(GV.Rows(mRowIndex).Cells(DiscountColIdx).Value & "")

                Dim obj As New clsCommon

                If limitprice > 0 Then
                    ' Division happens only when the row uses the second unit and it differs from
                    ' the base unit.
                    If SelectUnit = units And unit <> units Then
                        limitprice = limitprice / unitqty
                    End If
                    ' Example: limitprice 60, unitqty 12, second unit gives 5, and a 90 discount
                    ' gives 4.5, so a typed price of 4 is refused.
                    limitprice = limitprice * mdiscount / 100

                    If mprice < limitprice Then
                        MsgBox("此价格已低于最低限价:" & limitprice & "元，不能销售。", MsgBoxStyle.Information, "信息提示")
                        obj = Nothing
                        If SelectUnit = unit Then
                            ' The refused price is replaced by the database price for the row's
                            ' unit. Exit Sub then skips the amount recalculation, so Amount and
                            ' Gain keep their earlier values.
                            GV.Rows(mRowIndex).Cells(PriceColIdx).Value = unitprice
                        Else
                            GV.Rows(mRowIndex).Cells(PriceColIdx).Value = unitprice / unitqty
                        End If

                        Exit Sub
                    End If
                    obj = Nothing
                End If
            End If
            ' Edits to any of these six fields recalculate the row. The values are read back from
            ' the grid so that cells written above are included.
            If UCase(FieldArr(mColIndex)) = "ITEMNO" Or UCase(FieldArr(mColIndex)) = "QTY" Or _
                    UCase(FieldArr(mColIndex)) = "UNIT" Or UCase(FieldArr(mColIndex)) = "PURPRICE" Or _
                    UCase(FieldArr(mColIndex)) = "PRICE" Or UCase(FieldArr(mColIndex)) = "DISCOUNT" Then
                Dim mQty, mPrice, mDiscount, mAmount, mPurprice As Double
                Dim mUnit As String
                mQty = Math.Round(Val(GV.Rows(mRowIndex).Cells(QtyColIdx).Value & ""), dlen)
                mUnit = GV.Rows(mRowIndex).Cells(UnitColIdx).Value & ""
                mPrice = Math.Round(Val(GV.Rows(mRowIndex).Cells(PriceColIdx).Value & ""), pricedlen)
                mPurprice = Math.Round(Val(GV.Rows(mRowIndex).Cells(PurPriceColIdx).Value & ""), pricedlen)
                mDiscount = Math.Round(Val(GV.Rows(mRowIndex).Cells(DiscountColIdx).Value & ""), dlen)

                ' Example: qty 10, price 5, discount 90 gives 45; with purprice 3, gain is 45 - 30
                ' = 15.
                mAmount = Math.Round(mQty * mPrice * mDiscount / 100, amtlen)
                Gain = Math.Round(mAmount - mQty * mPurprice, amtlen)

                GV.Rows(mRowIndex).Cells(AmountColIdx).Value = mAmount
                GV.Rows(mRowIndex).Cells(GainColIdx).Value = Gain
            End If

        Catch ee As Exception
            ' Any failure is shown with its full exception text, and the row is left partly
            ' updated.
            MsgBox(ee.ToString)
        End Try
        ' Clearing these references runs on both the normal path and the error path, because it
        ' sits after the Try block.
        n_invCommon = Nothing
        ds = Nothing
    End Sub

    Private Sub SetUnit()
        Try
            Dim mItemno As String
            ' The item number comes from the current row; the unit choices offered below depend on
            ' it.
            mItemno = GV.Rows(CurrentRowIndex).Cells(ItemColIdx).Value.ToString()
            If Len(mItemno) > 0 Then
                Dim ds As DataSet
                Dim tName, tFieldStr, tWhere As String
                Dim StrUnit, StrUnits As String

                ' Only the base unit and the second unit of the item are fetched.
                tName = "inventory"
                tFieldStr = "unit,units"
                tWhere = "itemno='" & Replace(mItemno, "'", "''") & "'"

                Dim n_invCommon As New clsCommon
                ds = New DataSet
                ds = n_invCommon.GetCustomerDs2(tName, tFieldStr, tWhere)
                If ds.Tables.Count > 0 Then
                    ' The first returned row supplies both unit names, which
                    ' AssignEditingComBoBoxList uses to fill the unit combo box of the current
                    ' row.
                    StrUnit = ds.Tables(0).Rows(0).Item("unit").ToString
                    StrUnits = ds.Tables(0).Rows(0).Item("units").ToString
                    n_invCommon.AssignEditingComBoBoxList(StrUnit, StrUnits, CurrentRowIndex, UnitColIdx, GV)
                    n_invCommon = Nothing
                End If
                ds = Nothing
            End If

        Catch ee As Exception
            MsgBox(ee.ToString, MsgBoxStyle.Exclamation, "信息提示")
        End Try
    End Sub

    Private Sub s_menu_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_add.Click
        ' Each menu item hands straight off to the matching order routine.
        AddOrderIni()
    End Sub

    Private Sub s_menu_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_edit.Click
        EditOrderIni()
    End Sub

    Private Sub s_menu_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_cancel.Click
        ' After confirmation both modes are cleared and the current record is reloaded, so unsaved
        ' header edits are dropped.
        If MsgBox("取消操作？", MsgBoxStyle.YesNo, "信息提示") = MsgBoxResult.Yes Then
            AddMode = False
            EditMode = False
            DisabledMenuBar()
            AssignheaderValue(CurrentPageId)
        End If
    End Sub

    Private Sub s_menu_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_save.Click
        SaveOrder()
    End Sub

    Private Sub s_menu_del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_del.Click
        DeleteOrder()
    End Sub

    Private Sub s_menu_approve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_approve.Click
        ApproveOrder()
    End Sub

    Private Sub s_menu_reapprove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_reapprove.Click
        ReApproveOrder()
    End Sub

    Private Sub s_menu_top_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_top.Click
        '上
        CurrentPageId = 0
        ' First record; GetPageStatus runs after the header has loaded.
        AssignheaderValue(CurrentPageId)
        GetPageStatus()
    End Sub

    Private Sub s_menu_preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_preview.Click
        '前
        CurrentPageId = CurrentPageId - 1
        ' Moving back from the first record stays on the first one.
        If CurrentPageId < 0 Then CurrentPageId = 0
        AssignheaderValue(CurrentPageId)
        GetPageStatus()
    End Sub

    Private Sub s_menu_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_next.Click
        '后
        CurrentPageId = CurrentPageId + 1
        ' Moving forward from the last record stays on the last one.
        If CurrentPageId >= CurrentPageCount Then CurrentPageId = CurrentPageCount - 1
        AssignheaderValue(CurrentPageId)
        GetPageStatus()
    End Sub

    Private Sub s_menu_last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_last.Click
        '下
        CurrentPageId = CurrentPageCount - 1
        AssignheaderValue(CurrentPageId)
        GetPageStatus()
    End Sub

    Private Sub s_menu_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_print.Click
    End Sub

    Private Sub s_menu_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_close.Click
        ' Closing goes through the form's normal Close path.
        Me.Close()
    End Sub

    Private Sub AddOrderIni()
        ' The header is cleared and the modes are switched before defaults load, and the add item
        ' is disabled while the new order is open.
        ClearHeader()
        AddMode = True
        EditMode = False
        IsApprove = False
        IsReApprove = False
        CurrentSeqId = ""
        s_menu_add.Enabled = False
        Dim ds As DataSet
        Dim strParm, tFieldStr, tWhere As String
        Dim dllFile As String
        Dim n_Assmbly As System.Reflection.Assembly
        Dim n_Type As Type
        Dim n_Instance As Object
        Dim n_Method As System.Reflection.MethodInfo
        Dim n_params() As Object

        ' GetSQLDataSet is called through reflection: it loads searchservice.dll from pub_DllPath,
        ' creates a SearchData instance and looks the method up by name.
        dllFile = pub_DllPath & "searchservice.dll"

        strParm = "dftvalue"
        tFieldStr = "coin,paymode,strid_in"
        ' The five arguments are user, password, the table name dftvalue, the field list and the
        ' where clause, in that order.
        tWhere = "seqid>0"

        ds = New DataSet
        n_Assmbly = System.Reflection.Assembly.LoadFrom(dllFile)
        n_Type = n_Assmbly.GetType("SearchData")
        n_Instance = Activator.CreateInstance(n_Type)
        n_Method = n_Type.GetMethod("GetSQLDataSet")

        n_params = New Object() {mUserid, mpassword, strParm, tFieldStr, tWhere}
        Try
            ' The object returned by Invoke is converted to a DataSet; only its first row is read
            ' for payment mode, currency and default store.
            ds = n_Method.Invoke(n_Instance, n_params)
            If ds.Tables(0).Rows.Count > 0 Then
                txtPayMode.Text = ds.Tables(0).Rows(0).Item("paymode").ToString
                txtCoin.Text = ds.Tables(0).Rows(0).Item("coin").ToString
                CurrentStrId = ds.Tables(0).Rows(0).Item("strid_in").ToString
                txtStrId.SelectedValue = CurrentStrId
            End If
            ' Item details are requested even when no default row exists, but only if the earlier
            ' steps did not throw.
            GetItemDetails("", "")
        Catch ee As Exception
            MsgBox(ee.ToString)
        End Try
        ' The DataSet is disposed after the Try block, whether or not the lookup failed.
        ds.Dispose()

        txtShipNo.Focus()
    End Sub

    Private Sub EditOrderIni()
        ' DisabledMenuBar runs first, so cancel and save end up enabled whatever it did to them.
        DisabledMenuBar()
        s_menu_cancel.Enabled = True
        s_menu_save.Enabled = True
        AddMode = False : EditMode = True
        ' ResetEnabled runs after the mode flags are set, so it sees EditMode already True.
        ResetEnabled()
    End Sub

End Class
