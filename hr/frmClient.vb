''' <summary>
''' Lists client records joined to their area in a paged grid, filtered either by the free-text box
''' or by an advanced condition set, and offers add, edit, delete, print and export. Load checks
''' rights and sets the default column view, then GetPageCount counts matching rows through a
''' reflection-loaded search service, CountPageSize resets to page one, and GetGridList fetches that
''' page. Filter and search changes run this whole chain, while page moves call GetGridList alone.
''' GetWhereStr together with CustWhereDs supplies the same filter to counting, listing, printing
''' and exporting, and mSeqId, taken from the entered row, is the key that edit and delete use.
''' Print and export run on worker threads that hold a shared thread slot, and Timer1 polls the
''' shared ThreadIsBegin flags to release the slot and, for printing, to open the report.
''' </summary>
Public Class frmClient
    '导航菜单 客户资料  客户系列

    Private mAreaCode As String = ""  '业务员所在部门
    ''' <summary>
    ''' One-based page number. CountPageSize and the first-page menus set it to 1, and the
    ''' navigation handlers keep it between 1 and mPageCount.
    ''' </summary>
    Private mPage As Integer = 1    '当前页数
    ''' <summary>
    ''' Divisor in CountPageSize, so it must stay nonzero. The Validated handler only accepts a
    ''' value that does not round to zero.
    ''' </summary>
    Private mPageSize As Integer = 25   '首页默认为 25 行
    ''' <summary>
    ''' Ceiling of mTotRec / mPageSize, or 0 when no record matches.
    ''' </summary>
    Private mPageCount As Integer = 0  '总页数
    Private mTotRec As Integer = 0  '记录总数
    ''' <summary>
    ''' Filled from hidden column 0 of the entered row. GetGridList and a successful delete clear
    ''' it, and edit and delete do nothing while it is empty.
    ''' </summary>
    Private mSeqId As String = "" '当前鼠标所在行的流水号

    ''' <summary>
    ''' Lets the view dropdown be read from the database lazily, on first focus. picSelCustView
    ''' resets it so that the next refresh reads the list again.
    ''' </summary>
    Private IsGetCustView As Boolean = False  '是否已加载客户视图
    Private CustViewName As String = ""
    ''' <summary>
    ''' Set at the end of GetGridList. txtCustView_SelectedIndexChanged compares the new name
    ''' against it so that picking the current view again reloads nothing.
    ''' </summary>
    Private OldCustViewName As String = ""  '用于存放每次刷新前的视图名称
    Private dftCustViewName As String = "默认视图" '默认页面视图名称
    ''' <summary>
    ''' Select list passed to both the page query and the export. Its aliases become the grid
    ''' headers.
    ''' </summary>
    Private ViewSQLStr As String = "" '用户视图自定义的表头字段(需要显示虚拟名)
    ''' <summary>
    ''' Character flags from clsLoginChecking. If the string is empty, the form closes on Load, and
    ''' SetMenuStatus reads positions 2, 3 and 4.
    ''' </summary>
    Private RightStr As String = ""
    ''' <summary>
    ''' GetGridList applies these arrays by column index, and only when IsReset is set. The loop
    ''' length comes from AlignArr, so WidthArr needs at least as many entries.
    ''' </summary>
    Private AlignArr As String()
    Private WidthArr As String()
    ''' <summary>
    ''' True means the next GetGridList reapplies widths, alignments and read-only flags.
    ''' GetDefaultView and ResetCustView set it, and GetGridList clears it after applying.
    ''' </summary>
    Private IsReset As Boolean = True
    ''' <summary>
    ''' Keeps the page-size list handler from querying while Load is still filling the list and
    ''' setting its text.
    ''' </summary>
    Private IsReady As Boolean = False
    ''' <summary>
    ''' False while the grid is being rebuilt or a layout save is running, so that width changes
    ''' made by the code itself are not saved back as user choices.
    ''' </summary>
    Private ReadyChangeColumns As Boolean = False  '是否可以改变GridView Columns 位置  

    ''' <summary>
    ''' Holds the conditions chosen in the advanced search form. While it has any table, GetWhereStr
    ''' ignores the text box, and btnSave replaces it with an empty set.
    ''' </summary>
    Private CustWhereDs As New DataSet  '用于保存满足条件的查询结果
    ''' <summary>
    ''' Slot ids held by the running print and export jobs, empty when idle. Timer1 clears each one
    ''' once its ThreadIsBegin flag turns false.
    ''' </summary>
    Private PrintThreadId As String = ""
    Private ExportThreadId As String = ""
    ''' <summary>
    ''' Makes sure each finished print opens the report form only once.
    ''' </summary>
    Private IsPrintRec As Boolean = False


    ''' <summary>
    ''' Taken from the shared login values when the form is created, and passed to every service
    ''' call.
    ''' </summary>
    Private mUserId As String = pub_UserName
    Private mPassword As String = pub_Password

    Private Sub frmClient_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        '验证用户操作的权限 0:表示不可用  1:表示可用
        Dim checking As New clsLoginChecking
        ' Rights are read before anything else, so a user without any right never reaches a query.
        RightStr = checking.GetUserRight("client", True)
        If Len(RightStr) = 0 Then
            Me.Dispose()
            Exit Sub
        End If
        checking = Nothing
        '初始行数 
        txtPerPage.Items.Add("25")
        txtPerPage.Items.Add("30")
        txtPerPage.Items.Add("40")
        txtPerPage.Items.Add("60")
        txtPerPage.Items.Add("80")
        ' Matches the initial mPageSize of 25, so the box and the field agree before any query
        ' runs.
        txtPerPage.Text = 25

        ' Sets up the built-in column view before the first load, so that the first GetGridList
        ' has a select list and styling arrays to apply.
        GetDefaultView()

        CustViewName = dftCustViewName
        OldCustViewName = dftCustViewName
        txtCustView.Items.Add(CustViewName)
        txtCustView.Text = CustViewName
        ' Set only after txtPerPage has its text, so the page-size handler cannot start a query
        ' before the view exists.
        IsReady = True
        '下拉客户视图
        getDefaultCustView("client")
        '获取总页数
        GetPageCount()
    End Sub

    ''' <summary>
    ''' Restores the built-in select list of nine aliased client and area columns. AlignArr has 11
    ''' entries, which decides how many columns GetGridList styles, and WidthArr index 0 belongs to
    ''' the first column, which GetGridList hides.
    ''' </summary>
    Private Sub GetDefaultView()
        '设置默认状态(包含默认表头名称，正文数据对齐方式数组，单元格宽度数组)
        Try
            ViewSQLStr = "A.code as '客户编号', A.shortname as '客户名称', A.coname as '公司名称', A.address as '地址', " & _
                                  "A.contact as '联系人', A.tel as '联系电话', A.phone as '手机', A.faxno as '传真', B.area as '区域'"
            ReDim AlignArr(10)
            AlignArr(0) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(1) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(2) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(3) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(4) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(5) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(6) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(7) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(8) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(9) = DataGridViewContentAlignment.MiddleLeft
            AlignArr(10) = DataGridViewContentAlignment.MiddleLeft

            ReDim WidthArr(14)
            WidthArr(0) = 5 'SeqId
            WidthArr(1) = 40
            WidthArr(2) = 40
            WidthArr(3) = 100
            WidthArr(4) = 150
            WidthArr(5) = 150
            WidthArr(6) = 90
            WidthArr(7) = 90
            WidthArr(8) = 90
            WidthArr(9) = 90
            WidthArr(10) = 90
            IsReset = True
            ' Dropping the old binding lets the next bind build columns from the new select list.
            GV.DataSource = Nothing
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Choosing a size from the list replaces mPageSize and recounts, which also returns to page
    ''' one.
    ''' </summary>
    Private Sub txtPerPage_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPerPage.SelectedIndexChanged
        If Not IsReady Then Exit Sub
        If Len(txtPerPage.Text) > 0 Then
            mPageSize = txtPerPage.Text
            GetPageCount()
        End If
    End Sub

    ''' <summary>
    ''' Handles sizes typed by hand. Non-numeric text is put back to the current size, and a
    ''' different number is rounded and made positive before the recount.
    ''' </summary>
    Private Sub txtPerPage_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPerPage.Validated
        If Not IsNumeric(txtPerPage.Text) Then txtPerPage.Text = mPageSize
        If Len(txtPerPage.Text) > 0 Then
            If txtPerPage.Text <> mPageSize Then
                ' Example: "-40.6" gives Val -40.6, which rounds to -41, so mPageSize becomes 41.
                ' "0.4" rounds to 0, so the old size is kept and written back into the box.
                If Math.Round(Val(txtPerPage.Text), 0) <> 0 Then mPageSize = Math.Abs(Math.Round(Val(txtPerPage.Text), 0))
                txtPerPage.Text = mPageSize
                GetPageCount()
            End If
        Else
            txtPerPage.Text = mPageSize
        End If
    End Sub


    ''' <summary>获取查询条件，加载总页数，每页记录条数，当前页数</summary>
    ''' <remarks></remarks>
    Private Sub GetPageCount()
        ' Loads searchservice.dll from pub_DllPath by reflection and calls
        ' SearchData.GetCustomerSQLDsWithCustWhereDs with the credentials, the join tables, a
        ' count(*) column, the where string and the condition set. CountPageSize and GetGridList
        ' run after the Try block, so even after an error the page resets to one and the grid
        ' reloads, using whatever mTotRec then holds.
        Dim strLibPath As String, objLib As System.Reflection.Assembly, paramsObjects() As Object
        Try
            Dim TbNameStr As String = "client as A,area as B"
            Dim ColumnStr As String = "count(*) as totrec"
            Dim WhereStr As String = GetWhereStr()
            strLibPath = pub_DllPath & "searchservice.dll"
            objLib = System.Reflection.Assembly.LoadFrom(strLibPath)
            Dim classType As Type = objLib.GetType("SearchData")
            Dim pObject As Object = System.Activator.CreateInstance(classType)
            Dim pMethodInfoObj As System.Reflection.MethodInfo = classType.GetMethod("GetCustomerSQLDsWithCustWhereDs")
            paramsObjects = New Object() {mUserId, mPassword, TbNameStr, ColumnStr, WhereStr, CustWhereDs}
            Dim ds As New DataSet
            ds = pMethodInfoObj.Invoke(pObject, paramsObjects)
            If ds.Tables.Count > 0 Then
                ' Takes the count from the first row of the first table.
                mTotRec = ds.Tables(0).Rows(0)("totrec")
            Else
                mTotRec = 0
                MsgBox("出错啦！无法返回表!")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        CountPageSize()
        GetGridList() '获取表格数据
    End Sub

    ''' <summary>
    ''' Resets to page one, clears the labels and works out the page count by ceiling division.
    ''' Example: 53 records at 25 per page gives Fix(2.12) = 2, and since 2.12 &gt; 2 the result is
    ''' 3 pages. 50 records gives exactly 2.0, which stays 2.
    ''' </summary>
    Private Sub CountPageSize()
        mPage = 1
        mPageCount = 0 '总页数
        lblPage.Text = "" '当前页数
        lblTotPage.Text = ""
        lblTotRec.Text = ""
        ' When no record matches, mPageCount stays 0 while mPage is 1.
        If mTotRec > 0 Then
            '计算出总页数
            Dim ipage As Integer = Fix(mTotRec / mPageSize)
            If mTotRec / mPageSize > ipage Then
                ipage = ipage + 1
            End If
            mPageCount = ipage
        End If
        GetPageStatus()
    End Sub

    ''' <summary>
    ''' Writes the labels and then refreshes the menus, so menu availability always follows the
    ''' current mPage and mPageCount.
    ''' </summary>
    Private Sub GetPageStatus()
        lblPage.Text = mPage & "页"
        lblTotPage.Text = mPageCount & "页"
        lblTotRec.Text = mTotRec & "个客户"
        SetMenuStatus()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Dropping the advanced conditions makes GetWhereStr use the text box again.
        CustWhereDs = New DataSet
        GetPageCount()
    End Sub

    Private Sub btnFindSwitch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindSwitch.Click
        SetLocation(False)
    End Sub

    ''' <summary>
    ''' Loads viewservice.dll by reflection and calls ViewData.GetPageDataSetBySeqId with the view's
    ''' select list, the join, the filter, the condition set, the area-then-code ordering, and the
    ''' page number and size as strings. Column 0 is hidden and serves as the row key for
    ''' GV_RowEnter. Styling is applied only after a view change (IsReset), and every column except
    ''' index 1 is made read-only.
    ''' </summary>
    Private Sub GetGridList()
        mSeqId = ""
        ' Switched off so that the widths applied below do not trigger ReSetColumnsSequence and
        ' get saved as a user layout.
        ReadyChangeColumns = False
        Dim FromStr As String = "client as A,area as B"
        Dim WhereStr As String = GetWhereStr()
        Dim OrderKey As String = "A.areacode,A.code"
        Dim dataSet As New DataSet, strLibPath As String, objLib As System.Reflection.Assembly, paramsObjects() As Object
        Try
            strLibPath = pub_DllPath & "viewservice.dll"
            objLib = System.Reflection.Assembly.LoadFrom(strLibPath)
            Dim classType As Type = objLib.GetType("ViewData")
            Dim pObject As Object = System.Activator.CreateInstance(classType)
            Dim pMethodInfoObj As System.Reflection.MethodInfo = classType.GetMethod("GetPageDataSetBySeqId")
            paramsObjects = New Object() {mUserId, mPassword, ViewSQLStr, FromStr, WhereStr, CustWhereDs, OrderKey, mPage.ToString, mPageSize.ToString}
            dataSet = pMethodInfoObj.Invoke(pObject, paramsObjects)
            If dataSet.Tables.Count > 0 Then
                '单据头表
                GV.DataSource = dataSet.Tables(0)
                GV.AllowUserToAddRows = False
                GV.AllowUserToDeleteRows = False
                GV.Columns(0).Visible = False
                If IsReset Then '设置列宽和对齐方式
                    IsReset = False
                    Dim iColumnIndex As Integer = 0
                    For iColumnIndex = 0 To AlignArr.Length - 1
                        GV.Columns(iColumnIndex).DefaultCellStyle.Alignment = AlignArr(iColumnIndex)
                        GV.Columns(iColumnIndex).Width = WidthArr(iColumnIndex)
                        If iColumnIndex <> 1 Then GV.Columns(iColumnIndex).ReadOnly = True
                    Next
                    GV.RowHeadersWidth = 22
                End If
            Else
                MsgBox("无法返回数据表信息", MsgBoxStyle.Question, "信息提示")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
        ' The steps after the Try block run whether or not the load succeeded.
        dataSet.Dispose()
        dataSet = Nothing
        OldCustViewName = CustViewName  '只有加载正确的视图后才更新视图名
        ' The column-change handlers are re-armed only once the grid has settled.
        ReadyChangeColumns = True
    End Sub

    ''' <summary>
    ''' Always starts with the client-to-area join. If advanced conditions exist, only the join is
    ''' returned and the service applies CustWhereDs itself. Otherwise the text, with single quotes
    ''' doubled, is split at its first space into at most two terms. Each term must match, through
    ''' LIKE with % on both sides, one of seven columns: code, short name, company name, address,
    ''' contact, phone and tel.
    ''' </summary>
    Public Function GetWhereStr() As String
        '该方法加载为公共方法，用于在其他窗口调用(必须实例化了该窗口，再引用函数)
        Dim WhereStr As String = "A.areacode=B.code"
        If CustWhereDs.Tables.Count > 0 Then Return WhereStr

        If Len(txtFind.Text) > 0 Then
            ' WhereStr always holds the join at this point, so " and " is always added.
            If Len(WhereStr) > 0 Then WhereStr = WhereStr & " and "
            Dim StrByUser As String = Replace(txtFind.Text, "'", "''")
            Dim Str1 As String = "", Str2 As String = ""
            ' Example: "li 138" gives Str1 "%li%" and Str2 "%138%", and both groups must match. In
            ' "a b c" everything after the first space stays as one term, "%b c%". A leading space
            ' gives an empty first term, "%%", which matches any non-null value.
            If InStr(1, StrByUser, " ") > 0 Then
                Str1 = Strings.Left(StrByUser, InStr(1, StrByUser, " ") - 1)
                Str2 = LTrim(Strings.Right(StrByUser, Len(StrByUser) - Len(Str1) - 1))
                Str1 = "%" & Str1 & "%"
                Str2 = "%" & Str2 & "%"
                WhereStr = WhereStr & "((A.Code like '" & Str1 & "' or  A.shortname like '" & Str1 & "' or A.coname like '" & Str1 & "' or A.address like '" & Str1 & "' or " & _
                "A.contact like '" & Str1 & "' or A.phone like '" & Str1 & "' or A.tel like '" & Str1 & "')"
                WhereStr = WhereStr & " and "
                WhereStr = WhereStr & "(A.Code like '" & Str2 & "' or  A.shortname like '" & Str2 & "' or A.coname like '" & Str2 & "' or A.address like '" & Str2 & "' or " & _
                "A.contact like '" & Str2 & "' or A.phone like '" & Str2 & "' or A.tel like '" & Str2 & "'))"
            Else
                Str1 = "%" & StrByUser & "%"
                WhereStr = WhereStr & "(A.Code like '" & Str1 & "' or  A.shortname like '" & Str1 & "' or A.coname like '" & Str1 & "' or A.address like '" & Str1 & "' or " & _
                "A.contact like '" & Str1 & "' or A.phone like '" & Str1 & "' or A.tel like '" & Str1 & "')"
            End If
        End If
        Return WhereStr
    End Function


    '激活客户添加窗口
    Private Sub t_menu_file_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_File_add.Click
        ' Opens the shared client dialog in add mode. The list is not reloaded afterwards.
        frmClientAdd.ShowDialog()
    End Sub
    Private Sub s_menu_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_add.Click
        frmClientAdd.ShowDialog()
    End Sub


    '激活修改客户窗口
    Private Sub t_menu_file_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_File_Edit.Click
        UpdateClient()
    End Sub
    Private Sub s_menu_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_edit.Click
        UpdateClient()
    End Sub
    ''' <summary>
    ''' Passes the selected key to the shared dialog through pub_tmpSeqId and empties pub_tmpOdrNo.
    ''' The key is cleared after the dialog closes, so a later add opens without it. The grid is not
    ''' reloaded.
    ''' </summary>
    Private Sub UpdateClient()
        If Len(mSeqId) > 0 Then
            pub_tmpSeqId = mSeqId
            pub_tmpOdrNo = ""
            frmClientAdd.ShowDialog()
            pub_tmpSeqId = ""
        End If
    End Sub

    ''' <summary>
    ''' A column dragged or resized by the user after a load saves the layout. During reloads the
    ''' flag blocks this.
    ''' </summary>
    Private Sub GV_ColumnDisplayIndexChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles GV.ColumnDisplayIndexChanged
        If ReadyChangeColumns Then ReSetColumnsSequence()
    End Sub

    Private Sub GV_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles GV.ColumnWidthChanged
        If ReadyChangeColumns Then ReSetColumnsSequence()
    End Sub

    Private Sub GV_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GV.DoubleClick
        If Len(mSeqId) > 0 Then UpdateClient()
    End Sub

    '激活删除客户窗口
    Private Sub s_menu_del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_del.Click
        DeleteClient()
    End Sub

    Private Sub t_menu_File_Del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_File_Del.Click
        DeleteClient()
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then loads deleteservice.dll and calls DeleteData.DeleteRecords for
    ''' the client table with mSeqId. The service returns "OK" on success. Any other text is shown
    ''' to the user as it stands. After a success the form recounts, which returns the list to page
    ''' one.
    ''' </summary>
    Private Sub DeleteClient()
        If Len(mSeqId) > 0 Then
            If MsgBox("确定删除当前商品信息吗?", MsgBoxStyle.YesNo, "信息提示") = MsgBoxResult.No Then Exit Sub
            Dim strLibPath As String, objLib As System.Reflection.Assembly, paramsObjects() As Object
            Try
                Dim tbNameStr As String = "client"
                strLibPath = pub_DllPath & "deleteservice.dll"
                objLib = System.Reflection.Assembly.LoadFrom(strLibPath)
                Dim classType As Type = objLib.GetType("DeleteData")
                Dim pObject As Object = System.Activator.CreateInstance(classType)
                Dim pMethodInfoObj As System.Reflection.MethodInfo = classType.GetMethod("DeleteRecords")
                paramsObjects = New Object() {mUserId, mPassword, tbNameStr, mSeqId}
                Dim Str As String = pMethodInfoObj.Invoke(pObject, paramsObjects)
                If Str = "OK" Then
                    mSeqId = ""
                    MsgBox("记录已删除", MsgBoxStyle.Information, "信息提示")
                    GetPageCount()
                Else
                    MsgBox(Str, MsgBoxStyle.Information, "信息提示")
                End If
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
            End Try
        End If
    End Sub

    Private Sub t_menu_batchbusiness_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_batchbusiness.Click
        ' Opens the shared default instance without blocking.
        frmBatchBusiness.Show()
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
    ''' Passes the table id and the current conditions to the search dialog through shared fields.
    ''' If pub_tmpId is still nonempty after the dialog, the returned conditions are adopted, the
    ''' find panel is hidden and the list is recounted.
    ''' </summary>
    Private Sub CustSearchRecords()
        pub_tmpId = "client"
        pub_tmpDs = New DataSet()
        pub_tmpDs = CustWhereDs
        frmCustSearch.ShowDialog()
        If Len(pub_tmpId) > 0 Then
            CustWhereDs = pub_tmpDs
            SetLocation(True)
            '查找数据并列表
            GetPageCount()
        End If
    End Sub

    ''' <summary>
    ''' Shows the free-text panel only outside advanced search. Hiding the panel does not clear
    ''' CustWhereDs; btnSave does.
    ''' </summary>
    Private Sub SetLocation(ByVal isCustSearch As Boolean)
        If isCustSearch Then
            panFind.Visible = False
        Else
            panFind.Visible = True
        End If
    End Sub

    '页头
    Private Sub t_menu_record_top_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Top.Click
        ' A page move does not recount. The status is updated before the fetch so the menus match
        ' the new page.
        mPage = 1
        GetPageStatus()
        GetGridList()
    End Sub
    Private Sub s_menu_top_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_top.Click
        mPage = 1
        GetPageStatus()
        GetGridList()
    End Sub

    '上一页
    Private Sub t_menu_record_preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Preview.Click
        ' Clamped at 1, so "previous" on page one reloads the same page.
        mPage -= 1
        If mPage < 1 Then mPage = 1
        GetPageStatus()
        GetGridList()
    End Sub
    Private Sub s_menu_preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_preview.Click
        mPage -= 1
        If mPage < 1 Then mPage = 1
        GetPageStatus()
        GetGridList()
    End Sub

    '下一页
    Private Sub t_menu_record_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Next.Click
        ' Clamped to mPageCount. Example: page 3 of 3 stays on 3, and SetMenuStatus then disables
        ' next and last.
        mPage += 1
        If mPage >= mPageCount Then mPage = mPageCount
        GetPageStatus()
        GetGridList()
    End Sub
    Private Sub s_menu_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_next.Click
        mPage += 1
        If mPage >= mPageCount Then mPage = mPageCount
        GetPageStatus()
        GetGridList()
    End Sub

    '页尾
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

    '打印（多线程处理更新数据信息）
    Private Sub t_menu_record_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Print.Click
        PrintRecords()
    End Sub
    Private Sub s_menu_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_print.Click
        PrintRecords()
    End Sub

    ''' <summary>
    ''' Reserves a free thread slot through clsCommon and releases the slot of any earlier print. An
    ''' empty id means none is free. The job gets the Print_Client procedure, the report file name,
    ''' the same filter and conditions as the grid, and the slot id. The print menus stay off until
    ''' Timer1 sees the slot finish.
    ''' </summary>
    Private Sub PrintRecords()
        Dim Common As New clsCommon, ProcedureName As String, ReportFileName As String
        Dim tmpId As String = Common.GetEmptyThreadLine
        PrintThreadId = Common.ReleaseThreadLine(PrintThreadId)
        If Len(tmpId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")    '线程已用尽
            Exit Sub
        End If
        ProcedureName = "Print_Client"
        ReportFileName = "客户卡片资料.rpt"
        Dim WhereStr As String = GetWhereStr(), WhereDs As DataSet = CustWhereDs, WhereDsSubWhereStr As String = ""
        Try
            Dim clsObj As New clsPrintDataThread
            clsObj.m_procedureName = ProcedureName
            clsObj.m_whereStr = WhereStr
            clsObj.m_whereDs = WhereDs
            clsObj.m_WhereDsSubWhereStr = WhereDsSubWhereStr
            clsObj.m_reportfilename = ReportFileName
            clsObj.m_ThreadId = tmpId
            ' 传递消息。

            Dim thread As New System.Threading.Thread(AddressOf clsObj.PrintData)
            PrintThreadId = tmpId
            t_menu_record_Print.Enabled = False
            s_menu_print.Enabled = False

            ' The completion handler is attached before Start, so the job cannot finish before the
            ' form is listening.
            AddHandler clsObj.ProcessComplete_PrintData, AddressOf ProcessCompletePrint
            thread.Start()
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' An ErrStr starting with "N" counts as a failure; pub_tmpDs is then emptied so that Timer1
    ''' opens no report. Otherwise the data and report name go into the shared fields. ThreadIsBegin
    ''' is cleared last, which is what Timer1 waits on, so the data is already in place when Timer1
    ''' reacts.
    ''' </summary>
    Private Sub ProcessCompletePrint(ByVal ErrStr As String, ByVal ds As DataSet, ByVal ReportFileName As String, ByVal ThreadId As Integer)
        '线程完成后执行的代码并刷新当前窗体
        If Strings.Left(ErrStr, 1) = "N" Then
            pub_tmpDs = New DataSet
            MsgBox(ErrStr.ToString)
        Else
            pub_tmpDs = New DataSet
            pub_tmpDs = ds
            pub_tmpRptName = ReportFileName
        End If
        ThreadIsBegin(ThreadId) = False
    End Sub


    '显示报表
    Private Sub PrintReport()
        ' Opens a new report window and drops the flag so that the next finished print can open
        ' one.
        If IsPrintRec Then
            Dim frmShowReportObj As New frmShowReport
            frmShowReportObj.Show()
            IsPrintRec = False
        End If
    End Sub

    '导出（多线程处理更新数据信息）
    Private Sub t_menu_record_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Export.Click
        ExportRecords()
    End Sub
    Private Sub s_menu_export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_export.Click
        ExportRecords()
    End Sub
    ''' <summary>
    ''' Needs a view name, because the export uses the view's select list. frmAskSavePath returns
    ''' the target path in pub_tmpValue, and an empty value means cancel. The job gets the same
    ''' join, filter, conditions and ordering as the grid, but no page number. Unlike printing, the
    ''' export menus are not disabled while the job runs.
    ''' </summary>
    Private Sub ExportRecords()
        If Len(txtCustView.Text) = 0 Then
            MsgBox("请选择要导出的模板格式！")
            Exit Sub
        End If

        pub_tmpValue = ""
        frmAskSavePath.ShowDialog()
        If Len(pub_tmpValue) > 0 Then
            Dim Common As New clsCommon, filename As String, OrderKey As String
            ExportThreadId = Common.ReleaseThreadLine(ExportThreadId)
            Dim tmpId As String = Common.GetEmptyThreadLine
            If Len(tmpId) = 0 Then
                MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")    '线程已用尽
                Exit Sub
            End If
            Common = Nothing
            filename = pub_tmpValue
            OrderKey = "A.areacode,A.code"
            Dim WhereStr As String = GetWhereStr()

            Try
                Dim clsObj As New clsExportDataThread
                clsObj.m_tbNameStr = "client as A,area as B"
                clsObj.m_whereStr = WhereStr
                clsObj.m_whereDs = CustWhereDs
                clsObj.m_SQLStr = ViewSQLStr
                clsObj.m_groupKey = ""
                clsObj.m_orderKey = OrderKey
                clsObj.m_filename = filename
                clsObj.m_ThreadId = tmpId
                clsObj.m_ExportDs = New DataSet
                ' 传递消息。
                Dim thread As New System.Threading.Thread(AddressOf clsObj.ExportDsToExcel)
                ExportThreadId = tmpId
                AddHandler clsObj.ProcessComplete_ExportData, AddressOf ProcessComplete
                thread.Start()
                Timer1.Enabled = True
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Frees the slot flag so that Timer1 can release it, and shows the export result text.
    ''' </summary>
    Private Sub ProcessComplete(ByVal ErrStr As String, ByVal ThreadId As Integer)
        '线程完成后执行的代码
        ThreadIsBegin(ThreadId) = False
        MsgBox(ErrStr.ToString)
    End Sub

    Private Sub m_guide_Area_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_Area.Click
        Dim frmObj As New frmArea
        frmObj.Show()
    End Sub

    Private Sub m_guide_OtherData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_OtherData.Click
        Dim frmObj As New frmOtherData
        frmObj.Show()
    End Sub

    Private Sub m_guide_clientrpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_clientrpt.Click
        Dim frmObj As New frmClientRpt
        frmObj.Show()
    End Sub

    ''' <summary>
    ''' Resets the menus and then enables edit, delete, print, export and navigation only when
    ''' records exist. First and previous are disabled on page one, and next and last on the final
    ''' page; with a single page all four are off. Rights are checked last, so a "0" at position 2
    ''' (add and edit), 3 (delete) or 4 (print and export) overrides everything above.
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

        '对查看权限的控制,以及是否有打印和修改单据的权限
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

    Private Sub GV_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.RowEnter
        ' Skips the placeholder new row, which has no key.
        Dim isNewRow As Boolean = GV.Rows(e.RowIndex).IsNewRow
        Try
            If Not isNewRow Then
                mSeqId = GV.Rows(e.RowIndex).Cells(0).Value
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    Private Sub txtCustView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustView.GotFocus
        ' Fills the dropdown only on first focus.
        If Not IsGetCustView Then Me.RefreshUserCustView()
    End Sub

    ''' <summary>
    ''' Empty text is put back to the current view name. A different name resets the styling arrays,
    ''' through GetDefaultView for the built-in name or ResetCustView otherwise, and reloads the
    ''' current page. No recount is done, because the view changes only the columns, not the rows.
    ''' </summary>
    Private Sub txtCustView_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustView.SelectedIndexChanged
        Try
            If Len(txtCustView.Text) > 0 Then
                CustViewName = txtCustView.Text '得到的新视图名称用于传递到查询条件的方法中，再赋予到OldCustViewName，与下次的新视图进行比较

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
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Asks clsCommon for the user's default view of the given table. If none is returned, the
    ''' built-in view already set up in Load stays in effect.
    ''' </summary>
    Private Sub getDefaultCustView(ByVal tableid As String)
        '获取客户自定义的默认视图名称（在页面装载时执行）
        Dim tmpDftViewName As String
        Try
            Dim Common As New clsCommon
            tmpDftViewName = Common.GetDefaultCustViewName(tableid, False) '用户有默认，则获取视图名，用户未定义默认，则使用产品的默认设置
            Common = Nothing
            If Len(tmpDftViewName) > 0 Then
                txtCustView.Text = tmpDftViewName    '这个必须赋值
                CustViewName = tmpDftViewName
                '根据获得的数组重新设置视图和查询窗口
                ResetCustView()
                GV.DataSource = Nothing
                GetGridList()
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' Gets the select list for CustViewName and sizes both arrays from pub_tmpWidthArr, which is
    ''' read right after the call. ReDim without Preserve discards the old values. Widths 0 to 2 are
    ''' fixed, index 1 is centred, and entries from 3 on are copied from pub_tmpWidthArr and
    ''' pub_tmpAlignArr. AlignArr entries 0 and 2 are left unset.
    ''' </summary>
    Private Sub ResetCustView()
        '根据获得的数组重新设置视图和查询窗口
        Try
            IsReset = True
            '根据业务表名和视图名获取视图SQL表达式字符串(页面定义)
            Dim Common As New clsCommon
            ViewSQLStr = Common.GetCustViewSQLStr(CustViewName, 3)
            Dim iarrlen As Integer = pub_tmpWidthArr.Length - 1
            ReDim WidthArr(iarrlen)
            ReDim AlignArr(iarrlen)
            Dim iCount As Integer = 0
            WidthArr(0) = 50
            WidthArr(1) = 30
            WidthArr(2) = 5 ' seq: the column's minimum width, which .NET gives it in place of an empty one
            AlignArr(1) = DataGridViewContentAlignment.MiddleCenter
            For iCount = 3 To iarrlen
                WidthArr(iCount) = pub_tmpWidthArr(iCount)
                AlignArr(iCount) = pub_tmpAlignArr(iCount)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' After the view editor closes, the dropdown is read again, since views may have been added or
    ''' renamed.
    ''' </summary>
    Private Sub picSelCustView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSelCustView.Click
        pub_tmpValue = "client"
        frmCustView.ShowDialog()
        IsGetCustView = False
        RefreshUserCustView()
        txtCustView.Focus()
    End Sub

    Private Sub RefreshUserCustView()
        Dim Common As New clsProcessTree
        ' Rebuilds the list from the custview rows for the client table while keeping the current
        ' text. The built-in name is then added, so it can always be chosen.
        Common.AssignComBomList("custview", "viewname as descn", "viewtable='client'", "seqid", txtCustView, txtCustView.Text)
        txtCustView.Items.Add(dftCustViewName)
        IsGetCustView = True
        Common = Nothing
    End Sub

    ''' <summary>
    ''' 设置当前触发单元格事件的列顺序与宽度
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ReSetColumnsSequence()
        ReadyChangeColumns = False
        Dim mCol As New clsProcessGridViewColumns
        mCol.m_ViewName = txtCustView.Text
        mCol.m_ViewTable = "client"
        mCol.m_GridView = GV
        mCol.m_UserId = mUserId
        mCol.m_Password = mPassword
        Dim thread As New System.Threading.Thread(AddressOf mCol.SetColumnsSequence)
        AddHandler mCol.ProcessComplete_GridviewColumns, AddressOf ProcessCompleteGridviewColumns
        thread.Start()
    End Sub

    Private Sub ProcessCompleteGridviewColumns(ByVal ErrStr As String)
        If ErrStr <> "OK" Then
            MsgBox(ErrStr)
        End If
        ReadyChangeColumns = True
    End Sub

    '监控所有线程，如果都执行完毕，则设置计时器为不可用
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Shows progress while an export slot is held. Once its flag is false, the slot is
        ' unlocked and forgotten.
        If Len(ExportThreadId) > 0 Then
            picProgress.Visible = True
            If Not ThreadIsBegin(ExportThreadId) Then
                ThreadIsLock(ExportThreadId) = False
                ExportThreadId = ""
            End If
        End If

        If Len(PrintThreadId) > 0 Then
            picProgress.Visible = True
            ' When the print job has finished, the report opens only if the returned data has rows
            ' and no report is already pending. The print menus come back either way.
            If Not ThreadIsBegin(PrintThreadId) Then
                ThreadIsLock(PrintThreadId) = False
                PrintThreadId = ""
                If pub_tmpDs.Tables.Count > 0 Then
                    If pub_tmpDs.Tables(0).Rows.Count > 0 And Not IsPrintRec Then
                        IsPrintRec = True
                        PrintReport()
                    End If
                End If

                t_menu_record_Print.Enabled = True
                s_menu_print.Enabled = True
            End If
        End If

        ' With both jobs done, polling stops and the progress image is hidden.
        If Len(ExportThreadId) = 0 And Len(PrintThreadId) = 0 Then
            Timer1.Enabled = False
            picProgress.Visible = False
        End If

    End Sub

    Private Sub GV_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.CellContentClick

    End Sub
End Class
