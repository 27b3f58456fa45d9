''' <summary>
''' Shows the training records of the emp_train table in a paged grid and lets the user filter, add,
''' edit, delete, approve, print and export them. Quick filters, or a custom condition set in
''' CustWhereDs, feed GetWhereStr; GetPageCount counts the matching rows through a search service;
''' CountPageSize sets up the pages; GetGridList fetches and binds one page through a view service.
''' Both services are loaded by reflection from pub_DllPath. The column list and the per-column
''' width and alignment arrays come from the built-in layout or a saved view, and are applied to the
''' grid only when IsReset is set. Approve, print and export run on worker threads that share
''' numbered slots in the global ThreadIsBegin, ThreadIsLock and ThreadStr arrays, and Timer1 polls
''' those slots to finish each job on the form. The digits of the user's rights string decide which
''' menus are enabled.
''' </summary>
Public Class frmTrainList

#Region "Variables"

    '====================================================================
    '  Class:frmTrainList()
    ' Remark: Class of 培训信息管理
    '   Date: 2010-01-05
    'Update: 2010-01-05
    '====================================================================

    Private mDeptCode As String = ""
    Private mPage As Integer = 1               '当前页
    Private mPageSize As Integer = 25          '每页纪录数
    Private mPageCount As Integer = 0          '总页数
    Private mTotRec As Integer = 0             '总记录数
    Private mSeqId As String = ""

    ''' <summary>
    ''' Set once RefreshUserCustView has filled the view drop-down, so focusing txtCustView loads
    ''' the saved views only the first time; picSelCustView_Click clears it to force a reload.
    ''' </summary>
    Private IsGetCustView As Boolean = False
    ''' <summary>
    ''' Name of the view that ViewSQLStr and the width/alignment arrays describe; OldCustViewName is
    ''' the one last drawn by GetGridList, and the view box reloads only when the two differ.
    ''' </summary>
    Private CustViewName As String = ""
    Private OldCustViewName As String = ""
    ''' <summary>
    ''' Name that selects the built-in layout of GetDefaultView rather than a saved view;
    ''' RefreshUserCustView appends it after the saved names.
    ''' </summary>
    Private dftCustViewName As String = "默认视图"
    ''' <summary>
    ''' Select column list with its aliases, passed to the view and export services; ResetCustView
    ''' replaces it with the saved view's SQL.
    ''' </summary>
    Private ViewSQLStr As String = ""

    ''' <summary>
    ''' Which date box the shared calendar fills: 1 for txtDateFm, any other value for txtDateTo.
    ''' </summary>
    Private DatePos As Integer = 1
    ''' <summary>
    ''' Rights digits from GetUserRight: position 1 opens the list, 2 add/edit, 3 delete, 4
    ''' print/export, 5 approve, and a 0 denies that right. SetMenuStatus reads all five positions,
    ''' so the string must hold at least five numeric characters.
    ''' </summary>
    Private RightStr As String = ""

    ''' <summary>
    ''' Per-column settings indexed like the grid's columns, applied by GetGridList only on the
    ''' first load after IsReset is set.
    ''' </summary>
    Private FieldArr() As String
    Private AlignArr() As String
    Private WidthArr() As String

    ''' <summary>
    ''' True when the next GetGridList must reapply column widths and alignments; GetDefaultView and
    ''' ResetCustView set it, and GetGridList clears it once they are applied.
    ''' </summary>
    Private IsReset As Boolean = True
    ''' <summary>
    ''' Stays False until Load has filled the controls, so a SelectedIndexChanged raised while
    ''' txtPerPage is being set up does not query the services early.
    ''' </summary>
    Private IsReady As Boolean = False
    ''' <summary>
    ''' Guards the column reorder and resize handlers. It is False while GetGridList rebinds and
    ''' sizes columns and while a layout save runs, so changes made by code are not saved as the
    ''' user's layout.
    ''' </summary>
    Private ReadyChangeColumns As Boolean = False
    ''' <summary>
    ''' Conditions from the custom search dialog. While it holds any table, GetWhereStr ignores the
    ''' quick filter boxes, and this data set is what the services receive as the filter.
    ''' </summary>
    Private CustWhereDs As New DataSet

    ''' <summary>
    ''' Slot ids, as numeric strings, of the background approve, print and export jobs; empty when
    ''' no job runs. Timer1_Tick polls each non-empty one and clears it when its job ends.
    ''' </summary>
    Private ApproveThreadId As String = ""
    Private PrintThreadId As String = ""
    Private ExportThreadId As String = ""
    ''' <summary>
    ''' Set by Timer1_Tick just before PrintReport opens the report window, and cleared there, so
    ''' one finished print job opens one window.
    ''' </summary>
    Private IsPrintRec As Boolean = False

    ''' <summary>
    ''' Copied from the global login when the form instance is created; every service call passes
    ''' these as its first two arguments.
    ''' </summary>
    Private mUserId As String = pub_UserName
    Private mPassword As String = pub_Password

#End Region

#Region "form Load"

    ''' <summary>
    ''' Checks the user's rights, fills the drop-downs, sets up the default layout and the report
    ''' menus, then loads the first page. A user with no rights string, or with 0 in the first
    ''' position, never sees the form.
    ''' </summary>
    Private Sub frmTrainList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim myLoginCheck As New clsLoginChecking

        '1.检查是否有本表权限
        RightStr = myLoginCheck.GetUserRight("emp", True)
        If Len(RightStr) > 0 Then
            If CDbl(Mid(RightStr, 1, 1)) = 0 Then
                MsgBox("没有打开可查询权限！", MsgBoxStyle.Exclamation, "信息提示")
                Me.Dispose()
                Exit Sub
            End If
        Else
            ' An empty rights string closes the form without a message.
            Dispose()
            Exit Sub
        End If

        myLoginCheck = Nothing

        txtPerPage.Items.Add("25")
        txtPerPage.Items.Add("30")
        txtPerPage.Items.Add("40")
        txtPerPage.Items.Add("60")
        txtPerPage.Items.Add("80")
        ' Assigning 25 here can raise SelectedIndexChanged, which returns at once because IsReady
        ' is still False; mPageSize already starts at 25.
        txtPerPage.Text = 25

        txtDateType.Items.Add("培训起始日期")
        txtDateType.Items.Add("培训结束日期")
        txtDateType.Items.Add("录入日期")
        txtDateType.Text = "培训起始日期"
        ' The end date defaults to today, so the first query lists records whose chosen date
        ' (training start by default) is on or before today.
        txtDateTo.Text = Date.Now.Date

        txtResult.Items.Add("合格")
        txtResult.Items.Add("不合格")
        txtResult.Items.Add("不录用")

        ' The built-in layout goes first so the grid has columns even when no saved default view
        ' exists.
        Call GetDefaultView()

        CustViewName = dftCustViewName
        OldCustViewName = dftCustViewName
        txtCustView.Items.Add(CustViewName)
        txtCustView.Text = CustViewName

        ' From here on, a change in the page-size box re-queries.
        IsReady = True
        Call IniReportList("emp_train")

        ' A saved default view, if any, replaces the layout and draws the grid. GetPageCount then
        ' counts the records and reloads page 1 with the current filters.
        Call getDefaultCustView("emp_train")
        Call GetPageCount()
    End Sub

#End Region

#Region "自定义过程"

#Region "发出查询指令，获取当前页面数据"

    ''' <summary>
    ''' Restores the built-in column list and its matching width and alignment arrays. It sets
    ''' IsReset and unbinds the grid, so the next GetGridList rebuilds the columns and applies these
    ''' settings.
    ''' </summary>
    Private Sub GetDefaultView()

        Try
            ViewSQLStr = "A.descn as '培训内容', A.startdate as '起始日期'," & _
                         " A.enddate as '结束日期', A.orgain as '培训机构'," & _
                         " A.result as '培训结果', A.permit as '证书'," & _
                         " A.trainuser as '培训人员', A.appuser as '审核人'"

            ' A.descn 培训内容，A.result 培训结果，A.startdate 起始日期，A.enddate 结束日期，A.orgain 培训机构，A.permit 证书，A.trainuser 培训人员，A.appuser 审核人，id, cmpy, idate, iuser, appdate, appuser, apprane, seqid
            ReDim FieldArr(10)
            FieldArr(0) = "A.seqid"
            FieldArr(1) = "selitem"
            FieldArr(2) = "seq"
            FieldArr(3) = "A.descn"
            FieldArr(4) = "A.startdate"
            FieldArr(5) = "A.enddate"
            FieldArr(6) = "A.orgain"
            FieldArr(7) = "A.result"
            FieldArr(8) = "A.permit"
            FieldArr(9) = "A.tranuser"
            FieldArr(10) = "A.appuser"
            '列对齐方式
            ReDim AlignArr(10)
            ' The three arrays are indexed like the grid columns: 0 is seqid, 1 is
            ' selitem, 2 is seq, and then the fields in ViewSQLStr.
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
            '列宽度
            ReDim WidthArr(10)
            WidthArr(0) = 5                                  '隐藏列，无须定义列宽
            WidthArr(1) = 40                                 'selitem
            WidthArr(2) = 45
            WidthArr(3) = 200
            WidthArr(4) = 80
            WidthArr(5) = 80
            WidthArr(6) = 90
            WidthArr(7) = 100
            WidthArr(8) = 60
            WidthArr(9) = 200
            WidthArr(10) = 80

            IsReset = True
            GV.DataSource = Nothing

        Catch ee As Exception
            MsgBox(ee.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Choosing a size from the list recounts the pages and reloads; CountPageSize moves back to
    ''' page 1.
    ''' </summary>
    Private Sub txtPerPage_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPerPage.SelectedIndexChanged
        If IsReady = False Then Exit Sub

        If Len(txtPerPage.Text) > 0 Then
            ' Implicit string-to-Integer conversion; the list holds only whole numbers.
            mPageSize = txtPerPage.Text
            Call Me.GetPageCount()
        End If
    End Sub

    ''' <summary>
    ''' Normalises typed text. Non-numeric text falls back to the current size; a number is rounded
    ''' and made positive, so '-30.6' becomes 31; a value that rounds to 0 keeps the old size. When
    ''' the text differed from the current size, the box is rewritten with the accepted size and the
    ''' pages are recounted.
    ''' </summary>
    Private Sub txtPerPage_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPerPage.Validated
        If IsNumeric(txtPerPage.Text) = False Then txtPerPage.Text = mPageSize

        If Len(txtPerPage.Text) > 0 Then
            If CDbl(txtPerPage.Text) <> mPageSize Then
                If Math.Abs(Math.Round(Val(txtPerPage.Text), 0)) > 0 Then mPageSize = Math.Abs(Math.Round(Val(txtPerPage.Text), 0))
                txtPerPage.Text = mPageSize
                Call GetPageCount()
            End If
        Else
            txtPerPage.Text = mPageSize
        End If
    End Sub

    ''' <summary>
    ''' Asks the search service how many rows match, using the same table, where string and
    ''' CustWhereDs as GetGridList, then lets CountPageSize rebuild the paging and load page 1.
    ''' Every filter, page-size, delete and approve refresh goes through here.
    ''' </summary>
    Private Sub GetPageCount()

        Dim tbNameStr As String
        Dim ColNameStr As String
        Dim whereStr As String

        Dim DllPath As String
        Dim myAssm As System.Reflection.Assembly
        Dim myInfo As System.Type
        Dim myObj As Object
        Dim myMethod As System.Reflection.MethodInfo
        Dim args() As Object
        Dim mDs As New DataSet

        Try
            tbNameStr = "emp_train as A"
            ColNameStr = "count(*) as totrec"
            whereStr = GetWhereStr()

            ' The service class is loaded from searchservice.dll on every call and its method is
            ' found by name, so a moved or renamed DLL surfaces only as the exception message
            ' below.
            DllPath = pub_DllPath & "searchservice.dll"
            myAssm = System.Reflection.Assembly.LoadFrom(DllPath)
            myInfo = myAssm.GetType("SearchData")
            myObj = System.Activator.CreateInstance(myInfo)

            myMethod = myInfo.GetMethod("GetCustomerSQLDsWithCustWhereDs")
            ' Argument order must match the service method: user, password, table, column
            ' expression, where string, custom condition set.
            ReDim args(5)
            args(0) = mUserId
            args(1) = mPassword
            args(2) = tbNameStr
            args(3) = ColNameStr
            args(4) = whereStr
            args(5) = CustWhereDs
            mDs = New DataSet
            mDs = myMethod.Invoke(myObj, args)

            If mDs.Tables.Count > 0 Then
                ' count(*) comes back as a single row with a totrec column.
                mTotRec = mDs.Tables(0).Rows(0).Item("totrec")
            Else
                mTotRec = 0
                MsgBox("出错啦！无法返回表!")
            End If
        Catch ee As Exception
            ' On an exception mTotRec keeps its previous value, and CountPageSize still runs with
            ' it.
            MsgBox(ee.ToString)
        End Try
        Call CountPageSize()
    End Sub

    ''' <summary>
    ''' Resets to page 1 and rounds the page count up. For example, 51 records at 25 per page give
    ''' 51/25 = 2.04; Fix gives 2 and the remainder adds a third page, while 50 records give exactly
    ''' 2. With no records mPageCount stays 0.
    ''' </summary>
    Private Sub CountPageSize()
        mPage = 1
        mPageCount = 0
        lblPage.Text = ""
        lblTotPage.Text = ""
        lblTotRec.Text = ""

        If mTotRec > 0 Then
            Dim iPageCount As Integer = 0

            iPageCount = Fix(mTotRec / mPageSize)
            If mTotRec / mPageSize > iPageCount Then iPageCount = iPageCount + 1
            mPageCount = iPageCount
        End If

        ' Labels and menu states are updated before the data is fetched.
        Call GetPageStatus()
        Call GetGridList()
    End Sub

    ''' <summary>
    ''' Shows the current page, the page count and the record total, then re-evaluates which menus
    ''' apply.
    ''' </summary>
    Private Sub GetPageStatus()
        lblPage.Text = mPage & "页"
        lblTotPage.Text = mPageCount & "页"
        lblTotRec.Text = mTotRec & "人"
        Call SetMenuStatus()
    End Sub

    ''' <summary>
    ''' Quick search: clearing CustWhereDs makes GetWhereStr build the filter from the date, result
    ''' and keyword boxes again, then recounts.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        CustWhereDs = New DataSet
        Call GetPageCount()
    End Sub

    ''' <summary>
    ''' Only shows the quick filter panel again. CustWhereDs stays in force until btnSave clears it,
    ''' so the panel's fields are ignored until then.
    ''' </summary>
    Private Sub btnFindSwitch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindSwitch.Click
        Call SetLocation(False)
    End Sub

    ''' <summary>
    ''' Fetches page mPage of size mPageSize from the view service, sorted by A.startdate, and binds
    ''' it to GV. When IsReset is set, it also applies AlignArr and WidthArr to the first
    ''' AlignArr.Length columns.
    ''' </summary>
    Private Sub GetGridList()
        Dim tbNameStr As String
        Dim whereStr As String
        Dim orderKey As String
        Dim mDs As New DataSet
        Dim DllPath As String
        Dim myAssm As System.Reflection.Assembly
        Dim myInfo As System.Type
        Dim myObj As Object
        Dim myMethod As System.Reflection.MethodInfo
        Dim args() As Object

        ' The current row is forgotten until RowEnter fires for the new data, so edit and
        ' double-click do nothing in between.
        mSeqId = ""
        ' Binding and resizing below raise column events; this keeps them from being saved as a
        ' user layout.
        ReadyChangeColumns = False

        tbNameStr = "emp_train as A"
        whereStr = Me.GetWhereStr()
        orderKey = "A.startdate"

        mDs = New DataSet
        Try
            DllPath = pub_DllPath & "viewservice.dll"
            myAssm = System.Reflection.Assembly.LoadFrom(DllPath)
            myInfo = myAssm.GetType("ViewData")
            myObj = System.Activator.CreateInstance(myInfo)
            myMethod = myInfo.GetMethod("GetPageDataSetBySeqId")
            ' Order: user, password, column list, table, where string, custom conditions, sort
            ' key, then page number and page size as strings.
            ReDim args(8)
            args(0) = mUserId
            args(1) = mPassword
            args(2) = ViewSQLStr
            args(3) = tbNameStr
            args(4) = whereStr
            args(5) = CustWhereDs
            args(6) = orderKey
            args(7) = mPage.ToString
            args(8) = mPageSize.ToString

            mDs = New DataSet
            mDs = myMethod.Invoke(myObj, args)

            If mDs.Tables.Count > 0 Then
                GV.DataSource = mDs.Tables(0)
                GV.AllowUserToAddRows = False
                GV.AllowUserToDeleteRows = False

                '隐藏第一列：SeqId
                GV.Columns(0).Visible = False

                If IsReset = True Then
                    IsReset = False
                    Dim myNo As Integer = 0

                    ' Assumes the bound table has at least as many columns as AlignArr; otherwise
                    ' the column lookup throws and the catch below shows the error.
                    Dim myCount As Integer = AlignArr.Length - 1
                    For myNo = 0 To myCount
                        GV.Columns(myNo).DefaultCellStyle.Alignment = AlignArr(myNo)
                        GV.Columns(myNo).Width = WidthArr(myNo)
                        ' Column 1 (selitem) stays editable so rows can be marked, and delete and
                        ' approve read that column through GetGVSelection; every other configured
                        ' column is read-only.
                        If myNo <> 1 Then
                            GV.Columns(myNo).ReadOnly = True
                        End If
                    Next

                    GV.RowHeadersWidth = 22
                End If
            Else
                MsgBox("无法返回数据表信息", MsgBoxStyle.Question, "信息提示")
            End If

        Catch ee As Exception
            MsgBox(ee.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
        mDs.Dispose()
        mDs = Nothing
        ' Records which view is now drawn, so picking the same name again causes no reload.
        OldCustViewName = CustViewName
        ' From now on, column changes made by the user are saved.
        ReadyChangeColumns = True
    End Sub

    ''' <summary>
    ''' Builds the SQL condition from the quick filter boxes. It returns an empty string whenever a
    ''' custom search is active, because callers then pass CustWhereDs instead.
    ''' </summary>
    Public Function GetWhereStr() As String

        GetWhereStr = ""
        If CustWhereDs.Tables.Count > 0 Then Exit Function

        Dim whereStr As String = ""
        Dim DateNameStr As String = ""

        ' An unknown date type falls back to the training start date and resets the box to match.
        Select Case txtDateType.Text
            Case "培训起始日期"
                DateNameStr = "A.startdate"
            Case "培训结束日期"
                DateNameStr = "A.enddate"
            Case "录入日期"
                DateNameStr = "A.idate"
            Case Else
                DateNameStr = "A.startdate"
                txtDateType.Text = "培训起始日期"
        End Select

        ' Two dates give a BETWEEN range and one date gives an open-ended bound. Quotes are
        ' doubled so the text stays inside its SQL literal. The dates are compared as the text in
        ' the boxes, which the Validated handlers pass through GetDateFormat.
        If Len(txtDateFm.Text) > 0 And Len(txtDateTo.Text) > 0 Then
            If Len(whereStr) > 0 Then whereStr = whereStr & " and "
            whereStr = whereStr & "" & DateNameStr & " between '" & Replace(txtDateFm.Text, "'", "''") & "' and '" & Replace(txtDateTo.Text, "'", "''") & "'"
        Else
            If Len(txtDateFm.Text) > 0 Then
                If Len(whereStr) > 0 Then whereStr = whereStr & " and "
                whereStr = whereStr & "" & DateNameStr & ">='" & Replace(txtDateFm.Text, "'", "''") & "'"
            End If

            If Len(txtDateTo.Text) > 0 Then
                If Len(whereStr) > 0 Then whereStr = whereStr & " and "
                whereStr = whereStr & "" & DateNameStr & "<='" & Replace(txtDateTo.Text, "'", "''") & "'"
            End If
        End If

        ' The result must equal the chosen text exactly.
        If Len(txtResult.Text) > 0 Then
            If Len(whereStr) > 0 Then whereStr = whereStr & " and "
            whereStr = whereStr & "A.result='" & Replace(txtResult.Text, "'", "''") & "'"
        End If

        If Len(txtFind.Text) > 0 Then
            If Len(whereStr) > 0 Then whereStr = whereStr & " and "

            Dim f1 As String = Replace(txtFind.Text, "'", "''")
            Dim f1_1 As String = ""
            Dim f1_2 As String = ""
            ' A keyword with a space is split into the part before the first space and the
            ' left-trimmed rest, and each part must appear in descn, result, trainuser or appuser.
            ' For example, 'fire  drill 2' gives '%fire%' and '%drill 2%'. A single word is
            ' matched the same way on its own.
            If InStr(1, f1, " ") > 0 Then
                f1_1 = Strings.Left(f1, InStr(1, f1, " ") - 1)
                f1_2 = LTrim(Strings.Right(f1, Len(f1) - Len(f1_1) - 1))
                f1_1 = "%" & f1_1 & "%"
                f1_2 = "%" & f1_2 & "%"

                whereStr = whereStr & "((A.descn like '" & f1_1 & "' or A.result like '" & f1_1 & "' or A.trainuser like '" & f1_1 & "' or A.appuser like '" & f1_1 & "')"
                whereStr = whereStr & " and "
                whereStr = whereStr & "(A.descn like '" & f1_2 & "' or A.result like '" & f1_2 & "' or A.trainuser like '" & f1_2 & "' or A.appuser like '" & f1_2 & "'))"
            Else
                f1_1 = "%" & f1 & "%"
                whereStr = whereStr & "(A.descn like '" & f1_1 & "' or A.result like '" & f1_1 & "' or A.trainuser like '" & f1_1 & "' or A.appuser like '" & f1_1 & "')"
            End If

        End If

        ' Even with no filter, a condition is returned, so the services always receive a non-empty
        ' where string.
        If Len(whereStr) = 0 Then
            whereStr = "A.descn>=''"
        End If

        GetWhereStr = whereStr
    End Function

#End Region

#Region "记录添加"

    ''' <summary>
    ''' Opens the shared frmTrainAdd instance as a dialog with pub_tmpId empty; the edit paths clear
    ''' pub_tmpId after their own dialogs so it stays empty here.
    ''' </summary>
    Private Sub t_menu_file_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_File_add.Click
        frmTrainAdd.ShowDialog()
    End Sub

    Private Sub s_menu_add_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles s_menu_add.Click
        frmTrainAdd.ShowDialog()
    End Sub

#End Region

#Region "记录修改"

    Private Sub t_menu_file_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_File_Edit.Click
        Call UpdateEmpTrain()
    End Sub

    Private Sub s_menu_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles s_menu_edit.Click
        Call UpdateEmpTrain()
    End Sub

    ''' <summary>
    ''' Passes the current row's seqid to frmTrainAdd through pub_tmpId and clears it when the
    ''' dialog closes; with no current row nothing happens.
    ''' </summary>
    Private Sub UpdateEmpTrain()
        If Len(mSeqId) > 0 Then
            pub_tmpId = mSeqId
            frmTrainAdd.ShowDialog()
            pub_tmpId = ""
        End If
    End Sub
#End Region

#Region "改变行列"

    ''' <summary>
    ''' When the user reorders or resizes a column, the layout is saved in the background for the
    ''' selected view.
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

    '双击
    Private Sub GV_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GV.DoubleClick
        ' Same as UpdateEmpTrain: opens the current row for editing.
        If Len(mSeqId) > 0 Then
            pub_tmpId = mSeqId
            frmTrainAdd.ShowDialog()
            pub_tmpId = ""
        End If
    End Sub

#End Region

#Region "记录删除"

    Private Sub s_menu_del_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles s_menu_del.Click
        Call DeleteEmpTrain()
    End Sub

    Private Sub t_menu_File_Del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_File_Del.Click
        Call DeleteEmpTrain()
    End Sub

    ''' <summary>
    ''' Collects the marked rows through clsCommon.GetGVSelection, passing column 1 (selitem) and
    ''' column 0 (seqid), asks for confirmation, then asks the delete service to remove them as
    ''' emp_train records. The service answers 'OK' on success, and any other text is shown as its
    ''' message.
    ''' </summary>
    Private Sub DeleteEmpTrain()
        Dim myCommon As New clsCommon
        Dim SelectStr As String = myCommon.GetGVSelection(GV, 1, 0)
        myCommon = Nothing

        If Len(SelectStr) = 0 Then
            MsgBox("没有选择要删除的对象！")
            Exit Sub
        End If

        If MsgBox("确定删除当前选择范围内的培训内容吗?", MsgBoxStyle.YesNo, "信息提示") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim OdrStr As String
        Dim FormId As String
        Dim DeleteStr As String

        FormId = "emp_train"
        OdrStr = SelectStr

        Dim DllPath As String
        Dim myAssm As System.Reflection.Assembly
        Dim myInfo As System.Type
        Dim myObj As Object
        Dim myMethod As System.Reflection.MethodInfo
        Dim args() As Object

        Try
            DllPath = pub_DllPath & "deleteservice.dll"

            myAssm = System.Reflection.Assembly.LoadFrom(DllPath)
            myInfo = myAssm.GetType("DeleteData")
            myObj = System.Activator.CreateInstance(myInfo)

            myMethod = myInfo.GetMethod("DeleteFormOrder")
            ReDim args(3)
            args(0) = mUserId
            args(1) = mPassword
            args(2) = FormId
            args(3) = OdrStr

            DeleteStr = myMethod.Invoke(myObj, args)

            If DeleteStr = "OK" Then
                mSeqId = ""
                MsgBox("培训内容已删除", MsgBoxStyle.Information, "信息提示")
                ' The stored row id is cleared and the list is recounted, which returns to page 1.
                Call GetPageCount()
            Else
                MsgBox(DeleteStr, MsgBoxStyle.Information, "信息提示")
            End If
        Catch ee As Exception
            MsgBox(ee.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

#End Region

#Region "记录审批"

    Private Sub t_menu_file_approve_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_menu_File_Approve.Click
        Call ApproveOrder()
    End Sub

    Private Sub s_menu_approve_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles s_menu_approve.Click
        Call ApproveOrder()
    End Sub

    ''' <summary>
    ''' Runs approval of the marked rows on a worker thread. A numbered slot from GetEmptyThreadLine
    ''' links the worker, the completion handler and Timer1_Tick. The approve menus stay disabled
    ''' until Timer1_Tick sees the slot finish and calls DealApprove.
    ''' </summary>
    Private Sub ApproveOrder()
        Dim myCommon As New clsCommon
        Dim OdrStr As String = myCommon.GetGVSelection(GV, 1, 0)

        If Len(OdrStr) = 0 Then
            MsgBox("没有选择要审批的对象！")
            Exit Sub
        End If

        ' Any slot still held from an earlier approval is released before a new one is taken.
        ApproveThreadId = myCommon.ReleaseThreadLine(ApproveThreadId)
        Dim ThreadId As String = myCommon.GetEmptyThreadLine
        myCommon = Nothing

        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If

        Dim FormId As String = "emp_train"

        ' Declining gives back the slot just taken so it is not left locked.
        If MsgBox("确定审批当前选择范围内的培训内容吗?审批后不能再修改", MsgBoxStyle.YesNo, "信息提示") = MsgBoxResult.No Then
            Dim myRelease As New clsCommon
            ThreadId = myRelease.ReleaseThreadLine(ThreadId)
            myRelease = Nothing
            Exit Sub
        End If

        Try
            Dim myPass As New clsProcessApprove

            myPass.m_OdrStr = OdrStr
            myPass.m_FormId = FormId
            myPass.m_ThreadId = ThreadId

            Dim myThread As New System.Threading.Thread(AddressOf myPass.ProcessApproveOrder)
            ' The slot id and the handler are set before Start, so the completion event has a
            ' listener and the timer knows which slot to watch.
            ApproveThreadId = ThreadId
            AddHandler myPass.ProcessComplete_Approve, AddressOf ProcessCompleteApprove
            myThread.Start()
            Me.t_menu_File_Approve.Enabled = False
            Me.s_menu_approve.Enabled = False
            Timer1.Enabled = True

        Catch ee As Exception
            MsgBox(ee.ToString, MsgBoxStyle.Question, "信息提示")
        End Try

    End Sub

    ''' <summary>
    ''' Only writes the result text and the finished flag into the shared slot arrays; the message
    ''' and the reload happen later in DealApprove, called from Timer1_Tick.
    ''' </summary>
    Private Sub ProcessCompleteApprove(ByVal ApproveStr As String, ByVal ThreadId As Integer)
        ThreadStr(ThreadId) = ApproveStr.ToString
        ThreadIsBegin(ThreadId) = False
    End Sub

    ''' <summary>
    ''' A result starting with Y or y counts as approved and reloads the list; any other text is
    ''' shown as the service's message. Either way the approve menus are enabled again.
    ''' </summary>
    Private Sub DealApprove(ByVal ApproveStr As String)
        If UCase(Strings.Left(ApproveStr, 1)) = "Y" Then
            MsgBox("培训内容已审批", MsgBoxStyle.Information, "信息提示")
            Call GetPageCount()
        Else
            MsgBox(ApproveStr, MsgBoxStyle.Information, "信息提示")
        End If
        Me.t_menu_File_Approve.Enabled = True
        Me.s_menu_approve.Enabled = True
    End Sub

#End Region

#Region "关闭"

    ''' <summary>
    ''' Disposing closes the form.
    ''' </summary>
    Private Sub s_menu_close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles s_menu_close.Click
        Me.Dispose()
    End Sub

#End Region

#Region "按条件查找"

    Private Sub s_menu_search_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles s_menu_search.Click
        Call CustSearchRecords()
    End Sub

    Private Sub t_menu_record_Search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Search.Click
        Call CustSearchRecords()
    End Sub

    ''' <summary>
    ''' Hands the table id and the current custom conditions to frmCustSearch through pub_tmpId and
    ''' pub_tmpDs. A non-empty pub_tmpId after the dialog means the search was accepted: its
    ''' conditions replace CustWhereDs, the quick panel is hidden and the list is recounted.
    ''' </summary>
    Private Sub CustSearchRecords()
        pub_tmpId = "emp_train"
        pub_tmpDs = New DataSet
        pub_tmpDs = CustWhereDs
        frmCustSearch.ShowDialog()

        If Len(pub_tmpId) > 0 Then
            CustWhereDs = pub_tmpDs
            Call SetLocation(True)
            Call GetPageCount()
        End If
    End Sub

    ''' <summary>
    ''' True hides the quick filter panel while a custom search is active; False shows it.
    ''' </summary>
    Private Sub SetLocation(ByVal isCustSearch As Boolean)
        If isCustSearch = True Then
            panFind.Visible = False
        Else
            panFind.Visible = True
        End If
    End Sub

#End Region

#Region "首、尾、上、下页"

    ''' <summary>
    ''' First page; the labels and menus are refreshed before the page is fetched.
    ''' </summary>
    Private Sub t_menu_record_top_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Top.Click
        mPage = 1
        GetPageStatus()
        GetGridList()
    End Sub

    Private Sub s_menu_top_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles s_menu_top.Click
        mPage = 1
        GetPageStatus()
        GetGridList()
    End Sub

    ''' <summary>
    ''' Previous page, never below 1.
    ''' </summary>
    Private Sub t_menu_record_preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Preview.Click
        mPage = mPage - 1
        If mPage < 1 Then
            mPage = 1
        End If
        GetPageStatus()
        GetGridList()
    End Sub

    Private Sub s_menu_preview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles s_menu_preview.Click
        mPage = mPage - 1
        If mPage < 1 Then
            mPage = 1
        End If
        GetPageStatus()
        GetGridList()
    End Sub

    ''' <summary>
    ''' Next page, capped at mPageCount.
    ''' </summary>
    Private Sub t_menu_record_next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Next.Click
        mPage = mPage + 1

        If mPage >= mPageCount Then
            mPage = mPageCount
        End If
        GetPageStatus()
        GetGridList()
    End Sub

    Private Sub s_menu_next_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles s_menu_next.Click
        mPage = mPage + 1

        If mPage >= mPageCount Then
            mPage = mPageCount
        End If
        GetPageStatus()
        GetGridList()
    End Sub

    ''' <summary>
    ''' The last page number is mPageCount.
    ''' </summary>
    Private Sub t_menu_record_last_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Last.Click
        mPage = mPageCount
        GetPageStatus()
        GetGridList()
    End Sub

    Private Sub s_menu_last_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles s_menu_last.Click
        mPage = mPageCount
        GetPageStatus()
        GetGridList()
    End Sub

#End Region

#Region "打印报表"

    ''' <summary>
    ''' Printing starts from the report sub-items that IniReportList adds to this menu, not from
    ''' this handler.
    ''' </summary>
    Private Sub t_menu_record_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Print.Click

    End Sub

    Private Sub s_menu_print_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles s_menu_print.Click

    End Sub

    ''' <summary>
    ''' Reads the report list for TargetName once and builds the same sub-items under both print
    ''' menus.
    ''' </summary>
    Private Sub IniReportList(ByVal TargetName As String)
        Dim myCommon As New clsCommon
        Dim ds As New DataSet
        ds = myCommon.GetReportFileDs(TargetName)
        Call GenReportDropDownMenu(t_menu_record_Print, ds)
        Call GenReportDropDownMenu(s_menu_print, ds)
        myCommon = Nothing
        ds = Nothing
    End Sub

    ''' <summary>
    ''' Adds one sub-item per row, titled with RptName; &amp; "" turns a DBNull name into an empty
    ''' title. Every item shares doReportMenuClick, which tells the reports apart by their title.
    ''' </summary>
    Sub GenReportDropDownMenu(ByVal menu_name As ToolStripMenuItem, ByVal ds As DataSet)

        Try
            If ds.Tables.Count > 0 Then
                Dim maxnum As Integer = ds.Tables(0).Rows.Count - 1
                Dim i As Integer = 0

                Dim strName As String = ""
                Dim subMenu As ToolStripMenuItem

                For i = 0 To maxnum
                    strName = ds.Tables(0).Rows(i).Item("RptName") & ""
                    subMenu = New ToolStripMenuItem(strName, Nothing, AddressOf doReportMenuClick)
                    menu_name.DropDownItems.Add(subMenu)
                Next
            End If
        Catch ee As Exception
            MsgBox(ee.ToString, MsgBoxStyle.OkOnly, Nothing)
        End Try
        ds = Nothing
    End Sub

    Private Sub doReportMenuClick(ByVal sender As Object, ByVal e As EventArgs)
        ' A menu item's ToString gives its text, so the lower-cased title is passed on as the
        ' report file name.
        Dim ReportTypeName As String = sender.ToString.ToLower
        Call PrintRecords(ReportTypeName)
    End Sub

    ''' <summary>
    ''' Starts a background job that runs the Print_EmpTrain procedure. It passes either the quick
    ''' filter string or, when a custom search is active, CustWhereDs with an empty string. The data
    ''' comes back through ProcessCompletePrint, and Timer1_Tick opens the report once the slot
    ''' finishes.
    ''' </summary>
    Private Sub PrintRecords(ByVal rptname As String)
        Dim myCommon As New clsCommon
        PrintThreadId = myCommon.ReleaseThreadLine(PrintThreadId)
        Dim ThreadId As String = myCommon.GetEmptyThreadLine
        ' With no free slot, the print is refused.
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If

        Dim PrintProcedureName As String = "Print_EmpTrain"
        Dim reportfilename As String = rptname
        Dim whereStr As String = Me.GetWhereStr()
        Dim whereDs As New DataSet
        Dim WhereDsSubWhereStr As String = ""

        ' GetWhereStr already returns an empty string in this case; the custom conditions travel
        ' in the data set instead.
        If CustWhereDs.Tables.Count > 0 Then
            whereStr = ""
            whereDs = CustWhereDs
            WhereDsSubWhereStr = ""
        End If

        Try
            Dim mPrintDataThread As New clsPrintDataThread
            mPrintDataThread.m_procedureName = PrintProcedureName
            mPrintDataThread.m_whereStr = whereStr
            mPrintDataThread.m_whereDs = whereDs
            mPrintDataThread.m_WhereDsSubWhereStr = WhereDsSubWhereStr
            mPrintDataThread.m_reportfilename = reportfilename
            mPrintDataThread.m_ThreadId = ThreadId

            Dim myThread As New System.Threading.Thread(AddressOf mPrintDataThread.PrintData)
            PrintThreadId = ThreadId
            AddHandler mPrintDataThread.ProcessComplete_PrintData, AddressOf ProcessCompletePrint
            myThread.Start()
            Me.t_menu_record_Print.Enabled = False
            Me.s_menu_print.Enabled = False
            Timer1.Enabled = True

        Catch ee As Exception
            MsgBox(ee.ToString, MsgBoxStyle.Question, "信息提示")
        End Try

    End Sub

    ''' <summary>
    ''' A result starting with N is a failure: its text is shown and pub_tmpDs is emptied, so
    ''' Timer1_Tick opens nothing. Otherwise the returned data and report name go into pub_tmpDs and
    ''' pub_tmpRptName. The slot is marked finished last, after the data is in place.
    ''' </summary>
    Private Sub ProcessCompletePrint(ByVal mPrintDataStr As String, ByVal mPrintDs As DataSet, ByVal mReportFileName As String, ByVal ThreadId As Integer)
        If Strings.Left(mPrintDataStr, 1) = "N" Then
            MsgBox(mPrintDataStr.ToString)
            pub_tmpDs = New DataSet
        Else
            pub_tmpDs = New DataSet
            pub_tmpDs = mPrintDs
            pub_tmpRptName = mReportFileName
        End If
        ThreadIsBegin(ThreadId) = False
    End Sub

    ''' <summary>
    ''' Opens a new report window only while IsPrintRec is set, then clears the flag.
    ''' </summary>
    Private Sub PrintReport()
        If IsPrintRec = True Then
            Dim myPrint As New frmShowReport
            myPrint.Show()
            IsPrintRec = False
        End If
    End Sub

#End Region

#Region "导出报表"

    Private Sub t_menu_record_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_menu_record_Export.Click
        Call ExportRecords()
    End Sub

    Private Sub s_menu_export_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles s_menu_export.Click
        Call ExportRecords()
    End Sub

    ''' <summary>
    ''' Needs a view name because the export uses the view's columns in ViewSQLStr. It asks for a
    ''' file path through frmAskSavePath, where an empty pub_tmpValue means cancelled, then takes a
    ''' thread slot and runs ExportDsToExcel on a worker. The worker gets the same table, filter,
    ''' columns and sort as the grid, with no page arguments.
    ''' </summary>
    Private Sub ExportRecords()
        If Len(txtCustView.Text) = 0 Then
            MsgBox("请选择要导出的模板格式！")
            Exit Sub
        End If

        Dim filename As String
        pub_tmpValue = ""
        frmAskSavePath.ShowDialog()

        If Len(pub_tmpValue) > 0 Then
            Dim myCommon As New clsCommon
            ExportThreadId = myCommon.ReleaseThreadLine(ExportThreadId)
            Dim ThreadId As String = myCommon.GetEmptyThreadLine
            If Len(ThreadId) = 0 Then
                MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
                Exit Sub
            End If
            myCommon = Nothing

            filename = pub_tmpValue
            Dim orderKey As String = "A.startdate"
            Dim whereStr As String = Me.GetWhereStr()

            Try
                Dim mExportDataThread As New clsExportDataThread

                mExportDataThread.m_tbNameStr = "emp_train as A"
                mExportDataThread.m_whereStr = whereStr
                mExportDataThread.m_whereDs = CustWhereDs
                mExportDataThread.m_SQLStr = ViewSQLStr
                mExportDataThread.m_groupKey = ""
                mExportDataThread.m_orderKey = orderKey
                mExportDataThread.m_filename = filename
                mExportDataThread.m_ThreadId = ThreadId
                mExportDataThread.m_ExportDs = New DataSet
                Dim myThread As New System.Threading.Thread(AddressOf mExportDataThread.ExportDsToExcel)
                ExportThreadId = ThreadId
                AddHandler mExportDataThread.ProcessComplete_ExportData, AddressOf ProcessComplete
                myThread.Start()
                Timer1.Enabled = True
            Catch ee As Exception
                MsgBox(ee.ToString, MsgBoxStyle.Question, "信息提示")
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Marks the export slot finished and shows the export's result text; Timer1_Tick then releases
    ''' the slot.
    ''' </summary>
    Private Sub ProcessComplete(ByVal mExportStr As String, ByVal ThreadId As Integer)
        ThreadIsBegin(ThreadId) = False
        MsgBox(mExportStr.ToString)
    End Sub

#End Region

#Region "导航"

    ''' <summary>
    ''' Opens the department list as a separate non-modal window.
    ''' </summary>
    Private Sub m_guide_dept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_dept.Click
        Dim fp As New frmDept
        fp.Show()
    End Sub

    Private Sub m_guide_Pos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_Pos.Click
        Dim fp As New frmPos
        fp.Show()
    End Sub

    Private Sub m_guide_retire_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_retire.Click
        Dim fp As New frmRetire
        fp.Show()
    End Sub

    Private Sub m_guide_emprpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_guide_emprpt.Click
        Dim fp As New frmEmpRpt
        fp.Show()
    End Sub

#End Region

#Region "帮助"

    Private Sub m_help_HelpTopic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_HelpTopic.Click

    End Sub

    Private Sub m_help_AboutJXC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_AboutHr.Click
        Dim aboutForm As New frmAboutHR
        aboutForm.Show()
    End Sub

    Private Sub m_help_OnlineHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_help_OnlineHelp.Click
        ' Opens the help address in the default browser through the shell.
        Dim helpPath As String = "http://www.helpdesk.example"
        Process.Start(helpPath)
    End Sub

#End Region

#Region "设置菜单"

    ''' <summary>
    ''' Recomputes the menu states from scratch. Record menus start off and turn on when there are
    ''' records; the page-move menus turn off at the first and last page; finally, any right that is
    ''' 0 in RightStr turns its menus off regardless.
    ''' </summary>
    Private Sub SetMenuStatus()
        '记录操作菜单状态
        t_menu_File_add.Enabled = True
        t_menu_File_Edit.Enabled = False
        t_menu_File_Del.Enabled = False
        t_menu_record_Print.Enabled = False
        t_menu_record_Export.Enabled = False
        t_menu_File_Approve.Enabled = False

        s_menu_edit.Enabled = False
        s_menu_del.Enabled = False
        s_menu_print.Enabled = False
        s_menu_export.Enabled = False
        s_menu_approve.Enabled = False

        If mTotRec > 0 Then
            t_menu_File_Edit.Enabled = True
            t_menu_File_Del.Enabled = True
            t_menu_File_Approve.Enabled = True
            t_menu_record_Print.Enabled = True
            t_menu_record_Export.Enabled = True
            t_menu_record_Top.Enabled = True
            t_menu_record_Preview.Enabled = True
            t_menu_record_Next.Enabled = True
            t_menu_record_Last.Enabled = True

            s_menu_edit.Enabled = True
            s_menu_del.Enabled = True
            s_menu_approve.Enabled = True
            s_menu_print.Enabled = True
            s_menu_export.Enabled = True
            s_menu_top.Enabled = True
            s_menu_preview.Enabled = True
            s_menu_next.Enabled = True
            s_menu_last.Enabled = True

            ' With a single page, mPage equals mPageCount, so all four move menus end up disabled.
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

        ' Position 2 gates adding and editing; positions 3, 4 and 5 below gate delete,
        ' print/export and approve.
        If CDbl(Mid(RightStr, 2, 1)) = 0 Then
            t_menu_File_add.Enabled = False
            s_menu_add.Enabled = False
            t_menu_File_Edit.Enabled = False
            s_menu_edit.Enabled = False
        End If

        If CDbl(Mid(RightStr, 3, 1)) = 0 Then
            t_menu_File_Del.Enabled = False
            s_menu_del.Enabled = False
        End If

        If CDbl(Mid(RightStr, 4, 1)) = 0 Then
            t_menu_record_Print.Enabled = False
            t_menu_record_Export.Enabled = False
            s_menu_print.Enabled = False
            s_menu_export.Enabled = False
        End If

        If CDbl(Mid(RightStr, 5, 1)) = 0 Then
            t_menu_File_Approve.Enabled = False
            s_menu_approve.Enabled = False
        End If
    End Sub

#End Region

#Region "记录行选择处理"

    '处理部分
    '========
    Private Sub GV_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.RowEnter
        ' Keeps the seqid from hidden column 0 of the row being entered; edit and double-click
        ' read it from mSeqId.
        Dim IsRowNew As Boolean = GV.Rows.Item(e.RowIndex).IsNewRow

        Try
            If IsRowNew = False Then
                '获取SeqId
                mSeqId = GV.Rows.Item(e.RowIndex).Cells(0).Value
            End If
        Catch ee As Exception
            MsgBox(ee.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

#End Region

#Region "日历选择控件"

    ''' <summary>
    ''' Focusing either date box shows the calendar beside it.
    ''' </summary>
    Private Sub txtDateFm_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateFm.GotFocus
        Call GetDateValue(1)
    End Sub

    ''' <summary>
    ''' Typed dates are rewritten through clsCommon.GetDateFormat before GetWhereStr puts them into
    ''' the condition.
    ''' </summary>
    Private Sub txtDateFm_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateFm.Validated
        If Len(txtDateFm.Text) > 0 Then
            Dim myCommon As New clsCommon
            txtDateFm.Text = myCommon.GetDateFormat(txtDateFm.Text)
            myCommon = Nothing
        End If
    End Sub

    Private Sub txtDateTo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateTo.GotFocus
        Call GetDateValue(2)
    End Sub

    Private Sub txtDateTo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateTo.Validated
        If Len(txtDateTo.Text) > 0 Then
            Dim myCommon As New clsCommon
            txtDateTo.Text = myCommon.GetDateFormat(txtDateTo.Text)
            myCommon = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Places the calendar under the chosen box and records which box receives the picked date.
    ''' </summary>
    Private Sub GetDateValue(ByVal mDatePos As Integer)

        If mDatePos = 1 Then
            Calendar.Top = 80
            Calendar.Left = 70
        Else
            Calendar.Top = 80
            Calendar.Left = 160
        End If
        DatePos = mDatePos
        Calendar.Visible = True
    End Sub

    ''' <summary>
    ''' Writes the picked date into the box recorded in DatePos and hides the calendar; moving the
    ''' mouse off the calendar also hides it.
    ''' </summary>
    Private Sub Calendar_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles Calendar.DateSelected
        If DatePos = 1 Then
            txtDateFm.Text = Calendar.SelectionStart.Date
        Else
            txtDateTo.Text = Calendar.SelectionStart.Date
        End If
        Calendar.Visible = False
    End Sub

    Private Sub Calendar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendar.MouseLeave
        Calendar.Visible = False
    End Sub


#End Region

#Region "视图（过滤、排序或列宽）"

    ''' <summary>
    ''' Loads the saved view names the first time the box gets focus.
    ''' </summary>
    Private Sub txtCustView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustView.GotFocus
        If IsGetCustView = False Then
            Call RefreshUserCustView()
        End If
    End Sub

    ''' <summary>
    ''' Switching to another view reloads the layout and redraws the grid. Picking the name already
    ''' drawn does nothing, and clearing the text puts the current name back.
    ''' </summary>
    Private Sub txtCustView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustView.SelectedIndexChanged

        Try
            If Len(txtCustView.Text) > 0 Then
                CustViewName = txtCustView.Text
                If OldCustViewName <> CustViewName Then
                    ' Keeps the redraw's column events from being saved under the new view name.
                    ReadyChangeColumns = False
                    If CustViewName = dftCustViewName Then
                        GetDefaultView()
                    Else
                        Call ResetCustView()
                    End If

                    GV.DataSource = Nothing
                    Call GetGridList()

                End If
            Else
                txtCustView.Text = CustViewName
            End If

        Catch ee As Exception
            MsgBox(ee.ToString)
        End Try
    End Sub

    '表：tableid
    Private Sub getDefaultCustView(ByVal tableid As String)
        ' Looks up the user's saved default view for the table. If there is one, it becomes the
        ' current view and the grid is drawn with it; otherwise the built-in layout stays.
        Try
            Dim myCommon As New clsCommon
            Dim DefaultStr As String

            DefaultStr = myCommon.GetDefaultCustViewName(tableid, False)
            myCommon = Nothing

            If Len(DefaultStr) > 0 Then
                txtCustView.Text = DefaultStr
                CustViewName = DefaultStr

                Call ResetCustView()

                GV.DataSource = Nothing
                Call GetGridList()
            End If
        Catch ee As Exception
            MsgBox(ee.ToString)
        End Try
    End Sub

    '设置GRID的列位置、顺序和对齐方式
    Private Sub ResetCustView()

        ' Loads the saved view's SQL column list and sizes the width and alignment arrays to
        ' pub_tmpWidthArr, copying entries from index 3 on out of pub_tmpWidthArr and
        ' pub_tmpAlignArr. IsReset makes the next GetGridList apply them.
        Try
            IsReset = True
            Dim myCommon As New clsCommon

            ViewSQLStr = myCommon.GetCustViewSQLStr(CustViewName, 3)

            Dim mAlignCount As Integer = pub_tmpWidthArr.Length - 1

            ReDim WidthArr(mAlignCount)
            ReDim AlignArr(mAlignCount)

            Dim i As Integer = 0
            ' Columns 0 to 2 always take these fixed values. Only columns 3 onward come from the
            ' saved view. AlignArr(0) stays unset.
            WidthArr(0) = 50    'seqid
            WidthArr(1) = 30    'selitem
            WidthArr(2) = 5 ' seq: the column's minimum width, which .NET gives it in place of an empty one
            AlignArr(1) = DataGridViewContentAlignment.MiddleCenter
            For i = 3 To mAlignCount
                WidthArr(i) = pub_tmpWidthArr(i)
                AlignArr(i) = pub_tmpAlignArr(i)
            Next

        Catch ee As Exception
            MsgBox(ee.ToString)
        End Try

    End Sub

#End Region

#End Region

#Region " Control Events "

    ''' <summary>
    ''' Opens the view editor for emp_train, reloads the view names in case they changed, and puts
    ''' focus back on the view box.
    ''' </summary>
    Private Sub picSelCustView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSelCustView.Click
        pub_tmpValue = "emp_train"
        frmCustView.ShowDialog()
        IsGetCustView = False
        Call RefreshUserCustView()
        txtCustView.Focus()
    End Sub

    ''' <summary>
    ''' Fills txtCustView with the saved view names for emp_train, keeping the current text, then
    ''' adds the built-in default name.
    ''' </summary>
    Private Sub RefreshUserCustView()
        Dim myCom As New clsProcessTree
        myCom.AssignComBomList("custview", "viewname as descn", "viewtable='emp_train'", "seqid", txtCustView, txtCustView.Text)
        txtCustView.Items.Add(dftCustViewName)
        IsGetCustView = True
        myCom = Nothing
    End Sub

    ''' <summary>
    ''' Hands the grid and the selected view name to clsProcessGridViewColumns.SetColumnsSequence on
    ''' a worker thread. ReadyChangeColumns stays False until ProcessCompleteGridviewColumns runs,
    ''' so further drags during the save start no second job.
    ''' </summary>
    Private Sub ReSetColumnsSequence()

        ReadyChangeColumns = False

        Dim mProcessGV As New clsProcessGridViewColumns
        Dim myThread As System.Threading.Thread
        mProcessGV.m_ViewName = txtCustView.Text
        mProcessGV.m_ViewTable = "emp_train"
        mProcessGV.m_GridView = GV
        mProcessGV.m_UserId = mUserId
        mProcessGV.m_Password = mPassword
        myThread = New System.Threading.Thread(AddressOf mProcessGV.SetColumnsSequence)

        AddHandler mProcessGV.ProcessComplete_GridviewColumns, AddressOf ProcessCompleteGridviewColumns

        myThread.Start()

    End Sub

    ''' <summary>
    ''' Any answer other than OK is shown; column changes are then watched again.
    ''' </summary>
    Private Sub ProcessCompleteGridviewColumns(ByVal mstr As String)
        If mstr <> "OK" Then
            MsgBox(mstr)
        End If
        ReadyChangeColumns = True
    End Sub

    ''' <summary>
    ''' Polls the three job slots while any is set. When a slot's ThreadIsBegin flag has been
    ''' cleared, its lock is released, its id is emptied and its result is handled here: print data
    ''' opens a report window if it has rows, and the approval text goes to DealApprove. Once no job
    ''' is left, the timer stops and the progress picture hides.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        '导出
        If Len(ExportThreadId) > 0 Then
            picProgress.Visible = True
            If ThreadIsBegin(ExportThreadId) = False Then
                ThreadIsLock(ExportThreadId) = False
                ExportThreadId = ""
            End If
        End If

        '打印报表
        If Len(PrintThreadId) > 0 Then
            picProgress.Visible = True

            If ThreadIsBegin(PrintThreadId) = False Then
                ThreadIsLock(PrintThreadId) = False
                PrintThreadId = ""

                ' ProcessCompletePrint empties pub_tmpDs on failure, so only a successful print
                ' with rows opens the report.
                If pub_tmpDs.Tables.Count > 0 Then
                    If pub_tmpDs.Tables(0).Rows.Count > 0 And IsPrintRec = False Then
                        IsPrintRec = True
                        Call PrintReport()
                    End If
                End If

                Me.t_menu_record_Print.Enabled = True
                Me.s_menu_print.Enabled = True
            End If
        End If

        '审批培训
        If Len(ApproveThreadId) > 0 Then
            picProgress.Visible = True
            If ThreadIsBegin(ApproveThreadId) = False Then
                Dim mstr As String = ThreadStr(ApproveThreadId)
                ThreadIsLock(ApproveThreadId) = False
                ApproveThreadId = ""
                Call DealApprove(mstr)
            End If
        End If

        If Len(ExportThreadId) = 0 And Len(PrintThreadId) = 0 And Len(ApproveThreadId) = 0 Then
            Timer1.Enabled = False
            picProgress.Visible = False
        End If
    End Sub

#End Region

End Class
