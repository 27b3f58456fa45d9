''' <summary>
''' Windows form that lists job-applicant records from the empvacant table one page at a time, with
''' quick or advanced filtering, add/edit/delete, printing, Excel export and switchable column
''' views. Data access goes through service DLLs loaded by reflection from pub_DllPath. GetPageCount
''' asks for the row count, CountPageSize derives the page total and resets to page 1, and
''' GetGridList then fetches the current page. GetWhereStr builds the quick-find clause, while
''' CustWhereDs carries an advanced filter that replaces that clause once it holds tables. Print and
''' export run on worker threads whose slot ids Timer1 polls until the shared ThreadIsBegin flag
''' drops, and characters of RightStr gate opening the form and enabling the menus.
''' </summary>
Public Class frmEmpVacant
    Dim mDeptCode As String = ""

    ''' <summary>
    ''' Current page, 1-based; navigation clamps it to mPageCount, and CountPageSize puts it back to
    ''' 1 after every recount.
    ''' </summary>
    Dim mPage As Integer = 1
    Dim mPageSize As Integer = 25
    ''' <summary>
    ''' Number of pages for mTotRec rows at mPageSize; stays 0 when there are no rows.
    ''' </summary>
    Dim mPageCount As Integer = 0
    Dim mTotRec As Integer = 0
    Dim mSeqId As String = ""
    ''' <summary>
    ''' True once txtCustView has been filled from the saved views, so focusing the box reloads the
    ''' list just once until picSelCustView clears it.
    ''' </summary>
    Dim IsGetCustView As Boolean = False
    Dim CustViewName As String = ""
    ''' <summary>
    ''' Name of the view the grid was last built with; txtCustView_SelectedIndexChanged rebuilds the
    ''' columns only when the picked name differs from it.
    ''' </summary>
    Dim OldCustViewName As String = ""
    Dim dftCustViewName As String = "默认视图"
    ''' <summary>
    ''' Select list handed to the view and export services; replaced by GetDefaultView or
    ''' ResetCustView.
    ''' </summary>
    Dim ViewSQLStr As String = ""
    Dim RightStr As String = ""
    Dim FieldArr() As String
    Dim AlignArr() As String
    Dim WidthArr() As String
    ''' <summary>
    ''' When True, the next GetGridList reapplies widths, alignments and read-only flags from
    ''' WidthArr and AlignArr, then clears itself.
    ''' </summary>
    Dim IsReset As Boolean = True
    Dim IsReady As Boolean = False
    ''' <summary>
    ''' Gates the grid's column-width and column-order events so that layout changes made by the
    ''' code while binding are not passed on as the user's view layout.
    ''' </summary>
    Dim ReadyChangeColumns As Boolean = False
    ''' <summary>
    ''' Advanced-search filter from frmCustSearch; a DataSet with no tables means the quick-find
    ''' text in txtFind applies instead.
    ''' </summary>
    Dim CustWhereDs As New DataSet
    ''' <summary>
    ''' Thread-slot ids of the running print and export jobs; an empty string means no job, and
    ''' Timer1 clears them when their job ends.
    ''' </summary>
    Dim PrintThreadId As String = ""
    Dim ExportThreadId As String = ""
    Dim IsPrintRec As Boolean = False
    ''' <summary>
    ''' Credentials are copied from the globals when the form is created and passed to the service
    ''' calls below.
    ''' </summary>
    Dim mUserId As String = pub_UserName
    Dim mPassword As String = pub_Password

    Private Sub frmEmpVacant_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim myLoginChecking As New clsLoginChecking
        ' Character 1 of RightStr must not be 0 for the form to open, and an empty RightStr closes
        ' it without a message. Characters 2 to 4 are checked later in SetMenuStatus.
        RightStr = myLoginChecking.GetUserRight("emp", True)
        If Len(RightStr) > 0 Then
            If Mid(RightStr, 1, 1) = 0 Then
                MsgBox("没有打开可查询权限！", MsgBoxStyle.Exclamation, "信息提示")
                Me.Dispose()
                Exit Sub
            End If
        Else
            Me.Dispose()
            Exit Sub
        End If
        myLoginChecking = Nothing

        ' Page-size choices; 25 matches the mPageSize default.
        txtPerPage.Items.Add("25")
        txtPerPage.Items.Add("30")
        txtPerPage.Items.Add("40")
        txtPerPage.Items.Add("60")
        txtPerPage.Items.Add("80")
        txtPerPage.Text = 25

        GetDefaultView()

        CustViewName = dftCustViewName
        OldCustViewName = dftCustViewName
        txtCustView.Items.Add(CustViewName)
        txtCustView.Text = CustViewName

        ' IsReady stays False until the page-size box is filled, so the SelectedIndexChanged
        ' raised by setting its text above does not run GetPageCount before the view is set up.
        IsReady = True
        ' Order matters: report menus first, then any saved default view (which rebinds the grid
        ' with its columns), then the count, which rebinds page 1 under that view.
        IniReportList("empvacant")
        getDefaultCustView("empvacant")

        GetPageCount()
    End Sub

    ''' <summary>
    ''' Restores the built-in column set. GetGridList applies entry i of AlignArr and WidthArr to
    ''' grid column i; index 0 is the hidden key, 1 the only editable column, and FieldArr 3 to 15
    ''' list the same thirteen fields as ViewSQLStr in the same order, so a field added to
    ''' ViewSQLStr needs an entry in each array.
    ''' </summary>
    Private Sub GetDefaultView()
        Try
            ViewSQLStr = "A.reqdate as '招聘日期', A.name as '姓名', A.sex as '性别', A.wed as '婚否', A.clan as '民族', A.native as '籍贯', A.degree as '最高学历', A.reqpos as '申请职位', A.reqsalary as '要求薪金', A.tel as '联系电话', A.phone as '手机', A.status as '录用情况', A.address as '常住地址'"

            ReDim FieldArr(15)
            FieldArr(0) = "A.seqid"
            FieldArr(1) = "selitem"
            FieldArr(2) = "seq"
            FieldArr(3) = "A.reqdate"
            FieldArr(4) = "A.name"
            FieldArr(5) = "A.sex"
            FieldArr(6) = "A.wed"
            FieldArr(7) = "A.clan"
            FieldArr(8) = "A.native"
            FieldArr(9) = "A.degree"
            FieldArr(10) = "A.reqpos"
            FieldArr(11) = "A.reqsalary"
            FieldArr(12) = "A.tel"
            FieldArr(13) = "A.phone"
            FieldArr(14) = "A.status"
            FieldArr(15) = "A.address"

            ReDim AlignArr(15)
            AlignArr(0) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(1) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(2) = DataGridViewContentAlignment.MiddleCenter
            AlignArr(3) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(4) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(5) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(6) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(7) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(8) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(9) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(10) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(11) = DataGridViewContentAlignment.MiddleRight
            AlignArr(12) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(13) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(14) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(15) = DataGridViewContentAlignment.MiddleLeft

            ReDim WidthArr(15)
            WidthArr(0) = 5
            WidthArr(1) = 40
            WidthArr(2) = 45
            WidthArr(3) = 80
            WidthArr(4) = 75
            WidthArr(5) = 60
            WidthArr(6) = 60
            WidthArr(7) = 60
            WidthArr(8) = 60
            WidthArr(9) = 80
            WidthArr(10) = 80
            WidthArr(11) = 80
            WidthArr(12) = 90
            WidthArr(13) = 90
            WidthArr(14) = 100
            WidthArr(15) = 180

            ' Setting IsReset and unbinding the grid makes the next GetGridList rebuild the
            ' columns from these arrays.
            IsReset = True
            GV.DataSource = Nothing
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' A value picked from the list is taken as is; typed values are checked in
    ''' txtPerPage_Validated. Either way the change recounts and returns to page 1.
    ''' </summary>
    Private Sub txtPerPage_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPerPage.SelectedIndexChanged
        If IsReady = False Then
            Exit Sub
        End If

        If Len(txtPerPage.Text) > 0 Then
            mPageSize = CInt(txtPerPage.Text)
            GetPageCount()
        End If
    End Sub

    ''' <summary>
    ''' Non-numeric text is replaced by the current size. A numeric value is rounded with banker's
    ''' rounding and made positive: "12.6" gives 13, "-40" gives 40, "12.5" gives 12, and a value
    ''' rounding to 0 keeps the old size. The box is then rewritten with the size actually used.
    ''' </summary>
    Private Sub txtPerPage_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPerPage.Validated
        If Not IsNumeric(txtPerPage.Text) Then
            txtPerPage.Text = mPageSize
        End If

        If Len(txtPerPage.Text) > 0 Then
            If txtPerPage.Text <> mPageSize Then
                If Math.Round(Val(txtPerPage.Text), 0) <> 0 Then mPageSize = Math.Abs(Math.Round(Val(txtPerPage.Text), 0))
                txtPerPage.Text = mPageSize
                GetPageCount()
            End If
        Else
            txtPerPage.Text = mPageSize
        End If
    End Sub

    ''' <summary>
    ''' Counts matching rows with count(*) through the SearchData service, sending both the
    ''' quick-find clause and CustWhereDs. CountPageSize is outside the Try, so it still runs when
    ''' the call throws, with mTotRec left at its previous value.
    ''' </summary>
    Private Sub GetPageCount()
        Dim filename As String
        Dim tbNameStr As String
        Dim sumStr As String
        Dim whereStr As String
        Dim dll As System.Reflection.Assembly
        Dim dllObj As Object
        Dim dllType As Type
        Dim myArgs() As Object
        Dim mymethodInfo As System.Reflection.MethodInfo
        Dim myds As DataSet
        Try
            tbNameStr = "empvacant as A"
            sumStr = "count(*) as totrec"
            whereStr = GetWhereStr()

            filename = pub_DllPath & "searchservice.dll"
            dll = System.Reflection.Assembly.LoadFrom(filename)
            ' The service type and method are looked up by name, so a renamed class or method in
            ' searchservice.dll fails here at run time and lands in the catch.
            dllType = dll.GetType("SearchData")
            dllObj = Activator.CreateInstance(dllType)
            mymethodInfo = dllType.GetMethod("GetCustomerSQLDsWithCustWhereDs")

            myArgs = New Object() {mUserId, mPassword, tbNameStr, sumStr, whereStr, CustWhereDs}

            myds = New DataSet
            myds = mymethodInfo.Invoke(dllObj, myArgs)
            If myds.Tables.Count > 0 Then
                ' The count is read from the totrec column of the first row of the first table.
                mTotRec = myds.Tables(0).Rows(0).Item("totrec")
            Else
                mTotRec = 0
                MsgBox("出错啦！无法返回表!")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        CountPageSize()
    End Sub

    ''' <summary>
    ''' Pages are the ceiling of mTotRec / mPageSize: 53 rows at 25 per page give Fix(2.12) = 2, and
    ''' since 2.12 &gt; 2 the count becomes 3; 50 rows give exactly 2. With no rows mPageCount stays
    ''' 0 while mPage is 1.
    ''' </summary>
    Private Sub CountPageSize()
        mPage = 1
        mPageCount = 0
        lblPage.Text = ""
        lblTotPage.Text = ""
        lblTotRec.Text = ""

        If mTotRec > 0 Then
            Dim myTotPage As Integer = Fix(mTotRec / mPageSize)
            If mTotRec / mPageSize > myTotPage Then
                myTotPage = myTotPage + 1
            End If
            mPageCount = myTotPage
        End If

        ' Labels and menus are updated before the page is fetched, so they show page 1 even if the
        ' fetch then fails.
        GetPageStatus()
        GetGridList()

    End Sub

    Private Sub GetPageStatus()
        lblPage.Text = mPage & "页"
        lblTotPage.Text = mPageCount & "页"
        lblTotRec.Text = mTotRec & "人"
        SetMenuStatus()
    End Sub

    ''' <summary>
    ''' Clearing CustWhereDs drops any advanced filter so GetWhereStr reads txtFind again, then the
    ''' count and first page are reloaded.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        CustWhereDs = New DataSet
        GetPageCount()
    End Sub

    ''' <summary>
    ''' Shows the quick-find panel again; the advanced filter in CustWhereDs stays until btnSave
    ''' clears it.
    ''' </summary>
    Private Sub btnFindSwitch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindSwitch.Click
        SetLocation(False)
    End Sub

    ''' <summary>
    ''' Fetches page mPage of size mPageSize through the ViewData service, passing both as strings
    ''' along with the select list, filters and A.reqdate as the grouping argument.
    ''' </summary>
    Private Sub GetGridList()
        ' The selected key is cleared because the rows are about to be replaced; GV_RowEnter sets
        ' it again when a row of the new page becomes current.
        mSeqId = ""

        ' Column events raised while binding and resizing below would otherwise reach
        ' ReSetColumnsSequence as a user layout change.
        ReadyChangeColumns = False
        Dim tbNameStr As String = "empvacant as A"
        Dim whereStr As String = GetWhereStr()
        Dim groupbyStr As String = "A.reqdate"
        Dim currentViewDs As New DataSet
        Dim filename As String
        Dim dll As System.Reflection.Assembly
        Dim dllObj As Object
        Dim dllType As Type
        Dim myArgs() As Object
        Dim mymethodInfo As System.Reflection.MethodInfo
        Try
            filename = pub_DllPath & "viewservice.dll"
            dll = System.Reflection.Assembly.LoadFrom(filename)
            dllType = dll.GetType("ViewData")
            dllObj = Activator.CreateInstance(dllType)
            mymethodInfo = dllType.GetMethod("GetPageDataSetBySeqId")

            myArgs = New Object() {mUserId, mPassword, ViewSQLStr, tbNameStr, whereStr, CustWhereDs, groupbyStr, mPage.ToString, mPageSize.ToString}

            currentViewDs = mymethodInfo.Invoke(dllObj, myArgs)

            If currentViewDs.Tables.Count > 0 Then
                GV.DataSource = currentViewDs.Tables(0)

                GV.AllowUserToAddRows = False
                GV.AllowUserToDeleteRows = False
                ' Column 0 holds the record key: hidden, but read by GV_RowEnter to fill mSeqId.
                GV.Columns(0).Visible = False

                ' Layout is applied once per view change; on ordinary page turns the columns keep
                ' whatever widths the user set. The loop runs over AlignArr, so the grid needs at
                ' least that many columns, and column 1 is left editable.
                If IsReset Then
                    IsReset = False
                    Dim i As Integer = 0
                    For i = 0 To AlignArr.Length - 1
                        GV.Columns(i).DefaultCellStyle.Alignment = CInt(AlignArr(i))
                        GV.Columns(i).Width = CInt(WidthArr(i))
                        If i <> 1 Then
                            GV.Columns(i).ReadOnly = True
                        End If
                    Next
                    GV.RowHeadersWidth = 22
                End If
            Else
                MsgBox("无法返回数据表信息", MsgBoxStyle.Question, "信息提示")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
        ' These lines follow the Try, so OldCustViewName and ReadyChangeColumns are set even when
        ' the fetch fails; recording the name stops txtCustView_SelectedIndexChanged from
        ' rebuilding the same view.
        currentViewDs.Dispose()
        currentViewDs = Nothing
        OldCustViewName = CustViewName
        ReadyChangeColumns = True
    End Sub


    ''' <summary>
    ''' Returns the quick-find condition on alias A. When CustWhereDs has tables it returns an empty
    ''' string, and callers then send CustWhereDs as the filter.
    ''' </summary>
    Public Function GetWhereStr() As String
        Dim whereStr As String = ""

        If CustWhereDs.Tables.Count > 0 Then
            Return whereStr
        End If

        If Len(txtFind.Text) > 0 Then
            If Len(whereStr) > 0 Then
                whereStr = whereStr & " and "
            End If
            ' Doubling single quotes keeps the typed text inside the SQL string literal.
            Dim myFList As String = Replace(txtFind.Text, "'", "''")
            Dim myKey As String = ""
            Dim sKey As String = ""
            ' Text is split at the first space only, and each part must match at least one of
            ' name, id, address, native, degree or tel. "li 139" gives a clause where one of the
            ' six fields contains "li" and one contains "139"; for "a b c" the second key is "b
            ' c".
            If InStr(1, myFList, " ") > 0 Then
                myKey = Strings.Left(myFList, InStr(1, myFList, " ") - 1)
                sKey = LTrim(Strings.Right(myFList, Len(myFList) - Len(myKey) - 1))
                myKey = "%" & myKey & "%"
                sKey = "%" & sKey & "%"
                whereStr = whereStr & "((A.name like '" & myKey & "' or A.id like '" & myKey & "' or A.address like '" & myKey & "' or A.native like '" & myKey & "' or A.degree like '" & myKey & "' or A.tel like '" & myKey & "')"
                whereStr = whereStr & " and "
                whereStr = whereStr & "(A.name like '" & sKey & "' or A.id like '" & sKey & "' or A.address like '" & sKey & "' or A.native like '" & sKey & "' or A.degree like '" & sKey & "' or A.tel like '" & sKey & "'))"
            Else
                ' Without a space the whole text is one key, matched anywhere in any of the six
                ' fields.
                myKey = "%" & myFList & "%"
                whereStr = whereStr & "(A.name like '" & myKey & "' or A.id like '" & myKey & "' or A.address like '" & myKey & "' or A.native like '" & myKey & "' or A.degree like '" & myKey & "' or A.tel like '" & myKey & "')"
            End If
        End If

        ' A fixed condition on A.name stands in when there is no find text, so the services
        ' receive a non-empty clause.
        If Len(whereStr) = 0 Then
            whereStr = "A.name>=''"
        End If

        Return whereStr
    End Function


    ''' <summary>
    ''' Opens the record dialog without placing an id in pub_tmpId.
    ''' </summary>
    Private Sub t_menu_file_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_File_add.Click
        frmEmpVacantAdd.ShowDialog()
    End Sub

    Private Sub s_menu_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_add.Click
        frmEmpVacantAdd.ShowDialog()
    End Sub

    Private Sub t_menu_file_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_File_Edit.Click
        UpdateEmpVacant()
    End Sub

    Private Sub s_menu_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_edit.Click
        UpdateEmpVacant()
    End Sub

    ''' <summary>
    ''' Passes the selected row's key to frmEmpVacantAdd through the global pub_tmpId, which is
    ''' cleared after the modal dialog closes so it does not carry into later calls. Nothing happens
    ''' when no row is selected.
    ''' </summary>
    Private Sub UpdateEmpVacant()
        If Len(mSeqId) > 0 Then
            pub_tmpId = mSeqId
            frmEmpVacantAdd.ShowDialog()
            pub_tmpId = ""
        End If
    End Sub

    ''' <summary>
    ''' Reordering or resizing a column hands the layout to ReSetColumnsSequence, but not while the
    ''' code itself is rebuilding the columns or a previous hand-off is still running.
    ''' </summary>
    Private Sub GV_ColumnDisplayIndexChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles GV.ColumnDisplayIndexChanged
        If ReadyChangeColumns = True Then
            ReSetColumnsSequence()
        End If
    End Sub

    Private Sub GV_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles GV.ColumnWidthChanged
        If ReadyChangeColumns = True Then
            ReSetColumnsSequence()
        End If
    End Sub

    ''' <summary>
    ''' Same as UpdateEmpVacant: opens the selected record for editing.
    ''' </summary>
    Private Sub GV_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GV.DoubleClick
        If Len(mSeqId) > 0 Then
            pub_tmpId = mSeqId
            frmEmpVacantAdd.ShowDialog()
            pub_tmpId = ""
        End If
    End Sub

    Private Sub s_menu_del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_del.Click
        DeleteEmpVacant()
    End Sub

    Private Sub t_menu_File_Del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_File_Del.Click
        DeleteEmpVacant()
    End Sub
    ''' <summary>
    ''' Deletes the selected record after confirmation through the DeleteData service, using the
    ''' plain table name with no alias. A reply of "OK" clears the selection and recounts, which
    ''' returns to page 1; any other reply is shown as the message.
    ''' </summary>
    Private Sub DeleteEmpVacant()
        If Len(mSeqId) > 0 Then
            If MsgBox("确定删除当前招聘信息吗?", MsgBoxStyle.YesNo, "信息提示") = MsgBoxResult.No Then
                Exit Sub
            End If

            Dim filename As String
            Dim tbNameStr As String
            Dim dll As System.Reflection.Assembly
            Dim dllObj As Object
            Dim dllType As Type
            Dim myArgs() As Object
            Dim mymethodInfo As System.Reflection.MethodInfo
            Dim myAns As String
            Try
                tbNameStr = "empvacant"
                filename = pub_DllPath & "deleteservice.dll"
                dll = System.Reflection.Assembly.LoadFrom(filename)
                dllType = dll.GetType("DeleteData")
                dllObj = Activator.CreateInstance(dllType)
                mymethodInfo = dllType.GetMethod("DeleteRecords")

                myArgs = New Object() {mUserId, mPassword, tbNameStr, mSeqId}
                myAns = mymethodInfo.Invoke(dllObj, myArgs)

                If myAns = "OK" Then
                    mSeqId = ""
                    MsgBox("记录已删除", MsgBoxStyle.Information, "信息提示")
                    GetPageCount()
                Else
                    MsgBox(myAns, MsgBoxStyle.Information, "信息提示")
                End If
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
            End Try
        End If
    End Sub

    Private Sub s_menu_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_close.Click
        Me.Dispose()
    End Sub

    Private Sub s_menu_search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_search.Click
        CustSearchRecords()
    End Sub

    Private Sub t_menu_record_Search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Search.Click
        CustSearchRecords()
    End Sub

    ''' <summary>
    ''' The table name in pub_tmpId and the current filter in pub_tmpDs are the inputs to
    ''' frmCustSearch. After it closes, a non-empty pub_tmpId is taken as acceptance and pub_tmpDs
    ''' becomes the new CustWhereDs; the quick-find panel is hidden because GetWhereStr now ignores
    ''' txtFind.
    ''' </summary>
    Private Sub CustSearchRecords()
        pub_tmpId = "empvacant"
        pub_tmpDs = New DataSet
        pub_tmpDs = CustWhereDs
        frmCustSearch.ShowDialog()
        If Len(pub_tmpId) > 0 Then
            CustWhereDs = pub_tmpDs
            SetLocation(True)
            GetPageCount()
        End If
    End Sub

    '高级查询记录过滤的标识
    Private Sub SetLocation(ByVal isCustSearch As Boolean)
        If isCustSearch Then '高级查询
            panFind.Visible = False
        Else
            panFind.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Top, previous, next and last change mPage and refetch without recounting, so mPageCount and
    ''' mTotRec stay as last counted.
    ''' </summary>
    Private Sub t_menu_record_top_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Top.Click
        mPage = 1
        GetPageStatus()
        GetGridList()
    End Sub

    Private Sub s_menu_top_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_top.Click
        mPage = 1
        GetPageStatus()
        GetGridList()
    End Sub

    Private Sub t_menu_record_preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Preview.Click
        mPage = mPage - 1
        If mPage < 1 Then mPage = 1
        GetPageStatus()
        GetGridList()
    End Sub

    Private Sub s_menu_preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_preview.Click
        mPage = mPage - 1
        If mPage < 1 Then mPage = 1
        GetPageStatus()
        GetGridList()
    End Sub

    ''' <summary>
    ''' Next is clamped at mPageCount; SetMenuStatus disables these items when there are no rows,
    ''' where mPageCount is 0 and the clamp would give page 0.
    ''' </summary>
    Private Sub t_menu_record_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Next.Click
        mPage = mPage + 1
        If mPage >= mPageCount Then mPage = mPageCount
        GetPageStatus()
        GetGridList()
    End Sub

    Private Sub s_menu_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_next.Click
        mPage = mPage + 1
        If mPage >= mPageCount Then mPage = mPageCount
        GetPageStatus()
        GetGridList()
    End Sub

    Private Sub t_menu_record_last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Last.Click
        mPage = mPageCount
        GetPageStatus()
        GetGridList()
    End Sub

    Private Sub s_menu_last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_last.Click
        mPage = mPageCount
        GetPageStatus()
        GetGridList()
    End Sub


    Private Sub t_menu_record_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Print.Click
    End Sub

    Private Sub s_menu_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_print.Click
    End Sub

#Region "打印菜单"
    ''' <summary>
    ''' Loads the report files registered for TargetName and adds one item per report to both print
    ''' menus, each wired to doReportMenuClick.
    ''' </summary>
    Private Sub IniReportList(ByVal TargetName As String)
        Dim [myClass] As New clsCommon
        Dim myds As New DataSet
        myds = [myClass].GetReportFileDs(TargetName)
        GenReportDropDownMenu(t_menu_record_Print, myds)
        GenReportDropDownMenu(s_menu_print, myds)
        [myClass] = Nothing
        myds = Nothing
    End Sub

    Public Sub GenReportDropDownMenu(ByVal menu_name As ToolStripMenuItem, ByVal ds As DataSet)
        Try
            If ds.Tables.Count > 0 Then
                Dim rowcount As Integer = ds.Tables(0).Rows.Count - 1
                Dim rList As Integer = 0
                Dim rname As String = ""
                For rList = 0 To rowcount
                    ' Appending "" turns a DBNull RptName into an empty string.
                    rname = ds.Tables(0).Rows(rList).Item("RptName") & ""
                    Dim printItem As New ToolStripMenuItem(rname, Nothing, New EventHandler(AddressOf doReportMenuClick))
                    menu_name.DropDownItems.Add(printItem)
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        ds = Nothing
    End Sub

    ''' <summary>
    ''' sender is the clicked ToolStripMenuItem, whose ToString returns its text, so the report name
    ''' reaches PrintRecords in lower case.
    ''' </summary>
    Private Sub doReportMenuClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim mselItem As String = sender.ToString.ToLower
        PrintRecords(mselItem)
    End Sub

    ''' <summary>
    ''' Frees the slot of any earlier print job, claims a free thread slot, and runs
    ''' clsPrintDataThread.PrintData on a new thread with the Print_EmpVacant procedure and the
    ''' chosen report. An empty slot id means none is free.
    ''' </summary>
    Private Sub PrintRecords(ByVal rptname As String)
        Dim [myClass] As New clsCommon

        PrintThreadId = [myClass].ReleaseThreadLine(PrintThreadId)
        Dim myThreadId As String = [myClass].GetEmptyThreadLine()

        If Len(myThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If

        Dim myProcedureName = "Print_EmpVacant"
        Dim myReportName = rptname


        Dim whereStr As String
        whereStr = GetWhereStr()
        Dim whereDs As New DataSet
        Dim subWhereStr As String = ""
        ' With an advanced filter the where text is dropped and CustWhereDs is sent instead;
        ' otherwise an empty DataSet goes with the quick-find clause.
        If CustWhereDs.Tables.Count > 0 Then
            whereStr = ""
            whereDs = CustWhereDs
            subWhereStr = ""
        End If

        Try
            Dim clsPrintDataThread As New clsPrintDataThread

            clsPrintDataThread.m_procedureName = myProcedureName
            clsPrintDataThread.m_whereStr = whereStr
            clsPrintDataThread.m_whereDs = whereDs
            clsPrintDataThread.m_WhereDsSubWhereStr = subWhereStr
            clsPrintDataThread.m_reportfilename = myReportName
            clsPrintDataThread.m_ThreadId = myThreadId

            Dim thClass As New System.Threading.Thread(AddressOf clsPrintDataThread.PrintData)
            PrintThreadId = myThreadId
            ' The completion handler is attached before Start, so the thread cannot raise the
            ' event before it has a listener.
            AddHandler clsPrintDataThread.ProcessComplete_PrintData, AddressOf ProcessCompletePrint
            thClass.Start()
            ' Print menus stay disabled until Timer1 sees the job end.
            t_menu_record_Print.Enabled = False
            s_menu_print.Enabled = False
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' A message beginning with "N" is shown as a failure and leaves an empty pub_tmpDs; otherwise
    ''' the dataset and report file name are left in the globals. Clearing ThreadIsBegin for the
    ''' slot is what Timer1 waits for.
    ''' </summary>
    Private Sub ProcessCompletePrint(ByVal TempStr As String, ByVal ds As DataSet, ByVal ReportFileName As String, ByVal ThreadId As Integer)
        If Strings.Left(TempStr, 1) = "N" Then
            pub_tmpDs = New DataSet
            MsgBox(TempStr)
        Else
            pub_tmpDs = New DataSet
            pub_tmpDs = ds
            pub_tmpRptName = ReportFileName
        End If

        ThreadIsBegin(ThreadId) = False
    End Sub

    ''' <summary>
    ''' IsPrintRec is set by Timer1 just before this call and cleared here, so one finished job
    ''' opens one viewer.
    ''' </summary>
    Private Sub PrintReport()
        If IsPrintRec Then
            Dim rptView As frmShowReport
            rptView = New frmShowReport()
            rptView.Show()
            IsPrintRec = False
        End If
    End Sub

#End Region
    Private Sub t_menu_record_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Export.Click
        ExportRecords()
    End Sub
    Private Sub s_menu_export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_export.Click
        ExportRecords()
    End Sub
    ''' <summary>
    ''' Asks for a target path through frmAskSavePath, which returns it in pub_tmpValue; the value
    ''' is cleared first so a cancelled dialog leaves it empty. The export job gets the current
    ''' select list, quick-find clause and CustWhereDs and runs ExportDsToExcel on its own thread
    ''' slot.
    ''' </summary>
    Private Sub ExportRecords()
        If Len(txtCustView.Text) = 0 Then
            MsgBox("请选择要导出的模板格式！")
            Exit Sub
        End If
        pub_tmpValue = ""
        frmAskSavePath.ShowDialog()
        If Len(pub_tmpValue) > 0 Then
            Dim filename As String = pub_tmpValue

            Dim [myClass] As New clsCommon
            ExportThreadId = [myClass].ReleaseThreadLine(ExportThreadId)
            Dim myThreadId As String = [myClass].GetEmptyThreadLine()

            If Len(myThreadId) = 0 Then
                MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
                Exit Sub
            End If
            [myClass] = Nothing

            Dim tbNameStr As String = "empvacant as A"
            Dim groupbyStr As String = "A.reqdate"
            Dim whereStr As String = GetWhereStr()

            Try
                Dim clsExportDataThread As New clsExportDataThread

                clsExportDataThread.m_tbNameStr = tbNameStr
                clsExportDataThread.m_whereStr = whereStr
                clsExportDataThread.m_whereDs = CustWhereDs
                clsExportDataThread.m_SQLStr = ViewSQLStr
                ' A.reqdate goes as the ordering key, the same column GetGridList sends.
                clsExportDataThread.m_groupKey = ""
                clsExportDataThread.m_orderKey = groupbyStr
                clsExportDataThread.m_filename = filename
                clsExportDataThread.m_ThreadId = myThreadId
                clsExportDataThread.m_ExportDs = New DataSet

                Dim thClass As New System.Threading.Thread(AddressOf clsExportDataThread.ExportDsToExcel)
                ExportThreadId = myThreadId
                AddHandler clsExportDataThread.ProcessComplete_ExportData, AddressOf ProcessComplete
                thClass.Start()
                Timer1.Enabled = True
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
                Exit Sub
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Marks the export slot finished for Timer1 and shows the job's message.
    ''' </summary>
    Private Sub ProcessComplete(ByVal TempStr As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        MsgBox(TempStr)
    End Sub

    Private Sub m_guide_dept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_dept.Click
        Dim dept As New frmDept
        dept.Show()
    End Sub

    Private Sub m_guide_Pos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_Pos.Click
        Dim pos As New frmPos
        pos.Show()
    End Sub

    Private Sub m_guide_retire_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_retire.Click
        Dim retire As New frmRetire
        retire.Show()
    End Sub

    Private Sub m_guide_emprpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_emprpt.Click
        Dim rpt As New frmEmpRpt
        rpt.Show()
    End Sub

    Private Sub m_help_HelpTopic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_HelpTopic.Click

    End Sub

    Private Sub m_help_AboutJXC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_AboutHr.Click
        Dim aboutForm As New frmAboutHR
        aboutForm.Show()
    End Sub


    Private Sub m_help_OnlineHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_OnlineHelp.Click
        Process.Start("http://www.vendor.example")
    End Sub


    ''' <summary>
    ''' Add starts enabled and edit, delete, print and export disabled; a non-empty result enables
    ''' them and the paging items, with first/previous off on page 1 and next/last off on the last
    ''' page, so a single page disables all four. RightStr is applied last and overrides: a 0 in
    ''' character 2 disables add and edit, in character 3 delete, in character 4 print and export.
    ''' </summary>
    Private Sub SetMenuStatus()
        t_menu_File_add.Enabled = True
        t_menu_File_Edit.Enabled = False
        t_menu_File_Del.Enabled = False
        t_menu_record_Print.Enabled = False
        t_menu_record_Export.Enabled = False

        s_menu_edit.Enabled = False
        s_menu_del.Enabled = False
        s_menu_print.Enabled = False
        s_menu_export.Enabled = False

        If mTotRec > 0 Then
            t_menu_File_Edit.Enabled = True
            t_menu_File_Del.Enabled = True
            t_menu_record_Print.Enabled = True
            t_menu_record_Export.Enabled = True
            t_menu_record_Top.Enabled = True
            t_menu_record_Preview.Enabled = True
            t_menu_record_Next.Enabled = True
            t_menu_record_Last.Enabled = True

            s_menu_edit.Enabled = True
            s_menu_del.Enabled = True
            s_menu_print.Enabled = True
            s_menu_export.Enabled = True
            s_menu_top.Enabled = True
            s_menu_preview.Enabled = True
            s_menu_next.Enabled = True
            s_menu_last.Enabled = True

            If mPage = 1 Then
                t_menu_record_Top.Enabled = False
                s_menu_top.Enabled = False
                t_menu_record_Preview.Enabled = False
                s_menu_preview.Enabled = False
            End If

            If mPage = mPageCount Then
                t_menu_record_Next.Enabled = False
                s_menu_next.Enabled = False
                t_menu_record_Last.Enabled = False
                s_menu_last.Enabled = False
            End If
        Else
            t_menu_record_Top.Enabled = False
            t_menu_record_Preview.Enabled = False
            t_menu_record_Next.Enabled = False
            t_menu_record_Last.Enabled = False

            s_menu_top.Enabled = False
            s_menu_preview.Enabled = False
            s_menu_next.Enabled = False
            s_menu_last.Enabled = False
        End If

        If Mid(RightStr, 2, 1) = 0 Then
            t_menu_File_add.Enabled = False
            s_menu_add.Enabled = False
            t_menu_File_Edit.Enabled = False
            s_menu_edit.Enabled = False
        End If
        If Mid(RightStr, 3, 1) = 0 Then
            t_menu_File_Del.Enabled = False
            s_menu_del.Enabled = False
        End If
        If Mid(RightStr, 4, 1) = 0 Then
            t_menu_record_Print.Enabled = False
            t_menu_record_Export.Enabled = False
            s_menu_print.Enabled = False
            s_menu_export.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Keeps mSeqId on the key in hidden column 0 of the current row, which edit, double-click and
    ''' delete use.
    ''' </summary>
    Private Sub GV_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.RowEnter
        Dim IsNewRow As Boolean = GV.Rows(e.RowIndex).IsNewRow
        Try
            If IsNewRow = False Then
                mSeqId = GV.Rows(e.RowIndex).Cells(0).Value
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' The view list is loaded lazily on first focus.
    ''' </summary>
    Private Sub txtCustView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustView.GotFocus
        If IsGetCustView = False Then
            RefreshUserCustView()
        End If
    End Sub


    ''' <summary>
    ''' Picking a different view rebuilds the column spec, built-in or saved, and rebinds the
    ''' current page; ReadyChangeColumns is turned off first so the rebuild is not handed on as a
    ''' layout change. Clearing the text restores the last chosen name.
    ''' </summary>
    Private Sub txtCustView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustView.SelectedIndexChanged
        Try
            If Len(txtCustView.Text) > 0 Then
                CustViewName = txtCustView.Text
                If OldCustViewName <> CustViewName Then
                    ReadyChangeColumns = False
                    If CustViewName = dftCustViewName Then
                        GetDefaultView()
                    Else
                        ResetCustView()
                    End If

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

    ''' <summary>
    ''' Applies the user's saved default view for the table, if clsCommon reports one, and rebinds
    ''' the grid with it.
    ''' </summary>
    Private Sub getDefaultCustView(ByVal tableid As String)
        Try
            Dim [myClass] As New clsCommon
            Dim myDftCustViewName As String = [myClass].GetDefaultCustViewName(tableid, False)
            [myClass] = Nothing
            If Len(myDftCustViewName) > 0 Then
                txtCustView.Text = myDftCustViewName
                CustViewName = myDftCustViewName
                ResetCustView()
                GV.DataSource = Nothing
                GetGridList()
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Loads the saved view's select list, then copies widths and alignments from pub_tmpWidthArr
    ''' and pub_tmpAlignArr, which must describe the same view. From index 3 on the entries come
    ''' from the saved view.
    ''' </summary>
    Private Sub ResetCustView()
        Try
            IsReset = True
            Dim [myClass] As New clsCommon
            ViewSQLStr = [myClass].GetCustViewSQLStr(CustViewName, 3)

            ' Array length follows pub_tmpWidthArr, so pub_tmpAlignArr must be at least as long.
            Dim tmpCount As Integer = pub_tmpWidthArr.Length - 1
            ReDim WidthArr(tmpCount)
            ReDim AlignArr(tmpCount)
            Dim i As Integer = 0

            ' Columns 0 to 2 are fixed whatever the view says. Column 1 is 30 wide and centred.
            ' AlignArr(0) stays Nothing, which CInt turns into 0, NotSet.
            WidthArr(0) = 50
            WidthArr(1) = 30
            WidthArr(2) = 5 ' seq: the column's minimum width, which .NET gives it in place of an empty one
            AlignArr(1) = DataGridViewContentAlignment.MiddleCenter
            For i = 3 To tmpCount
                WidthArr(i) = pub_tmpWidthArr(i)
                AlignArr(i) = pub_tmpAlignArr(i)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the view editor for the empvacant table, then forces the view list to reload so
    ''' changes made there appear.
    ''' </summary>
    Private Sub picSelCustView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSelCustView.Click
        pub_tmpValue = "empvacant"
        frmCustView.ShowDialog()
        IsGetCustView = False
        RefreshUserCustView()
        txtCustView.Focus()
    End Sub

    ''' <summary>
    ''' Refills txtCustView with the saved view names for empvacant, then adds the built-in view
    ''' name at the end.
    ''' </summary>
    Private Sub RefreshUserCustView()
        Dim [myClass] As New clsProcessTree
        [myClass].AssignComBomList("custview", "viewname as descn", "viewtable='empvacant'", "seqid", txtCustView, txtCustView.Text)
        txtCustView.Items.Add(dftCustViewName)
        IsGetCustView = True
        [myClass] = Nothing
    End Sub
    ''' <summary>
    ''' Hands the grid, view name and table to clsProcessGridViewColumns.SetColumnsSequence on a
    ''' worker thread. ReadyChangeColumns stays off until ProcessCompleteGridviewColumns runs, so
    ''' column events in between are ignored.
    ''' </summary>
    Private Sub ReSetColumnsSequence()
        ReadyChangeColumns = False
        Dim [myClass] As New clsProcessGridViewColumns
        [myClass].m_ViewName = txtCustView.Text
        [myClass].m_ViewTable = "empvacant"
        [myClass].m_GridView = GV
        [myClass].m_UserId = mUserId
        [myClass].m_Password = mPassword

        Dim thClass As New System.Threading.Thread(AddressOf [myClass].SetColumnsSequence)
        AddHandler [myClass].ProcessComplete_GridviewColumns, AddressOf ProcessCompleteGridviewColumns
        thClass.Start()
    End Sub

    ''' <summary>
    ''' Any reply other than "OK" is shown; either way column events are accepted again.
    ''' </summary>
    Private Sub ProcessCompleteGridviewColumns(ByVal TempStr As String)
        If TempStr <> "OK" Then
            MsgBox(TempStr)
        End If
        ReadyChangeColumns = True
    End Sub

    ''' <summary>
    ''' Polls the print and export slots while jobs run, keeping picProgress visible. When a slot's
    ''' ThreadIsBegin flag drops, its ThreadIsLock is released and the id forgotten; a finished
    ''' print job opens the report viewer only if pub_tmpDs has rows. The timer stops once neither
    ''' job is pending.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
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
                ' IsPrintRec guards against opening a second viewer for the same result.
                If pub_tmpDs.Tables.Count > 0 AndAlso (pub_tmpDs.Tables(0).Rows.Count > 0 And IsPrintRec = False) Then
                    IsPrintRec = True
                    PrintReport()
                End If

                t_menu_record_Print.Enabled = True
                s_menu_print.Enabled = True
            End If
        End If

        If Len(ExportThreadId) = 0 And Len(PrintThreadId) = 0 Then
            Timer1.Enabled = False
            picProgress.Visible = False
        End If
    End Sub
End Class
