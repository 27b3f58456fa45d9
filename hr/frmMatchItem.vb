' Matches a batch of inventory items to one chosen item. On load, a colon-separated list of seqid
' values is read from pub_tmpValue and fetched into dtDs. Typing in txtItemNo fills a popup list
' by partial match. Double-clicking that list or pressing Find looks up the exact item, which sets
' CurrentItemNo. Save needs CurrentItemNo, a radio choice and a non-empty dtDs, then hands a
' one-row header table and dtDs to clsProcessOrder on a new thread. A completion event clears the
' thread flags and reports the result.
Imports System.Data.SqlClient
Imports System.Math

Public Class frmMatchItem

    ''' <summary>
    ''' Only a successful GetInventoryValue sets this, and both lookups clear it first;
    ''' btnSave_Click refuses to run while it is empty.
    ''' </summary>
    Dim CurrentItemNo As String
    ''' <summary>
    ''' Copied from the pub_ values when the form is created and passed as the first two arguments
    ''' of every GetSQLDataSet call.
    ''' </summary>
    Dim mUserId As String = pub_UserName
    Dim mPassword As String = pub_Password

    Dim SaveThreadId As String = ""
    ''' <summary>
    ''' Filled by GetDtDs and passed whole to the save worker. If no ids parse, it keeps zero
    ''' tables, and save stops at its Tables.Count check.
    ''' </summary>
    Dim dtDs As New DataSet

    ''' <summary>
    ''' Places the popup list directly under the text box, 25 pixels below its top.
    ''' </summary>
    Private Sub frmMatchItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lst.Width = 326
        lst.Height = 160
        lst.Top = txtItemNo.Top + 25
        lst.Left = txtItemNo.Left

        Dim tmpStr As String = pub_tmpValue
        ' Clears the shared value once it has been read into tmpStr.
        pub_tmpValue = ""

        GetDtDs(tmpStr)
    End Sub

    Private Sub GetDtDs(ByVal StrList As String)
        Dim tmpValue As String = ""
        Dim Pos As Integer = 0
        Dim iLen As Integer = 0
        Dim posStart As Integer = 1
        Dim IDX As Integer = 0
        Dim MyStr As String = ""
        Dim zeroValue As Boolean = False


        Dim posText As String = ""
        Dim gMgr As String = ""
        ' A trailing colon ends the last segment so InStr finds it. For example, "12:34" becomes
        ' "12:34:" and both ids are read.
        If Microsoft.VisualBasic.Right(StrList, 1) <> ":" Then
            StrList += ":"
        End If

        If Len(StrList) > 0 Then
            iLen = Len(StrList)
            posStart = 1
            IDX = 0

            ' Each pass takes the text between posStart and the next colon. When no colon is left,
            ' IDX is forced past the limit. Because IDX rises once per pass and the exit test
            ' follows the parse, at most 301 segments are read.
            Do While True
                Pos = InStr(posStart, StrList, ":")
                If Pos > 0 Then
                    MyStr = Mid(StrList, posStart, Pos - posStart)
                    Dim seqId As Long
                    ' Only segments that parse as whole numbers are kept, so "12:x:34:" gives
                    ' "seqid=12 or seqid=34" and "x" is skipped. An empty input becomes ":",
                    ' yields no text and skips the query.
                    If MyStr > "" AndAlso Long.TryParse(MyStr, Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture, seqId) Then
                        If Len(posText) > 0 Then posText += " or "
                        posText += "seqid=" & seqId.ToString(Globalization.CultureInfo.InvariantCulture) & ""
                    End If
                    posStart = Pos + 1 'ascii(":")==58
                Else
                    IDX = 301 '避免循环少排一位,强制退出!IDX=301 仓库转移单最大只能排301行,限制 pIDX = 300
                End If
                IDX = IDX + 1
                If IDX > 300 Then Exit Do
            Loop
        End If


        If Len(posText) > 0 Then
            Dim tableName As String = "inventory"
            Dim FieldList As String = "seqid,itemno,(itemno+'  '+descn+'  '+norm) as descn"

            Try
                ' The DLL is loaded from pub_DllPath on every call. SearchData.GetSQLDataSet is
                ' invoked by reflection with user, password, table, field list and filter text,
                ' and it must return a DataSet.
                Dim strDllFile As String = pub_DllPath & "searchservice.dll"
                Dim objDll As Reflection.Assembly = Reflection.Assembly.LoadFrom(strDllFile)

                Dim objType As Type = objDll.GetType("SearchData")
                Dim objObj As Object = Activator.CreateInstance(objType)
                Dim objMethod As Reflection.MethodInfo = objType.GetMethod("GetSQLDataSet")

                Dim objParams As Object() = New Object(4) {mUserId, mPassword, tableName, FieldList, posText}

                dtDs = CType(objMethod.Invoke(objObj, objParams), DataSet)
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If
    End Sub

    Private Sub txtItemNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtItemNo.TextChanged
        GetSearchList()
    End Sub

    Private Sub GetSearchList()
        lst.Visible = False
        CurrentItemNo = ""
        Dim tmpValue As String = txtItemNo.Text
        If Len(tmpValue) = 0 Then
            Exit Sub
        End If
        ' Doubling single quotes keeps the typed text inside the quoted literal. The % signs match
        ' the text anywhere in itemno, descn or norm.
        tmpValue = "%" + Replace(tmpValue, "'", "''") + "%"

        Dim tableName As String = "inventory"
        Dim FieldList As String = "seqid,itemno,(itemno+'  '+descn+'  '+norm) as descn"
        Dim posText As String = "itemno like '" & tmpValue & "' or descn like '" & tmpValue & "' or norm like '" & tmpValue & "'"

        Dim dsData As New DataSet
        Try
            Dim strDllFile As String = pub_DllPath & "searchservice.dll"
            Dim objDll As Reflection.Assembly = Reflection.Assembly.LoadFrom(strDllFile)

            Dim objType As Type = objDll.GetType("SearchData")
            Dim objObj As Object = Activator.CreateInstance(objType)
            Dim objMethod As Reflection.MethodInfo = objType.GetMethod("GetSQLDataSet")

            Dim objParams As Object() = New Object(4) {mUserId, mPassword, tableName, FieldList, posText}

            dsData = CType(objMethod.Invoke(objObj, objParams), DataSet)
            If dsData.Tables(0).Rows.Count > 0 Then
                ' The list shows the combined itemno/descn/norm column but yields itemno as
                ' SelectedValue, which the double-click handler copies into the text box.
                lst.DisplayMember = "descn"
                lst.ValueMember = "itemno"
                lst.DataSource = dsData.Tables(0)
                lst.Visible = True
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        dsData.Dispose()
        dsData = Nothing
    End Sub

    Private Sub lst_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst.DoubleClick
        ' Changing the text fires TextChanged, which reruns the partial search and clears
        ' CurrentItemNo. GetInventoryValue then hides the list and sets CurrentItemNo again.
        txtItemNo.Text = lst.SelectedValue
        GetInventoryValue()
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        GetInventoryValue()
    End Sub

    Private Sub GetInventoryValue()
        lst.Visible = False
        CurrentItemNo = ""
        Dim tmpValue As String = txtItemNo.Text
        If Len(tmpValue) = 0 Then
            Exit Sub
        End If

        Dim tableName As String = "inventory as A,invtype as B"
        Dim FieldList As String = "A.seqid,A.typecode,A.itemno,A.descn,A.norm"
        ' Inventory rows are joined to invtype by typecode, and the text must equal itemno or
        ' barcode exactly. Only the first returned row is used.
        Dim posText As String = "A.typecode=B.code and (A.itemno='" & Replace(tmpValue, "'", "''") & "' or A.barcode='" & Replace(tmpValue, "'", "''") & "')"

        Dim dsData As New DataSet
        Try
            Dim strDllFile As String = pub_DllPath & "searchservice.dll"
            Dim objDll As Reflection.Assembly = Reflection.Assembly.LoadFrom(strDllFile)

            Dim objType As Type = objDll.GetType("SearchData")
            Dim objObj As Object = Activator.CreateInstance(objType)
            Dim objMethod As Reflection.MethodInfo = objType.GetMethod("GetSQLDataSet")

            Dim objParams As Object() = New Object(4) {mUserId, mPassword, tableName, FieldList, posText}

            dsData = CType(objMethod.Invoke(objObj, objParams), DataSet)
            If dsData.Tables(0).Rows.Count > 0 Then
                ' Text is set before CurrentItemNo because a changed text, such as a barcode
                ' replaced by its itemno, fires TextChanged, which clears CurrentItemNo. Assigning
                ' CurrentItemNo afterwards keeps it.
                txtItemNo.Text = dsData.Tables(0).Rows(0)("itemno") & ""
                CurrentItemNo = dsData.Tables(0).Rows(0)("itemno") & ""
                lblDescn.Text = dsData.Tables(0).Rows(0)("descn") & ""
                lblNorm.Text = dsData.Tables(0).Rows(0)("norm") & ""
            Else
                MsgBox("找不到商品信息", MsgBoxStyle.Information, "信息提示")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        dsData.Dispose()
        dsData = Nothing
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim msg As String
        If Len(CurrentItemNo) = 0 Then
            MsgBox("请选择要配对的商品信息", MsgBoxStyle.Information, "信息提示")
            txtItemNo.Focus()
            Exit Sub
        End If

        If Not rdSameItem.Checked And Not rdMatchItem.Checked Then
            MsgBox("请选择要配对同类商品或同属商品", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If

        If dtDs.Tables.Count = 0 Then
            MsgBox("配对的商品列表信息不存在", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If

        If dtDs.Tables(0).Rows.Count = 0 Then
            MsgBox("没有选择要配对的商品列表内容", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If

        msg = ""
        ' The same checkbox also sets m_AddMode on the worker below.
        If chkIsClear.Checked Then msg = "你选择了配对前清空内容。"

        If MsgBox("确定配对商品？" & msg, MsgBoxStyle.YesNo, "信息提示") = MsgBoxResult.No Then Exit Sub

        btnSave.Enabled = False

        Dim clsC As New clsCommon
        ' Any thread line held by an earlier save is released before a free one is requested.
        SaveThreadId = clsC.ReleaseThreadLine(SaveThreadId)
        Dim ThreadId As String = clsC.GetEmptyThreadLine

        ' An empty id means no line is free. The button is re-enabled so the user can retry.
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            btnSave.Enabled = True
            Exit Sub
        End If
        clsC = Nothing

        Dim ds As New DataSet
        ' The header holds one row: the target itemno and whether rdSameItem (True) or rdMatchItem
        ' (False) was chosen.
        Dim dt As DataTable = ds.Tables.Add("match")
        Dim dc As DataColumn
        dc = New DataColumn("itemno", GetType(String))
        dt.Columns.Add(dc)
        dc = New DataColumn("issameitem", GetType(Boolean))
        dt.Columns.Add(dc)

        Dim IsSameItem As Boolean = rdSameItem.Checked
        Dim dr As DataRow = dt.NewRow
        dr(0) = CurrentItemNo
        dr(1) = IsSameItem
        dt.Rows.Add(dr)

        Dim targetTableName As String = "INVENTORY_MATCHITEM"

        Try
            Dim myCls As New clsProcessOrder
            With myCls
                .m_TableName = targetTableName
                .m_AddMode = chkIsClear.Checked
                .m_headDs = ds
                .m_dtDs = dtDs
                .m_ThreadId = ThreadId
            End With

            Dim myThread As New Threading.Thread(AddressOf myCls.ProcessSaveOrder)
            SaveThreadId = ThreadId
            ' The handler is attached before Start so a completion raised quickly by the worker is
            ' not missed.
            AddHandler myCls.ProcessComplete_SaveOrder, AddressOf ProcessCompleteSaveMatchItem
            myThread.Start()
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    Private Sub ProcessCompleteSaveMatchItem(ByVal ErrMsg As String, ByVal ThreadId As Integer)
        ' The numeric thread id indexes the shared ThreadIsBegin and ThreadIsLock arrays, freeing
        ' that line for the next save.
        ThreadIsBegin(ThreadId) = False
        ThreadIsLock(ThreadId) = False

        ' The worker reports success with the exact string "OK". Any other text is shown as the
        ' error.
        If ErrMsg.ToString = "OK" Then
            MsgBox("商品配对成功。", MsgBoxStyle.OkOnly, "信息提示")
        Else
            MsgBox(ErrMsg.ToString, MsgBoxStyle.Information, "信息提示")
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Dispose()
    End Sub
End Class
