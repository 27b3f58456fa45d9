Imports excel1 = Microsoft.Office.Interop.Excel
Imports System.Data.SqlClient
Imports System.Reflection

''' <summary>
''' A monthly salary browser and editor that loads salary rows for a chosen year, month, department
''' prefix, employment state and search text, and lets the user change single cells, a record's
''' department or employment flag, or delete a record. Loading runs on a worker thread that fills a
''' shared slot keyed by a thread id; Timer1 polls that slot and hands the finished DataSet to
''' SalaryListProcess for binding. Cell edits flow from CellEnter (old value captured) through
''' CellValueChanged (change flagged) to CellValidated/CellEndEdit, which calls UpdateSalaryData.
''' UpdateSalaryData sends one field to updateservice.dll through reflection. FieldArr, WidthArr and
''' AlignArr are parallel to the grid columns and come either from the built-in view or a stored
''' custom view. IsReady keeps every reload idle until Load has finished filling its combo boxes.
''' </summary>
Public Class frmSalaryEdit
    ''' <summary>
    ''' True when the second field set, the "2"-suffixed columns, is shown; GetDefaultView
    ''' recomputes it from rdSample.
    ''' </summary>
    Private ShowSample As Boolean = False
    ''' <summary>
    ''' Passed unchanged to the tree-loading calls of clsProcessTree.
    ''' </summary>
    Private focusId As String = "dept"
    ''' <summary>
    ''' Compared with the tag of each newly selected tree node; a differing tag makes that node's
    ''' children reload.
    ''' </summary>
    Private TagCode As String = ""

    Private CurrentYear As Integer = 0
    Private CurrentMonth As Integer = 0
    ''' <summary>
    ''' OldYear and OldMonth are set right after the reload request, while OldDeptCode and OldWorkNo
    ''' are set only when a load completes in SalaryListProcess.
    ''' </summary>
    Private OldYear As Integer = 0
    Private OldMonth As Integer = 0
    Private DeptCode As String = ""
    Private OldDeptCode As String = ""
    Private DeptName As String = ""
    Private CurrentWorkNo As String = ""
    Private OldWorkNo As String = ""
    Private CurrentRetire As String = ""
    ''' <summary>
    ''' True once txtCustView's list has been filled; picSelCustView_Click clears it so the next
    ''' focus refills the list.
    ''' </summary>
    Private IsGetCustView As Boolean = False
    Private CustViewName As String = ""
    Private OldCustViewName As String = ""
    ''' <summary>
    ''' Name of the built-in view; choosing it rebuilds the hard-coded layout in GetDefaultView
    ''' instead of loading a stored one.
    ''' </summary>
    Private dftCustViewName As String = "默认视图"
    ''' <summary>
    ''' Select list of aliased column expressions, shared by the grid load and the Excel export so
    ''' both show the same columns.
    ''' </summary>
    Private ViewSQLStr As String = ""
    ''' <summary>
    ''' AlignArr, WidthArr and FieldArr are indexed by grid column position, with index 0 the hidden
    ''' seqid column; FieldArr entries keep the "A." prefix that UpdateSalaryData strips.
    ''' </summary>
    Private AlignArr() As String
    Private WidthArr() As String
    Private FieldArr() As String
    ''' <summary>
    ''' When true, the next SalaryListProcess applies the three arrays to the grid columns and then
    ''' clears the flag.
    ''' </summary>
    Private IsReset As Boolean = True
    ''' <summary>
    ''' Stays false until Load has filled its combos, so the SelectedIndexChanged and CheckedChanged
    ''' events raised during setup do not start loads.
    ''' </summary>
    Private IsReady As Boolean = False
    ''' <summary>
    ''' Blocks saving column order and width while the grid is being rebuilt or a save is already
    ''' running.
    ''' </summary>
    Private ReadyChangeColumns As Boolean = False
    ''' <summary>
    ''' Cell text captured on CellEnter; it is used to tell a real edit from a revisit and is
    ''' restored when a save is rejected.
    ''' </summary>
    Private OldValue As String = ""
    ''' <summary>
    ''' Position of the cell last entered or changed; the update, department, retire and delete
    ''' actions read the record from this row.
    ''' </summary>
    Private CurrentRowIndex As Integer = 0
    Private CurrentColIndex As Integer = 0
    Private CurrentSeqId As String = ""

    ''' <summary>
    ''' Set by CellValueChanged and cleared after each update attempt, so the paired
    ''' CellValidated/CellEndEdit events send at most one update.
    ''' </summary>
    Private IsChanged As Boolean = False

    ''' <summary>
    ''' Slot ids of the pending load and export jobs; a non-empty id keeps Timer1 polling that slot.
    ''' </summary>
    Private DsThreadId As String = ""
    Private ExportThreadId As String = ""
    ''' <summary>
    ''' Rights flags by character position: 1 is access (GetUserRight), 2 is editing, 3 is deleting
    ''' and 4 is exporting (SetMenuStatus). An empty string disables no action.
    ''' </summary>
    Private RightStr As String = ""

    Private Sub frmSalaryEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Setting Checked raises CheckedChanged, whose GetSalaryList call returns at once because
        ' IsReady is still false.
        If pub_isNormal Then
            rdNormal.Checked = True
            rdNormal.Visible = False
            rdSample.Visible = False
            ShowSample = False
        Else
            rdNormal.Checked = True
            ' With pub_HideNormal set, the second field set is forced and the user cannot switch
            ' back.
            If pub_HideNormal Then
                rdSample.Checked = True
                ShowSample = True
                rdNormal.Visible = False
                rdSample.Visible = False
            End If
        End If

        ' Builds the column arrays and the select list before any load can run.
        GetDefaultView()
        CustViewName = dftCustViewName
        OldCustViewName = dftCustViewName
        txtCustView.Items.Add(CustViewName)
        txtCustView.Text = CustViewName
        Dim i As Integer = 0
        Dim NewYear As Integer = 0
        Dim NewMonth As Integer = 0
        NewYear = Now.Year
        NewMonth = Now.Month
        ' Offers four years, from two before the current year to one after it.
        For i = NewYear - 2 To NewYear + 1
            txtYear.Items.Add(i)
        Next
        For i = 1 To 12
            txtMonth.Items.Add(i)
        Next

        ' Defaults to the previous month; a current month of 1 becomes month 12 of the previous
        ' year, which is still within the listed years.
        NewMonth = NewMonth - 1
        If NewMonth = 0 Then
            NewMonth = 12
            NewYear = NewYear - 1
        End If
        ' Any SelectedIndexChanged raised here does not load because IsReady is false; the Old*
        ' values are then set equal to the Current* values.
        txtYear.Text = NewYear
        txtMonth.Text = NewMonth
        CurrentYear = NewYear
        OldYear = NewYear
        CurrentMonth = NewMonth
        OldMonth = NewMonth
        ' In GetWhereStr, "在职" adds A.retire=0, "离职" adds A.retire=1, and "所有" (or an empty value)
        ' adds no filter.
        txtRetire.Items.Add("所有")
        txtRetire.Items.Add("在职")
        txtRetire.Items.Add("离职")
        txtRetire.Text = "所有"
        IsReady = True
        ' GetUserRight disposes the form when the access flag is "0", and the check on the next
        ' line stops the first load on a disposed form.
        GetUserRight()
        If Me.IsDisposed Then Exit Sub
        GetSalaryList()
    End Sub

    Private Sub GetDefaultView()
        Try
            ' Picks one of two field sets from rdSample. They differ only in the "2"-suffixed
            ' columns for attendance, base salaries, bonuses, insurance, meal cost and remark.
            ' Name, work number, type, rent, water and electricity are shared.
            ShowSample = False
            If rdSample.Checked = True Then ShowSample = True
            If ShowSample Then
                ' The three base-salary captions come from pub_cust_BasicSalaryName(1) to (3).
                ' seqid is not in this list; GetSalaryList passes it as IDName, and grid column 0
                ' holds it, so FieldArr(i) names the source of grid column i.
                ViewSQLStr = "A.name as  '姓名',A.workno as '工号',A.saltype as '薪类', A.workday2 as '出勤',A.basicsalaryA2 as '" & pub_cust_BasicSalaryName(1) & "',  A.basicsalaryB2 as '" & pub_cust_BasicSalaryName(2) & "', A.basicsalaryC2 as '" & pub_cust_BasicSalaryName(3) & "', A.nightshift2 as '夜班次数',A.nightbonus2 as '夜班津贴', A.meatbonus2 as '餐费津贴',A.diligence2 as  '全勤奖',A.insure2 as '保险费', A.rent as '房租',A.watercost as '水费',A.eleccost as '电费', A.meatcost2 as '餐费',A.salremk2 as '备注'"
                ReDim FieldArr(17)
                FieldArr(0) = "A.seqid"
                FieldArr(1) = "A.name"
                FieldArr(2) = "A.workno"
                FieldArr(3) = "A.saltype"
                FieldArr(4) = "A.workday2"
                FieldArr(5) = "A.basicsalaryA2"
                FieldArr(6) = "A.basicsalaryB2"
                FieldArr(7) = "A.basicsalaryC2"
                FieldArr(8) = "A.nightshift2"
                FieldArr(9) = "A.nightbonus2"
                FieldArr(10) = "A.meatbonus2"
                FieldArr(11) = "A.diligence2"
                FieldArr(12) = "A.insure2"
                FieldArr(13) = "A.rent"
                FieldArr(14) = "A.watercost"
                FieldArr(15) = "A.eleccost"
                FieldArr(16) = "A.meatcost2"
                FieldArr(17) = "A.salremk2"

            Else
                ViewSQLStr = "A.name as  '姓名',A.workno as '工号',A.saltype as '薪类', A.workday as '出勤',A.basicsalaryA as '" & pub_cust_BasicSalaryName(1) & "',  A.basicsalaryB as '" & pub_cust_BasicSalaryName(2) & "', A.basicsalaryC as '" & pub_cust_BasicSalaryName(3) & "', A.nightshift as '夜班次数',A.nightbonus as '夜班津贴', A.meatbonus as '餐费津贴',A.diligence as  '全勤奖',A.insure as '保险费', A.rent as '房租',A.watercost as '水费',A.eleccost as '电费', A.meatcost as '餐费',A.salremk as '备注'"
                ReDim FieldArr(17)
                FieldArr(0) = "A.seqid"
                FieldArr(1) = "A.name"
                FieldArr(2) = "A.workno"
                FieldArr(3) = "A.saltype"
                FieldArr(4) = "A.workday"
                FieldArr(5) = "A.basicsalaryA"
                FieldArr(6) = "A.basicsalaryB"
                FieldArr(7) = "A.basicsalaryC"
                FieldArr(8) = "A.nightshift"
                FieldArr(9) = "A.nightbonus"
                FieldArr(10) = "A.meatbonus"
                FieldArr(11) = "A.diligence"
                FieldArr(12) = "A.insure"
                FieldArr(13) = "A.rent"
                FieldArr(14) = "A.watercost"
                FieldArr(15) = "A.eleccost"
                FieldArr(16) = "A.meatcost"
                FieldArr(17) = "A.salremk"
            End If

            ' Stored as strings and turned back into alignment values with CInt in
            ' SalaryListProcess. Numeric columns 4 to 16 are right-aligned, and the text columns
            ' are left-aligned or centered.
            ReDim AlignArr(17)
            AlignArr(0) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(1) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(2) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(3) = DataGridViewContentAlignment.MiddleCenter
            AlignArr(4) = DataGridViewContentAlignment.MiddleRight
            AlignArr(5) = DataGridViewContentAlignment.MiddleRight
            AlignArr(6) = DataGridViewContentAlignment.MiddleRight
            AlignArr(7) = DataGridViewContentAlignment.MiddleRight
            AlignArr(8) = DataGridViewContentAlignment.MiddleRight
            AlignArr(9) = DataGridViewContentAlignment.MiddleRight
            AlignArr(10) = DataGridViewContentAlignment.MiddleRight
            AlignArr(11) = DataGridViewContentAlignment.MiddleRight
            AlignArr(12) = DataGridViewContentAlignment.MiddleRight
            AlignArr(13) = DataGridViewContentAlignment.MiddleRight
            AlignArr(14) = DataGridViewContentAlignment.MiddleRight
            AlignArr(15) = DataGridViewContentAlignment.MiddleRight
            AlignArr(16) = DataGridViewContentAlignment.MiddleRight
            AlignArr(17) = DataGridViewContentAlignment.MiddleLeft

            ' Pixel widths per column; the hidden seqid column still gets an entry so indexes stay
            ' aligned.
            ReDim WidthArr(17)
            WidthArr(0) = 5
            WidthArr(1) = 58
            WidthArr(2) = 60
            WidthArr(3) = 55
            WidthArr(4) = 55
            WidthArr(5) = 65
            WidthArr(6) = 65
            WidthArr(7) = 65
            WidthArr(8) = 65
            WidthArr(9) = 65
            WidthArr(10) = 65
            WidthArr(11) = 65
            WidthArr(12) = 65
            WidthArr(13) = 65
            WidthArr(14) = 65
            WidthArr(15) = 65
            WidthArr(16) = 65
            WidthArr(17) = 100
            ' Makes the next bind reapply this layout, since the column set may have changed.
            IsReset = True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub txtDept_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDept.DropDown
        Dim PT As New clsProcessTree
        ' Shows the tree panel at a fixed position and size instead of the combo's own list, then
        ' reloads the tree.
        PT.DealTVPositions(tvPanel, 291, 75, 180, 300)
        GetTreeViewList()
    End Sub

    Private Sub GetTreeViewList()
        ' Loads top-level department nodes with fields code and dept (shown as descn), sorted by
        ' seq; the node tag is what lblOk_Click reads as the code.
        tv.Nodes.Clear()
        Dim FieldStr As String = "code,dept as descn"
        Dim PT As New clsProcessTree
        PT.ReturnTreeViewNodeList(tv, focusId, FieldStr, "", "", "seq")
        tvPanel.Focus()
    End Sub

    Private Sub TV_AfterSelect_1(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tv.AfterSelect
        Dim NodeTag As String
        Dim FieldStr As String = ""
        Dim PT As New clsProcessTree
        NodeTag = ""
        Try
            ' Children are loaded lazily: selecting a node clears its child nodes and reloads them
            ' using the node's tag as the parent.
            NodeTag = e.Node.Tag.ToString
            If TagCode <> NodeTag Then
                FieldStr = "code,dept as descn"
                tv.SelectedNode.Nodes().Clear()
                PT.ReturnTreeViewLeafNodeList(tv, focusId, FieldStr, NodeTag, "", "", "seq")
            End If

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    Private Sub lblOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOk.Click
        Dim selCode As String = ""
        Dim selName As String = ""
        Try
            ' Without a selected node, SelectedNode is Nothing and the exception is reported in a
            ' message box, leaving the panel open.
            selCode = tv.SelectedNode.Tag
            selName = tv.SelectedNode.Text
            tvPanel.Visible = False
            AssignDropDownValue(selCode, selName)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click
        tvPanel.Visible = False
    End Sub

    Private Sub AssignDropDownValue(ByVal Code As String, ByVal Name As String)
        txtDept.Text = Name
        DeptCode = Code
        DeptName = Name
        ' OldDeptCode holds the department of the last completed load, so picking the same
        ' department again does not reload.
        If DeptCode <> OldDeptCode Then
            GetSalaryList()
        End If
    End Sub

    Private Sub txtDept_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDept.Validated
        ' Typed text is reverted to the last chosen name, so the department can only be set
        ' through the tree.
        txtDept.Text = DeptName
    End Sub

    Private Sub txtYear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtYear.SelectedIndexChanged
        ' GetSalaryList runs before OldYear is updated; it reads CurrentYear through GetWhereStr,
        ' so the new year is used.
        CurrentYear = CInt(txtYear.Text)
        If CurrentYear <> OldYear Then
            GetSalaryList()
            OldYear = CurrentYear
        End If
    End Sub

    Private Sub txtYear_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtYear.Validated
        ' Covers years typed rather than picked; empty text falls back to the year in use.
        If Len(txtYear.Text) = 0 Then txtYear.Text = CurrentYear
        CurrentYear = CInt(txtYear.Text)
        If CurrentYear <> OldYear Then
            GetSalaryList()
            OldYear = CurrentYear
        End If
    End Sub

    Private Sub txtMonth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMonth.SelectedIndexChanged
        ' Same pattern as the year handler: reload only when the month differs from the last one
        ' requested.
        CurrentMonth = CInt(txtMonth.Text)
        If CurrentMonth <> OldMonth Then
            GetSalaryList()
            OldMonth = CurrentMonth
        End If
    End Sub

    Private Sub txtMonth_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMonth.Validated
        ' Empty text falls back to the month in use before comparing.
        If Len(txtMonth.Text) = 0 Then txtMonth.Text = CurrentMonth
        CurrentMonth = CInt(txtMonth.Text)
        If CurrentMonth <> OldMonth Then
            GetSalaryList()
            OldMonth = CurrentMonth
        End If
    End Sub

    Private Sub txtRetire_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRetire.SelectedIndexChanged
        ' Reloads on every selection, with no old-value comparison.
        CurrentRetire = txtRetire.Text
        GetSalaryList()
    End Sub

    Private Sub txtRetire_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRetire.Validated
        ' Only restores empty text; CurrentRetire keeps the value from the last selection.
        If Len(txtRetire.Text) = 0 Then txtRetire.Text = CurrentRetire
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' Forces a reload with the current filters, which is how a new txtFind search text takes
        ' effect.
        GetSalaryList()
    End Sub

    Private Sub rdNormal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdNormal.CheckedChanged
        ' The layout is rebuilt before the reload because the select list and FieldArr depend on
        ' rdSample.
        GetDefaultView()
        GetSalaryList()
    End Sub

    Private Sub rdSample_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdSample.CheckedChanged
        GetDefaultView()
        GetSalaryList()
    End Sub

    Private Sub GetSalaryList()
        ' Cleared even when IsReady is false, so column events during rebinding do not save the
        ' layout.
        ReadyChangeColumns = False
        If Not IsReady Then Exit Sub
        Dim ds As DataSet
        Dim IDName As String, OrderKey As String, TBName As String
        Dim WhereStr As String
        Dim CS As New clsCommon
        ' The earlier pending load's slot is given back before a new one is requested; an empty id
        ' from GetEmptyThreadLine means no slot is free, and nothing loads.
        DsThreadId = CS.ReleaseThreadLine(DsThreadId)
        Dim NewThreadId As String = CS.GetEmptyThreadLine()
        If Len(NewThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        CS = Nothing

        ' Joins salary (A), employee (B) and dept (C) using the conditions from GetWhereStr,
        ' ordered by department code, then work number.
        TBName = "salary as A,employee as B,dept as C"
        IDName = "A.seqid"
        OrderKey = "A.deptcode,A.workno"
        WhereStr = GetWhereStr()
        ds = New DataSet
        Try
            Dim BL As New clsCommonDataSet
            BL.m_tbNameStr = TBName
            BL.m_IDName = IDName
            BL.m_whereStr = WhereStr
            BL.m_orderKey = OrderKey
            BL.m_SQLStr = ViewSQLStr
            BL.m_ThreadId = NewThreadId
            ' Set before the thread starts, so Timer1 polls the right slot; the result is read
            ' from ThreadDs by Timer1_Tick, not passed through the event.
            DsThreadId = NewThreadId
            Dim thProcessGetDs As New Threading.Thread(AddressOf BL.ProcessGetSQLDatasetWithIDname)
            AddHandler BL.ProcessComplete_GetSQLDataSetWithIDName, AddressOf ProcessCompleteGetDataset
            thProcessGetDs.Start()
            ' The timer keeps polling until both DsThreadId and ExportThreadId are empty.
            Timer1.Enabled = True
            picProgress.Visible = True

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    Private Sub ProcessCompleteGetDataset(ByVal RStr As String, ByVal ThreadId As Integer)
        ' Marking the slot as not running is the signal Timer1_Tick waits for before taking the
        ' DataSet; any reply other than "OK" is shown.
        ThreadIsBegin(ThreadId) = False
        If RStr.ToString <> "OK" Then
            MsgBox(RStr.ToString)
        End If
    End Sub


    Private Sub SalaryListProcess(ByVal Ds As DataSet)
        ' Binds the DataSet fetched by Timer1_Tick, applies the column layout when IsReset is set,
        ' then locks the grid for approved months and for users without edit rights.
        Try
            If Ds.Tables.Count > 0 Then
                ' Mono makes the first cell current on binding and EditOnEnter would edit the hidden seqid there, its edit box drawn
                ' over 姓名; a read-only column is not edited.
                Ds.Tables(0).Columns(0).ReadOnly = True
                GV.DataSource = Ds.Tables(0)
                GV.Columns(0).ReadOnly = True
                GV.Columns(0).Visible = False
                If IsReset Then
                    Dim i As Integer = 0
                    ' Runs over AlignArr's length, so the bound table must have at least that many
                    ' columns in the same order as FieldArr.
                    For i = 0 To AlignArr.Length - 1
                        GV.Columns(i).DefaultCellStyle.Alignment = CInt(AlignArr(i))
                        GV.Columns(i).Width = WidthArr(i)
                        ' Identity columns stay read-only; A.DEPT, C.DEPT and A.MANAGER are not in
                        ' the built-in arrays and can only come from custom views.
                        If UCase(FieldArr(i)) = "A.DEPT" Or _
                            UCase(FieldArr(i)) = "C.DEPT" Or _
                            UCase(FieldArr(i)) = "A.WORKNO" Or _
                            UCase(FieldArr(i)) = "A.NAME" Or _
                            UCase(FieldArr(i)) = "A.SALTYPE" Or _
                            UCase(FieldArr(i)) = "A.MANAGER" Then
                            GV.Columns(i).ReadOnly = True
                        End If
                    Next
                    IsReset = False
                    GV.RowHeadersWidth = 22
                    ' Entering a cell starts editing immediately, so CellEnter's captured value is
                    ' the value before the edit.
                    GV.EditMode = DataGridViewEditMode.EditOnEnter
                End If
                lblTotEmpRec.Text = "当前条件范围内共有:" & Ds.Tables(0).Rows.Count & " 个员工工资记录"
            Else
                MsgBox("无法返回表")
            End If
            Dim Ck As New clsCommon
            ' The approval check uses the combo texts, not CurrentYear and CurrentMonth.
            Dim YearStr As String = txtYear.Text
            Dim MonthStr As String = txtMonth.Text
            lblApprove.Text = ""
            ' Unlocked first, so moving from an approved month to an unapproved one makes the grid
            ' editable again.
            GV.ReadOnly = False
            ' A row in approvesalary for the same year and month with salary=1 means the month is
            ' approved, and the grid becomes read-only.
            If Ck.CheckExist("approvesalary", "salyear=" & YearStr & " and salmonth=" & MonthStr _
                    & " and salary=1") Then
                GV.ReadOnly = True
                lblApprove.Text = "当月工资已批核"
            End If
            Ck = Nothing
            ' Runs after the approval check, so a missing edit right locks the grid and replaces
            ' the approval text.
            SetMenuStatus()
            ReadyChangeColumns = True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Ds.Dispose()
        Ds = Nothing
        ' These run even after an error, so the change handlers compare against the filters of the
        ' last load attempt that reached this point.
        OldCustViewName = CustViewName
        OldDeptCode = DeptCode
        OldWorkNo = CurrentWorkNo
        ReadyChangeColumns = True
    End Sub


    Private Sub SetMenuStatus()
        Try
            ' Every action is enabled first, so a later call with fewer restrictions reopens them.
            menu_deptchg.Enabled = True
            menu_retirechg.Enabled = True
            menu_deleterec.Enabled = True
            menu_exportExcel.Enabled = True
            If Len(RightStr) > 0 Then
                ' Character 2 equal to "0" removes the department and retire menus and locks the
                ' grid.
                If Mid(RightStr, 2, 1) = 0 Then
                    menu_deptchg.Enabled = False
                    menu_retirechg.Enabled = False
                    GV.ReadOnly = True
                    lblApprove.Text = "你的权限不能编辑记录"
                End If
                If Mid(RightStr, 3, 1) = 0 Then menu_deleterec.Enabled = False
                If Mid(RightStr, 4, 1) = 0 Then menu_exportExcel.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Public Function GetWhereStr() As String
        Dim Str As String
        Dim LenDeptCode As Integer
        ' Str is not empty after this line, so each later filter is joined with " and ". The
        ' department filter checks the salary row's own A.deptcode, which SwitchDept changes,
        ' while C is joined through the employee's B.deptcode.
        Str = "A.empid=B.empid and B.deptcode=C.code and "
        Str = Str & "A.salyear=" & CurrentYear & " and A.salmonth=" & CurrentMonth & ""
        LenDeptCode = Len(DeptCode)
        If Len(DeptCode) > 0 Then
            If Len(Str) > 0 Then Str = Str & " and "
            ' Prefix match on the department code: DeptCode "01" gives left(A.deptcode,2)='01',
            ' which matches "01" and "0103" alike, so child departments are included.
            Str = Str & "left(A.deptcode," & LenDeptCode & ")='" & DeptCode & "'"
        End If

        If CurrentRetire = "在职" Then
            If Len(Str) > 0 Then Str = Str & " and "
            Str = Str & "A.retire=0"
        End If
        If CurrentRetire = "离职" Then
            If Len(Str) > 0 Then Str = Str & " and "
            Str = Str & "A.retire=1"
        End If
        ' Single quotes are doubled before the text goes into the literal. The search text must
        ' exactly equal a work number, name, bank number or card number.
        Dim StrFind As String = Replace(txtFind.Text, "'", "''")
        If Len(StrFind) > 0 Then
            If Len(Str) > 0 Then Str = Str & " and "
            Str = Str & "(A.workno='" & StrFind & "' or A.name='" & StrFind & "' or A.bankno='" & StrFind & "' or A.cardno='" & StrFind & "')"
        End If
        Return Str
    End Function


    Private Sub GV_ColumnDisplayIndexChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles GV.ColumnDisplayIndexChanged
        ' Reordering or resizing columns saves the layout in the background, but only when the
        ' grid is not being rebuilt.
        If ReadyChangeColumns Then ReSetColumnsSequence()
    End Sub

    Private Sub GV_ColumnWidthChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles GV.ColumnWidthChanged
        If ReadyChangeColumns Then ReSetColumnsSequence()
    End Sub

    Private Sub GV_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.CellValueChanged
        ' Records the changed cell for CellValidated and UpdateSalaryData and flags the edit.
        CurrentRowIndex = e.RowIndex.ToString
        CurrentColIndex = e.ColumnIndex.ToString
        IsChanged = True
        lblGuideMsg.Text = "行:" & CurrentRowIndex & "列:" & CurrentColIndex & " 值:" & OldValue & " 正被修改成:" & GV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString
    End Sub

    Private Sub GV_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.CellEnter
        Try
            ' The value before editing is captured here, because EditOnEnter begins editing as
            ' soon as a cell is entered.
            OldValue = GV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString
            CurrentRowIndex = e.RowIndex.ToString
            CurrentColIndex = e.ColumnIndex.ToString
            lblGuideMsg.Text = "rowenter" & Now.Date.Minute & ":" & Now.Date.Second & "     " & OldValue
            lblGuideMsg.Text = "当前行:" & CurrentRowIndex & "列:" & CurrentColIndex & " 值:" & OldValue
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    Private Sub GV_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.CellValidated, GV.CellEndEdit
        ' Handles both CellValidated and CellEndEdit. Because UpdateSalaryData clears IsChanged,
        ' the second event does not send the same edit again. The check uses the stored row and
        ' column, not e.
        If IsChanged AndAlso GV.Rows(CurrentRowIndex).Cells(CurrentColIndex).Value.ToString <> OldValue Then
            UpdateSalaryData()
        End If
    End Sub

    Private Sub GV_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles GV.CellFormatting
        Dim RowCount As Integer = GV.Rows.Count - 1
        Dim ColCount As Integer = GV.Columns.Count - 1
        Dim DotLen As Integer = pub_DotLen
        Dim valstr As String
        Try
            valstr = e.Value & ""
            ' Numeric zeros are shown blank except in the current cell, so the user sees 0 while
            ' editing. Other numbers are rounded to pub_DotLen decimals, e.g. 3.14159 with DotLen
            ' 2 shows 3.14. Formatting errors leave the value as it is.
            If IsNumeric(valstr) = True Then
                If Val(valstr) = 0 AndAlso GV.CurrentCellAddress <> New Point(e.ColumnIndex, e.RowIndex) Then
                    e.Value = ""
                Else
                    e.Value = Math.Round(e.Value, DotLen)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub UpdateSalaryData()

        Try
            ' Column 0 is the hidden seqid that identifies the salary row to the update service.
            CurrentSeqId = GV.Rows(CurrentRowIndex).Cells(0).Value.ToString
            ' Strips the "A." prefix, e.g. "A.workday" gives "workday".
            Dim fieldstr As String = Mid(FieldArr(CurrentColIndex), 3, Len(FieldArr(CurrentColIndex)))
            Dim valuestr As String = GV.Rows(CurrentRowIndex).Cells(CurrentColIndex).Value.ToString & ""
            ' Only the remark columns are quoted, with single quotes doubled; other values are
            ' sent as bare numbers.
            If UCase(fieldstr) = "SALREMK" Or UCase(fieldstr) = "SALREMK2" Then
                valuestr = "'" & Replace(valuestr, "'", "''") & "'"
            End If
            ' Quoting happens first, so a numeric-looking remark such as "12" becomes "'12'" and
            ' is not rounded.
            If IsNumeric(valuestr) Then
                Dim DotLen As Integer = pub_DotLen
                valuestr = Math.Round(Val(valuestr), DotLen)
            End If
            ' An emptied numeric cell is sent as 0, not as an empty value.
            If Len(valuestr) = 0 AndAlso (UCase(fieldstr) <> "SALREMK" And UCase(fieldstr) <> "SALREMK2") Then
                valuestr = 0
            End If
            Dim RtnStr As String = ""
            Dim TBName As String = "salary"
            Dim IDName As String = "seqid"

            Dim ds As New DataSet
            Dim dt As DataTable
            Dim dc As DataColumn
            ' The service takes a one-row table "common" holding the id column, the id value, the
            ' field name and the new value.
            dt = ds.Tables.Add("common")
            dc = New DataColumn("idname", GetType(String))
            dt.Columns.Add(dc)
            dc = New DataColumn("idvalue", GetType(String))
            dt.Columns.Add(dc)
            dc = New DataColumn("fieldname", GetType(String))
            dt.Columns.Add(dc)
            dc = New DataColumn("fieldvalue", GetType(String))
            dt.Columns.Add(dc)
            Dim dr As DataRow = dt.NewRow
            dr(0) = IDName
            dr(1) = CurrentSeqId
            dr(2) = fieldstr
            dr(3) = valuestr
            dt.Rows.Add(dr)

            '通过反射运行接口程序
            Dim args() As Object
            Dim dlgdll As String = pub_DllPath & "updateservice.dll"
            ' The assembly is loaded from pub_DllPath on every update, and the type is looked up
            ' by the bare name "UpdateData".
            Dim asm As Assembly = Assembly.LoadFrom(dlgdll)
            Dim t As Type = asm.GetType("UpdateData")
            Dim dlg As Object = Activator.CreateInstance(t)
            Dim m As MethodInfo = t.GetMethod("UpdateGridValueById")
            args = New Object() {pub_UserName, pub_Password, TBName, ds}
            RtnStr = m.Invoke(dlg, args)
            ' Any reply starting with "OK" counts as success; otherwise the old value is written
            ' back.
            If Mid(RtnStr, 1, 2) <> "OK" Then
                MsgBox(RtnStr, MsgBoxStyle.Information, "信息提示")
                GV.Rows(CurrentRowIndex).Cells(CurrentColIndex).Value = OldValue
            End If
            ' Cleared after the write-back, because that write-back raises CellValueChanged, which
            ' sets IsChanged again.
            IsChanged = False
            OldValue = ""

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    '更改工资记录的所属部门
    Private Sub SwitchDept(ByVal mSeqId As String, ByVal mDeptCode As String)
        Dim args() As Object
        Dim asm As Assembly
        Dim t As Type, dlg As Object, m As MethodInfo
        Dim FieldName As String, FieldValue As String
        Dim ds As DataSet, dt As DataTable, dc As DataColumn, dr As DataRow
        Dim IDName As String, TBName As String
        Dim RtnStr As String = ""
        Try
            ' Uses the same one-row packet and service as UpdateSalaryData, writing the quoted
            ' department code into the salary row's deptcode. The row then falls under a different
            ' A.deptcode prefix in GetWhereStr.
            FieldName = "deptcode"
            FieldValue = "'" & mDeptCode & "'"
            RtnStr = ""
            TBName = "salary"
            IDName = "seqid"
            ds = New DataSet
            dt = ds.Tables.Add("common")
            dc = New DataColumn("idname", GetType(String))
            dt.Columns.Add(dc)
            dc = New DataColumn("idvalue", GetType(String))
            dt.Columns.Add(dc)
            dc = New DataColumn("fieldname", GetType(String))
            dt.Columns.Add(dc)
            dc = New DataColumn("fieldvalue", GetType(String))
            dt.Columns.Add(dc)
            dr = dt.NewRow
            dr(0) = IDName
            dr(1) = mSeqId
            dr(2) = FieldName
            dr(3) = FieldValue
            dt.Rows.Add(dr)

            '通过反射运行接口程序
            asm = Assembly.LoadFrom(pub_DllPath & "updateservice.dll")
            t = asm.GetType("UpdateData")
            dlg = Activator.CreateInstance(t)
            m = t.GetMethod("UpdateGridValueById")
            args = New Object() {pub_UserName, pub_Password, TBName, ds}
            RtnStr = m.Invoke(dlg, args)
            If Mid(RtnStr, 1, 2) <> "OK" Then
                MsgBox(RtnStr, MsgBoxStyle.Information, "信息提示")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    '更改员工的在职/离职状态
    Private Sub SwitchRetire(ByVal mSeqId As String, ByVal mRetire As Integer)
        Dim args() As Object
        Dim asm As Assembly
        Dim t As Type, dlg As Object, m As MethodInfo
        Dim FieldName As String, FieldValue As String
        Dim ds As DataSet, dt As DataTable, dc As DataColumn, dr As DataRow
        Dim IDName As String, TBName As String
        Dim RtnStr As String = ""
        Try
            ' Same packet and service as SwitchDept, but the retire flag is sent unquoted as an
            ' integer.
            FieldName = "retire"
            FieldValue = mRetire
            RtnStr = ""
            TBName = "salary"
            IDName = "seqid"
            ds = New DataSet
            dt = ds.Tables.Add("common")
            dc = New DataColumn("idname", GetType(String))
            dt.Columns.Add(dc)
            dc = New DataColumn("idvalue", GetType(String))
            dt.Columns.Add(dc)
            dc = New DataColumn("fieldname", GetType(String))
            dt.Columns.Add(dc)
            dc = New DataColumn("fieldvalue", GetType(String))
            dt.Columns.Add(dc)
            dr = dt.NewRow
            dr(0) = IDName
            dr(1) = mSeqId
            dr(2) = FieldName
            dr(3) = FieldValue
            dt.Rows.Add(dr)

            '通过反射运行接口程序
            asm = Assembly.LoadFrom(pub_DllPath & "updateservice.dll")
            t = asm.GetType("UpdateData")
            dlg = Activator.CreateInstance(t)
            m = t.GetMethod("UpdateGridValueById")
            args = New Object() {pub_UserName, pub_Password, TBName, ds}
            RtnStr = m.Invoke(dlg, args)
            If Mid(RtnStr, 1, 2) <> "OK" Then
                MsgBox(RtnStr, MsgBoxStyle.Information, "信息提示")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub menu_deptchg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu_deptchg.Click
        ChangeDept()
    End Sub
    Private Sub s_menu_changedept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_changedept.Click
        ChangeDept()
    End Sub
    Private Sub ChangeDept()

        Try
            ' Acts on the row of the last entered or changed cell. pub_tmpId passes the seqid into
            ' frmDeptSwitch and brings the chosen department code back, with empty meaning cancel.
            CurrentSeqId = GV.Rows(CurrentRowIndex).Cells(0).Value.ToString
            pub_tmpId = CurrentSeqId
            frmDeptSwitch.ShowDialog()
            If Len(pub_tmpId) > 0 Then
                SwitchDept(CurrentSeqId, pub_tmpId)
                GetSalaryList()
            End If
            ' Cleared so the shared value does not leak into the next dialog that reads it.
            pub_tmpId = ""
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, "信息提示")
        End Try
    End Sub

    Private Sub menu_retirechg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu_retirechg.Click
        SwitchRetire()
    End Sub
    Private Sub s_menu_switchRetire_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_switchRetire.Click
        SwitchRetire()
    End Sub
    Private Sub SwitchRetire()

        Try
            ' Same handoff as ChangeDept; the value returned by frmRetireSwitch must convert with
            ' CInt to the new retire flag.
            CurrentSeqId = GV.Rows(CurrentRowIndex).Cells(0).Value.ToString
            pub_tmpId = CurrentSeqId
            frmRetireSwitch.ShowDialog()
            If Len(pub_tmpId) > 0 Then
                SwitchRetire(CurrentSeqId, CInt(pub_tmpId))
                GetSalaryList()
            End If
            pub_tmpId = ""
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, "信息提示")
        End Try
    End Sub

    Private Sub menu_deleterec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu_deleterec.Click
        DeleteSalary()
    End Sub
    Private Sub s_menu_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_Delete.Click
        DeleteSalary()
    End Sub
    Private Sub DeleteSalary()
        Try
            ' Deletes the salary row of the last entered or changed cell after a Yes/No prompt.
            CurrentSeqId = GV.Rows(CurrentRowIndex).Cells(0).Value.ToString
            If Len(CurrentSeqId) > 0 Then
                If MsgBox("确定删除员工当月工资吗?", MsgBoxStyle.YesNo, "信息提示") = MsgBoxResult.No Then
                    Exit Sub
                End If
                Dim args() As Object
                Dim asm As Assembly
                Dim t As Type, dlg As Object, m As MethodInfo
                Dim RtnStr As String, TBName As String = "salary"
                ' Uses a separate deleteservice.dll with DeleteRecords, given the table name and
                ' the single seqid.
                asm = Assembly.LoadFrom(pub_DllPath & "deleteservice.dll")
                t = asm.GetType("DeleteData")
                dlg = Activator.CreateInstance(t)
                m = t.GetMethod("DeleteRecords")
                args = New Object() {pub_UserName, pub_Password, TBName, CurrentSeqId}
                RtnStr = m.Invoke(dlg, args)
                ' Only an exact "OK" reloads the list; any other reply is shown as text.
                If RtnStr = "OK" Then
                    MsgBox("记录已删除", MsgBoxStyle.Information, "信息提示")
                    GetSalaryList()
                Else
                    MsgBox(RtnStr, MsgBoxStyle.Information, "信息提示")
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    Private Sub menu_approve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu_approve.Click
        frmSalaryApprove.Show()
    End Sub
    Private Sub s_menu_approve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_approve.Click
        frmSalaryApprove.Show()
    End Sub

    Private Sub menu_ExportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu_exportExcel.Click
        ExportSalary()
    End Sub
    Private Sub s_menu_export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_export.Click
        ExportSalary()
    End Sub

    Private Sub ExportSalary()
        ' The export uses the current view, so some view name must be present.
        If Len(txtCustView.Text) = 0 Then
            MsgBox("请选择要导出的模板格式！")
            Exit Sub
        End If
        pub_tmpValue = ""

        ' frmAskSavePath returns the chosen file path in pub_tmpValue; empty means the user
        ' cancelled.
        frmAskSavePath.ShowDialog()
        If Len(pub_tmpValue) > 0 Then
            Dim CS As New clsCommon
            ' Uses its own slot, separate from the load slot, so an export and a reload can run at
            ' the same time.
            ExportThreadId = CS.ReleaseThreadLine(ExportThreadId)
            Dim NewThreadId As String = CS.GetEmptyThreadLine()
            If Len(NewThreadId) = 0 Then
                MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
                Exit Sub
            End If
            CS = Nothing
            Dim filename As String = pub_tmpValue
            Dim OrderKey As String = "A.deptcode,A.workno"
            ' Tables, filter, order and select list match the grid load, so the file has the same
            ' rows and columns as the current view.
            Dim WhereStr As String = GetWhereStr()

            Try
                Dim ED As New clsExportDataThread
                ED.m_tbNameStr = "salary as A,employee as B,dept as C"
                ED.m_whereStr = WhereStr
                ED.m_SQLStr = ViewSQLStr
                ED.m_orderKey = OrderKey
                ED.m_filename = filename
                ED.m_ThreadId = NewThreadId
                ED.m_ExportDs = New DataSet
                Dim thExportData As New Threading.Thread(AddressOf ED.ExportDsToExcel)
                ExportThreadId = NewThreadId
                AddHandler ED.ProcessComplete_ExportData, AddressOf ProcessComplete
                thExportData.Start()
                Timer1.Enabled = True
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
            End Try
        End If

    End Sub

    Private Sub ProcessComplete(ByVal ErrStr As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        ' Shows the reply for every outcome, including success.
        MsgBox(ErrStr.ToString)
    End Sub

    Private Sub menu_dilday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu_dilday.Click

    End Sub

    Private Sub menu_baseSalary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu_baseSalary.Click
        frmBasicSalaryEdit.Show()
    End Sub

    Private Sub menu_countsal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu_countsal.Click
        frmSalaryCount.Show()
    End Sub

    Private Sub menu_report_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu_report.Click
        frmSalaryRpt.Show()
    End Sub

    Private Sub s_menu_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_print.Click
        frmSalaryRpt.Show()
    End Sub
    Private Sub menu_reportc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu_reportc.Click
        frmSalaryRptC.Show()
    End Sub

    Private Sub s_menu_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_close.Click
        ' Disposing closes the form; it does not wait for pending background jobs.
        Dispose()
    End Sub

    Private Sub txtCustView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustView.GotFocus
        ' The list is filled only once until IsGetCustView is cleared again.
        If Not IsGetCustView Then RefreshUserCustView()
    End Sub

    Private Sub txtCustView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustView.SelectedIndexChanged
        Try
            If Len(txtCustView.Text) > 0 Then
                CustViewName = txtCustView.Text
                ' Reloads only for a different view. The built-in view rebuilds the hard-coded
                ' arrays, and a stored view loads its own; clearing DataSource makes the new
                ' column set bind from scratch. OldCustViewName is updated only after the load
                ' completes.
                If OldCustViewName <> CustViewName Then
                    ReadyChangeColumns = False
                    If CustViewName = dftCustViewName Then
                        GetDefaultView()
                    Else
                        ResetCustView()
                    End If
                    GV.DataSource = Nothing
                    GetSalaryList()
                End If
            Else
                ' An emptied selection falls back to the view in use.
                txtCustView.Text = CustViewName
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub getDefaultCustView(ByVal tableid As String)
        Try
            Dim clsC As New clsCommon
            Dim dftView As String = ""
            ' Asks for the default custom view of tableid; if one exists, it becomes the current
            ' view and the list reloads in its layout.
            dftView = clsC.GetDefaultCustViewName(tableid, False)
            clsC = Nothing
            If Len(dftView) > 0 Then
                txtCustView.Text = dftView
                CustViewName = dftView
                ResetCustView()
                GV.DataSource = Nothing
                GetSalaryList()
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ResetCustView()
        Try
            ' The select list comes from GetCustViewSQLStr, and the array sizes come from
            ' pub_tmpWidthArr, read right after that call.
            IsReset = True
            Dim cs As New clsCommon
            ViewSQLStr = cs.GetCustViewSQLStr(CustViewName, 1)
            Dim MaxArrayIndex As Integer = pub_tmpWidthArr.Length - 1
            ReDim FieldArr(MaxArrayIndex)
            ReDim WidthArr(MaxArrayIndex)
            ReDim AlignArr(MaxArrayIndex)
            Dim i As Integer = 0
            ' The loop starts at index 1, so only index 0 keeps this preset width; the preset
            ' width and alignment for index 1 are overwritten by the stored values.
            WidthArr(0) = 50
            WidthArr(1) = 30
            AlignArr(1) = DataGridViewContentAlignment.MiddleCenter
            For i = 1 To MaxArrayIndex
                FieldArr(i) = pub_tmpFieldArr(i)
                WidthArr(i) = pub_tmpWidthArr(i)
                AlignArr(i) = pub_tmpAlignArr(i)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub picSelCustView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSelCustView.Click
        ' Opens the view editor for table "salary" with id "0", then forces the view list to
        ' refill so new or renamed views appear.
        pub_tmpValue = "salary"
        pub_tmpId = "0"
        frmCustView.ShowDialog()
        IsGetCustView = False
        RefreshUserCustView()
        txtCustView.Focus()
    End Sub

    Private Sub RefreshUserCustView()
        Dim PT As New clsProcessTree
        ' Fills the combo with viewname values of views whose viewtable is 'salary', ordered by
        ' seqid, keeping the current text; the built-in view name is then appended.
        PT.AssignComBomList("custview", "viewname as descn", "viewtable='salary'", "seqid", txtCustView, txtCustView.Text)
        txtCustView.Items.Add(dftCustViewName)
        IsGetCustView = True
        PT = Nothing
    End Sub

    Private Sub ReSetColumnsSequence()
        ' Further column events are ignored until ProcessCompleteGridviewColumns sets the flag
        ' again, so one save runs at a time.
        ReadyChangeColumns = False
        Dim clsViewColumns As New clsProcessGridViewColumns
        clsViewColumns.m_ViewName = txtCustView.Text
        clsViewColumns.m_ViewTable = "salary"
        clsViewColumns.m_GridView = GV
        clsViewColumns.m_UserId = pub_UserName
        clsViewColumns.m_Password = pub_Password
        ' The worker gets the grid itself along with the view name and user credentials, and saves
        ' the current column sequence for this view.
        Dim thViewColumns As New Threading.Thread(AddressOf clsViewColumns.SetColumnsSequence)
        AddHandler clsViewColumns.ProcessComplete_GridviewColumns, AddressOf ProcessCompleteGridviewColumns
        thViewColumns.Start()
    End Sub

    Private Sub ProcessCompleteGridviewColumns(ByVal ErrStr As String)
        If ErrStr <> "OK" Then
            MsgBox(ErrStr)
        End If
        ' Re-enables layout saving whether the save succeeded or not.
        ReadyChangeColumns = True
    End Sub

    Private Sub GetUserRight()
        Dim clsC As New clsCommon
        ' Reads the rights for "basicsalary"; a first character of "0" denies access and disposes
        ' the form, which Load checks before loading.
        RightStr = New clsLoginChecking().ReturnUserRightStr("basicsalary")
        If Len(RightStr) > 0 Then
            If Mid(RightStr, 1, 1) = "0" Then
                MsgBox("无权访问", MsgBoxStyle.Information, "用户权限信息提示")
                Me.Dispose()
            End If
        End If
        clsC = Nothing
        ' Applies the edit, delete and export flags to the menus as soon as the rights are known.
        SetMenuStatus()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Len(DsThreadId) > 0 Then
            picProgress.Visible = True
            ' A finished load is detected when its slot is no longer marked as running; the
            ' DataSet is taken, the slot is reset to an empty DataSet and unlocked, and the id is
            ' cleared before binding, so the slot is not processed twice.
            If ThreadIsBegin(DsThreadId) = False Then ''线程结束后，一定要将ThreadIsBegin置为False
                Dim ds As New DataSet
                ds = ThreadDs(DsThreadId)
                ThreadDs(DsThreadId) = New DataSet
                ThreadIsLock(DsThreadId) = False
                DsThreadId = ""
                SalaryListProcess(ds)
            End If
        End If
        If Len(ExportThreadId) > 0 Then
            picProgress.Visible = True
            ' A finished export only needs its slot unlocked, since ProcessComplete has already
            ' reported the result.
            If ThreadIsBegin(ExportThreadId) = False Then ''线程结束后，一定要将ThreadIsBegin置为False
                ThreadIsLock(ExportThreadId) = False
                ExportThreadId = ""
            End If
        End If
        ' One timer serves both jobs and stops only when neither is pending.
        If Len(DsThreadId) = 0 And Len(ExportThreadId) = 0 Then
            Timer1.Enabled = False
            picProgress.Visible = False
        End If
    End Sub


End Class
