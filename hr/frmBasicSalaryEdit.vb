''' <summary>
''' Loads one month's salary rows into a grid, filtered by a department subtree and optional search
''' text, and writes each edited cell back on its own. Load checks rights, fills the year and month
''' boxes with the previous month as default, sets IsReady, then calls GetDefaultView.
''' GetDefaultView picks the normal or sample column set and calls GetSalaryList, which reads the
''' rows through viewservice.dll by reflection. CellEnter records the cell and its old value,
''' CellValueChanged flags the edit, and CellValidated/CellEndEdit call UpdateSalaryData, which maps
''' the column through FieldArr to a field and calls updateservice.dll. After each load, an approved
''' month or a rights string without edit permission makes the grid read-only.
''' </summary>
Public Class frmBasicSalaryEdit
    ''' <summary>
    ''' True selects the second column set (the basicsalary*2, insure2 and enterdate2 fields). It is
    ''' set from the global flags in Load and by the two radio buttons.
    ''' </summary>
    Dim ShowSample As Boolean = False
    Dim focusId As String = "dept"
    ''' <summary>
    ''' Compared with the selected tree node's tag before child nodes are reloaded. The shown code
    ''' never assigns it, so every selection reloads that node's children.
    ''' </summary>
    Dim TagCode As String = ""
    Dim CurrentYear As Integer = 0
    Dim CurrentMonth As Integer = 0
    ''' <summary>
    ''' Year and month of the last load, so the change handlers reload only when the value really
    ''' differs.
    ''' </summary>
    Dim OldYear As Integer = 0
    Dim OldMonth As Integer = 0

    Dim DeptCode As String = ""
    ''' <summary>
    ''' Department code of the last load; AssignDropDownValue reloads only when a new pick differs
    ''' from it.
    ''' </summary>
    Dim OldDeptCode As String = ""
    Dim DeptName As String = ""
    Dim CurrentWorkNo As String = ""
    Dim OldWorkNo As String = ""
    Dim CurrentRetire As String = ""

    Dim IsGetCustView As Boolean = False
    Dim CustViewName As String = ""
    Dim ViewSQLStr As String = ""
    ''' <summary>
    ''' Parallel arrays indexed by grid column. FieldArr(0) is seqid, which UpdateSalaryData reads
    ''' from cell 0 as the row id, and FieldArr(i) names the field written when column i is edited.
    ''' </summary>
    Dim AlignArr() As String
    Dim WidthArr() As String
    Dim FieldArr() As String
    ''' <summary>
    ''' While true, the next load unbinds the grid and then reapplies widths, alignment and edit
    ''' mode; it is cleared once these are applied.
    ''' </summary>
    Dim IsReset As Boolean = True
    ''' <summary>
    ''' Stays false until Load has set the default year and month, so events raised while the boxes
    ''' are filled cause no load.
    ''' </summary>
    Dim IsReady As Boolean = False

    ''' <summary>
    ''' Captured in CellEnter and used later to find the edited cell, skip unchanged writes and
    ''' restore the cell when the server rejects a value.
    ''' </summary>
    Dim OldValue As String = ""
    Dim CurrentRowIndex As Integer = 0
    Dim CurrentColIndex As Integer = 0
    Dim SalTypeColIdx As Integer = 0
    Dim CurrentSeqId As String = ""
    Dim IsChanged As Boolean = False
    ''' <summary>
    ''' Rights string from the login check. Its second character decides whether the grid may be
    ''' edited.
    ''' </summary>
    Dim RightStr As String = ""

    Private Sub frmBasicSalaryEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim loginChecking As New clsLoginChecking
        ' An empty rights string means no access, and the form disposes itself before anything is
        ' loaded.
        RightStr = loginChecking.GetUserRight("basicsalary", True)
        If Len(RightStr) = 0 Then
            Me.Dispose()
            Return
        End If
        loginChecking = Nothing

        ' Radio buttons set here change no data, because their handlers return while IsReady is
        ' false. pub_HideNormal forces the sample set and hides the choice.
        If pub_isNormal = True Then
            Me.rdNormal.Checked = True
            Me.rdNormal.Visible = False
            Me.rdSample.Visible = False
            ShowSample = False
        Else
            Me.rdNormal.Checked = True
            If pub_HideNormal Then
                Me.rdSample.Checked = True
                Me.ShowSample = True
                Me.rdNormal.Visible = False
                Me.rdSample.Visible = False
            End If
        End If
        Dim i As Integer = 0
        Dim j As Integer = System.DateTime.Now.Year()
        Dim m As Integer = System.DateTime.Now.Month()
        ' Offers a four-year range: for current year Y, the items are Y-2 through Y+1.
        For i = j - 2 To j + 1
            txtYear.Items.Add(i)
        Next
        For i = 1 To 12
            txtMonth.Items.Add(i)
        Next
        ' Defaults to the previous month. In January m becomes 0, so it wraps to 12 and the year
        ' goes back by one.
        m -= 1
        If m = 0 Then
            m = 12
            j -= 1
        End If
        txtYear.Text = j
        txtMonth.Text = m
        CurrentYear = j
        OldYear = j

        CurrentMonth = m
        OldMonth = m

        ' IsReady is set only after the defaults are in place, so the first load happens once,
        ' through GetDefaultView.
        IsReady = True
        GetDefaultView()
    End Sub
    Private Sub GetDefaultView()
        Try
            ' Both sets show the *_bak columns but name the base columns in FieldArr, so edits are
            ' written to fields other than the ones displayed. The five salary captions come from
            ' pub_cust_BasicSalaryName(1) to (5).
            If ShowSample Then
                ViewSQLStr = "A.name as  '姓名',A.workno as '工号',C.dept as '部门名称',B.enterdate2 as '入职日期', A.basicsalaryA2_bak as '" & pub_cust_BasicSalaryName(1) & "',  A.basicsalaryB2_bak as '" & pub_cust_BasicSalaryName(2) & "', A.basicsalaryC2_bak as '" & pub_cust_BasicSalaryName(3) & "', A.basicsalaryD2_bak as '" & pub_cust_BasicSalaryName(4) & "', A.basicsalaryE2_bak as '" & pub_cust_BasicSalaryName(5) & "', A.insure2 as '保险金',A.saltype as '薪类',A.manager as '管理人员' "
                ReDim FieldArr(12)
                FieldArr(0) = "A.seqid"
                FieldArr(1) = "A.name"
                FieldArr(2) = "A.workno"
                FieldArr(3) = "C.dept"
                FieldArr(4) = "A.enterdate"
                FieldArr(5) = "A.basicsalaryA2"
                FieldArr(6) = "A.basicsalaryB2"
                FieldArr(7) = "A.basicsalaryC2"
                FieldArr(8) = "A.basicsalaryD2"
                FieldArr(9) = "A.basicsalaryE2"
                FieldArr(10) = "A.insure2"
                FieldArr(11) = "A.saltype"
                FieldArr(12) = "A.manager"
            Else
                ViewSQLStr = "A.name as  '姓名',A.workno as '工号',C.dept as '部门名称',B.enterdate as '入职日期', A.basicsalaryA_bak as '" & pub_cust_BasicSalaryName(1) & "',  A.basicsalaryB_bak as '" & pub_cust_BasicSalaryName(2) & "', A.basicsalaryC_bak as '" & pub_cust_BasicSalaryName(3) & "', A.basicsalaryD_bak as '" & pub_cust_BasicSalaryName(4) & "', A.basicsalaryE_bak as '" & pub_cust_BasicSalaryName(5) & "', A.insure as '保险金',A.saltype as '薪类',A.manager as '管理人员' "
                ReDim FieldArr(12)
                FieldArr(0) = "A.seqid"
                FieldArr(1) = "A.name"
                FieldArr(2) = "A.workno"
                FieldArr(3) = "C.dept"
                FieldArr(4) = "A.enterdate"
                FieldArr(5) = "A.basicsalaryA"
                FieldArr(6) = "A.basicsalaryB"
                FieldArr(7) = "A.basicsalaryC"
                FieldArr(8) = "A.basicsalaryD"
                FieldArr(9) = "A.basicsalaryE"
                FieldArr(10) = "A.insure"
                FieldArr(11) = "A.saltype"
                FieldArr(12) = "A.manager"
            End If
            ' Must equal the position of saltype in FieldArr; CellEnter uses it to decide when to
            ' fill the saltype combo list.
            SalTypeColIdx = 11
            ' Text columns align left, amounts align right, and saltype and manager are centred.
            ' Index 0 is the hidden seqid.
            ReDim AlignArr(12)
            AlignArr(0) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(1) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(2) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(3) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(4) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(5) = DataGridViewContentAlignment.MiddleRight
            AlignArr(6) = DataGridViewContentAlignment.MiddleRight
            AlignArr(7) = DataGridViewContentAlignment.MiddleRight
            AlignArr(8) = DataGridViewContentAlignment.MiddleRight
            AlignArr(9) = DataGridViewContentAlignment.MiddleRight
            AlignArr(10) = DataGridViewContentAlignment.MiddleRight
            AlignArr(11) = DataGridViewContentAlignment.MiddleCenter
            AlignArr(12) = DataGridViewContentAlignment.MiddleCenter

            ReDim WidthArr(12)
            ' The hidden seqid column gets the least width a grid column takes (5).
            WidthArr(0) = 5
            WidthArr(1) = 58
            WidthArr(2) = 60
            WidthArr(3) = 90
            WidthArr(4) = 80
            WidthArr(5) = 70
            WidthArr(6) = 70
            WidthArr(7) = 70
            WidthArr(8) = 70
            WidthArr(9) = 70
            WidthArr(10) = 70
            WidthArr(11) = 65
            WidthArr(12) = 65
            ' The column set may have changed, so the next load must rebuild and restyle the grid
            ' columns.
            IsReset = True
            GetSalaryList()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub txtDept_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDept.DropDown
        Dim dealTvPositions As New clsProcessTree()
        ' The department picker is a tree shown in tvPanel in place of the combo's own list.
        dealTvPositions.DealTVPositions(Me.tvPanel, 280, 26, 180, 300)
        GetTreeViewList()
    End Sub
    Private Sub GetTreeViewList()
        Me.tv.Nodes.Clear()
        Dim DisplayMember As String = "code,dept as descn"
        Dim clsTree As New clsProcessTree()
        clsTree.ReturnTreeViewNodeList(tv, focusId, DisplayMember, "", "", "seq")
        tvPanel.Focus()
    End Sub

    ''' <summary>
    ''' Children are loaded lazily: the selected node's children are cleared and refetched under its
    ''' tag.
    ''' </summary>
    Private Sub TV_AfterSelect_1(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tv.AfterSelect
        Dim DisplayMember As String = ""
        Dim clsTree As New clsProcessTree()
        Dim TN As String = ""
        Try
            TN = e.Node.Tag.ToString
            If TagCode <> TN Then
                DisplayMember = "code,dept as descn"
                tv.SelectedNode.Nodes.Clear()
                clsTree.ReturnTreeViewLeafNodeList(tv, focusId, DisplayMember, TN, "", "", "seq")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, vbQuestion, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' The node's Tag is the department code and its Text the name. If no node is selected, the
    ''' exception is caught and shown.
    ''' </summary>
    Private Sub lblOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOk.Click
        Dim TSCode As String = ""
        Dim TSName As String = ""
        Try
            TSCode = tv.SelectedNode.Tag
            TSName = tv.SelectedNode.Text
            tvPanel.Visible = False
            AssignDropDownValue(TSCode, TSName)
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
        ' Only a different department triggers a reload; GetSalaryList then stores the code as
        ' OldDeptCode.
        If DeptCode <> OldDeptCode Then
            GetSalaryList()
        End If
    End Sub

    ''' <summary>
    ''' Typed text is replaced with the last picked name, because the filter uses DeptCode and never
    ''' the box's text.
    ''' </summary>
    Private Sub txtDept_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDept.Validated
        txtDept.Text = DeptName
    End Sub

    Private Sub txtYear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtYear.SelectedIndexChanged
        ' The box text converts implicitly to Integer. OldYear is updated only after the reload.
        CurrentYear = txtYear.Text
        If CurrentYear <> OldYear Then
            GetSalaryList()
            OldYear = CurrentYear
        End If
    End Sub
    Private Sub txtYear_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtYear.Validated
        ' An emptied box gets the last year back, so the conversion below has a number.
        If Len(txtYear.Text) = 0 Then
            txtYear.Text = CurrentYear
        End If
        CurrentYear = txtYear.Text
        If CurrentYear <> OldYear Then
            GetSalaryList()
            OldYear = CurrentYear
        End If
    End Sub
    Private Sub txtMonth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMonth.SelectedIndexChanged
        CurrentMonth = txtMonth.Text
        If CurrentMonth <> OldMonth Then
            GetSalaryList()
            OldMonth = CurrentMonth
        End If
    End Sub
    Private Sub txtMonth_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMonth.Validated
        ' Same rule as the year box: an emptied month box falls back to the current month before
        ' reloading.
        If Len(txtMonth.Text) = 0 Then
            txtMonth.Text = CurrentMonth
        End If
        CurrentMonth = txtMonth.Text
        If CurrentMonth <> OldMonth Then
            GetSalaryList()
            OldMonth = CurrentMonth
        End If
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        GetSalaryList()
    End Sub
    ''' <summary>
    ''' Returns at once until Load has finished. The WHERE clause is built from the current
    ''' department, year, month and search text.
    ''' </summary>
    Private Sub GetSalaryList()
        If Not IsReady Then
            Return
        End If
        Dim ds As DataSet
        Dim MonthStr As String
        Dim YearStr As String
        Dim clsCustom As clsCommon
        Dim WhereStr As String = Me.GetWhereStr
        Dim OrderBy As String = "A.deptcode,A.workno"
        ds = New DataSet()
        Try
            ' Unbinding first lets the grid regenerate its columns from the new table when the
            ' column set has changed.
            If IsReset Then
                GV.DataSource = Nothing
            End If

            ' Loads viewservice.dll from pub_DllPath, creates a ViewData object and calls its
            ' GetSalaryList with user, password, select list, WHERE clause and ordering; the
            ' result is used as a DataSet.
            Dim DLLName As String = pub_DllPath & "viewservice.dll"
            Dim ldll As System.Reflection.Assembly
            ldll = System.Reflection.Assembly.LoadFrom(DLLName)
            Dim DllClass As Type
            DllClass = ldll.GetType("ViewData")
            Dim DllClassObj As Object
            DllClassObj = Activator.CreateInstance(DllClass)
            Dim DllFunc As System.Reflection.MethodInfo
            DllFunc = DllClass.GetMethod("GetSalaryList")
            Dim para(4) As Object
            para(0) = pub_UserName
            para(1) = pub_Password
            para(2) = ViewSQLStr
            para(3) = WhereStr
            para(4) = OrderBy
            ds = DllFunc.Invoke(DllClassObj, para)
            ' Mono makes the first cell current on binding and EditOnEnter would edit the hidden seqid there, taking the focus (the
            ' month box's Validated then reloads within the reload); a read-only column is not edited.
            ds.Tables(0).Columns(0).ReadOnly = True
            GV.DataSource = ds.Tables(0)
            ' Columns 0 to 4 (seqid, name, work number, department, entry date) are locked.
            ' Amounts, insurance, saltype and manager stay editable.
            GV.Columns.Item(0).ReadOnly = True
            GV.Columns.Item(0).Visible = False
            GV.Columns.Item(1).ReadOnly = True
            GV.Columns.Item(2).ReadOnly = True
            GV.Columns.Item(3).ReadOnly = True
            GV.Columns.Item(4).ReadOnly = True

            Dim i As Integer = 0
            ' Styling runs only after a reset. AlignArr and WidthArr have 13 entries, matching the
            ' 13 grid columns.
            If IsReset Then
                For i = 0 To AlignArr.Length - 1
                    GV.Columns.Item(i).DefaultCellStyle.Alignment = AlignArr(i)
                    GV.Columns.Item(i).Width = WidthArr(i)
                Next
                IsReset = False
                GV.RowHeadersWidth = 22
                GV.EditMode = DataGridViewEditMode.EditOnEnter
            End If
            lblTotEmpRec.Text = "当前条件范围内共有:" & ds.Tables(0).Rows.Count & " 个员工"
        Catch ex As Exception
            MsgBox(ex.ToString, vbQuestion, "信息提示")
        End Try
        ' The grid still holds the bound table after the DataSet is released.
        ds.Dispose()
        ds = Nothing
        ' Recorded even when the load failed, so the same department is not reloaded again by a
        ' new pick.
        OldDeptCode = DeptCode
        YearStr = CurrentYear.ToString()
        MonthStr = CurrentMonth.ToString()
        clsCustom = New clsCommon
        lblApprove.Text = ""
        GV.ReadOnly = False
        ' A month counts as approved when approvesalary has salary=1 for it. The grid is made
        ' editable first, then the approval lock and the rights lock are applied again.
        If clsCustom.CheckExist("approvesalary", "salyear=" & YearStr & " and salmonth=" & MonthStr & " and salary=1") Then
            GV.ReadOnly = True
            lblApprove.Text = "当月考勤已批核"
        End If
        clsCustom = Nothing
        ' Runs last so the rights lock overrides the editable state set above.
        SetMenuStatus()
    End Sub
    Private Sub SetMenuStatus()
        Try
            ' The character is compared as a number: with "11" the grid stays editable, and with
            ' "10" it is locked.
            If Mid(RightStr, 2, 1) = 0 Then
                GV.ReadOnly = True
                lblApprove.Text = "你的权限不能编辑记录"
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Year and month are always present, so WhereStr is never empty and each extra condition gets
    ''' " and ".
    ''' </summary>
    Public Function GetWhereStr() As String
        Dim WhereStr As String = ""
        Dim Code As String
        Dim Length As Integer
        Dim FindStr As String

        Length = Len(DeptCode)
        FindStr = Replace(txtFind.Text, "'", "''")
        WhereStr = "A.salyear=" & CurrentYear & " and A.salmonth=" & CurrentMonth & ""
        If Len(DeptCode) > 0 Then
            If Len(WhereStr) > 0 Then
                WhereStr = WhereStr & " and "
            End If
            ' Prefix match on the department code selects the whole subtree: code "01" gives
            ' left(A.deptcode,2)='01', which matches "01" and "0103".
            WhereStr = WhereStr & "left(A.deptcode," & Length & ")='" & Replace(DeptCode, "'", "''") & "'"
        End If
        If Len(FindStr) > 0 Then
            If Len(WhereStr) > 0 Then
                WhereStr = WhereStr & " and "
            End If
            ' Quotes in the search text are doubled. It must exactly equal the work number, name,
            ' id or card id.
            WhereStr = WhereStr & "(A.workno='" & FindStr & "' or A.name='" & FindStr & "' or id='" & FindStr & "' or cardid='" & FindStr & "')"
        End If
        Return WhereStr
    End Function
    Private Sub rdNormal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdNormal.CheckedChanged
        If Not IsReady Then
            Return
        End If
        ' Each radio handler sets ShowSample from its own button's state and rebuilds the view and
        ' data.
        ShowSample = True
        If rdNormal.Checked Then
            ShowSample = False
        End If
        GetDefaultView()
    End Sub

    Private Sub rdSample_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdSample.CheckedChanged
        If Not IsReady Then
            Return
        End If
        ShowSample = False
        If rdSample.Checked Then
            ShowSample = True
        End If
        GetDefaultView()
    End Sub

    ''' <summary>
    ''' Marks a pending edit and shows the old and new values of the current cell in the guide
    ''' label.
    ''' </summary>
    Private Sub GV_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.CellValueChanged
        IsChanged = True
        lblGuideMsg.Text = "行:" & CurrentRowIndex & "列:" & CurrentColIndex & " 值:" & OldValue & " 正被修改成:" & GV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString
    End Sub
    Private Sub GV_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.CellEnter
        Try
            ' A DBNull value gives an empty string here, so an empty cell's old value is "".
            OldValue = GV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString
            CurrentRowIndex = e.RowIndex.ToString
            CurrentColIndex = e.ColumnIndex.ToString
            lblGuideMsg.Text = "rowenter" & Now.Date.Minute & ":" & Now.Date.Second & "     " & OldValue
            lblGuideMsg.Text = "当前行:" & e.RowIndex.ToString & "列:" & e.ColumnIndex & " 值:" & OldValue
            ' Entering the saltype cell of an existing row fills that cell's editing combo with
            ' the salary types.
            If CurrentColIndex = SalTypeColIdx Then
                If Not GV.Rows(e.RowIndex).IsNewRow Then
                    Call SetSalTypeComboList()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, vbQuestion, "信息提示")
        End Try
    End Sub
    ''' <summary>
    ''' Handles both CellValidated and CellEndEdit. UpdateSalaryData clears IsChanged, so the second
    ''' event of one edit writes nothing.
    ''' </summary>
    Private Sub GV_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.CellValidated, GV.CellEndEdit
        If IsChanged AndAlso GV.Rows(CurrentRowIndex).Cells(CurrentColIndex).Value.ToString <> OldValue Then
            UpdateSalaryData()
        End If
    End Sub
    Private Sub GV_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles GV.CellFormatting
        Dim ShowStr As String
        Dim AmtDotLen As Integer = pub_AmtDotLen
        Dim RowCount As Integer = GV.Rows.Count - 1
        Dim ColCount As Integer = GV.Columns.Count - 1
        Try
            ' Zero is shown blank, but in the current cell, whose edit box must parse back. Other
            ' numbers are rounded to pub_AmtDotLen places with halves to even, so 0.125 at 2
            ' places shows 0.12. On error the value is left as it was.
            ShowStr = e.Value & ""
            If IsNumeric(ShowStr) Then
                If Val(ShowStr) = 0 AndAlso GV.CurrentCellAddress <> New Point(e.ColumnIndex, e.RowIndex) Then
                    e.Value = ""
                Else
                    e.Value = Math.Round(e.Value, AmtDotLen)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' An empty handler stops the DataGridView from showing its own error dialog for input it
    ''' cannot parse.
    ''' </summary>
    Private Sub GV_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles GV.DataError
        Return
    End Sub
    Private Sub UpdateSalaryData()
        Try
            CurrentSeqId = GV.Rows(CurrentRowIndex).Cells(0).Value.ToString
            ' Drops the two-character table alias: "A.basicsalaryB" becomes "basicsalaryB".
            Dim fieldName As String = Mid(FieldArr(CurrentColIndex), 3, Len(FieldArr(CurrentColIndex)))
            Dim FieldValue As String = GV.Rows(CurrentRowIndex).Cells(CurrentColIndex).Value.ToString & ""
            ' saltype is sent as quoted SQL text with its quotes doubled, and manager's check
            ' state as 1 or 0.
            If UCase(fieldName) = "SALTYPE" Then
                FieldValue = "'" & Replace(FieldValue, "'", "''") & "'"
            End If
            If UCase(fieldName) = "MANAGER" Then
                If UCase(FieldValue) = "TRUE" Then
                    FieldValue = 1
                Else
                    FieldValue = 0
                End If
            End If
            ' Numbers are rounded to pub_AmtDotLen places, so "12.346" at 2 places is sent as
            ' 12.35. A quoted saltype is not numeric and is left unchanged.
            If IsNumeric(FieldValue) Then
                Dim ADL As Integer = pub_AmtDotLen
                FieldValue = Math.Round(Val(FieldValue), ADL)
            End If
            ' An emptied amount is sent as 0. saltype and manager are left out because they were
            ' converted above.
            If Len(FieldValue) = 0 And UCase(fieldName) <> "SALTYPE" And UCase(fieldName) <> "MANAGER" Then
                FieldValue = 0
            End If

            Dim xl As String = ""
            Dim TempDs As DataSet
            Dim TempTable As DataTable
            Dim idname As String
            Dim tablename As String = "salary"
            Dim idvalue As String
            Dim TempColumn As DataColumn
            Dim TempRow As DataRow
            Dim DllFuncName As String = "UpdateGridValueById"
            ' When checked, a different update method is called with the same arguments.
            If chkIsUpdateEmployee.Checked = True Then
                DllFuncName = "UpdateBasicSalaryEMPandSAL"
            End If

            idname = "seqid"
            idvalue = CurrentSeqId

            ' The change goes as one row in a table named "common": id column name, id value,
            ' field name and new value, all as strings.
            TempDs = New DataSet()
            TempTable = TempDs.Tables.Add("common")
            TempColumn = New DataColumn("idname", GetType(System.String))
            TempTable.Columns.Add(TempColumn)
            TempColumn = New DataColumn("idvalue", GetType(System.String))
            TempTable.Columns.Add(TempColumn)
            TempColumn = New DataColumn("fieldname", GetType(System.String))
            TempTable.Columns.Add(TempColumn)
            TempColumn = New DataColumn("fieldvalue", GetType(System.String))
            TempTable.Columns.Add(TempColumn)
            TempRow = TempTable.NewRow
            TempRow(0) = idname
            TempRow(1) = idvalue
            TempRow(2) = fieldName
            TempRow(3) = FieldValue
            TempTable.Rows.Add(TempRow)

            ' Loads updateservice.dll, creates an UpdateData object and invokes the chosen method
            ' with user, password, table name "salary" and the DataSet.
            Dim DLLName As String = pub_DllPath & "updateservice.dll"
            Dim ldll As System.Reflection.Assembly
            ldll = System.Reflection.Assembly.LoadFrom(DLLName)
            Dim DllClass As Type
            DllClass = ldll.GetType("UpdateData")
            Dim DllClassObj As Object
            DllClassObj = Activator.CreateInstance(DllClass)
            Dim DllFunc As System.Reflection.MethodInfo
            DllFunc = DllClass.GetMethod(DllFuncName)
            Dim para(3) As Object
            para(0) = pub_UserName
            para(1) = pub_Password
            para(2) = tablename
            para(3) = TempDs
            xl = DllFunc.Invoke(DllClassObj, para)
            ' A reply that does not start with "OK" is shown to the user, and the cell is put back
            ' to its old value.
            If Mid(xl, 1, 2) <> "OK" Then
                MsgBox(xl, MsgBoxStyle.Information, "信息提示")
                GV.Rows(CurrentRowIndex).Cells(CurrentColIndex).Value = OldValue
            End If

            ' Cleared after the restore, which raises CellValueChanged again; clearing here keeps
            ' the restored value from being written.
            IsChanged = False
            OldValue = ""
        Catch ex As Exception
            IsChanged = False
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub SetSalTypeComboList()
        Try
            Dim ds As DataSet
            Dim TableName As String = "saltype"
            Dim DisplayMember As String = "saltype as descn"
            ' Only non-empty salary types are listed.
            Dim WhereStr As String = "saltype>''"
            Dim clsCustom As New clsCommon
            ds = New DataSet()
            ds = clsCustom.GetCustomerDs2(TableName, DisplayMember, WhereStr)

            If ds.Tables.Count > 0 Then
                ' The helper fills the editing combo of the current row's saltype cell with the
                ' fetched types.
                clsCustom.AssignEditingComBoBoxListByDs(ds, CurrentRowIndex, SalTypeColIdx, GV)
            End If
            ds = Nothing
            clsCustom = Nothing
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, "信息提示")
        End Try
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Disposing closes the form.
        Me.Dispose()
    End Sub
    Private Sub GV_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.CellContentClick
        Return
    End Sub

End Class
