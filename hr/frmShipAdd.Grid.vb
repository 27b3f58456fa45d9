Imports Microsoft.VisualBasic.DateAndTime
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmShipAdd
    Inherits System.Windows.Forms.Form

    Private AddMode As Boolean, EditMode As Boolean
    Private FieldArr(), AlignArr(), WidthArr() As String
    Private IsReset As Boolean

    Private ItemColIdx, UnitColIdx, PurPriceColIdx, GainColIdx As Integer
    Private ReadyChangeColumns As Boolean
    '临时录入全局变量
    Private SearchIsAddNew As Boolean
    Private CurrentRowIndex As Integer, CurrentColIndex As Integer
    Private isChangedGV As Boolean, oldGvValue As String
    Private CurrentItemNoId As String
    Private IsInvCost As Boolean

    Private Sub ReSetGVColumnsSize()
        GV.Columns(0).Visible = False
        Dim i As Integer
        IsReset = False
        ' FieldArr and WidthArr need at least as many entries as AlignArr, and the grid at least
        ' that many columns.
        For i = 0 To AlignArr.Length - 1
            GV.Columns(i).DefaultCellStyle.Alignment = AlignArr(i)
            GV.Columns(i).Width = WidthArr(i)
            ' The lines keep their own order (seq), and a pick is written to the row above the new one.
            GV.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable

            If UCase(FieldArr(i)) = "ITEMNOID" Or UCase(FieldArr(i)) = "DESCN" Or UCase(FieldArr(i)) = "NORM" Or UCase(FieldArr(i)) = "LASTPRICE" Or UCase(FieldArr(i)) = "PURPRICE" Or UCase(FieldArr(i)) = "GAIN" Or UCase(FieldArr(i)) = "AMOUNT" Or _
                UCase(FieldArr(i)) = "ONHAND" Then
                GV.Columns(i).ReadOnly = True
            End If
        Next
        GV.RowHeadersWidth = 22


        '**********************20060103****************************
        If IsInvCost = False Then
            GV.Columns(PurPriceColIdx).Visible = False
            GV.Columns(GainColIdx).Visible = False
            txtTotGain.Visible = False
        End If

        '**********************20060103****************************
    End Sub

    Private Sub GV_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.CellValueChanged
        CurrentRowIndex = e.RowIndex.ToString
        CurrentColIndex = e.ColumnIndex.ToString
        ' Edits are only flagged once ReadyChangeColumns is set, so values filled in before that
        ' skip recalculation.
        If ReadyChangeColumns Then
            isChangedGV = True
        End If
    End Sub

    Private Sub GV_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.CellEnter
        Try
            oldGvValue = GV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value & ""
            CurrentRowIndex = e.RowIndex.ToString
            CurrentColIndex = e.ColumnIndex.ToString
            ' Hidden column 0 holds the row's item id.
            CurrentItemNoId = GV.Rows(CurrentRowIndex).Cells(0).Value & ""
            If CurrentColIndex = UnitColIdx Then
                If GV.Rows(e.RowIndex).IsNewRow = False Then
                    If AddMode Or EditMode Then
                        SetUnit()
                    End If
                End If
            End If


        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try

    End Sub

    Private Sub GV_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.CellValidated
        ' A row with no item yet (Mono adds one when the new row is entered) has nothing to look up.
        If isChangedGV And Len(GV.Rows(CurrentRowIndex).Cells(ItemColIdx).Value & "") > 0 Then
            isChangedGV = False
            Dim itemNo As String
            itemNo = GV.Rows(CurrentRowIndex).Cells(ItemColIdx).Value.ToString
            DealGVChange(CurrentRowIndex, CurrentColIndex, itemNo, 0, "", 0, 0, "")
            SumAmount()
        End If
    End Sub

    Private Sub GV_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.CellDoubleClick
        '双击单元格的处理事件
        If AddMode Or EditMode Then
            ' Under Mono the double-click also starts editing the cell: the edit ends first, so its old value can't overwrite
            ' the pick. Mono has also made the clicked new row a line (and more empty ones): a line without an item, or the header, is a new one.
            GV.EndEdit()
            If e.RowIndex = GV.NewRowIndex OrElse e.RowIndex < 0 OrElse Len(GV.Rows(e.RowIndex).Cells(ItemColIdx).Value & "") = 0 Then
                SearchIsAddNew = True
            Else
                SearchIsAddNew = False
            End If
            Dim ddftGVSeq As Integer = 0 'default insert Seq
            ' Seq 1 tells the dialog to add a new line, and 0 to replace the clicked row.
            If SearchIsAddNew = True Then
                ddftGVSeq = 1  'add new
            End If
            pub_tmpSeqId = ddftGVSeq
            pub_tmpId = e.RowIndex
            pub_tmpValue = txtCode.Text
            frmShipAddEdit.ShowDialog()
            ' ShowDialog is modal, so the flag stays set while the picker is open.
            SearchIsAddNew = False

        End If
    End Sub

    Public Sub AddSearchItem_Ship(ByVal dftRow As Integer, ByVal mItemNo As String, ByVal mQty As Double, ByVal mUnit As String, ByVal mPrice As Double, _
                        ByVal mDiscount As Double, ByVal mRemk As String)
        '按对话框中选择的单位增加一个请购物料
        Dim RowVal, ColVal, NewRowVal As Integer
        Try
            RowVal = dftRow : ColVal = ItemColIdx
            NewRowVal = GV.NewRowIndex
            ' A pick made on the new-row slot first appends a DataTable row, because the grid's
            ' placeholder row is not part of the table.
            If SearchIsAddNew = True Then InsertNewDataGridViewRow(GV) : RowVal = GV.NewRowIndex - 1
            DealGVChange(RowVal, ColVal, mItemNo, mQty, mUnit, mPrice, mDiscount, mRemk)
            SumAmount()
            ' The cells set by the pick need no working out again when a cell is left (under Mono the item number's cell is, later).
            isChangedGV = False
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, "信息提示")
        End Try

    End Sub

    Private Sub InsertNewDataGridViewRow(ByVal gvObj As DataGridView)
        Dim dt As DataTable
        Dim dr As DataRow
        Try
            EndNewRow()
            dt = CType(gvObj.DataSource, DataTable)
            dr = dt.NewRow()
            dt.Rows.Add(dr)
            ' Rebinding regenerates the columns and loses their widths, alignment, read-only and
            ' hidden settings, so ReSetGVColumnsSize must run again afterwards.
            gvObj.DataSource = Nothing
            ' The lines without an item that Mono added on entering its new row (one may be still being added) are dropped.
            For Each v As DataRowView In New ArrayList(dt.DefaultView)
                If v.Row IsNot dr AndAlso Len(v(ItemColIdx) & "") = 0 Then v.Delete()
            Next
            gvObj.DataSource = dt
            ReSetGVColumnsSize()
            ' On rebinding Mono starts editing the first cell, the hidden item id, an edit that can't be ended: it is cancelled.
            gvObj.CancelEdit()
        Catch ex As Exception
            MsgBox("创建新行时出错:" & ex.ToString, MsgBoxStyle.Information, "信息提示")
        End Try
    End Sub

    Private Sub GV_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles GV.CellFormatting
        Dim tmpCol As Integer = e.ColumnIndex
        Dim dotL, amtDotL, priceDotL As Integer
        dotL = pub_DotLen : amtDotL = pub_AmtDotLen : priceDotL = pub_PriceDotLen
        ' The edit flag is cleared while formatting and put back at the end, so a pending edit is
        ' not lost and still reaches CellValidated.
        Dim bChanged As Boolean = isChangedGV
        isChangedGV = False
        Dim tmpVal As String
        Try
            tmpVal = e.Value & ""
            If IsNumeric(tmpVal) Then
                ' Quantity, discount and on-hand values use pub_DotLen, prices use
                ' pub_PriceDotLen, and amount and gain use pub_AmtDotLen. For example, 12.3456
                ' with 2 digits shows as 12.35.
                Select Case UCase(FieldArr(tmpCol))
                    Case "QTY"
                        e.Value = Math.Round(e.Value, dotL)
                    Case "PRICE"
                        e.Value = Math.Round(e.Value, priceDotL)
                    Case "LASTPRICE" '20060718
                        e.Value = Math.Round(e.Value, priceDotL)
                    Case "DISCOUNT"
                        e.Value = Math.Round(e.Value, dotL)
                    Case "AMOUNT"
                        e.Value = Math.Round(e.Value, amtDotL)

                        ''*************20060718***********************
                    Case "PURPRICE"
                        e.Value = Math.Round(e.Value, priceDotL)
                    Case "GAIN"
                        e.Value = Math.Round(e.Value, amtDotL)

                    Case "ONHAND"
                        e.Value = Math.Round(e.Value, dotL)
                End Select
                ' Any numeric cell whose value is zero is shown blank, even in columns not listed
                ' above.
                If e.Value = 0 Then e.Value = ""


            End If
            ' Column 1 always shows the 1-based row number, for example row index 0 shows 1,
            ' whatever value is stored.
            If tmpCol = 1 Then
                e.Value = e.RowIndex + 1
            End If

            isChangedGV = bChanged

        Catch ex As Exception
        End Try

    End Sub

End Class
