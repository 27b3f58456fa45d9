' Edits one month of attendance rows in a bound grid, filtered by department, employment state and
' a search text, with columns from either a built-in view or a saved custom view. GetDefaultView
' or ResetCustView fill ViewSQLStr and the parallel FieldArr, WidthArr and AlignArr arrays.
' GetCheckInList then starts a worker in a shared thread slot, and Timer1 polls that slot and
' hands the finished DataSet to CheckinListProcess, which binds and lays out the grid. Cell edits,
' department and retire changes and deletions go one row at a time through service libraries
' loaded by reflection, and export runs on its own slot that Timer1 also polls. The Old* fields
' record what was last loaded, so filter controls reload only on real changes.
Imports System.Threading
Imports System.Web
Imports System.Web.Services

Imports System.Reflection
Public Class frmCheckInEdit

    ''' <summary>
    ''' True when the second set of attendance columns, whose names end in 2 (such as A.workday2),
    ''' is shown; GetDefaultView sets it from the radio buttons.
    ''' </summary>
    Dim ShowSample As Boolean = False
    ''' <summary>
    ''' Passed to the tree loader for both the root query and the child node query.
    ''' </summary>
    Dim focusId As String = "dept"
    ''' <summary>
    ''' Compared with a node's tag in TV_AfterSelect_1 before that node's children are reloaded.
    ''' </summary>
    Dim TagCode As String = ""
    ''' <summary>
    ''' The Current values hold the period that GetWhereStr filters on. The Old values hold the
    ''' period last requested, so the year and month handlers reload only when the value really
    ''' differs.
    ''' </summary>
    Dim CurrentYear As Integer = 0
    Dim CurrentMonth As Integer = 0
    Dim OldYear As Integer = 0
    Dim OldMonth As Integer = 0
    ''' <summary>
    ''' Department code prefix filter; empty means all departments. OldDeptCode is updated after
    ''' each load, so AssignDropDownValue skips a reload when the same department is picked again.
    ''' </summary>
    Dim DeptCode As String = ""
    Dim OldDeptCode As String = ""
    Dim DeptName As String = ""
    Dim CurrentWorkNo As String = ""
    Dim OldWorkNo As String = ""
    ''' <summary>
    ''' Text of txtRetire; GetWhereStr adds a retire condition only for the two choices other than
    ''' "所有".
    ''' </summary>
    Dim CurrentRetire As String = ""
    ''' <summary>
    ''' Stays False until RefreshUserCustView fills the view list, so the list is read once and read
    ''' again only after picSelCustView_Click clears the flag.
    ''' </summary>
    Dim IsGetCustView As Boolean = False
    Dim CustViewName As String = ""
    Dim OldCustViewName As String = ""
    ''' <summary>
    ''' View name that selects the built-in column layout of GetDefaultView instead of a saved view.
    ''' </summary>
    Dim dftCustViewName As String = "默认视图"
    ''' <summary>
    ''' Select list of column expressions with display captions, handed to both the load thread and
    ''' the export thread.
    ''' </summary>
    Dim ViewSQLStr As String = ""
    ''' <summary>
    ''' Right flags by character position: GetUserRight reads position 1 and SetMenuStatus reads
    ''' positions 2 to 4.
    ''' </summary>
    Dim RightStr As String = ""
    Dim IsApprove As Boolean = False

    ''' <summary>
    ''' Three parallel arrays indexed like the grid columns. Index i holds the source field, width
    ''' and alignment of column i, and CheckinListProcess applies them by that index.
    ''' </summary>
    Dim AlignArr() As String
    Dim WidthArr() As String
    Dim FieldArr() As String

    ''' <summary>
    ''' True after the arrays change, so the next CheckinListProcess applies widths, alignment and
    ''' read-only columns once and then clears the flag.
    ''' </summary>
    Dim IsReset As Boolean = True
    ''' <summary>
    ''' Stays False through Load's control setup, so handlers fired while the combos and radios are
    ''' filled reach GetCheckInList and return at once.
    ''' </summary>
    Dim IsReady As Boolean = False
    ''' <summary>
    ''' Guards the column reorder and resize handlers. It is False while the form itself binds or
    ''' sizes columns, or while a layout save is running, so only changes made by the user get
    ''' saved.
    ''' </summary>
    Dim ReadyChangeColumns As Boolean = False

    ''' <summary>
    ''' Value of the current cell when it was entered. It is used to detect a real change and to
    ''' restore the cell if the update is refused.
    ''' </summary>
    Dim OldValue As String = ""
    Dim CurrentRowIndex As Integer = 0
    Dim CurrentColIndex As Integer = 0
    Dim CurrentSeqId As String = ""
    ''' <summary>
    ''' Set by CellValueChanged and cleared by UpdateCheckInData; it gates the write in
    ''' GV_CellValidated.
    ''' </summary>
    Dim IsChanged As Boolean = False

    ''' <summary>
    ''' Thread slot ids of the running list load and the running export; empty means none is
    ''' running, and Timer1 stops when both are empty.
    ''' </summary>
    Dim DsThreadId As String = ""
    Dim ExportThreadId As String = ""

    Private Sub frmCheckInEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If pub_isNormal is set, the view is fixed to the normal columns and the choice is
        ' hidden. Otherwise pub_HideNormal forces the second column set and also hides the choice.
        ' With neither, both radios stay visible and normal is selected.
        If pub_isNormal = True Then
            rdNormal.Checked = True
            rdNormal.Visible = False
            rdSample.Visible = False
            ShowSample = False
        Else
            rdNormal.Checked = True
            If pub_HideNormal = True Then
                rdSample.Checked = True
                ShowSample = True
                rdNormal.Visible = False
                rdSample.Visible = False
            End If
        End If

        '获取自定义视图
        Call GetDefaultView()
        ' GetDefaultView runs only after the radios are set, so ShowSample matches the chosen
        ' radio. The default view name then counts as both the current view and the last loaded
        ' one.
        CustViewName = dftCustViewName
        OldCustViewName = dftCustViewName
        txtCustView.Items.Add(CustViewName)
        txtCustView.Text = CustViewName

        Dim i As Integer
        ' These locals shadow the fields of the same name; the fields are assigned from them
        ' further down.
        Dim CurrentYear As Integer
        Dim CurrentMonth As Integer
        Dim iday As Integer = 0

        CurrentYear = Now.Year
        CurrentMonth = Now.Month

        ' Offers four years, from two years back to one year ahead.
        For i = (CurrentYear - 2) To (CurrentYear + 1)
            txtYear.Items.Add(i)
        Next

        For i = 1 To 12
            txtMonth.Items.Add(i)
        Next

        '自动设置查找日期为上月
        CurrentMonth = CurrentMonth - 1
        ' Defaults to the previous month; in month 1 this wraps to month 12 of the previous year.
        If CurrentMonth = 0 Then
            CurrentMonth = 12
            CurrentYear = CurrentYear - 1
        End If

        ' Setting the combo text can raise SelectedIndexChanged, which reaches GetCheckInList
        ' while IsReady is still False and so loads nothing. The fields are therefore set directly
        ' here.
        txtYear.Text = CurrentYear
        txtMonth.Text = CurrentMonth
        Me.CurrentYear = CurrentYear
        OldYear = CurrentYear
        Me.CurrentMonth = CurrentMonth
        OldMonth = CurrentMonth

        txtRetire.Items.Add("所有")
        txtRetire.Items.Add("在职")
        txtRetire.Items.Add("离职")
        txtRetire.Text = "所有"

        ' From here on, filter handlers really load data; the first load starts just below.
        IsReady = True

        '初始化员工信息
        Call GetCheckInList()
        ' The load started above finishes later through Timer1, so SetMenuStatus is applied both
        ' here and again when the rows arrive.
        Call GetUserRight()

    End Sub

    ''' <summary>
    ''' Builds the built-in view: the select list plus the three column arrays for the column set
    ''' chosen by ShowSample. Both sets share the same widths and alignments, and IsReset marks the
    ''' layout for reapplication.
    ''' </summary>
    Private Sub GetDefaultView()

        Try
            ShowSample = False

            If rdSample.Checked = True Then
                ShowSample = True
            End If
            If ShowSample = True Then
                ViewSQLStr = "A.name as  '姓名',A.workno as '工号',A.saltype as '薪类', " + _
                             "A.workday2 as '出勤',A.weekday2 as '星期天', " + _
                             "A.ot152 as '1.5加班',A.ot202 as '2.0加班',A.ot302 as '3.0加班', " + _
                             "A.leave2 as '事假',A.sickleave2 as  '病假',A.wedleave2 as '婚假', " + _
                             "A.mateleave2 as '产假',A.funeral2 as '丧假',A.injuryleave2 as '工伤', " + _
                             "A.recess2 as '放假',A.care2 as '看护',A.rest2 as '补休', " + _
                             "A.annual2 as '年假',A.legal2 as '法定',A.meattime2 as '餐次', " + _
                             "A.nightshift2 as '夜班次数',A.absenteeism2 as '旷工',A.missleave2 as '迟到(分钟)', " + _
                             "A.earleave2 as '早退(分钟)',A.chkremk2 as '备注'"

                ' Index 0 is the row key A.seqid, matching the hidden first grid column that
                ' UpdateCheckInData reads as the row id; indices 1 to 25 follow the order of the
                ' select list.
                ReDim FieldArr(25)
                FieldArr(0) = "A.seqid"
                FieldArr(1) = "A.name"
                FieldArr(2) = "A.workno"
                FieldArr(3) = "A.saltype"

                FieldArr(4) = "A.workday2"
                FieldArr(5) = "A.weekday2"

                FieldArr(6) = "A.ot152"
                FieldArr(7) = "A.ot202"
                FieldArr(8) = "A.ot302"

                FieldArr(9) = "A.leave2"
                FieldArr(10) = "A.sickleave2"
                FieldArr(11) = "A.wedleave2"
                FieldArr(12) = "A.mateleave2"
                FieldArr(13) = "A.funeral2"
                FieldArr(14) = "A.injuryleave2"
                FieldArr(15) = "A.recess2"
                FieldArr(16) = "A.care2"
                FieldArr(17) = "A.rest2"

                FieldArr(18) = "A.annual2"
                FieldArr(19) = "A.legal2"
                FieldArr(20) = "A.meattime2"
                FieldArr(21) = "A.nightshift2"
                FieldArr(22) = "A.absenteeism2"
                FieldArr(23) = "A.missleave2"
                FieldArr(24) = "A.earleave2"
                FieldArr(25) = "A.chkremk2"
            Else
                ViewSQLStr = "A.name as  '姓名',A.workno as '工号',A.saltype as '薪类', " + _
                             "A.workday as '出勤',A.weekday as '星期天', " + _
                             "A.ot15 as '1.5加班',A.ot20 as '2.0加班',A.ot30 as '3.0加班', " + _
                             "A.leave as '事假',A.sickleave as  '病假',A.wedleave as '婚假', " + _
                             "A.mateleave as '产假',A.funeral as '丧假',A.injuryleave as '工伤', " + _
                             "A.recess as '放假',A.care as '看护',A.rest as '补休', " + _
                             "A.annual as '年假',A.legal as '法定',A.meattime as '餐次', " + _
                             "A.nightshift as '夜班次数',A.absenteeism as '旷工',A.missleave as '迟到(分钟)', " + _
                             "A.earleave as '早退(分钟)',A.chkremk as '备注'"
                ReDim FieldArr(25)
                FieldArr(0) = "A.seqid"
                FieldArr(1) = "A.name"
                FieldArr(2) = "A.workno"
                FieldArr(3) = "A.saltype"
                FieldArr(4) = "A.workday"
                FieldArr(5) = "A.weekday"

                FieldArr(6) = "A.ot15"
                FieldArr(7) = "A.ot20"
                FieldArr(8) = "A.ot30"

                FieldArr(9) = "A.leave"
                FieldArr(10) = "A.sickleave"
                FieldArr(11) = "A.wedleave"
                FieldArr(12) = "A.mateleave"
                FieldArr(13) = "A.funeral"
                FieldArr(14) = "A.injuryleave"
                FieldArr(15) = "A.recess"
                FieldArr(16) = "A.care"
                FieldArr(17) = "A.rest"

                FieldArr(18) = "A.annual"
                FieldArr(19) = "A.legal"
                FieldArr(20) = "A.meattime"
                FieldArr(21) = "A.nightshift"
                FieldArr(22) = "A.absenteeism"
                FieldArr(23) = "A.missleave"
                FieldArr(24) = "A.earleave"
                FieldArr(25) = "A.chkremk"
            End If

            ' The enum values are kept as text in a String array and are converted back when
            ' CheckinListProcess assigns them to a column style.
            ReDim AlignArr(25)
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
            AlignArr(17) = DataGridViewContentAlignment.MiddleRight
            AlignArr(18) = DataGridViewContentAlignment.MiddleRight
            AlignArr(19) = DataGridViewContentAlignment.MiddleRight
            AlignArr(20) = DataGridViewContentAlignment.MiddleRight
            AlignArr(21) = DataGridViewContentAlignment.MiddleRight
            AlignArr(22) = DataGridViewContentAlignment.MiddleRight
            AlignArr(23) = DataGridViewContentAlignment.MiddleRight
            AlignArr(24) = DataGridViewContentAlignment.MiddleRight
            AlignArr(25) = DataGridViewContentAlignment.MiddleRight

            ReDim WidthArr(25)
            ' Width of the hidden key column.
            WidthArr(0) = 5
            WidthArr(1) = 58
            WidthArr(2) = 60
            WidthArr(3) = 55
            WidthArr(4) = 60
            WidthArr(5) = 70
            WidthArr(6) = 75
            WidthArr(7) = 75
            WidthArr(8) = 75
            WidthArr(9) = 65
            WidthArr(10) = 60
            WidthArr(11) = 60
            WidthArr(12) = 60
            WidthArr(13) = 60
            WidthArr(14) = 60
            WidthArr(15) = 60
            WidthArr(16) = 60
            WidthArr(17) = 60
            WidthArr(18) = 60
            WidthArr(19) = 60
            WidthArr(20) = 60
            WidthArr(21) = 60
            WidthArr(22) = 60
            WidthArr(23) = 60
            WidthArr(24) = 60
            WidthArr(25) = 60

            IsReset = True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Places the tree panel under the department box and reloads the tree each time the box opens.
    ''' </summary>
    Private Sub txtDept_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDept.DropDown
        '调整treeview在comboBox中的显示位置
        Dim mtv As New clsProcessTree
        Call mtv.DealTVPositions(tvPanel, 296, 48, 180, 300)
        Call GetTreeViewList()
    End Sub

    Private Sub GetTreeViewList()
        '提取treeview数据
        tv.Nodes.Clear()

        Dim nodestr As String
        Dim mtv As New clsProcessTree

        nodestr = "code,dept as descn"
        ' Loads the root nodes from the code and dept columns, ordered by seq; lblOk_Click later
        ' reads a node's Tag as its department code.
        mtv.ReturnTreeViewNodeList(tv, focusId, nodestr, "", "", "seq")
        tvPanel.Focus()
    End Sub

    Private Sub TV_AfterSelect_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tv.AfterSelect
        Dim nodestr As String = ""
        Dim mtv As New clsProcessTree
        Dim tagStr As String = ""

        Try
            ' A node without a Tag throws here, and the error is shown instead.
            tagStr = e.Node.Tag.ToString
            If TagCode <> tagStr Then
                nodestr = "code,dept as descn"
                ' The node's children are cleared before the leaf query, so selecting the same
                ' node again does not add its children twice.
                tv.SelectedNode.Nodes.Clear()
                mtv.ReturnTreeViewLeafNodeList(tv, focusId, nodestr, tagStr, "", "", "seq")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    Private Sub lblOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOk.Click
        Dim Code As String = ""
        Dim Name As String = ""

        Try
            ' With no node selected this throws and the message box shows the error; the panel
            ' then stays open.
            Code = tv.SelectedNode.Tag
            Name = tv.SelectedNode.Text
            tvPanel.Visible = False
            Call AssignDropDownValue(Code, Name)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click
        tvPanel.Visible = False
    End Sub
    ''' <summary>
    ''' Reloads only when the chosen code differs from the department of the last load.
    ''' </summary>
    Private Sub AssignDropDownValue(ByVal Code As String, ByVal Name As String)
        txtDept.Text = Name
        DeptCode = Code
        DeptName = Name

        If DeptCode <> OldDeptCode Then
            Call GetCheckInList()
        End If
    End Sub

    Private Sub txtDept_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDept.Validated
        ' Undoes free typing in the box, keeping its text tied to DeptCode.
        txtDept.Text = DeptName
    End Sub

    Private Sub txtYear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtYear.SelectedIndexChanged
        ' The combo text is converted to Integer, and the list reloads only when it differs from
        ' the last requested year.
        CurrentYear = txtYear.Text
        If CurrentYear <> OldYear Then
            Call GetCheckInList()
            OldYear = CurrentYear
        End If
    End Sub

    Private Sub txtYear_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtYear.Validated
        ' An emptied box falls back to the current year before the same comparison the selection
        ' handler makes.
        If Len(txtYear.Text) = 0 Then
            txtYear.Text = CurrentYear
        End If
        CurrentYear = txtYear.Text
        If CurrentYear <> OldYear Then
            Call GetCheckInList()
            OldYear = CurrentYear
        End If
    End Sub

    Private Sub txtMonth_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMonth.SelectedIndexChanged
        CurrentMonth = txtMonth.Text
        If CurrentMonth <> OldMonth Then
            Call GetCheckInList()
            OldMonth = CurrentMonth
        End If
    End Sub

    Private Sub txtMonth_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMonth.Validated
        If Len(txtMonth.Text) = 0 Then
            txtMonth.Text = CurrentMonth
        End If
        CurrentMonth = txtMonth.Text
        If CurrentMonth <> OldMonth Then
            Call GetCheckInList()
            OldMonth = CurrentMonth
        End If
    End Sub

    ''' <summary>
    ''' The retire filter reloads on every selection, with no comparison to the previous value.
    ''' </summary>
    Private Sub txtRetire_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRetire.SelectedIndexChanged
        CurrentRetire = txtRetire.Text
        Call GetCheckInList()
    End Sub

    Private Sub txtRetire_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRetire.Validated
        If Len(txtRetire.Text) = 0 Then
            txtRetire.Text = CurrentRetire
        End If
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Call GetCheckInList()
    End Sub

    ''' <summary>
    ''' The view is rebuilt before reloading because GetCheckInList reads ViewSQLStr and
    ''' CheckinListProcess reads the column arrays. GetDefaultView also sets IsReset, so the layout
    ''' is reapplied.
    ''' </summary>
    Private Sub rdNormal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdNormal.CheckedChanged
        Call GetDefaultView()
        Call GetCheckInList()

    End Sub

    Private Sub rdSample_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdSample.CheckedChanged
        Call GetDefaultView()
        Call GetCheckInList()
    End Sub

    ''' <summary>
    ''' Starts an asynchronous load. It claims a free shared thread slot, hands the table list, the
    ''' join and filter text, the order and the select list to a worker, and returns; Timer1 later
    ''' collects the result for CheckinListProcess.
    ''' </summary>
    Private Sub GetCheckInList()
        ReadyChangeColumns = False
        ' Events raised during Load's setup arrive here before IsReady is set.
        If IsReady = False Then Exit Sub

        Dim ds As DataSet
        Dim DsIdname As String = ""
        Dim DsTableNameStr As String = ""
        Dim whereStr As String = ""
        Dim orderKey As String = ""

        Dim idname As String = ""
        Dim tbNameStr As String = ""
        Dim ThreadId As String = ""
        Dim wc As New clsCommon

        ' DsThreadId is given the newly claimed slot id only once the worker is configured,
        ' further down.
        DsThreadId = ""
        '释放线程
        DsThreadId = wc.ReleaseThreadLine(DsThreadId)
        '提取空闲线程
        ThreadId = wc.GetEmptyThreadLine

        ' An empty id means every slot is busy; nothing is loaded and the current grid stays as it
        ' is.
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If

        wc = Nothing

        ' A is the attendance table; GetWhereStr supplies the join conditions to employee and
        ' dept.
        tbNameStr = "salary as A,employee as B,dept as C"

        idname = "A.seqid"
        orderKey = "A.deptcode,A.workno"
        whereStr = Me.GetWhereStr

        ds = New DataSet
        Try
            Dim ThreadWork As New clsCommonDataSet
            ThreadWork.m_tbNameStr = tbNameStr
            ThreadWork.m_IDName = idname
            ThreadWork.m_whereStr = whereStr
            ThreadWork.m_orderKey = orderKey
            ThreadWork.m_SQLStr = ViewSQLStr
            ThreadWork.m_ThreadId = ThreadId
            ' Set before the thread starts, so Timer1 watches this slot from its first tick.
            DsThreadId = ThreadId

            Dim t As New Thread(AddressOf ThreadWork.ProcessGetSQLDatasetWithIDname)
            ' The completion handler is attached before Start, so a fast worker cannot finish
            ' before anything listens.
            AddHandler ThreadWork.ProcessComplete_GetSQLDataSetWithIDName, AddressOf Me.ProcessCompleteGetDataset
            t.Start()
            ' Timer1 polls the slot, and the progress picture stays visible until both slots are
            ' idle.
            Timer1.Enabled = True
            picProgress.Visible = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try

    End Sub

    ''' <summary>
    ''' Marks the slot finished so Timer1_Tick takes its DataSet; any code other than "OK" is shown
    ''' as a message.
    ''' </summary>
    Private Sub ProcessCompleteGetDataset(ByVal Code As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        If Code.ToString <> "OK" Then
            MsgBox(Code.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Binds the loaded table, applies any pending column layout and shows the row count, then
    ''' decides whether the grid may be edited.
    ''' </summary>
    Private Sub CheckinListProcess(ByVal Ds As DataSet)
        Dim i As Integer
        Dim j As Integer
        Dim m As Object
        Dim c As clsCommon
        Dim yearStr As String
        Dim monthStr As String

        Try
            If Ds.Tables.Count > 0 Then
                ' Column 0 is the row key: it is hidden and read-only, while the later columns
                ' follow the arrays.
                GV.DataSource = Ds.Tables(0)
                GV.Columns(0).ReadOnly = True
                GV.Columns(0).Visible = False

                ' The loop runs over every array entry, so the bound table needs at least as many
                ' columns as the arrays have entries.
                If IsReset Then
                    j = 0
                    For i = j To AlignArr.Length - 1
                        GV.Columns(i).DefaultCellStyle.Alignment = AlignArr(i)
                        ' After its width is set, a column is forced read-only when its FieldArr
                        ' text, in upper case, is one of the listed key fields such as A.WORKNO or
                        ' A.NAME. Built-in and saved views are matched the same way.
                        GV.Columns(i).Width = WidthArr(i)
                        '预定义只读字段
                        If UCase(FieldArr(i)) = "A.DEPT" Or _
                            UCase(FieldArr(i)) = "C.DEPT" Or _
                            UCase(FieldArr(i)) = "A.WORKNO" Or _
                            UCase(FieldArr(i)) = "A.NAME" Or _
                            UCase(FieldArr(i)) = "A.SALTYPE" Or _
                            UCase(FieldArr(i)) = "A.MANAGER" Then
                            GV.Columns(i).ReadOnly = True
                        End If
                    Next

                    ' Cleared so that later reloads with the same view keep any widths the user
                    ' has set.
                    IsReset = False

                    GV.RowHeadersWidth = 22
                End If
                lblTotEmpRec.Text = "当前条件范围内共有:" & Ds.Tables(0).Rows.Count & " 个考勤员工"

            Else
                MsgBox("无法返回表")
            End If
            '写入if checkin1=1 then readonly =true
            c = New clsCommon
            ' Val turns non-numeric text into 0, so the approval lookup always receives a number.
            yearStr = CStr(Val(txtYear.Text))
            monthStr = CStr(Val(txtMonth.Text))
            lblApprove.Text = ""
            ' Editing is enabled first. An approved month, meaning an approvesalary row with
            ' checkin=1 for this year and month, then makes the whole grid read-only.
            ' SetMenuStatus may also lock the grid for lack of rights and replace the label.
            GV.ReadOnly = False
            If c.CheckExist("approvesalary", "salyear=" & yearStr & " and salmonth=" & monthStr & " and checkin=1") Then
                GV.ReadOnly = True
                lblApprove.Text = "当月考勤已批核"
            End If
            c = Nothing
            Call SetMenuStatus()
            ReadyChangeColumns = True

        Catch ex As Exception

            MsgBox(ex.ToString)
        End Try
        ' Reached after both success and error: the DataSet is released and the Old values record
        ' what was just loaded, so the filter handlers compare against it.
        Ds.Dispose()
        Ds = Nothing
        OldCustViewName = CustViewName
        OldDeptCode = DeptCode
        OldWorkNo = CurrentWorkNo
        ReadyChangeColumns = True

    End Sub

    ''' <summary>
    ''' Enables all four menu actions, then switches them off by RightStr position: 2 locks editing
    ''' and the department and retire changes, 3 blocks deletion, 4 blocks export. For example,
    ''' "1101" disables only delete, and an empty RightStr leaves everything on.
    ''' </summary>
    Private Sub SetMenuStatus()
        Try
            t_menu_deptchg.Enabled = True
            t_menu_retirechg.Enabled = True
            t_menu_deleterec.Enabled = True
            t_menu_ExportExcel.Enabled = True

            If Len(RightStr) > 0 Then
                If Mid(RightStr, 2, 1) = 0 Then
                    t_menu_deptchg.Enabled = False
                    t_menu_retirechg.Enabled = False
                    GV.ReadOnly = True
                    lblApprove.Text = "你的权限不能编辑记录"
                End If
                If Mid(RightStr, 3, 1) = 0 Then
                    t_menu_deleterec.Enabled = False
                End If
                If Mid(RightStr, 4, 1) = 0 Then
                    t_menu_ExportExcel.Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the filter from the join conditions, the current period, a department code prefix,
    ''' the retire choice and an exact search text; quotes in user text are doubled.
    ''' </summary>
    Public Function GetWhereStr() As String
        Dim whereStr As String
        Dim codeStr As String
        Dim codeLen As Integer
        Dim textStr As String

        whereStr = "A.empid=B.empid and B.deptcode=C.code and "
        whereStr = whereStr & "A.salyear=" & CurrentYear & " and A.salmonth=" & CurrentMonth & ""

        codeStr = DeptCode

        codeLen = Len(DeptCode)
        If Len(DeptCode) > 0 Then
            If Len(whereStr) > 0 Then
                whereStr = whereStr & " and "
            End If
            ' The prefix match takes in sub-departments: DeptCode "0102" gives
            ' left(A.deptcode,4)='0102', which also matches "010203".
            whereStr = whereStr & "left(A.deptcode," & codeLen & ")='" & Replace(DeptCode, "'", "''") & "'"
        End If
        If CurrentRetire = "在职" Then
            If Len(whereStr) > 0 Then
                whereStr = whereStr & " and "
            End If
            whereStr = whereStr & "A.retire=0"
        End If
        If CurrentRetire = "离职" Then
            If Len(whereStr) > 0 Then
                whereStr = whereStr & " and "
            End If
            whereStr = whereStr & "A.retire=1"
        End If

        ' The search text must equal one of four columns exactly; for example, O'Neil becomes
        ' 'O''Neil' in the SQL.
        textStr = Replace(txtFind.Text, "'", "''")
        If Len(textStr) > 0 Then
            If Len(whereStr) > 0 Then
                whereStr = whereStr & " and "
            End If
            whereStr = whereStr & "(A.workno='" & textStr & "' or A.name='" & textStr & "' or A.bankno='" & textStr & "' or A.cardno='" & textStr & "')"
        End If
        Return whereStr
    End Function

    ''' <summary>
    ''' A user reorder or resize is saved to the custom view only while ReadyChangeColumns is True.
    ''' </summary>
    Private Sub GV_ColumnDisplayIndexChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles GV.ColumnDisplayIndexChanged
        If ReadyChangeColumns = True Then
            Call ReSetColumnsSequence()
        End If
    End Sub

    Private Sub GV_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles GV.ColumnWidthChanged
        If ReadyChangeColumns = True Then
            Call ReSetColumnsSequence()
        End If
    End Sub

    ''' <summary>
    ''' Records the edited position for UpdateCheckInData and sets the pending-edit flag.
    ''' </summary>
    Private Sub GV_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.CellValueChanged
        CurrentRowIndex = e.RowIndex.ToString
        CurrentColIndex = e.ColumnIndex.ToString
        IsChanged = True
        lblGuideMsg.Text = "行:" & CurrentRowIndex & "列:" & CurrentColIndex & " 值:" & OldValue & " 正被修改成:" & _
             GV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString()
    End Sub

    ''' <summary>
    ''' Captures the value before editing; a cell whose value is Nothing throws on ToString, and the
    ''' error is shown.
    ''' </summary>
    Private Sub GV_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.CellEnter
        Try
            OldValue = GV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString()
            CurrentRowIndex = e.RowIndex.ToString
            CurrentColIndex = e.ColumnIndex.ToString
            lblGuideMsg.Text = "rowenter" & Now.Date.Minute & ":" & Now.Date.Second & "     " & OldValue
            lblGuideMsg.Text = "当前行:" & CurrentRowIndex & "列:" & CurrentColIndex & " 值:" & OldValue
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' An edit is committed when the cell is left (validated, or its edit ended: Mono commits the
    ''' value after validating), not on each keystroke. IsChanged, set by CellValueChanged, and a
    ''' value other than OldValue gate it, so merely visiting a cell sends nothing.
    ''' </summary>
    Private Sub GV_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.CellValidated, GV.CellEndEdit
        ' CurrentRowIndex and CurrentColIndex were set by CellEnter or CellValueChanged for the
        ' cell just left.
        If IsChanged = True AndAlso GV.Rows(CurrentRowIndex).Cells(CurrentColIndex).Value.ToString() <> OldValue Then
            Call UpdateCheckInData()
        End If
    End Sub

    ''' <summary>
    ''' Display only: numeric zeros show blank (but in the current cell, whose edit box must parse
    ''' back) and other numbers are rounded to pub_DotLen places, while the bound value is
    ''' untouched. Formatting errors are swallowed, so the raw value is shown.
    ''' </summary>
    Private Sub GV_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles GV.CellFormatting
        Dim rowcount As Integer = GV.Rows.Count - 1
        Dim columncount As Integer = GV.Columns.Count - 1
        Dim SetDot As Integer = pub_DotLen
        Dim valuestr As String

        Try
            valuestr = e.Value & ""

            If IsNumeric(valuestr) = True Then
                If Val(valuestr) = 0 AndAlso GV.CurrentCellAddress <> New Point(e.ColumnIndex, e.RowIndex) Then
                    e.Value = ""
                Else
                    ' For example, with pub_DotLen 2 the value 3.456 displays as 3.46.
                    e.Value = Math.Round(e.Value, SetDot)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sends one field of one row. The key is Cells(0) of the current row, the field name comes
    ''' from FieldArr by column index, and the value is formatted as SQL text before it goes out in
    ''' a one-row DataSet.
    ''' </summary>
    Private Sub UpdateCheckInData()
        Dim i As Integer
        Dim DllName As String
        Dim dllAssem As [Assembly]
        Dim dllInstance As Object
        Dim args() As Object
        Dim mStr As String
        Dim Ds As DataSet
        Dim dt As DataTable
        Dim dr As DataRow
        Dim dc As DataColumn
        Dim idnameStr As String
        Dim fieldnameStr As String
        Dim fieldValueStr As String
        Dim infoStr As String
        Dim dllMethodInfo As System.Reflection.MethodInfo
        Dim dllInstanceResult As Object
        Dim ResultStr As String = ""

        Dim dllType As Type
        Dim TbNameStr As String
        Dim DotLen As Integer

        Try
            CurrentSeqId = GV.Rows(CurrentRowIndex).Cells(0).Value.ToString()
            ' Drops the two-character table prefix: "A.ot15" gives "ot15".
            fieldnameStr = Mid(FieldArr(CurrentColIndex), 3, Len(FieldArr(CurrentColIndex)))
            fieldValueStr = GV.Rows(CurrentRowIndex).Cells(CurrentColIndex).Value.ToString() & ""

            ' Remark columns are checked first, so a remark that looks like a number is still sent
            ' quoted as text.
            If UCase(fieldnameStr) = "CHKREMK" Or UCase(fieldnameStr) = "CHKREMK2" Then
                fieldValueStr = "'" & Replace(fieldValueStr, "'", "''") & "'"
            ElseIf IsNumeric(fieldValueStr) = True Then
                DotLen = pub_DotLen
                fieldValueStr = Math.Round(Val(fieldValueStr), DotLen)
            Else
                fieldValueStr = "'" & Replace(fieldValueStr, "'", "''") & "'"
            End If

            infoStr = ""
            TbNameStr = "salary"
            idnameStr = "seqid"

            Ds = New DataSet
            ' The update library receives this table with four columns: key name, key value, field
            ' name and the already formatted field value.
            dt = Ds.Tables.Add("common")

            dc = New DataColumn("idname", GetType(System.String))
            dt.Columns.Add(dc)
            dc = New DataColumn("idvalue", GetType(System.String))
            dt.Columns.Add(dc)
            dc = New DataColumn("fieldname", GetType(System.String))
            dt.Columns.Add(dc)
            dc = New DataColumn("fieldvalue", GetType(System.String))
            dt.Columns.Add(dc)

            dr = dt.NewRow
            dr(0) = idnameStr
            dr(1) = CurrentSeqId
            dr(2) = fieldnameStr
            dr(3) = fieldValueStr
            dt.Rows.Add(dr)

            ' 引用COM型动态链接库的模块 
            DllName = pub_DllPath + "updateservice.dll"
            ' The library is loaded from pub_DllPath and its UpdateData type is created on every
            ' update. The call passes the login, the table name and the DataSet.
            dllAssem = [Assembly].LoadFrom(DllName)
            ' 通过反射获取类型 
            dllType = dllAssem.GetType("UpdateData")
            '创建DLL类实例 
            dllInstance = Activator.CreateInstance(dllType)
            dllMethodInfo = dllType.GetMethod("UpdateGridValueById")
            args = New Object() {pub_UserName, pub_Password, TbNameStr, Ds}
            infoStr = dllMethodInfo.Invoke(dllInstance, args)
            ' Any result not starting with "OK" is shown, and the cell reverts to the value it had
            ' on entry.
            If Mid(infoStr, 1, 2) <> "OK" Then
                MsgBox(infoStr, MsgBoxStyle.Information, "信息提示")
                GV.Rows(CurrentRowIndex).Cells(CurrentColIndex).Value = OldValue
            End If

            ' Cleared after any revert, so the restored value is not treated as a new pending
            ' edit.
            IsChanged = False
            OldValue = ""
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Writes a new deptcode for one row through the same update library and payload shape as
    ''' UpdateCheckInData; the code is quoted as text.
    ''' </summary>
    Private Sub SwitchDept(ByVal mSeqId As String, ByVal mDeptCode As String)
        Dim i As Integer
        Dim DllName As String
        Dim dllAssem As [Assembly]
        Dim dllInstance As Object
        Dim args() As Object
        Dim mStr As String
        Dim Ds As DataSet
        Dim dt As DataTable
        Dim dr As DataRow
        Dim dc As DataColumn
        Dim idnameStr As String
        Dim fieldnameStr As String
        Dim fieldValueStr As String
        Dim infoStr As String
        Dim dllMethodInfo As System.Reflection.MethodInfo
        Dim dllInstanceResult As Object
        Dim ResultStr As String = ""
        Dim dllType As Type
        Dim TbNameStr As String

        Try
            fieldnameStr = "deptcode"
            fieldValueStr = "'" & Replace(mDeptCode, "'", "''") & "'"

            infoStr = ""
            TbNameStr = "salary"
            idnameStr = "seqid"

            Ds = New DataSet
            dt = Ds.Tables.Add("common")

            dc = New DataColumn("idname", GetType(System.String))
            dt.Columns.Add(dc)
            dc = New DataColumn("idvalue", GetType(System.String))
            dt.Columns.Add(dc)
            dc = New DataColumn("fieldname", GetType(System.String))
            dt.Columns.Add(dc)
            dc = New DataColumn("fieldvalue", GetType(System.String))
            dt.Columns.Add(dc)

            dr = dt.NewRow
            dr(0) = idnameStr
            dr(1) = mSeqId
            dr(2) = fieldnameStr
            dr(3) = fieldValueStr
            dt.Rows.Add(dr)

            ' 引用COM型动态链接库的模块 
            DllName = pub_DllPath + "updateservice.dll"
            dllAssem = [Assembly].LoadFrom(DllName)
            ' 通过反射获取类型 
            dllType = dllAssem.GetType("UpdateData")
            '创建DLL类实例 
            dllInstance = Activator.CreateInstance(dllType)
            dllMethodInfo = dllType.GetMethod("UpdateGridValueById")
            args = New Object() {pub_UserName, pub_Password, TbNameStr, Ds}
            infoStr = dllMethodInfo.Invoke(dllInstance, args)
            If Mid(infoStr, 1, 2) <> "OK" Then
                MsgBox(infoStr, MsgBoxStyle.Information, "信息提示")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Writes the retire field for one row through the update library; the integer is sent
    ''' unquoted.
    ''' </summary>
    Private Sub SwitchRetire(ByVal mSeqId As String, ByVal mRetire As Integer)
        Dim i As Integer
        Dim DllName As String
        Dim dllAssem As [Assembly]
        Dim dllInstance As Object
        Dim args() As Object
        Dim mStr As String
        Dim Ds As DataSet
        Dim dt As DataTable
        Dim dr As DataRow
        Dim dc As DataColumn
        Dim idnameStr As String
        Dim fieldnameStr As String
        Dim fieldValueStr As String
        Dim infoStr As String
        Dim dllMethodInfo As System.Reflection.MethodInfo
        Dim dllInstanceResult As Object
        Dim ResultStr As String = ""
        Dim dllType As Type
        Dim TbNameStr As String

        Try
            fieldnameStr = "retire"
            fieldValueStr = mRetire

            infoStr = ""
            TbNameStr = "salary"
            idnameStr = "seqid"

            Ds = New DataSet
            dt = Ds.Tables.Add("common")

            dc = New DataColumn("idname", GetType(System.String))
            dt.Columns.Add(dc)
            dc = New DataColumn("idvalue", GetType(System.String))
            dt.Columns.Add(dc)
            dc = New DataColumn("fieldname", GetType(System.String))
            dt.Columns.Add(dc)
            dc = New DataColumn("fieldvalue", GetType(System.String))
            dt.Columns.Add(dc)

            dr = dt.NewRow
            dr(0) = idnameStr
            dr(1) = mSeqId
            dr(2) = fieldnameStr
            dr(3) = fieldValueStr
            dt.Rows.Add(dr)

            ' 引用COM型动态链接库的模块 
            DllName = pub_DllPath + "updateservice.dll"
            dllAssem = [Assembly].LoadFrom(DllName)
            ' 通过反射获取类型 
            dllType = dllAssem.GetType("UpdateData")
            '创建DLL类实例 
            dllInstance = Activator.CreateInstance(dllType)
            dllMethodInfo = dllType.GetMethod("UpdateGridValueById")
            args = New Object() {pub_UserName, pub_Password, TbNameStr, Ds}
            infoStr = dllMethodInfo.Invoke(dllInstance, args)

            If Mid(infoStr, 1, 2) <> "OK" Then
                MsgBox(infoStr, MsgBoxStyle.Information, "信息提示")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub t_menu_deptchg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_menu_deptchg.Click
        Call ChangeDept()
    End Sub

    Private Sub s_menu_changedept_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles s_menu_changedept.Click
        Call ChangeDept()
    End Sub

    ''' <summary>
    ''' Uses pub_tmpId as a two-way handoff with frmDeptSwitch. It holds the row key going in;
    ''' afterwards a non-empty value is taken as the new department code, and an empty one means
    ''' nothing changes.
    ''' </summary>
    Private Sub ChangeDept()
        Try
            CurrentSeqId = GV.Rows(CurrentRowIndex).Cells(0).Value.ToString()
            pub_tmpId = CurrentSeqId

            frmDeptSwitch.ShowDialog()

            If Len(pub_tmpId) > 0 Then
                Call SwitchDept(CurrentSeqId, pub_tmpId)
                ' Reloads so that the department filter reflects the row's new department.
                Call GetCheckInList()
            End If
            ' Cleared so the next dialog starts from a clean value.
            pub_tmpId = ""
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, "信息提示")
        End Try
    End Sub

    Private Sub t_menu_retirechg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_menu_retirechg.Click
        Call SwitchRetire()
    End Sub

    Private Sub s_menu_switchRetire_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles s_menu_switchRetire.Click
        Call SwitchRetire()
    End Sub

    ''' <summary>
    ''' Same handoff as ChangeDept, here with frmRetireSwitch; the value left in pub_tmpId is
    ''' converted to Integer for the write.
    ''' </summary>
    Private Sub SwitchRetire()
        Try
            CurrentSeqId = GV.Rows(CurrentRowIndex).Cells(0).Value.ToString()
            pub_tmpId = CurrentSeqId

            frmRetireSwitch.ShowDialog()

            If Len(pub_tmpId) > 0 Then
                Call SwitchRetire(CurrentSeqId, pub_tmpId)
                Call GetCheckInList()
            End If
            pub_tmpId = ""
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, "信息提示")
        End Try
    End Sub

    Private Sub t_menu_deleterec_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_menu_deleterec.Click
        DeleteCheckin()
    End Sub

    Private Sub s_menu_Delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles s_menu_Delete.Click
        DeleteCheckin()
    End Sub

    ''' <summary>
    ''' Deletes the attendance row behind the current grid row after a confirmation, through the
    ''' delete library loaded by reflection.
    ''' </summary>
    Private Sub DeleteCheckin()
        CurrentSeqId = GV.Rows(CurrentRowIndex).Cells(0).Value.ToString()

        ' A row without a key value is ignored.
        If Len(CurrentSeqId) <= 0 Then Exit Sub

        Dim infoStr As String
        Dim TbNameStr As String
        Dim DllName As String
        Dim dllAssem As [Assembly]
        Dim dllInstance As Object
        Dim args() As Object
        Dim dllType As Type
        Dim dllMethodInfo As System.Reflection.MethodInfo
        Dim dllInstanceResult As Object
        Dim ResultStr As String = ""

        If MsgBox("确定删除员工当月考勤吗?", MsgBoxStyle.YesNo, "信息提示") = MsgBoxResult.No Then
            Exit Sub
        End If

        Try
            TbNameStr = "salary"
            DllName = pub_DllPath + "deleteservice.dll"
            dllAssem = [Assembly].LoadFrom(DllName)
            dllType = dllAssem.GetType("DeleteData")
            dllInstance = Activator.CreateInstance(dllType)
            dllMethodInfo = dllType.GetMethod("DeleteRecords")
            args = New Object() {pub_UserName, pub_Password, TbNameStr, CurrentSeqId}
            infoStr = dllMethodInfo.Invoke(dllInstance, args)
            ' Success here needs the result to be exactly "OK", whereas the update methods accept
            ' any result that starts with "OK".
            If infoStr = "OK" Then
                MsgBox("记录已删除", MsgBoxStyle.Information, "信息提示")
                Call GetCheckInList()
            Else
                MsgBox(infoStr, MsgBoxStyle.Information, "信息提示")
            End If

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try

    End Sub

    Private Sub t_menu_approve_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_menu_approve.Click
        frmCheckInApprove.Show()
    End Sub

    Private Sub s_menu_approve_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles s_menu_approve.Click
        frmCheckInApprove.Show()
    End Sub

    Private Sub t_menu_ExportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_ExportExcel.Click
        Call ExportCheckIn()
    End Sub

    Private Sub s_menu_export_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles s_menu_export.Click
        Call ExportCheckIn()
    End Sub

    ''' <summary>
    ''' Writes the rows matching the current filters and view to a file chosen in frmAskSavePath,
    ''' using a worker thread in its own slot.
    ''' </summary>
    Private Sub ExportCheckIn()
        Dim c As New clsCommon
        Dim filenames As String
        Dim tbNameStr As String
        Dim idName As String
        Dim whereStr As String

        Dim ThreadId As String = ""
        Dim orderKey As String = ""

        Dim SQLstr As String

        ' A view name is required because the export uses the current view's select list.
        If Len(txtCustView.Text) = 0 Then
            MsgBox("请选择要导出的模板格式！")
            Exit Sub
        End If

        ' After frmAskSavePath closes, a non-empty pub_tmpValue is used as the target file name,
        ' and an empty one cancels the export.
        pub_tmpValue = ""

        frmAskSavePath.ShowDialog()

        If Len(pub_tmpValue) > 0 Then
            ExportThreadId = ""
            '释放线程
            ExportThreadId = c.ReleaseThreadLine(ExportThreadId)
            '提取空闲线程
            ThreadId = c.GetEmptyThreadLine

            If Len(ThreadId) = 0 Then
                MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
                Exit Sub
            End If

            filenames = pub_tmpValue
            orderKey = "A.deptcode,A.workno"
            ' Uses the same table list, filter and order as the grid, so the file holds the same
            ' rows.
            whereStr = Me.GetWhereStr

            Try
                Dim ThreadWork As New clsExportDataThread
                ThreadWork.m_tbNameStr = "salary as A,employee as B,dept as C"
                ThreadWork.m_whereStr = whereStr
                ThreadWork.m_SQLStr = ViewSQLStr
                ThreadWork.m_orderKey = orderKey
                ThreadWork.m_filename = filenames
                ThreadWork.m_ThreadId = ThreadId
                ThreadWork.m_ExportDs = New DataSet
                Dim t As New Thread(AddressOf ThreadWork.ExportDsToExcel)
                ExportThreadId = ThreadId
                ' Attached before Start, as in GetCheckInList.
                AddHandler ThreadWork.ProcessComplete_ExportData, AddressOf Me.ProcessComplete
                t.Start()
                Timer1.Enabled = True
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
            End Try
        End If

        c = Nothing
    End Sub

    ''' <summary>
    ''' Export completion: frees the slot for Timer1 and shows the returned message, including "OK".
    ''' </summary>
    Private Sub ProcessComplete(ByVal Code As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        MsgBox(Code.ToString)
    End Sub

    Private Sub t_menu_dilday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_dilday.Click
    End Sub

    Private Sub t_menu_holiday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_holiday.Click
    End Sub

    Private Sub t_menu_report_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_report.Click
        frmCheckinRpt.Show()
    End Sub

    Private Sub s_menu_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_print.Click
        frmCheckinRpt.Show()
    End Sub

    Private Sub s_menu_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_close.Click
        ' Dispose closes this form.
        Dispose()
    End Sub

    ''' <summary>
    ''' Fills the view list on first focus only; picSelCustView_Click resets the flag after the
    ''' views may have changed.
    ''' </summary>
    Private Sub txtCustView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustView.GotFocus
        If IsGetCustView = False Then
            Call RefreshUserCustView()
        End If
    End Sub

    ''' <summary>
    ''' Choosing another view rebuilds the arrays and reloads; an emptied box goes back to the
    ''' current view name.
    ''' </summary>
    Private Sub txtCustView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustView.SelectedIndexChanged
        Try
            If Len(txtCustView.Text) > 0 Then
                CustViewName = txtCustView.Text
                If OldCustViewName <> CustViewName Then
                    ' Column saves are paused so that rebuilding the grid does not save the new
                    ' view's layout over itself.
                    ReadyChangeColumns = False
                    If CustViewName = dftCustViewName Then
                        GetDefaultView()
                    Else
                        Call ResetCustView()
                    End If
                    ' Dropping the old binding removes the previous view's columns before the new
                    ' column set arrives.
                    GV.DataSource = Nothing
                    Call GetCheckInList()
                End If
            Else
                txtCustView.Text = CustViewName
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Looks up a default view name for the given table id and, if one exists, makes it current and
    ''' reloads, just as a manual selection would.
    ''' </summary>
    Private Sub getDefaultCustView(ByVal tableid As String)
        Try
            Dim m As New clsCommon
            Dim vname As String
            vname = m.GetDefaultCustViewName(tableid, False)
            m = Nothing
            If Len(vname) > 0 Then
                txtCustView.Text = vname
                CustViewName = vname
                Call ResetCustView()
                GV.DataSource = Nothing
                Call GetCheckInList()
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the arrays for a saved view. GetCustViewSQLStr returns the select list, then the
    ''' pub_tmp field, width and alignment arrays are read, and their length sets the array size.
    ''' </summary>
    Private Sub ResetCustView()
        Dim i As Integer
        Dim TotInt As Integer

        Try
            IsReset = True

            Dim m As New clsCommon
            ViewSQLStr = m.GetCustViewSQLStr(CustViewName, 1)

            TotInt = pub_tmpWidthArr.Length - 1
            ReDim FieldArr(TotInt)
            ReDim WidthArr(TotInt)
            ReDim AlignArr(TotInt)

            i = 0
            WidthArr(0) = 50
            WidthArr(1) = 30

            AlignArr(1) = DataGridViewContentAlignment.MiddleCenter
            ' Entries from 1 onward are copied; entry 0 keeps the width of 50 set above.
            For i = 1 To TotInt
                FieldArr(i) = pub_tmpFieldArr(i)
                WidthArr(i) = pub_tmpWidthArr(i)
                AlignArr(i) = pub_tmpAlignArr(i)
            Next

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Tells frmCustView to edit views of the checkin table, then forces the view list to be read
    ''' again.
    ''' </summary>
    Private Sub picSelCustView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSelCustView.Click
        pub_tmpValue = "checkin"
        pub_tmpId = "0"
        frmCustView.ShowDialog()
        IsGetCustView = False
        Call RefreshUserCustView()
        txtCustView.Focus()
    End Sub

    Private Sub RefreshUserCustView()
        Dim mCom As New clsProcessTree

        ' Fills the box with the saved view names for the checkin table, ordered by seqid and
        ' keeping the current text; the built-in view name is added last.
        Call mCom.AssignComBomList("custview", "viewname as descn", "viewtable='checkin'", "seqid", txtCustView, txtCustView.Text)
        txtCustView.Items.Add(dftCustViewName)

        IsGetCustView = True
        mCom = Nothing
    End Sub

    ''' <summary>
    ''' Saves the grid's current column order and widths under the current view name on a worker
    ''' thread. ReadyChangeColumns stays False until ProcessCompleteGridviewColumns sets it back.
    ''' </summary>
    Private Sub ReSetColumnsSequence()
        ReadyChangeColumns = False
        Dim mGV As New clsProcessGridViewColumns
        mGV.m_ViewName = txtCustView.Text
        mGV.m_ViewTable = "checkin"
        mGV.m_GridView = GV
        mGV.m_UserId = pub_UserName
        mGV.m_Password = pub_Password
        Dim t As New Thread(AddressOf mGV.SetColumnsSequence)

        AddHandler mGV.ProcessComplete_GridviewColumns, AddressOf ProcessCompleteGridviewColumns
        t.Start()
    End Sub

    Private Sub ProcessCompleteGridviewColumns(ByVal Code As String)
        If Code <> "OK" Then
            MsgBox(Code)
        End If
        ReadyChangeColumns = True
    End Sub

    ''' <summary>
    ''' Reads the rights for "carddata"; a "0" in the first position closes the form after a
    ''' message. An empty RightStr applies no restriction, either here or in SetMenuStatus.
    ''' </summary>
    Private Sub GetUserRight()

        Dim mCom As New clsCommon
        RightStr = New clsLoginChecking().ReturnUserRightStr("carddata")
        If Len(RightStr) > 0 Then
            If Mid(RightStr, 1, 1) = "0" Then
                MsgBox("无权访问", MsgBoxStyle.Information, "用户权限信息提示")
                Call Dispose()
            End If
        End If
        mCom = Nothing
        Call SetMenuStatus()

    End Sub

    ''' <summary>
    ''' Polls both worker slots on each tick, collecting a finished list load and passing it to
    ''' CheckinListProcess.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim ds As DataSet

        If Len(DsThreadId) > 0 Then
            picProgress.Visible = True
            If ThreadIsBegin(DsThreadId) = False Then
                ds = New DataSet
                ' The slot's DataSet is taken, replaced by a fresh one and unlocked so the slot
                ' can be claimed again. DsThreadId is cleared before processing.
                ds = ThreadDs(DsThreadId)
                ThreadDs(DsThreadId) = New DataSet
                ThreadIsLock(DsThreadId) = False
                DsThreadId = ""
                Call CheckinListProcess(ds)
            End If
        End If

        '处理提取考勤记录转换成excel信息
        If Len(ExportThreadId) > 0 Then
            picProgress.Visible = True
            ' An export only needs its slot freed here; ProcessComplete reports the result.
            If ThreadIsBegin(ExportThreadId) = False Then
                ThreadIsLock(ExportThreadId) = False
                ExportThreadId = ""
            End If
        End If
        ' The timer and the progress picture stop only when neither slot is busy.
        If Len(DsThreadId) = 0 And Len(ExportThreadId) = 0 Then
            Timer1.Enabled = False
            picProgress.Visible = False
        End If
    End Sub
End Class
