' Shows one employee's card swipes for a date range in GV2, lists each day of that range in Lst,
' and edits the shift stored for the selected day. On load, the month of the handed-over day is
' set, and the date pickers rebuild Lst. GetCardList2 runs the swipe query on a worker thread in a
' shared thread slot, and Timer1 waits for it before CardCntListProcess2 binds the result. Picking
' a day loads its shift from cardcnt or cardcnt_s through searchservice.dll, and picking a shift
' name copies the defaulttime values instead. btnSave writes the fields back through
' updateservice.dll for one day or every listed day. isReady stops Lst and combo events from
' reloading the fields while the list is rebuilt or walked.
Imports System.Reflection

Partial Public Class frmCardCntDt
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Binds the finished swipe query to GV2 and takes the employee shown in the labels from its
    ''' first row.
    ''' </summary>
    Private Sub CardCntListProcess2(ByVal Ds As DataSet)
        Dim I As Integer
        Try
            Me.GV2.DataSource = Ds.Tables(0)
            Me.GV2.Columns(0).ReadOnly = True
            Me.GV2.Columns(0).Visible = False
            Me.GV2.Columns(2).Visible = False 'empid
            If IsReset2 Then
                For I = 0 To AlignArr2.Length - 1
                    Me.GV2.Columns(I).DefaultCellStyle.Alignment = AlignArr2(I)
                    Me.GV2.Columns(I).Width = WidthArr2(I)
                    If (UCase(FieldArr2(I)) = "A.CARDTIME") Or _
                        (UCase(FieldArr2(I)) = "A.WORKDAY") Or _
                        (UCase(FieldArr2(I)) = "A.NAME") Or _
                        (UCase(FieldArr2(I)) = "A.ISADD") Or _
                        (UCase(FieldArr2(I)) = "A.IDATETIME") Or _
                      (UCase(FieldArr2(I)) = "A.WEEKDAY") Then
                        Me.GV2.Columns(I).ReadOnly = True
                    End If
                Next I
                IsReset2 = False '不用修改字段标题颜色
                Me.GV2.RowHeadersWidth = 22
            End If
            Me.lblWorkNo.Text = ""
            Me.lblName.Text = ""
            ' With a search text the rows may belong to any matching employee. CurrentEmpId then
            ' becomes the first row's 标识, so a later refresh with an empty search, and the shift
            ' panel, follow that employee. With no rows the previous CurrentEmpId is kept.
            If Ds.Tables(0).Rows.Count > 0 Then
                Me.lblWorkNo.Text = Ds.Tables(0).Rows(0).Item("工号").ToString
                CurrentEmpId = Ds.Tables(0).Rows(0).Item("标识").ToString
                Me.lblName.Text = Ds.Tables(0).Rows(0).Item("姓名").ToString
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' Timer1_Tick replaces the slot's DataSet right after this call, so the disposed one is
        ' not read again.
        Ds.Dispose()
        Ds = Nothing
    End Sub

    ''' <summary>
    ''' Builds the join and filter for ecard A, employee B and dept C. An empty search box limits
    ''' the rows to CurrentEmpId.
    ''' </summary>
    Public Function GetWhereStr2() As String
        Dim WhereStr As String, DtFm As DateTime, DtTo As DateTime
        WhereStr = "A.empid=B.empid and B.deptcode=C.code "
        ' Whole days are covered: from 00:00:00 on the first date to 23:59:59 on the last one.
        DtFm = txtDateFm.Text & " 00:00:00"
        DtTo = txtDateTo.Text & " 23:59:59"
        WhereStr &= " and A.cardtime between '" & DtFm & "' and '" & DtTo & "'"
        If Len(txtFind.Text) > 0 Then
            ' Single quotes are doubled so the search text stays inside the SQL literal. The text
            ' must equal the work number, name or icid exactly.
            Dim FindStr As String = Replace(txtFind.Text, "'", "''")
            WhereStr &= "and (B.workno='" & FindStr & "' or B.name='" & FindStr & "' or B.icid='" & FindStr & "')"
        Else
            WhereStr &= "and B.empid='" & Replace(CurrentEmpId, "'", "''") & "'"
        End If
        Return WhereStr
    End Function

    Private Sub txtDateFm_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateFm.ValueChanged
        AssingDateList()
    End Sub

    Private Sub txtDateTo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateTo.ValueChanged
        AssingDateList()
    End Sub

    ''' <summary>
    ''' Refills Lst with one DateTime item for every day from txtDateFm to txtDateTo, both included.
    ''' </summary>
    Private Sub AssingDateList()
        Lst.Items.Clear()
        ' Clearing the list can raise SelectedIndexChanged, and isReady stays False until the list
        ' is complete so that no shift is loaded halfway.
        isReady = False
        Dim dateCnt As Integer
        ' For example, the 1st to the 31st gives 30 + 1 = 31 items. If the end date is before the
        ' start date, the count is zero or less and the list stays empty.
        dateCnt = DateDiff(DateInterval.Day, DateValue(txtDateFm.Text), DateValue(txtDateTo.Text)) + 1
        Dim i As Integer
        Dim d As DateTime
        d = txtDateFm.Text
        For i = 0 To dateCnt - 1
            Lst.Items.Add(d.AddDays(i))
        Next i
        isReady = True
    End Sub


    ''' <summary>
    ''' Choosing a day shows the shift saved for that employee and day.
    ''' </summary>
    Private Sub Lst_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lst.SelectedIndexChanged
        If isReady Then
            GetCardCnt_TimeName()
        End If
    End Sub

    ''' <summary>
    ''' Fires both when rdNormal is checked and when it is unchecked, so the shift is reloaded from
    ''' the table that now applies.
    ''' </summary>
    Private Sub rdNormal_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdNormal.CheckedChanged
        If isReady Then
            GetCardCnt_TimeName()
        End If
    End Sub

    ''' <summary>
    ''' Choosing a shift name fills the fields from the defaulttime template. Nothing is saved until
    ''' btnSave.
    ''' </summary>
    Private Sub txtTimeName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTimeName.SelectedIndexChanged
        If isReady Then
            If Len(txtTimeName.Text) > 0 Then
                GetDefault_TimeName()
            End If
        End If
    End Sub

    Private Sub GetCardCnt_TimeName()
        Dim OneDay As String
        OneDay = Lst.SelectedItem
        lblCardDate.Text = OneDay

        Dim TbName As String
        TbName = "cardcnt"
        ' ShowSample set on load, or rdSample, selects cardcnt_s. UpdateDftArrangeTime uses the
        ' same rule, so a day is read from the table it is saved to.
        If ShowSample Then TbName = "cardcnt_s"
        If rdSample.Checked() Then
            TbName = "cardcnt_s"
        End If
        Dim SStr As String
        SStr = "seqid,timename,timefm,timeto,time1,time2,time2s,time3,time4,time4s,time5,time6, " & _
            "spacetime,issueworkday,startabsent,startearly,startot,issueot,mon,tue,wed,thu,fri, " & _
            "sat,sun,maxworkday1, maxworkday2"

        Dim WStr As String
        ' The day string comes from the selected Lst item converted to text, and it must match
        ' carddate as stored.
        WStr = "empid='" & CurrentEmpId & "' and carddate='" & OneDay & "'"
        GetTimeNameDetail(TbName, SStr, WStr)
    End Sub

    Private Sub GetDefault_TimeName()
        Dim OneDay As String
        OneDay = Lst.SelectedItem
        lblCardDate.Text = OneDay

        Dim TbName As String
        TbName = "defaulttime"

        Dim SStr As String
        SStr = "timename,timefm,timeto,time1,time2,time2s,time3,time4,time4s,time5,time6, " & _
            "spacetime,issueworkday,startabsent,startearly,startot,issueot,mon,tue,wed,thu,fri, " & _
            "sat,sun,maxworkday1, maxworkday2"

        Dim WStr As String
        ' Templates are found by name alone, so every day that uses the same name gets the same
        ' values.
        WStr = "timename='" & Replace(txtTimeName.Text, "'", "''") & "'"
        GetTimeNameDetail(TbName, SStr, WStr)
    End Sub

    ''' <summary>
    ''' Loads one row of tbName through searchservice.dll into the shift fields.
    ''' </summary>
    Private Sub GetTimeNameDetail(ByVal tbName As String, ByVal SQLStr As String, ByVal WhereStr As String)
        Dim timeDs As New DataSet
        Dim ClassName As String = ""
        ' Every field is blanked first, so a day without a row, or a failed lookup, leaves the
        ' panel empty and does not show the previous day's values.
        txtTimeName.Text = ""
        txtTimeFm.Text = ""
        txtTimeTo.Text = ""
        txtTime1.Text = ""
        txtTime2.Text = ""
        txtTime2s.Text = ""
        txtTime3.Text = ""
        txtTime4.Text = ""
        txtTime4s.Text = ""
        txtTime5.Text = ""
        txtTime6.Text = ""
        txtSpaceTime.Text = ""
        txtIssueWorkDay.Text = ""
        txtStartAbsent.Text = ""
        txtStartEarly.Text = ""
        txtStartOt.Text = ""
        txtIssueOt.Text = ""
        txtMon.Text = ""
        txtTue.Text = ""
        txtWed.Text = ""
        txtThu.Text = ""
        txtFri.Text = ""
        txtSat.Text = ""
        txtSun.Text = ""
        txtMaxWorkDay1.Text = ""
        txtMaxWorkDay2.Text = ""

        Try
            Dim aFile As String
            Dim oAssembly As [Assembly]
            Dim searchType As Type
            Dim obj As Object
            Dim searchMethod As MethodInfo
            Dim args() As Object


            ' The data service is loaded from pub_DllPath at run time. Its
            ' SearchData.GetSQLDataSet is invoked with the user's credentials, the table, the
            ' select list and the where text.
            aFile = pub_DllPath & "searchservice.dll"
            oAssembly = [Assembly].LoadFrom(aFile)

            searchType = oAssembly.GetType("SearchData")
            obj = (Activator.CreateInstance(searchType))

            searchMethod = searchType.GetMethod("GetSQLDataSet")
            args = New Object() {pub_UserName, pub_Password, tbName, SQLStr, WhereStr}
            timeDs = CType(searchMethod.Invoke(obj, args), DataSet)

            If timeDs.Tables(0).Rows.Count > 0 Then
                txtTimeName.Text = timeDs.Tables(0).Rows(0).Item("timename") & ""
                txtTimeFm.Text = timeDs.Tables(0).Rows(0).Item("timefm") & ""
                txtTimeTo.Text = timeDs.Tables(0).Rows(0).Item("timeto") & ""
                txtTime1.Text = timeDs.Tables(0).Rows(0).Item("time1") & ""
                txtTime2.Text = timeDs.Tables(0).Rows(0).Item("time2") & ""
                txtTime2s.Text = timeDs.Tables(0).Rows(0).Item("time2s") & ""
                txtTime3.Text = timeDs.Tables(0).Rows(0).Item("time3") & ""
                txtTime4.Text = timeDs.Tables(0).Rows(0).Item("time4") & ""
                txtTime4s.Text = timeDs.Tables(0).Rows(0).Item("time4s") & ""
                txtTime5.Text = timeDs.Tables(0).Rows(0).Item("time5") & ""
                txtTime6.Text = timeDs.Tables(0).Rows(0).Item("time6") & ""
                ' The minute-like values are rounded to whole numbers and the day and overtime
                ' values to one decimal. A null here makes the round fail, and the catch reports
                ' it, leaving the later fields empty.
                txtSpaceTime.Text = Math.Round(timeDs.Tables(0).Rows(0).Item("spacetime"), 0)
                txtIssueWorkDay.Text = Math.Round(timeDs.Tables(0).Rows(0).Item("issueworkday"), 1)
                txtStartAbsent.Text = Math.Round(timeDs.Tables(0).Rows(0).Item("startabsent"), 0)
                txtStartEarly.Text = Math.Round(timeDs.Tables(0).Rows(0).Item("startearly"), 0)
                txtStartOt.Text = Math.Round(timeDs.Tables(0).Rows(0).Item("startot"), 1)
                txtIssueOt.Text = Math.Round(timeDs.Tables(0).Rows(0).Item("issueot"), 1)
                ' Each weekday column holds a code from A to D, shown as mNormal, mOt1, mOt2 or
                ' mOt3. Any other code leaves that box empty. DayCode turns the names back into
                ' codes.
                ClassName = timeDs.Tables(0).Rows(0).Item("mon") & ""
                Select Case ClassName
                    Case "A" : txtMon.Text = mNormal
                    Case "B" : txtMon.Text = mOt1
                    Case "C" : txtMon.Text = mOt2
                    Case "D" : txtMon.Text = mOt3
                End Select
                ClassName = timeDs.Tables(0).Rows(0).Item("tue") & ""
                Select Case ClassName
                    Case "A" : txtTue.Text = mNormal
                    Case "B" : txtTue.Text = mOt1
                    Case "C" : txtTue.Text = mOt2
                    Case "D" : txtTue.Text = mOt3
                End Select
                ClassName = timeDs.Tables(0).Rows(0).Item("wed") & ""
                Select Case ClassName
                    Case "A" : txtWed.Text = mNormal
                    Case "B" : txtWed.Text = mOt1
                    Case "C" : txtWed.Text = mOt2
                    Case "D" : txtWed.Text = mOt3
                End Select
                ClassName = timeDs.Tables(0).Rows(0).Item("thu") & ""
                Select Case ClassName
                    Case "A" : txtThu.Text = mNormal
                    Case "B" : txtThu.Text = mOt1
                    Case "C" : txtThu.Text = mOt2
                    Case "D" : txtThu.Text = mOt3
                End Select
                ClassName = timeDs.Tables(0).Rows(0).Item("fri") & ""
                Select Case ClassName
                    Case "A" : txtFri.Text = mNormal
                    Case "B" : txtFri.Text = mOt1
                    Case "C" : txtFri.Text = mOt2
                    Case "D" : txtFri.Text = mOt3
                End Select
                ClassName = timeDs.Tables(0).Rows(0).Item("sat") & ""
                Select Case ClassName
                    Case "A" : txtSat.Text = mNormal
                    Case "B" : txtSat.Text = mOt1
                    Case "C" : txtSat.Text = mOt2
                    Case "D" : txtSat.Text = mOt3
                End Select
                ClassName = timeDs.Tables(0).Rows(0).Item("sun") & ""
                Select Case ClassName
                    Case "A" : txtSun.Text = mNormal
                    Case "B" : txtSun.Text = mOt1
                    Case "C" : txtSun.Text = mOt2
                    Case "D" : txtSun.Text = mOt3
                End Select

                txtMaxWorkDay1.Text = Math.Round(timeDs.Tables(0).Rows(0).Item("maxworkday1"), 1)
                txtMaxWorkDay2.Text = Math.Round(timeDs.Tables(0).Rows(0).Item("maxworkday2"), 1)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The start and end of the valid period must differ before anything is saved.
        If Me.txtTimeFm.Text = Me.txtTimeTo.Text Then
            MsgBox("上班有效期时间不能相同")
            Exit Sub
        End If
        If MsgBox("确定更改当前班次信息吗？", MsgBoxStyle.YesNo, "信息提示") = MsgBoxResult.No Then Exit Sub

        Dim msg As String
        Dim CalDate As DateTime
        msg = ""
        Try
            ' With chkIsAll, the fields on screen are saved to every listed day. isReady is False
            ' during the loop so that selecting each day does not reload the fields being saved.
            ' It also stays False while the original selection is restored, so the panel keeps its
            ' values. msg keeps only the last day's result.
            If chkIsAll.Checked Then
                isReady = False
                Dim CurrentIdx, totCnt, i As Integer
                CurrentIdx = Lst.SelectedIndex
                totCnt = Lst.Items.Count
                For i = 0 To totCnt - 1
                    Lst.SelectedIndex = i
                    CalDate = Lst.SelectedItem
                    msg = UpdateDftArrangeTime(CalDate)
                Next i
                Lst.SelectedIndex = CurrentIdx
                isReady = True
            Else
                CalDate = Lst.SelectedItem
                If Len(CalDate) > 0 Then
                    msg = UpdateDftArrangeTime(CalDate)
                End If
            End If
            MsgBox(msg, MsgBoxStyle.Information, "信息")
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Runs when the form opens: it sets the employee and month, fills the combo choices and starts
    ''' the swipe query.
    ''' </summary>
    Private Sub frmCardCntDt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The opener hands over the employee (pub_tmpId, the empid) and the day to show (pub_tmpValue).
        CurrentEmpId = pub_tmpId
        currentDate = pub_tmpValue
        ' As in frmCheckInEdit: pub_isNormal keeps the normal data; pub_HideNormal forces the sample.
        rdNormal.Checked = True
        If pub_isNormal Or pub_HideNormal Then
            ShowSample = Not pub_isNormal
            plNormal.Visible = False
        End If
        ' The names are added in the order A to D, which is the order DayCode relies on.
        For Each cbo As ComboBox In New ComboBox() {txtMon, txtTue, txtWed, txtThu, txtFri, txtSat, txtSun}
            cbo.Items.AddRange(New Object() {mNormal, mOt1, mOt2, mOt3})
        Next
        Dim clsTree As New clsProcessTree
        ' Loads the shift names from defaulttime as the choices of txtTimeName.
        clsTree.AssignComBomList("defaulttime", "timename as descn", "", "seqid", txtTimeName, "")
        clsTree = Nothing
        ' The month of the day handed over is listed, that day selected.
        Dim d As DateTime = If(IsDate(currentDate), CDate(currentDate), DateTime.Now.Date)
        ' For the 15th, AddDays(1 - 15) gives the 1st. Adding one month and subtracting one day
        ' then gives the last day of that month. Each assignment raises ValueChanged, which
        ' rebuilds Lst.
        txtDateFm.Value = d.AddDays(1 - d.Day)
        txtDateTo.Value = txtDateFm.Value.AddMonths(1).AddDays(-1)
        GetDefaultView2()
        GetCardList2()
        ' Lst starts at the 1st, so day N is index N - 1. Selecting it loads that day's shift
        ' because AssingDateList has left isReady True.
        If Len(CurrentEmpId) > 0 Then Lst.SelectedIndex = d.Day - 1
    End Sub

    Private Sub frmCardCntDt_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' A list still loading gives its thread slot back.
        DsThreadId2 = MyCommon.ReleaseThreadLine(DsThreadId2)
    End Sub

    ''' <summary>
    ''' Defines the grid's select list and the per-column settings that CardCntListProcess2 applies.
    ''' </summary>
    Private Sub GetDefaultView2()
        ' Column 0 is the hidden seqid and column 2 the empid (标识); CardCntListProcess2 reads 工号, 标识, 姓名.
        ViewSQLStr2 = "B.workno as '工号',B.empid as '标识',B.name as '姓名',A.cardtime as '刷卡时间',datename(weekday,A.cardtime) as '星期',A.isadd as '补刷卡',A.idatetime as '补卡时间'"
        FieldArr2 = Split("A.seqid,B.workno,B.empid,A.name,A.cardtime,A.weekday,A.isadd,A.idatetime", ",")
        ' These values convert to DataGridViewContentAlignment: 16 is MiddleLeft and 32 is
        ' MiddleCenter, used for the 补刷卡 column.
        AlignArr2 = Split("16,16,16,16,16,16,32,16", ",")
        WidthArr2 = Split("50,70,50,80,130,70,60,130", ",")
        IsReset2 = True
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        GetCardList2()
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Starts the swipe query on a worker thread in one of the shared thread slots. Timer1 picks up
    ''' the result.
    ''' </summary>
    Private Sub GetCardList2()
        ' Any slot still held from an earlier load is released first, so repeated refreshes do not
        ' use up slots.
        DsThreadId2 = MyCommon.ReleaseThreadLine(DsThreadId2)
        Dim ThreadId As String = MyCommon.GetEmptyThreadLine
        ' An empty id means no slot is free, and the load is dropped with a message.
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        Try
            Dim clsData As New clsCommonDataSet
            With clsData
                .m_tbNameStr = "ecard as A,employee as B,dept as C"
                .m_IDName = "A.seqid"
                .m_whereStr = GetWhereStr2()
                .m_orderKey = "A.cardtime"
                .m_SQLStr = ViewSQLStr2
                .m_ThreadId = ThreadId
            End With
            AddHandler clsData.ProcessComplete_GetSQLDataSetWithIDName, AddressOf ProcessCompleteGetDataset2
            Dim t As New System.Threading.Thread(AddressOf clsData.ProcessGetSQLDatasetWithIDname)
            ' The slot id is stored before the thread starts so that Timer1 knows which slot to
            ' watch.
            DsThreadId2 = ThreadId
            t.Start()
            Timer1.Enabled = True
            picProgress.Visible = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub
    ''' <summary>
    ''' Runs on the worker thread. It only marks the slot as finished, and the grid is bound later
    ''' by Timer1 on the form's thread.
    ''' </summary>
    Private Sub ProcessCompleteGetDataset2(ByVal ProcessResult As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        If ProcessResult <> "OK" Then MsgBox(ProcessResult)
    End Sub
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Waits until a slot is set and its thread has cleared its begin flag.
        If Len(DsThreadId2) > 0 AndAlso ThreadIsBegin(DsThreadId2) = False Then
            Timer1.Enabled = False
            CardCntListProcess2(ThreadDs(DsThreadId2))
            ' The slot gets a fresh DataSet because CardCntListProcess2 disposed the one it was
            ' given. The slot is then unlocked for reuse, and the id is cleared so that the timer
            ' and Disposed leave it alone.
            ThreadDs(DsThreadId2) = New DataSet
            ThreadIsLock(DsThreadId2) = False
            DsThreadId2 = ""
            picProgress.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Saves the shift shown for CurrentEmpId on CalDate into cardcnt (cardcnt_s for the sample data):
    ''' the day's row is changed, or added when the day has none. Returns the message to show.
    ''' </summary>
    Private Function UpdateDftArrangeTime(ByVal CalDate As DateTime) As String
        ' Uses the same table choice as GetCardCnt_TimeName.
        Dim TbName As String = IIf(ShowSample Or rdSample.Checked, "cardcnt_s", "cardcnt")
        ' The same yyyy-MM-dd text is used for the seqid lookup and for carddate.
        Dim DayStr As String = Format(CalDate, "yyyy-MM-dd")
        Dim Ds As New DataSet
        ' The table carries the target table's name, and its columns are untyped, for
        ' updateservice.dll.
        Dim Tb As DataTable = Ds.Tables.Add(TbName)
        For Each f As String In Split("seqid,empid,carddate,timename,timefm,timeto,time1,time2,time2s,time3,time4,time4s,time5,time6," & _
            "spacetime,issueworkday,startabsent,startearly,startot,issueot,mon,tue,wed,thu,fri,sat,sun,maxworkday1,maxworkday2", ",")
            Tb.Columns.Add(f)
        Next
        ' seqid is looked up for this employee and day. Val turns numeric text into numbers, so
        ' Val("7.5") is 7.5 and a blank box gives 0. The weekday names are turned back into their
        ' codes.
        Tb.Rows.Add(MyCommon.WhereValue(TbName, "seqid", "empid", "=", CurrentEmpId, "carddate", "=", DayStr), _
            CurrentEmpId, DayStr, txtTimeName.Text, txtTimeFm.Text, txtTimeTo.Text, txtTime1.Text, txtTime2.Text, txtTime2s.Text, _
            txtTime3.Text, txtTime4.Text, txtTime4s.Text, txtTime5.Text, txtTime6.Text, Val(txtSpaceTime.Text), Val(txtIssueWorkDay.Text), _
            Val(txtStartAbsent.Text), Val(txtStartEarly.Text), Val(txtStartOt.Text), Val(txtIssueOt.Text), DayCode(txtMon.Text), _
            DayCode(txtTue.Text), DayCode(txtWed.Text), DayCode(txtThu.Text), DayCode(txtFri.Text), DayCode(txtSat.Text), _
            DayCode(txtSun.Text), Val(txtMaxWorkDay1.Text), Val(txtMaxWorkDay2.Text))
        Dim Result As String = ""
        Try
            ' Errors from the service call become the returned message, so the loop in
            ' btnSave_Click keeps going.
            Result = MyCommon.CallService("updateservice.dll", "UpdateData", "UpdateRecords", TbName, Ds)
        Catch ex As Exception
            Result = ex.ToString
        End Try
        Ds.Dispose()
        ' A result starting with OK becomes a per-day confirmation. Any other text is returned
        ' unchanged.
        Return IIf(Mid(Result, 1, 2) = "OK", DayStr & " 排班内容已更新", Result)
    End Function
    ''' <summary>
    ''' The weekday code (A to D) of the name shown for it, as GetTimeNameDetail reads it back.
    ''' </summary>
    Private Function DayCode(ByVal DayName As String) As String
        ' Looks up the name in the same order used to fill the combos and to decode the codes.
        Dim i As Integer = Array.IndexOf(New String() {mNormal, mOt1, mOt2, mOt3}, DayName)
        ' Index 0 gives Chr(65), which is A, and index 3 gives D. A blank or unknown name gives an
        ' empty code.
        Return IIf(Len(DayName) = 0 Or i < 0, "", Chr(65 + i))
    End Function
End Class
