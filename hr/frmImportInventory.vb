' Imports inventory items from an Excel worksheet into the goods table, with each row filed under
' a category from the invtype tree. btnConnect_Click reads the sheet on a worker thread, and the
' worker's completion handler stores the DataSet in the shared ThreadDs slot and clears
' ThreadIsBegin. Timer1_Tick polls that slot, frees it and passes the data to DealOpenExcelFile.
' The user then pairs each sheet column with a system field in HeaderMatchGV. Each distinct value
' of a chosen column gets a category code, either from an existing tree node or from a new one
' created by a service loaded by reflection. btnImport_Click builds an inv table from these
' pairings and hands it to a second worker, which the same timer collects.
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Threading

''' <summary>
''' The fixed list of importable fields is the dFieldArr1/dFieldArr2 pair filled in Load, and
''' ExcelDs holds the loaded sheet for the rest of the session.
''' </summary>
Public Class frmImportInventory

    ''' <summary>
    ''' Slot id of the sheet-reading worker; it is non-empty only while Timer1_Tick still has to
    ''' collect that worker's result, and the timer clears it once collected.
    ''' </summary>
    Dim OpenThreadId As String = ""
    ''' <summary>
    ''' Slot id of the import worker, handled by Timer1_Tick in the same way as OpenThreadId.
    ''' </summary>
    Dim ImportThreadId As String = ""
    ''' <summary>
    ''' The loaded sheet. Its first table feeds ShowExcelInvTypeLst and btnImport_Click, and its
    ''' rows are in the same order as SourceGV's.
    ''' </summary>
    Dim ExcelDs As New DataSet

    ''' <summary>
    ''' Rights come back as a string of flags. A first character of 0, or an empty string, closes
    ''' the form; the second character is checked in ShowExcelInvTypeLst before the category buttons
    ''' are enabled.
    ''' </summary>
    Private Sub frmImportInventory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        btnConnect.Enabled = False
        btnInvTypeAdd.Enabled = False
        btnInvTypeSubAdd.Enabled = False
        btnInvTypeMatch.Enabled = False
        Dim clsLogin As New clsLoginChecking
        RightStr = clsLogin.GetUserRight("inv", True)
        If Len(RightStr) > 0 Then
            If Mid(RightStr, 1, 1) = 0 Then
                MsgBox("没有打开可查询权限！", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "信息提示")
                Me.Dispose()
                Exit Sub
            End If
        Else
            Me.Dispose()
            Exit Sub
        End If
        clsLogin = Nothing
        ' Column 0 holds each sheet header name and stays read-only; HeaderMatchGV_RowEnter turns
        ' column 1 into a combo of system fields.
        HeaderMatchGV.Columns.Add("sField", "电子文档标题名称")
        HeaderMatchGV.Columns.Add("dField", "系统里的商品数据库标题名称")
        HeaderMatchGV.Columns(0).Width = 200
        HeaderMatchGV.Columns(1).Width = 200
        HeaderMatchGV.RowTemplate.Height = 25
        HeaderMatchGV.Columns(0).ReadOnly = True
        ' dFieldArr1 and dFieldArr2 are parallel: the display name at index n maps to the database
        ' field at index n, so index 4 pairs 商品名称 with descn. Only indexes 0 to 10 are filled; the
        ' rest stay Nothing and never match a choice.
        ReDim dFieldArr1(50)
        dFieldArr1(0) = "商品类别"
        dFieldArr1(1) = "条码编号"
        dFieldArr1(2) = "拼间码"
        dFieldArr1(3) = "商品编号"
        dFieldArr1(4) = "商品名称"
        dFieldArr1(5) = "规格"
        dFieldArr1(6) = "单位"
        dFieldArr1(7) = "采购价"
        dFieldArr1(8) = "批发价"
        dFieldArr1(9) = "零售价"
        dFieldArr1(10) = "商品说明"
        ReDim dFieldArr2(50)
        dFieldArr2(0) = "typecode"
        dFieldArr2(1) = "barcode"
        dFieldArr2(2) = "pym"
        dFieldArr2(3) = "itemno"
        dFieldArr2(4) = "descn"
        dFieldArr2(5) = "norm"
        dFieldArr2(6) = "unit"
        dFieldArr2(7) = "price"
        dFieldArr2(8) = "retaila"
        dFieldArr2(9) = "retailb"
        dFieldArr2(10) = "remk"
        lblMsg.Text = ""
    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        OpenFileDialog1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Choosing a file only enables Connect; the sheet is not read until Connect is clicked.
    ''' </summary>
    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        txtFileName.Text = OpenFileDialog1.FileName
        btnConnect.Enabled = True
    End Sub

    Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click
        If Len(txtFileName.Text) = 0 Then
            MsgBox("请选择电子文档名称", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "信息提示")
            txtFileName.Focus()
            Exit Sub
        End If

        If Len(txtSheet.Text) = 0 Then
            MsgBox("工作表不能空", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "信息提示")
            txtSheet.Focus()
            Exit Sub
        End If
        Dim clsCm As New clsCommon
        ' GetEmptyThreadLine hands out a free slot in the shared ThreadDs, ThreadIsBegin and
        ' ThreadIsLock arrays. An empty result means no slot is free, and nothing is started.
        Dim ThreadId As String = clsCm.GetEmptyThreadLine()
        If Len(ThreadId) = 0 Then
            Exit Sub
        End If
        clsCm = Nothing
        Dim dsObj As New DataSet
        Try
            Dim m_ImportProc As New clsImportInventoryProcess
            m_ImportProc.m_FileName = txtFileName.Text
            m_ImportProc.m_SheetName = txtSheet.Text
            m_ImportProc.m_ThreadId = ThreadId

            '----------------使用并发线程取服务器数-----------------------------------
            AddHandler m_ImportProc.ProcessComplete_OpenExcelFile, AddressOf ProcessCompleteOpenExcelFile
            Dim MyThread As Thread = New Thread(AddressOf m_ImportProc.OpenExcelFile)
            ' Recording the slot id is what makes Timer1_Tick start polling for this result.
            OpenThreadId = ThreadId
            MyThread.Start()

            picProgress.Visible = False
            ' Connect stays disabled until the timer collects the result and enables it again.
            btnConnect.Enabled = False
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question Or MsgBoxStyle.OkOnly, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' Runs when the worker raises its completion event. It only writes the shared slot and leaves
    ''' the form updates to Timer1_Tick, and it clears ThreadIsBegin, the flag the timer waits for,
    ''' after the DataSet is stored. Only the exact text ok counts as success. On any other result
    ''' the slot gets an empty DataSet, which DealOpenExcelFile then reports as returning no table.
    ''' </summary>
    Private Sub ProcessCompleteOpenExcelFile(ByVal ds As DataSet, ByVal Result As String, ByVal ThreadId As Integer)
        Dim conResult As String = Result.ToString
        If conResult = "ok" Then
            ThreadDs(ThreadId) = New DataSet
            ThreadDs(ThreadId) = ds
            ThreadIsBegin(ThreadId) = False
        Else
            MsgBox(conResult, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "信息提示")
            ThreadDs(ThreadId) = New DataSet
            ThreadIsBegin(ThreadId) = False
        End If
    End Sub

    ''' <summary>
    ''' Accepts the sheet only when its first table has rows; otherwise a message is shown and
    ''' ExcelDs stays a new empty DataSet. On success it fills the header grid, the record grid and
    ''' the category column, then resets IsGetInvTypeList so the category tree is reloaded on the
    ''' next field choice.
    ''' </summary>
    Private Sub DealOpenExcelFile(ByVal ds As DataSet)
        ExcelDs = New DataSet
        If ds.Tables.Count > 0 Then
            If ds.Tables(0).Rows.Count > 0 Then
                ExcelDs = ds
                ShowExcelFileTitle(ExcelDs)
                ShowExcelRecordsToGV(ExcelDs)
                AddInvTypeColumn()
                Dim OkRecord As Integer = ExcelDs.Tables(0).Rows.Count             '更新成功的记录
                Dim ColLen As Integer = ExcelDs.Tables(0).Columns.Count
                IsGetInvTypeList = False
            Else
                MsgBox("返回的表没有记录", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "信息提示")
            End If
        Else
            MsgBox("无法返回表信息", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "信息提示")
        End If
    End Sub

    ''' <summary>
    ''' True while ShowExcelFileTitle refills txtInvTypeField, so that the SelectedIndexChanged
    ''' handler ignores those changes.
    ''' </summary>
    Dim isResetSourceType As Boolean = False
    ''' <summary>
    ''' Code of the tree node selected last. 000000 is the root, which the category methods treat as
    ''' the top level or as no selection.
    ''' </summary>
    Dim TagCode As String = ""
    ''' <summary>
    ''' Type name of that category, shown in the pairing prompt of btnInvTypeMatch_Click; it keeps
    ''' its old value when the lookup finds no row.
    ''' </summary>
    Dim TagName As String = ""

    ''' <summary>
    ''' Each sheet column name goes both into the category-column picker and into a row of
    ''' HeaderMatchGV, so grid row n describes sheet column n.
    ''' </summary>
    Private Sub ShowExcelFileTitle(ByVal ds As DataSet)
        Try
            isResetSourceType = True
            Dim ColLen As Integer = ds.Tables(0).Columns.Count
            Dim i As Integer = 0
            txtInvTypeField.Items.Clear()
            HeaderMatchGV.AllowUserToAddRows = True
            HeaderMatchGV.Rows.Clear()
            For i = 0 To ColLen - 1
                txtInvTypeField.Items.Add(ds.Tables(0).Columns(i).ColumnName)
                HeaderMatchGV.Rows.Add(New Object() {ds.Tables(0).Columns(i).ColumnName})
            Next
            isResetSourceType = False
            HeaderMatchGV.AllowUserToAddRows = False
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' Binds the first table to SourceGV as read-only data and shows its row count in lblTotRec.
    ''' </summary>
    Private Sub ShowExcelRecordsToGV(ByVal ds As DataSet)
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim tmpStr As String = ""
        Dim dscount As Integer = 0
        '处理数据表
        Try
            dscount = ds.Tables(0).Rows.Count
            SourceGV.DataSource = ds.Tables(0)
            lblTotRec.Text = CStr(dscount)
            SourceGV.AllowUserToAddRows = False
            SourceGV.ReadOnly = True
            SourceGV.RowHeadersWidth = 22
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question Or MsgBoxStyle.OkOnly, "信息提示")
        End Try
        ds.Dispose()
        ds = Nothing
    End Sub

    ''' <summary>
    ''' The unbound column is appended last, so other code reaches it as the final column:
    ''' AssignInvTypeCodeToSourceGV writes category codes there and btnImport_Click reads them.
    ''' </summary>
    Private Sub AddInvTypeColumn()
        SourceGV.Columns.Add("invtype", "商品分类")
        ' Rows are paired with the sheet's by index, so a header click sorts nothing.
        For Each col As DataGridViewColumn In SourceGV.Columns
            col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub

    ''' <summary>
    ''' Right flags from clsLoginChecking, set in Load. Character 1 decides whether the form opens,
    ''' and character 2 decides whether the category buttons are enabled.
    ''' </summary>
    Dim RightStr As String = ""
    ''' <summary>
    ''' Credentials passed to the insert and delete services, taken from the globals when the form
    ''' is created.
    ''' </summary>
    Dim mUserId As String = pub_UserName
    Dim mPassword As String = pub_Password

    ''' <summary>
    ''' Fills SourceTypeLst with the distinct values of sheet column colName, in first-seen order. A
    ''' value equal to the previous row's is skipped at once; otherwise rows 0 to i-1 are scanned
    ''' for it. For A, A, B, A the list becomes A, B: row 1 repeats row 0, row 2 finds no earlier B,
    ''' and row 3 finds A at row 0. Because OldValue starts empty, an empty value in row 0 is not
    ''' listed.
    ''' </summary>
    Private Sub ShowExcelInvTypeLst(ByVal colName As String)
        SourceTypeLst.Items.Clear()
        Dim dsObj As New DataSet
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim IsDup As Boolean = False
        Dim CurrentValue As String = ""
        Dim iMax As Integer = 0
        Dim OldValue As String = ""
        Dim tmpValue As String = ""
        dsObj = ExcelDs
        iMax = dsObj.Tables(0).Rows.Count
        iMax = dsObj.Tables(0).Rows.Count
        For i = 0 To iMax - 1
            CurrentValue = dsObj.Tables(0).Rows(i).Item(colName).ToString
            If CurrentValue <> OldValue Then
                IsDup = False
                ' A VB For loop fixes its bound on entry, so changing iMax here does not shorten
                ' the outer loop; it only limits the inner scan to rows before i.
                iMax = i
                For j = 0 To iMax - 1
                    tmpValue = dsObj.Tables(0).Rows(j).Item(colName).ToString
                    If tmpValue = CurrentValue And j <> i Then
                        IsDup = True
                        ' Setting j to the bound makes Next step past it, which ends the scan at
                        ' the first duplicate.
                        j = iMax                                  '停止列表
                    End If
                Next
                If IsDup = False Then
                    SourceTypeLst.Items.Add(CurrentValue)
                End If
            End If
            OldValue = CurrentValue
        Next
        ' The category buttons are enabled only when there are values to assign and the second
        ' right flag is 1.
        If (SourceTypeLst.Items.Count > 0) And (Mid(RightStr, 2, 1) = 1) Then
            btnInvTypeAdd.Enabled = True
            btnInvTypeSubAdd.Enabled = True
            btnInvTypeMatch.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' False until the category tree has been loaded for the current sheet; DealOpenExcelFile
    ''' resets it.
    ''' </summary>
    Dim IsGetInvTypeList As Boolean = False

    ''' <summary>
    ''' Choosing the category column rebuilds the value list. The tree is fetched only on the first
    ''' choice after a sheet is loaded, not on every change.
    ''' </summary>
    Private Sub txtInvTypeField_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInvTypeField.SelectedIndexChanged
        If isResetSourceType = False Then
            ' ShowExcelInvTypeLst enables these buttons again only if the new column yields values
            ' and the rights allow it.
            btnInvTypeAdd.Enabled = False
            btnInvTypeSubAdd.Enabled = False
            ShowExcelInvTypeLst(txtInvTypeField.Text)
            If IsGetInvTypeList = False Then
                Call GetTreeViewList("")
                IsGetInvTypeList = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty code rebuilds the whole tree under a fresh root tagged 000000. A non-empty code
    ''' keeps the existing nodes and only asks clsProcessTree to load from the invtype table with
    ''' that code.
    ''' </summary>
    Private Sub GetTreeViewList(ByVal TagCode2 As String)
        If Len(TagCode2) = 0 Then
            Dim newNode As New TreeNode
            TV.Nodes.Clear()
            newNode = New TreeNode
            newNode.Text = "主节点"
            newNode.Tag = "000000"
            TV.Nodes.Add(newNode)
        End If
        Dim clsProc As New clsProcessTree
        clsProc.ReturnTreeViewNodeList(TV, "invtype", "code,type as descn", TagCode2, "", "seq")
    End Sub

    ''' <summary>
    ''' Selecting a node other than the previous one clears its children, so the leaf reload that
    ''' follows starts from an empty node. TagCode then becomes the current category for adding,
    ''' matching and deleting.
    ''' </summary>
    Private Sub TV_AfterSelect_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TV.AfterSelect
        Dim mTmpCode As String = e.Node.Tag.ToString
        If TagCode <> mTmpCode Then
            TV.SelectedNode.Nodes.Clear()
        End If
        TagCode = mTmpCode
        Dim clsProc As New clsProcessTree
        clsProc.ReturnTreeViewLeafNodeList(TV, "invtype", "code,type as descn", TagCode, "", "", "seq")
        GetNodeValueDs(mTmpCode)
    End Sub

    ''' <summary>
    ''' Looks up the category's row in invtype and shows its type name. The root tag 000000 is
    ''' queried as an empty code, and quotes in the code are doubled before it goes into the filter
    ''' text. When no row matches, LblType stays blank.
    ''' </summary>
    Private Sub GetNodeValueDs(ByVal myCode As String)
        If myCode = "000000" Then
            myCode = ""
        End If
        LblType.Text = ""
        Dim dsObj As New DataSet
        Dim clsComm As New clsCommon
        Try
            dsObj = clsComm.GetCustomerDs("invtype", "seq,code,type,retailaper,retailbper,limitpriceper,bonusper,brand,remk", "code='" & Replace(myCode, "'", "''") & "'", "code")
            Dim Reccount As Integer = dsObj.Tables(0).Rows.Count
            If Reccount > 0 Then
                TagName = dsObj.Tables(0).Rows(0).Item("type").ToString
                LblType.Text = TagName
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question Or MsgBoxStyle.OkOnly, "信息提示")
        End Try
        dsObj.Dispose()
    End Sub

    ''' <summary>
    ''' Creates a top-level category named after the selected sheet value, then moves the list on so
    ''' the user can step through the values. With nothing selected, SelectedIndex is -1, the empty
    ''' name is refused by AddInvType, and the first item becomes selected.
    ''' </summary>
    Private Sub btnInvTypeAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvTypeAdd.Click
        Try
            If SourceTypeLst.Items.Count = 0 Then
                Exit Sub
            End If
            Dim TmpOutSideTypeName As String = SourceTypeLst.Text
            Call AddInvType("", TmpOutSideTypeName)
            Dim whRow As Integer = SourceTypeLst.SelectedIndex
            whRow = whRow + 1
            If whRow < SourceTypeLst.Items.Count Then
                SourceTypeLst.SelectedIndex = whRow
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' Works like btnInvTypeAdd_Click, but creates the category under the node selected in the
    ''' tree, and refuses when no node is selected.
    ''' </summary>
    Private Sub btnInvTypeSubAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvTypeSubAdd.Click
        Try
            If SourceTypeLst.Items.Count = 0 Then
                Exit Sub
            End If
            Dim TmpOutSideTypeName As String = SourceTypeLst.Text
            If Len(TagCode) = 0 Then
                MsgBox("请在商品分类里选择分类对象！", MsgBoxStyle.OkCancel, "信息提示")
                Exit Sub
            End If
            Call AddInvType(TagCode, TmpOutSideTypeName)
            Dim whRow As Integer = SourceTypeLst.SelectedIndex
            whRow = whRow + 1
            If whRow < SourceTypeLst.Items.Count Then
                SourceTypeLst.SelectedIndex = whRow
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' Pairs the selected sheet value with the selected tree category. After a Yes, every SourceGV
    ''' row holding that value gets TagCode in its category column, and the list moves to the next
    ''' value.
    ''' </summary>
    Private Sub btnInvTypeMatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvTypeMatch.Click
        Try
            If SourceTypeLst.Items.Count = 0 Then
                Exit Sub
            End If
            Dim TmpOutSideTypeName As String = SourceTypeLst.Text
            If Len(TagCode) = 0 Then
                MsgBox("请在右边分类列表里选择一对应分类名称进行配对！", MsgBoxStyle.OkCancel, "信息提示")
                Exit Sub
            End If
            If MsgBox("确定将 " & TmpOutSideTypeName & " 和 " & TagName & " 配对吗？", MsgBoxStyle.YesNo, "信息提示") = MsgBoxResult.No Then
                Exit Sub
            End If
            Call AssignInvTypeCodeToSourceGV(TmpOutSideTypeName, TagCode)
            Dim whRow As Integer = SourceTypeLst.SelectedIndex
            whRow = whRow + 1
            If whRow < SourceTypeLst.Items.Count Then
                SourceTypeLst.SelectedIndex = whRow
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' Inserts a category row into invtype under parent code mTypeCode through InsertTreeNodes,
    ''' then refreshes the tree. An empty name is refused, and the root code 000000 is sent as an
    ''' empty parent.
    ''' </summary>
    Private Sub AddInvType(ByVal mTypeCode As String, ByVal mTypeName As String)
        If Len(mTypeName) = 0 Then
            MsgBox("请在左边商品分类列表里选择相应分类名称！", MsgBoxStyle.OkCancel, "信息提示")
            Exit Sub
        End If
        ' A parent code of 22 characters is the deepest level, and adding beneath it is refused.
        If Len(mTypeCode) = 22 Then
            MsgBox("已达到最大层数，不能再往下添加！", MsgBoxStyle.OkCancel)
            Exit Sub
        End If
        Dim MinPriceDotLen As Integer = pub_PriceDotLen
        If mTypeCode = "000000" Then
            mTypeCode = ""
        End If
        Dim minseq As Integer = 0
        ' Quotes are doubled because the name is embedded as a quoted literal in val.
        Dim mtype As String = Replace(mTypeName, "'", "''")
        Dim mretailaper As String = 1
        Dim mretailbper As String = 1
        Dim mlimitpriceper As String = 1
        Dim mbrand As String = ""
        Dim mremk As String = ""
        ' fld and val must list the same seven columns in the same order. For the name A'B, val
        ' becomes '0','A''B','1','1','1','','', so the three price multipliers start at 1.
        Dim fld As String = "seq,type,retailaper,retailbper,limitpriceper,brand,remk"

        Dim val As String = "'" & minseq & "','" & mtype & "','" _
         & mretailaper & "','" & mretailbper & "','" & mlimitpriceper & "','" _
         & mbrand & "','" & mremk & "'"

        Try
            ' The service is loaded from pub_DllPath on each call and invoked by name. A missing
            ' file, type or method surfaces as an exception, which the Catch shows.
            Dim mCurrDired As String = pub_DllPath & "insertservice.dll"
            Dim ass As System.Reflection.Assembly = System.Reflection.Assembly.LoadFrom(mCurrDired)
            Dim tp As Type = ass.GetType("InsertData")
            Dim obj As Object = Activator.CreateInstance(tp)
            Dim m As System.Reflection.MethodInfo = tp.GetMethod("InsertTreeNodes")
            Dim MyParm() As Object = New Object() {mUserId, mPassword, "invtype", "code", mTypeCode, fld, val}
            Dim tmpRecordNo As String = m.Invoke(obj, MyParm)
            ' The returned string decides the refresh. A two-character result goes to
            ' GetTreeViewList, which does not clear the tree for a non-empty code; any other
            ' result reloads the parent's leaves with it.
            If Len(tmpRecordNo) = 2 Then
                Call GetTreeViewList(tmpRecordNo)
            Else
                Dim clsProc As New clsProcessTree
                clsProc.ReturnTreeViewLeafNodeList(TV, "invtype", "code,type as descn", mTypeCode, tmpRecordNo, "", "seq")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected category through DeleteTreeNodes in a service loaded by reflection. The
    ''' root and an empty selection are both refused. A reply beginning with OK, in any letter case,
    ''' counts as success; any other reply is shown and the tree is left unchanged.
    ''' </summary>
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        If TagCode = "000000" Then
            TagCode = ""
        End If
        If Len(TagCode) = 0 Then
            MsgBox("没有选择内容！", MsgBoxStyle.Information, "信息提示")
        Else
            If MsgBox("确定删除当前分类及下级所有分类吗？", MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
                Try
                    Dim mCurrDired As String = pub_DllPath & "deleteservice.dll"
                    Dim ass As System.Reflection.Assembly = System.Reflection.Assembly.LoadFrom(mCurrDired)
                    Dim tp As Type = ass.GetType("DeleteData")
                    Dim obj As Object = Activator.CreateInstance(tp)
                    Dim m As System.Reflection.MethodInfo = tp.GetMethod("DeleteTreeNodes")
                    Dim MyParm() As Object = New Object() {mUserId, mPassword, "invtype", TagCode}
                    Dim ReturnValue As String = m.Invoke(obj, MyParm)
                    If UCase(Mid(ReturnValue, 1, 2)) <> "OK" Then
                        MsgBox(ReturnValue, MsgBoxStyle.Information, "信息提示")
                        Exit Sub
                    End If
                    ' TagCode is cleared before the node is removed. If the tree still has a node
                    ' selected afterwards, that node becomes the current category and its name is
                    ' reloaded; otherwise TagCode stays empty.
                    TagCode = ""
                    TV.SelectedNode.Remove()
                    If TV.SelectedNode Is Nothing Then Exit Sub
                    TagCode = TV.SelectedNode.Tag
                    GetNodeValueDs(TagCode)
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Finds the SourceGV column whose header equals the field chosen in txtInvTypeField, then
    ''' writes dTypeCode into the last column of each row whose value there equals sTypeName.
    ''' TypeCol starts at 999, so if no header matches, the cell lookup throws and the Catch shows
    ''' the error. Appending an empty string turns a missing value into empty text, so a blank
    ''' sTypeName matches blank cells.
    ''' </summary>
    Private Sub AssignInvTypeCodeToSourceGV(ByVal sTypeName As String, ByVal dTypeCode As String)
        ' Rows.Count - 1 is the last data row, since SourceGV does not allow a new-row line.
        Dim RowCount As Integer = SourceGV.Rows.Count - 1
        Dim ColCount As Integer = SourceGV.Columns.Count - 1
        Dim i As Integer = 0
        Dim tmpValue As String = ""
        Dim TypeCol As Integer = 999
        Try
            For i = 0 To ColCount
                tmpValue = SourceGV.Columns(i).HeaderText
                If tmpValue = txtInvTypeField.Text Then
                    TypeCol = i
                End If
            Next
            For i = 0 To RowCount
                tmpValue = SourceGV.Rows(i).Cells(TypeCol).Value & ""
                If tmpValue = sTypeName Then
                    SourceGV.Rows(i).Cells(ColCount).Value = dTypeCode
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the category tree from scratch.
    ''' </summary>
    Private Sub BtnRefershInvType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefershInvType.Click
        Call GetTreeViewList("")
    End Sub

    ''' <summary>
    ''' Entering a row at column 1 replaces that cell with a fresh combo of the non-empty field
    ''' names. The value read beforehand is put back so the earlier choice survives. Under Mono,
    ''' RowEnter comes on every move between the row's cells: a combo already there is kept.
    ''' </summary>
    Private Sub HeaderMatchGV_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles HeaderMatchGV.RowEnter
        Try
            CurrentHeaderCol = e.ColumnIndex
            CurrentHeaderRow = e.RowIndex
            ' The value is read before the cell is replaced, because the new combo cell starts
            ' empty. An unset value reads as Nothing, whose Len is 0, so nothing is put back.
            OldValue = HeaderMatchGV.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            If CurrentHeaderCol = 1 AndAlso Not TypeOf HeaderMatchGV.Rows(e.RowIndex).Cells(1) Is DataGridViewComboBoxCell Then
                Dim myComboBoxCell As New System.Windows.Forms.DataGridViewComboBoxCell()
                '增加列表项
                Dim i, j As Integer
                i = 0
                ' Only the filled entries of dFieldArr1 become items, so the combo offers the 11
                ' display names set in Load.
                For j = 0 To dFieldArr1.Length - 1
                    If Len(dFieldArr1(j)) > 0 Then
                        myComboBoxCell.Items.Add(dFieldArr1(j))
                    End If
                Next
                Dim oldCell As DataGridViewCell = HeaderMatchGV.Rows(CurrentHeaderRow).Cells(CurrentHeaderCol)
                HeaderMatchGV.Rows(CurrentHeaderRow).Cells(CurrentHeaderCol) = myComboBoxCell
                ' Mono has already made the replaced cell current; the new one takes its place.
                If HeaderMatchGV.CurrentCell Is oldCell Then HeaderMatchGV.CurrentCell = myComboBoxCell
                myComboBoxCell = Nothing
                OldHeaderRow = CurrentHeaderRow
                If Len(OldValue) > 0 Then
                    HeaderMatchGV.Rows(CurrentHeaderRow).Cells(CurrentHeaderCol).Value = OldValue
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Turns the pairings into an inv table and starts the import worker. A system field may be
    ''' chosen for only one sheet column; the first repeat found is reported, and nothing is built.
    ''' </summary>
    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Dim RowNo As Integer = HeaderMatchGV.Rows.Count
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim Colcount As Integer = 0
        Dim CheckValue As String = ""
        Dim tmpValue As String = ""
        For i = 0 To RowNo - 1
            CheckValue = HeaderMatchGV.Rows(i).Cells(1).Value & ""
            ' Pairs are compared only when the value is non-empty, since the greater-than test
            ' against an empty string holds for any non-empty text; unpaired rows may repeat
            ' freely.
            If i + 1 <= RowNo - 1 And CheckValue > "" Then
                For j = i + 1 To RowNo - 1
                    tmpValue = HeaderMatchGV.Rows(j).Cells(1).Value & ""
                    If CheckValue = tmpValue Then
                        MsgBox("标题：" & CheckValue & " 不能重复出现！", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "信息提示")
                        Exit Sub
                    End If
                Next
            End If
        Next

        ' For grid row i, sFieldArr(i) gets the sheet column name and dFieldArr(i) the database
        ' field, and both are empty for an unpaired row. A row paired with 商品名称 maps to descn
        ' through index 4; entries above 10 hold Nothing, which becomes empty text and never
        ' matches.
        Colcount = HeaderMatchGV.Rows.Count
        ReDim sFieldArr(Colcount)
        ReDim dFieldArr(Colcount)
        CheckValue = ""
        For i = 0 To Colcount - 1
            CheckValue = HeaderMatchGV.Rows(i).Cells(1).Value & ""
            sFieldArr(i) = ""
            dFieldArr(i) = ""
            If CheckValue > "" Then
                sFieldArr(i) = HeaderMatchGV.Rows(i).Cells(0).Value & ""
                For j = 0 To 49
                    tmpValue = dFieldArr1(j) & ""
                    If CheckValue = tmpValue Then
                        dFieldArr(i) = dFieldArr2(j) & ""
                    End If
                Next j
            End If
        Next i
        Dim tmpFieldName As String = ""
        Dim tmpFieldValue As String = ""
        Dim k As Integer = 0
        Dim QueryDs As New DataSet
        '创建表
        Dim myTable As DataTable
        myTable = QueryDs.Tables.Add("inv")
        Dim myColumn As DataColumn
        '定义表的列
        For j = 0 To Colcount - 1
            tmpFieldName = dFieldArr(j)
            If tmpFieldName > "" Then
                myColumn = New DataColumn(tmpFieldName, GetType(String))
                myTable.Columns.Add(myColumn)
            End If
        Next
        '定义行
        Dim myRow As DataRow
        For i = 0 To ExcelDs.Tables(0).Rows.Count - 1
            myRow = myTable.NewRow()
            ' k counts only paired rows, so it stays in step with the columns made above: each row
            ' with a sheet name also got a database name, because the combo offers only names from
            ' dFieldArr1.
            k = 0
            For j = 0 To Colcount - 1
                tmpFieldName = sFieldArr(j)
                If tmpFieldName > "" Then
                    tmpFieldValue = ExcelDs.Tables(0).Rows(i).Item(tmpFieldName) & ""
                    ' The category column's sheet text is replaced by the code stored in the last
                    ' SourceGV column of the same row index, which relies on SourceGV keeping the
                    ' sheet's row order. A row with no assigned code gets empty text.
                    If dFieldArr(j) = "typecode" Then
                        tmpFieldValue = SourceGV.Rows(i).Cells(SourceGV.Columns.Count - 1).Value & ""
                    End If
                    myRow(k) = tmpFieldValue
                    k = k + 1
                End If
            Next j
            '加入
            myTable.Rows.Add(myRow)
        Next i
        ' The built table is shown in tmpGV before the user confirms; answering No leaves it shown
        ' and starts nothing.
        tmpGV.DataSource = QueryDs.Tables("inv")
        If MsgBox("确定导入商品结构数据吗？", MsgBoxStyle.YesNo, "信息提示") = MsgBoxResult.No Then
            Exit Sub
        End If
        Dim clsCm As New clsCommon
        ' The import worker takes a slot from the same pool as the sheet reader, and Timer1_Tick
        ' collects it through ImportThreadId.
        Dim ThreadId As String = clsCm.GetEmptyThreadLine()
        If Len(ThreadId) = 0 Then
            Exit Sub
        End If
        clsCm = Nothing
        Dim dsObj As New DataSet
        Try
            Dim m_ImportProc As New clsImportInventoryProcess
            m_ImportProc.m_invDs = QueryDs
            m_ImportProc.m_ThreadId = ThreadId

            '----------------使用并发线程取服务器数-----------------------------------
            AddHandler m_ImportProc.ProcessComplete_ImportToInventory, AddressOf ProcessCompleteImportToInventory
            Dim MyThread As Thread = New Thread(AddressOf m_ImportProc.ImportToInventory)
            ImportThreadId = ThreadId
            MyThread.Start()

            picProgress.Visible = True
            btnImport.Enabled = False
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question Or MsgBoxStyle.OkOnly, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' Clears the slot's running flag before the message box, so Timer1_Tick does not wait on the
    ''' message to release the slot and restore the Import button.
    ''' </summary>
    Private Sub ProcessCompleteImportToInventory(ByVal Result As String, ByVal ThreadId As Integer)
        Dim conResult As String = Result.ToString
        ThreadIsBegin(ThreadId) = False
        If conResult = "ok" Then
            MsgBox("成功导入了商品信息。", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "信息提示")
        Else
            MsgBox(conResult, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "信息提示")
        End If
    End Sub

    ''' <summary>
    ''' The sheet result is taken out of ThreadDs, the slot is emptied and unlocked, and
    ''' OpenThreadId is cleared before DealOpenExcelFile runs, so the next tick does not handle the
    ''' same result again.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Len(OpenThreadId) > 0 Then
            If ThreadIsBegin(OpenThreadId) = False Then
                Dim ds As New DataSet
                ds = ThreadDs(OpenThreadId)
                ThreadDs(OpenThreadId) = New DataSet
                ThreadIsLock(OpenThreadId) = False
                OpenThreadId = ""
                Call DealOpenExcelFile(ds)

                picProgress.Visible = False
                btnConnect.Enabled = True
            End If
        End If

        ' While the import runs, lblMsg shows the progress text from pub_TmpValue on each tick.
        ' Once the running flag clears, the slot is unlocked, the id is cleared and the Import
        ' button comes back.
        If Len(ImportThreadId) > 0 Then
            lblMsg.Text = pub_TmpValue
            If ThreadIsBegin(ImportThreadId) = False Then
                ThreadIsLock(ImportThreadId) = False
                ImportThreadId = ""
                lblMsg.Text = ""
                picProgress.Visible = False
                btnImport.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the separate category editor form.
    ''' </summary>
    Private Sub btnInvType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvType.Click
        My.Forms.frmInvType.Show()
    End Sub
#Region "全局变量"
    ''' <summary>
    ''' Position of the HeaderMatchGV cell entered last, recorded by RowEnter.
    ''' </summary>
    Dim CurrentHeaderRow As Integer
    Dim CurrentHeaderCol As Integer
    Dim OldHeaderRow As Integer = 999
    ''' <summary>
    ''' Value of that cell before RowEnter replaced it with a combo.
    ''' </summary>
    Dim OldValue As String = ""
    ''' <summary>
    ''' Filled by btnImport_Click with one entry per HeaderMatchGV row: the sheet column names and
    ''' the paired database field names, both empty for unpaired rows.
    ''' </summary>
    Dim sFieldArr() As String
    Dim dFieldArr() As String
#End Region


    ''' <summary>
    ''' Parallel lists built in Load: the display names offered in the header combo, and the
    ''' database fields they map to.
    ''' </summary>
    Dim dFieldArr1() As String
    Dim dFieldArr2() As String
End Class
