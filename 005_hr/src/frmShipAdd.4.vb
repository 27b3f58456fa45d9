Partial Public Class frmShipAdd
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each job id stays non-empty while its job is pending. Timer1_Tick polls every non-empty id
    ''' and clears it once the job has finished.
    ''' </summary>
    Private HeaderThreadId As String
    Private ItemDtThreadId As String
    Private SaveThreadId As String
    Private tmpDs As DataSet


    Private PrintThreadId As String
    ''' <summary>
    ''' Makes PrintReport run only once per print result.
    ''' </summary>
    Private IsPrintRec As Boolean
    Private ApproveThreadId As String
    Private ReApproveThreadId As String

    ''' <summary>
    ''' Holds one character per right. Positions 2 to 6 gate the add/edit, delete, print, approve
    ''' and re-approve commands.
    ''' </summary>
    Private RightStr As String

    ' Declared for the form's code; the Subs stay empty until its save, approve and print jobs are written.
    Private components As System.ComponentModel.IContainer
    Private GetDs As New clsCommonDataSet
    Private headDs As DataSet
    Private CurrentShipNo, FeedBackSeqid, FeedBackOdrNo, SkipSeqId, SkipOdrNo, CostRightStr, ViewSQLStr As String
    Private IsReady As Boolean
    Private CurrentPageSize, OnhandColIdx As Integer

    Private Sub IniReportList(ByVal TargetName As String)
    End Sub
    Private Sub SaveOrder()
    End Sub
    Private Sub DeleteOrder()
    End Sub
    Private Sub ApproveOrder()
    End Sub
    Private Sub ReApproveOrder()
    End Sub
    Private Sub PrintReport()
    End Sub
    Private Sub DealSaveOrder(ByVal result As String)
    End Sub
    Private Sub DealApprove(ByVal result As String)
    End Sub
    Private Sub DealReApprove(ByVal result As String)
    End Sub

    Private Sub DisabledMenuBar()
        s_menu_add.Enabled = False
        s_menu_edit.Enabled = False
        s_menu_cancel.Enabled = False
        s_menu_save.Enabled = False
        s_menu_del.Enabled = False
        s_menu_approve.Enabled = False
        s_menu_reapprove.Enabled = False
        s_menu_print.Enabled = False
        s_menu_top.Enabled = False
        s_menu_preview.Enabled = False
        s_menu_next.Enabled = False
        s_menu_last.Enabled = False
    End Sub

    ''' <summary>
    ''' Each block below overrides the ones before it, so the order matters: position, then
    ''' approval, then rights, then the empty list, then add mode last.
    ''' </summary>
    Private Sub SetMenuStatus()

        s_menu_add.Enabled = True
        s_menu_edit.Enabled = True
        s_menu_cancel.Enabled = False
        s_menu_save.Enabled = False
        s_menu_del.Enabled = True
        s_menu_approve.Enabled = True
        s_menu_reapprove.Enabled = True
        s_menu_print.Enabled = True
        s_menu_top.Enabled = True
        s_menu_preview.Enabled = True
        s_menu_next.Enabled = True
        s_menu_last.Enabled = True

        If CurrentPageId = 0 Then
            s_menu_top.Enabled = False
            s_menu_preview.Enabled = False
        End If
        ' Reached on the last record, where index + 1 equals the count.
        If CurrentPageId + 1 = CurrentPageCount Then
            s_menu_next.Enabled = False
            s_menu_last.Enabled = False
        End If
        If IsApprove Then '已审核的话，不能编辑
            s_menu_edit.Enabled = False
            s_menu_save.Enabled = False
            s_menu_del.Enabled = False
            s_menu_approve.Enabled = False
        End If
        ' Unlike plain approval, this also turns off re-approve.
        If IsReApprove Then '已修改审核的话，不能修改
            s_menu_edit.Enabled = False
            s_menu_save.Enabled = False
            s_menu_del.Enabled = False
            s_menu_approve.Enabled = False
            s_menu_reapprove.Enabled = False
        End If

        If Mid(RightStr, 2, 1) = 0 Then
            s_menu_add.Enabled = False
            s_menu_edit.Enabled = False
        End If
        If Mid(RightStr, 3, 1) = 0 Then
            s_menu_del.Enabled = False
        End If
        If Mid(RightStr, 4, 1) = 0 Then
            s_menu_print.Enabled = False
        End If
        If Mid(RightStr, 5, 1) = 0 Then
            s_menu_approve.Enabled = False
        End If
        If Mid(RightStr, 6, 1) = 0 Then
            s_menu_reapprove.Enabled = False
        End If

        ' With no records, only add remains available, whatever the earlier blocks set.
        If CurrentPageCount = 0 Then
            s_menu_add.Enabled = True
            s_menu_edit.Enabled = False
            s_menu_cancel.Enabled = False
            s_menu_save.Enabled = False
            s_menu_del.Enabled = False
            s_menu_approve.Enabled = False
            s_menu_reapprove.Enabled = False
            s_menu_print.Enabled = False
            s_menu_top.Enabled = False
            s_menu_preview.Enabled = False
            s_menu_next.Enabled = False
            s_menu_last.Enabled = False
        End If

        ' While adding, only save and cancel are available.
        If AddMode Then
            s_menu_add.Enabled = False
            s_menu_edit.Enabled = False
            s_menu_cancel.Enabled = True
            s_menu_save.Enabled = True
            s_menu_del.Enabled = False
            s_menu_approve.Enabled = False
            s_menu_reapprove.Enabled = False
            s_menu_print.Enabled = False
            s_menu_top.Enabled = False
            s_menu_preview.Enabled = False
            s_menu_next.Enabled = False
            s_menu_last.Enabled = False
        Else

            ' The code and short name can be typed only in add mode. Nothing here turns them back
            ' on.
            txtCode.Enabled = False
            txtShortName.Enabled = False

        End If

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' While any job is pending, the progress picture stays shown.
        If Len(HeaderThreadId) > 0 Then
            picProgress.Visible = True
            ' The lock is released first. The id is cleared even when the result has no tables.
            If Not ThreadIsBegin(HeaderThreadId) Then
                ThreadIsLock(HeaderThreadId) = False
                If ThreadDs(HeaderThreadId).Tables.Count > 0 Then '加载表头信息
                    tmpDs = ThreadDs(HeaderThreadId)
                    ' Replacing the shared result with an empty DataSet keeps a later run from
                    ' seeing this one's tables. tmpDs still holds the result.
                    ThreadDs(HeaderThreadId) = New DataSet
                    DealHeaderDetails(tmpDs)
                End If
                HeaderThreadId = ""
            End If
        End If
        If Len(ItemDtThreadId) > 0 Then
            picProgress.Visible = True
            If Not ThreadIsBegin(ItemDtThreadId) Then
                tmpDs = ThreadDs(ItemDtThreadId)
                ThreadDs(ItemDtThreadId) = New DataSet
                ThreadIsLock(ItemDtThreadId) = False
                ' The id is cleared before the handler runs.
                ItemDtThreadId = ""
                DealItemDetails(tmpDs)
            End If
        End If
        If Len(SaveThreadId) > 0 Then
            picProgress.Visible = True
            If Not ThreadIsBegin(SaveThreadId) Then
                Dim tmpStr As String
                tmpStr = ThreadStr(SaveThreadId)
                ' Clearing the shared string keeps a later save from reading this save's reply.
                ThreadStr(SaveThreadId) = ""
                ThreadIsLock(SaveThreadId) = False
                SaveThreadId = ""
                DealSaveOrder(tmpStr)
            End If
        End If

        If Len(PrintThreadId) > 0 Then
            picProgress.Visible = True
            If Not ThreadIsBegin(PrintThreadId) Then
                ThreadIsLock(PrintThreadId) = False
                PrintThreadId = ""
                ' A report is printed only when the first table has rows and nothing has been
                ' printed yet.
                If pub_tmpDs.Tables.Count > 0 AndAlso (pub_tmpDs.Tables(0).Rows.Count > 0 And Not IsPrintRec) Then
                    IsPrintRec = True
                    PrintReport()
                End If
                ' Print is turned back on whether or not a report was produced.
                s_menu_print.Enabled = True
            End If
        End If
        If Len(ApproveThreadId) > 0 Then
            picProgress.Visible = True
            If Not ThreadIsBegin(ApproveThreadId) Then
                Dim tmpStr As String
                tmpStr = ThreadStr(ApproveThreadId)
                ThreadIsLock(ApproveThreadId) = False
                ApproveThreadId = ""
                DealApprove(tmpStr)
            End If
        End If
        If Len(ReApproveThreadId) > 0 Then
            picProgress.Visible = True
            If Not ThreadIsBegin(ReApproveThreadId) Then
                Dim tmpStr As String
                tmpStr = ThreadStr(ReApproveThreadId)
                ThreadIsLock(ReApproveThreadId) = False
                ReApproveThreadId = ""
                DealReApprove(tmpStr)
            End If
        End If
        ' The timer stops and the picture hides only after all six jobs have been handled.
        If Len(HeaderThreadId) = 0 And Len(ItemDtThreadId) = 0 And Len(SaveThreadId) = 0 And Len(PrintThreadId) = 0 And Len(ApproveThreadId) = 0 And Len(ReApproveThreadId) = 0 Then
            Timer1.Enabled = False
            picProgress.Visible = False
        End If

    End Sub
    Private Sub GV_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.CellContentClick

    End Sub


End Class
