Imports System.Threading

Partial Public Class frmOnHandList
    Inherits System.Windows.Forms.Form

    ' Declared for the form's code; empty until the form's data loading is written.
    Private Sub GetGridList()
    End Sub
    Private Sub GetPageStatus()
    End Sub
    Private Sub GetPageCount()
    End Sub
    Private Sub GetInOutList()
    End Sub
    Private Function GetWhereStr() As String
        Return ""
    End Function
    Private Sub GetDefaultView()
    End Sub
    Private Sub DealGridList(ByVal ds As DataSet)
    End Sub
    Private Sub DealPageCount(ByVal ds As DataSet)
    End Sub

    Private Sub inGV_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles inGV.CellFormatting
        Dim colIndex As Integer = e.ColumnIndex
        Dim pub_DotLen As Integer = mdlPublic.pub_DotLen
        Dim pub_AmtDotLen As Integer = mdlPublic.pub_AmtDotLen
        Dim pub_PriceDotLen As Integer = mdlPublic.pub_PriceDotLen

        Try
            Dim S As String
            S = e.Value & ""
            If IsNumeric(S) Then
                ' Zero in any numeric form, such as "0.00", shows as a blank cell.
                If Val(S) = 0 Then
                    e.Value = ""
                Else
                    ' FieldArr belongs to the current view of GV. All three grids look up their
                    ' column index in it, so their columns must follow the same layout. Any
                    ' failure, such as an index past the array's end, is swallowed and the cell
                    ' keeps its raw value.
                    If UCase(Microsoft.VisualBasic.Right(FieldArr(colIndex), 3)) = "QTY" Then
                        ' For example, with pub_DotLen = 2, the value 3.14159 in a column whose
                        ' field ends in "qty" shows as 3.14.
                        e.Value = Math.Round(e.Value, pub_DotLen)
                    End If
                End If
            End If

            ' Column 1 always shows the 1-based row number. It overrides the zero blanking above.
            If e.ColumnIndex = 1 Then
                e.Value = e.RowIndex + 1
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub outGV_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles outGV.CellFormatting
        Dim colIndex As Integer = e.ColumnIndex
        Dim pub_DotLen As Integer = mdlPublic.pub_DotLen
        Dim pub_AmtDotLen As Integer = mdlPublic.pub_AmtDotLen
        Dim pub_PriceDotLen As Integer = mdlPublic.pub_PriceDotLen

        Try
            Dim S As String
            S = e.Value & ""
            If IsNumeric(S) Then
                If Val(S) = 0 Then
                    e.Value = ""
                Else
                    If UCase(Microsoft.VisualBasic.Right(FieldArr(colIndex), 3)) = "QTY" Then
                        e.Value = Math.Round(e.Value, pub_DotLen)
                    End If
                End If
            End If

            If e.ColumnIndex = 1 Then
                e.Value = e.RowIndex + 1
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub inoutGV_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles inoutGV.CellFormatting
        Dim colIndex As Integer = e.ColumnIndex
        Dim pub_DotLen As Integer = mdlPublic.pub_DotLen
        Dim pub_AmtDotLen As Integer = mdlPublic.pub_AmtDotLen
        Dim pub_PriceDotLen As Integer = mdlPublic.pub_PriceDotLen

        Try
            Dim S As String
            S = e.Value & ""
            If IsNumeric(S) Then
                If Val(S) = 0 Then
                    e.Value = ""
                Else
                    If UCase(Microsoft.VisualBasic.Right(FieldArr(colIndex), 3)) = "QTY" Then
                        e.Value = Math.Round(e.Value, pub_DotLen)
                    End If
                End If
            End If

            If e.ColumnIndex = 1 Then
                e.Value = e.RowIndex + 1
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtCustView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustView.GotFocus
        If IsGetCustView = False Then
            RefreshUserCustView()
        End If
    End Sub
    Private Sub txtCustView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustView.SelectedIndexChanged
        Try
            ReadyChangeColumns = False
            ' If the box is cleared, the current view name is put back instead of loading an empty
            ' view.
            If Len(txtCustView.Text) > 0 Then
                CustViewName = txtCustView.Text
                If OldCustViewName <> CustViewName Then
                    If CustViewName = dftCustViewName Then
                        GetDefaultView()
                    Else
                        ResetCustView()
                    End If
                    ' The data source is cleared before the reload so the grid picks up the new
                    ' column layout.
                    GV.DataSource = Nothing
                    GetGridList()
                End If
            Else
                txtCustView.Text = CustViewName
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub getDefaultCustView(ByVal tableid As String)
        Try
            Dim comClass As New clsCommon
            Dim strGetDefault As String = comClass.GetDefaultCustViewName(tableid, False)
            comClass = Nothing
            ' If no default name is found, the current view and grid stay unchanged.
            If Len(strGetDefault) > 0 Then
                txtCustView.Text = strGetDefault
                CustViewName = strGetDefault
                ResetCustView()
                GV.DataSource = Nothing
                GetGridList()
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub ResetCustView()
        Try

            IsReset = True
            Dim comClass As New clsCommon
            ViewSQLStr = comClass.GetCustViewSQLStr(CustViewName, 2)

            Dim i As Integer
            ' Every array is sized from pub_tmpWidthArr, so pub_tmpFieldArr and pub_tmpAlignArr
            ' must be at least as long.
            Dim Max As Integer = pub_tmpWidthArr.Length - 1
            ReDim FieldArr(Max)
            ReDim WidthArr(Max)
            ReDim AlignArr(Max)

            i = 0

            ' Columns 0 and 1 get fixed settings and no field name. Only columns from 2 on come
            ' from the saved view.
            WidthArr(0) = 50
            WidthArr(1) = 30
            AlignArr(1) = 32

            For i = 2 To Max
                FieldArr(i) = pub_tmpFieldArr(i)
                WidthArr(i) = pub_tmpWidthArr(i)
                AlignArr(i) = pub_tmpAlignArr(i)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub picSelCustView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSelCustView.Click
        pub_tmpValue = "stronhand"
        pub_tmpId = ""
        frmCustView.ShowDialog()
        IsGetCustView = False
        RefreshUserCustView()
        txtCustView.Focus()
    End Sub
    Private Sub RefreshUserCustView()
        Dim comClass As New clsProcessTree
        comClass.AssignComBomList("custview", "viewname as descn", "viewtable='stronhand' and isfilterheader=0", "seqid", txtCustView, txtCustView.Text)

        ' The default view name is added after the saved views, so it is always the last item.
        txtCustView.Items.Add(dftCustViewName)
        ' This stops the list being fetched again on every focus. The view dialog clears the flag
        ' so edits made there get reloaded.
        IsGetCustView = True
        comClass = Nothing
    End Sub

    Private Sub ReSetColumnsSequence()
        ReadyChangeColumns = False
        Dim Action As New clsProcessGridViewColumns
        Action.m_ViewName = txtCustView.Text
        Action.m_ViewTable = "stronhand"
        Action.m_GridView = GV
        Action.m_UserId = mUserId
        Action.m_Password = mPassword

        Dim newThread As New Thread(AddressOf Action.SetColumnsSequence)
        ' The handler is attached before Start so an early completion is not missed.
        AddHandler Action.ProcessComplete_GridviewColumns, AddressOf ProcessCompleteGridviewColumns
        newThread.Start()
    End Sub
    Private Sub ProcessCompleteGridviewColumns(ByVal Result As String)
        If Result <> "OK" Then
            MsgBox(Result)
        End If
        ' Column changes stay blocked from the start of ReSetColumnsSequence until this callback
        ' runs, even when it reports an error.
        ReadyChangeColumns = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Len(PageCountThreadId) > 0 Then
            picProgress.Visible = True
            picProgress.Top = GV.Top + 100
            ' Each finished worker is handled in the same order: take its DataSet, give the slot a
            ' fresh DataSet, unlock it, then clear the id before dealing with the data. Clearing
            ' the id first means a later tick never hands the same result over twice.
            If ThreadIsBegin(PageCountThreadId) = False AndAlso PageCountThreadId > "" Then
                tmpDs = ThreadDs(PageCountThreadId)
                ThreadDs(PageCountThreadId) = New DataSet
                ThreadIsLock(PageCountThreadId) = False
                PageCountThreadId = ""
                DealPageCount(tmpDs)
            End If
        End If
        If Len(OnhandThreadId) > 0 Then
            picProgress.Visible = True
            If ThreadIsBegin(OnhandThreadId) = False AndAlso OnhandThreadId > "" Then
                tmpDs = ThreadDs(OnhandThreadId)
                ThreadDs(OnhandThreadId) = New DataSet
                ThreadIsLock(OnhandThreadId) = False
                OnhandThreadId = ""
                DealGridList(tmpDs)
            End If
        End If
        If Len(InOutThreadId) > 0 Then
            picProgress.Visible = True
            ' The in/out list places the progress image relative to the tab control, not the main
            ' grid.
            picProgress.Top = TabControl.Top + 100
            If ThreadIsBegin(InOutThreadId) = False AndAlso InOutThreadId > "" Then
                tmpDs = ThreadDs(InOutThreadId)
                ThreadDs(InOutThreadId) = New DataSet
                ThreadIsLock(InOutThreadId) = False
                InOutThreadId = ""
                DealInOutListDt(tmpDs)
            End If
        End If

        If Len(ExportThreadId) > 0 Then
            picProgress.Visible = True
            If ThreadIsBegin(ExportThreadId) = False Then
                ThreadIsLock(ExportThreadId) = False
                ExportThreadId = ""
            End If
        End If
        If Len(PrintThreadId) > 0 Then
            picProgress.Visible = True
            If ThreadIsBegin(PrintThreadId) = False Then
                ThreadIsLock(PrintThreadId) = False
                PrintThreadId = ""
                ' IsPrintRec lets the report print once. An empty result prints nothing, but the
                ' menu items are still re-enabled.
                If pub_tmpDs.Tables.Count > 0 AndAlso _
                    (pub_tmpDs.Tables(0).Rows.Count > 0 And _
                    IsPrintRec = False) Then
                    IsPrintRec = True
                    PrintReport()
                End If
                t_menu_record_Print.Enabled = True
                s_menu_print.Enabled = True
            End If
        End If
        ' The timer and progress image stop only when all five worker ids are empty, so one
        ' running job keeps the image up for the others.
        If Len(PageCountThreadId) = 0 And Len(OnhandThreadId) = 0 And Len(InOutThreadId) = 0 And Len(ExportThreadId) = 0 And Len(PrintThreadId) = 0 Then
            Timer1.Enabled = False
            picProgress.Visible = False
        End If
    End Sub

End Class
