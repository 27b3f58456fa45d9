' Builds and maintains named employee groups. The LV list shows the existing group names, and a
' department picked from the tree panel plus the txtFind text fill lst1 with matching employees.
' The user moves entries between lst1 and lst2, and the save button stores lst2's employee ids
' under the name in txtGroupName. Every database call goes through a class loaded by reflection
' from a DLL under pub_DllPath, and pub_UserName and pub_Password are always the first two
' arguments. The Old* fields hold the value each list was last loaded for, so handlers reload only
' when that value changes. Option Strict Off lets Invoke's Object results and node Tags be
' assigned to DataSet and String without casts.
Option Strict Off
Option Explicit On

Imports System.Reflection
Public Class frmCustEmpGroup
    ''' <summary>
    ''' Passed unchanged to both clsProcessTree tree-loading calls.
    ''' </summary>
    Private focusId As String = "dept"
    ''' <summary>
    ''' Never assigned here, so it stays empty and a selection with a non-empty Tag always reloads
    ''' that node's children.
    ''' </summary>
    Private TagCode As String = ""
    ''' <summary>
    ''' DeptCode is the chosen department; OldDeptCode is the department lst1 was last loaded for.
    ''' </summary>
    Dim DeptCode As String = ""
    Dim OldDeptCode As String = ""
    Dim DeptName As String = ""
    ''' <summary>
    ''' CurrentGroupName is the group clicked in LV; OldGroupName is the group lst2 was last loaded
    ''' from.
    ''' </summary>
    Dim CurrentGroupName As String = ""
    Dim OldGroupName As String = ""
    ''' <summary>
    ''' FindStr is the current search text; OldFindStr is the text lst1 was last loaded with.
    ''' </summary>
    Dim FindStr As String = ""
    Dim OldFindStr As String = ""
    
    Private Sub frmCustEmpGroup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LV.View = View.LargeIcon

        GetEmpGroupHeaderList()
    End Sub

    ''' <summary>
    ''' Reloads LV with one item per empgroup row, in seqid order, all using image index 0. The
    ''' filter groupname&gt;='' matches every row whose group name is not null. On any error the
    ''' list stays cleared and the exception text is shown.
    ''' </summary>
    Private Sub GetEmpGroupHeaderList()
        Dim iRecordCount As Int32
        Dim i As Int32
        Dim Rst As DataSet


        Try
            LV.Items.Clear()

            Dim tblNm As String = "empgroup"
            Dim fldRtn As String = "groupname,username"
            Dim OrderFld As String = "seqid"
            Dim wherePara As String = "groupname>=''"
            Dim strDllName As String = pub_DllPath + "searchservice.dll"
            ' Loads searchservice.dll, creates SearchData, then calls GetSQLDataSetByOrderKey with
            ' table, return fields, filter and order field. The DataSet created on the line before
            ' is replaced by the returned one.
            Dim mAssembly As [Assembly] = [Assembly].LoadFrom(strDllName)
            Dim objType As Type = mAssembly.GetType("SearchData")
            Dim obj As Object = Activator.CreateInstance(objType)
            Dim method As MethodInfo = objType.GetMethod("GetSQLDataSetByOrderKey")
            Dim args() As Object = {pub_UserName, pub_Password, tblNm, fldRtn, wherePara, OrderFld}
            Rst = New DataSet
            Rst = method.Invoke(obj, args)
            ' Assumes the result has at least one table; a Nothing result throws here and is
            ' reported by the Catch.
            iRecordCount = Rst.Tables(0).Rows.Count
            i = 0
            If iRecordCount > 0 Then
                For i = 0 To iRecordCount - 1
                    LV.Items.Add(Rst.Tables(0).Rows(i)("groupname"), 0)
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' At load both codes are empty, so an untouched department field does not trigger an
        ' employee reload.
        OldDeptCode = DeptCode

    End Sub

    ''' <summary>
    ''' Positions the tree panel with fixed values, then refills the tree every time the drop-down
    ''' opens.
    ''' </summary>
    Private Sub txtDept_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDept.DropDown
        Dim dealTree As New clsProcessTree
        dealTree.DealTVPositions(tvPanel, 70, 123, 180, 300)

        Call GetTreeViewList()

        Exit Sub

    End Sub

    ''' <summary>
    ''' Loads the top-level department nodes, with dept aliased as descn for display and ordered by
    ''' seq.
    ''' </summary>
    Private Sub GetTreeViewList()
        tv.Nodes.Clear()
        Dim fldList As String = "code,dept as descn"
        Dim processTree As New clsProcessTree
        processTree.ReturnTreeViewNodeList(tv, focusId, fldList, "", "", "seq")
        tvPanel.Focus()

        Exit Sub

    End Sub

    ''' <summary>
    ''' The node's Tag carries the department code, which is used to load that node's children.
    ''' </summary>
    Private Sub TV_AfterSelect_1(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tv.AfterSelect
        Dim fldList As String = ""
        Dim processTree As New clsProcessTree
        Dim Code As String = ""
        Try
            Code = e.Node.Tag.ToString


            If TagCode = Code Then
                ' Do nothing
            Else
                fldList = "code,dept as descn"
                ' Clearing first keeps repeated selections of the same node from adding its
                ' children twice.
                Me.tv.SelectedNode.Nodes.Clear()
                Call processTree.ReturnTreeViewLeafNodeList(tv, focusId, fldList, Code, "", "", "seq")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    ''' <summary>
    ''' If no node is selected, SelectedNode is Nothing, the Catch shows the error and the panel
    ''' stays open because the Visible line is not reached.
    ''' </summary>
    Private Sub lblOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOk.Click
        Dim Code As String = ""
        Dim Name As String = ""

        Try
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
    ''' Reloads employees only when the chosen code differs from the one lst1 was last loaded for.
    ''' </summary>
    Private Sub AssignDropDownValue(ByVal Code As String, ByVal Name As String)
        txtDept.Text = Name
        DeptCode = Code
        DeptName = Name
        If OldDeptCode <> DeptCode Then
            GetEmployeeList()
        End If
    End Sub

    ''' <summary>
    ''' Typed text never sets a department. An empty box clears the choice, which means all
    ''' departments, and any other text is replaced by the last chosen name.
    ''' </summary>
    Private Sub txtDept_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDept.Validated
        If Len(txtDept.Text) = 0 Then
            DeptName = ""
            DeptCode = ""
        End If
        txtDept.Text = DeptName

        If OldDeptCode <> DeptCode Then
            GetEmployeeList()
        End If
    End Sub

    ''' <summary>
    ''' Runs on every keystroke, so each change in the search text queries the database again.
    ''' </summary>
    Private Sub txtFind_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFind.TextChanged
        FindStr = txtFind.Text
        If FindStr <> OldFindStr Then
            GetEmployeeList()
        End If
    End Sub

    Private Sub chkIncludeRetire_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIncludeRetire.Click
        GetEmployeeList()
    End Sub

    ''' <summary>
    ''' Refills lst1 from employee, ordered by deptcode then workno, leaving out entries already in
    ''' lst2. The department filter is a prefix match: DeptCode "0102" gives
    ''' left(deptcode,4)='0102', which matches 0102 and every code that starts with it. An empty
    ''' code gives left(deptcode,0)='', which matches all rows.
    ''' </summary>
    Private Sub GetEmployeeList()
        Dim iRecordCount As Int32
        Dim i As Integer
        Dim deptCodeLen As Int32
        Dim Rst As DataSet

        Try

            Dim tblNm As String = "employee"
            Dim fldRtn As String = "seqid,empid,name"

            Dim OrderFld As String = "deptcode,workno"
            deptCodeLen = Len(DeptCode)
            Dim wherePara As String = "left(deptcode," & deptCodeLen & ")='" & Replace(DeptCode, "'", "''") & "'"
            ' Retired employees are excluded unless the checkbox is ticked.
            If chkIncludeRetire.Checked = False Then
                wherePara += " and retire=0"
            End If

            Dim FindKey As String

            If Len(FindStr) > 0 Then

                ' wherePara already holds the department clause, so " and " is always appended
                ' here.
                If Len(wherePara) > 0 Then
                    wherePara += " and "
                End If
                ' Search text "ab" becomes '%ab%' and is matched against workno, name, dormno,
                ' degree and address. Single quotes are doubled in both clauses.
                FindKey = "%" + Replace(FindStr, "'", "''") + "%"
                wherePara += "(workno like '" & FindKey & "' or name like '" & FindKey & "'  or dormno like '" & FindKey & "'  or degree like '" & FindKey & "'  or address like '" & FindKey & "')"

            End If


            Dim strDllName As String = pub_DllPath + "searchservice.dll"
            Dim mAssembly As [Assembly] = [Assembly].LoadFrom(strDllName)
            Dim objType As Type = mAssembly.GetType("SearchData")
            Dim obj As Object = Activator.CreateInstance(objType)
            Dim method As MethodInfo = objType.GetMethod("GetSQLDataSetByOrderKey")
            Dim args() As Object = {pub_UserName, pub_Password, tblNm, fldRtn, wherePara, OrderFld}
            Rst = New DataSet
            Rst = method.Invoke(obj, args)
            lst1.Items.Clear()
            iRecordCount = Rst.Tables(0).Rows.Count
            i = 0
            If iRecordCount > 0 Then
                For i = 0 To iRecordCount - 1
                    ' Entries are compared as the exact text "empid name", the same format lst2
                    ' uses, so no employee appears in both lists.
                    If Not lst2.Items.Contains(Rst.Tables(0).Rows(i)("empid") & " " & Rst.Tables(0).Rows(i)("name")) Then
                        lst1.Items.Add(Rst.Tables(0).Rows(i)("empid") & " " & Rst.Tables(0).Rows(i)("name"))
                    End If
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' Updated even after a failed query, so the same input is not retried until it changes.
        OldDeptCode = DeptCode
        OldFindStr = FindStr


    End Sub

    ''' <summary>
    ''' After the move, reselects the same index so the next entry takes the removed one's place, or
    ''' the first entry if the removed one was last. With nothing selected, ij is -1 and the
    ''' selection is cleared.
    ''' </summary>
    Private Sub btnSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSel.Click
        Dim ij As Integer
        ij = lst1.SelectedIndex
        Call SelectItem()
        If lst1.Items.Count > 0 Then
            If lst1.Items.Count > ij Then
                lst1.SelectedIndex = ij
            Else
                lst1.SelectedIndex = 0
            End If
        End If
    End Sub

    Private Sub lst1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst1.DoubleClick
        Call SelectItem()
    End Sub

    ''' <summary>
    ''' lst1.Text is the selected entry's text and is empty when nothing is selected. Remove by
    ''' value drops the first entry with that text.
    ''' </summary>
    Private Sub SelectItem()
        If lst1.Items.Count > 0 Then

            Dim text1 As String = lst1.Text

            If Len(text1) > 0 Then
                lst2.Items.Add(lst1.Text)
                lst1.Items.Remove(lst1.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' n is captured before the loop because the count shrinks; each pass moves whatever entry is
    ''' now at index 0.
    ''' </summary>
    Private Sub btnSelA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelA.Click
        Dim ij As Integer
        Dim n As Integer = lst1.Items.Count
        ij = 0
        If n > 0 Then
            For ij = 0 To n - 1
                lst1.SelectedIndex = 0
                lst2.Items.Add(lst1.Text)
                lst1.Items.RemoveAt(0)
            Next
        End If

    End Sub

    Private Sub btnDsel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDsel.Click
        Dim ij As Integer
        ij = lst2.SelectedIndex
        Call DSelectItem()
        If lst2.Items.Count > 0 Then
            If lst2.Items.Count > ij Then
                lst2.SelectedIndex = ij
            Else
                lst2.SelectedIndex = 0
            End If
        End If

    End Sub

    Private Sub lst2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst2.DoubleClick
        Call DSelectItem()
    End Sub

    ''' <summary>
    ''' Returned entries are not checked against the current department or search text; the next
    ''' lst1 reload re-filters them.
    ''' </summary>
    Private Sub DSelectItem()
        If lst2.Items.Count > 0 Then
            Dim text2 As String = lst2.Text

            If Len(text2) > 0 Then
                lst1.Items.Add(lst2.Text)
                lst2.Items.Remove(lst2.Text)
            End If
        End If
    End Sub

    Private Sub btnDselA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDselA.Click
        Dim ij As Integer
        Dim n As Integer = lst2.Items.Count
        ij = 0
        If n > 0 Then
            For ij = 0 To n - 1
                lst2.SelectedIndex = 0
                lst1.Items.Add(lst2.Text)
                lst2.Items.RemoveAt(0)
            Next
        End If


    End Sub

    ''' <summary>
    ''' Requires at least one selected employee, a group name and a Yes confirmation before building
    ''' anything.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If lst2.Items.Count = 0 Then
            MsgBox("请选择员工")
            Exit Sub
        End If
        If Len(txtGroupName.Text) = 0 Then
            MsgBox("请输入条件组名称")
            txtGroupName.Focus()
            Exit Sub
        End If
        If MsgBox("确定建立条件组吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' Sends the group as a DataSet with one table, groupDs, holding one string column, empid.
        Dim ds As New DataSet
        Dim dTable As DataTable = ds.Tables.Add("groupDs")
        Dim dColumn As New DataColumn

        dColumn = New DataColumn("empid", GetType(String))
        dTable.Columns.Add(dColumn)


        Dim dRow As DataRow
        Dim n As Integer = lst2.Items.Count
        Dim i As Integer = 0
        Dim itemText As String = ""

        Try
            For i = 0 To n - 1
                dRow = dTable.NewRow
                lst2.SelectedIndex = i
                itemText = lst2.Text
                ' Keeps the text before the first space: "A12 Wang" gives "A12". An entry without
                ' a space makes Mid get a length of -1, which throws and is caught below.
                itemText = Mid$(itemText, 1, InStr(itemText, " ") - 1)

                dRow.Item(0) = itemText
                dTable.Rows.Add(dRow)
            Next
            ' Calls ProcessData.CreateEmpGroup in processservice.dll with the group name and
            ' DataSet, shows the returned string, then refreshes LV.
            Dim strDllName As String = pub_DllPath + "processservice.dll"
            Dim mAssembly As [Assembly] = [Assembly].LoadFrom(strDllName)
            Dim objType As Type = mAssembly.GetType("ProcessData")
            Dim obj As Object = Activator.CreateInstance(objType)
            Dim method As MethodInfo = objType.GetMethod("CreateEmpGroup")
            Dim args() As Object = {pub_UserName, pub_Password, txtGroupName.Text, ds}
            itemText = method.Invoke(obj, args)


            MsgBox(itemText)
            Call GetEmpGroupHeaderList()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
         
    End Sub
    ''' <summary>
    ''' Replaces lst2 with the members of CurrentGroupName by joining employee to empGroup_s on
    ''' empid. Entries use the same "empid name" text that GetEmployeeList checks for.
    ''' </summary>
    Private Sub GetEmpGroupList()
        Dim iRecordCount As Int32
        Dim i As Integer
        Dim Rst As DataSet

        Try

            Dim tblNm As String = "employee as A,empGroup_s as B"
            Dim fldRtn As String = "A.seqid,A.empid,A.name"
            Dim OrderFld As String = "A.deptcode,A.workno"

            Dim wherePara As String = "A.empid=B.empid and groupname='" & Replace(CurrentGroupName, "'", "''") & "'"

            Dim strDllName As String = pub_DllPath + "searchservice.dll"
            Dim mAssembly As [Assembly] = [Assembly].LoadFrom(strDllName)
            Dim objType As Type = mAssembly.GetType("SearchData")
            Dim obj As Object = Activator.CreateInstance(objType)
            Dim method As MethodInfo = objType.GetMethod("GetSQLDataSetByOrderKey")
            Dim args() As Object = {pub_UserName, pub_Password, tblNm, fldRtn, wherePara, OrderFld}
            Rst = New DataSet
            Rst = method.Invoke(obj, args)
            lst2.Items.Clear()
            iRecordCount = Rst.Tables(0).Rows.Count
            i = 0
            If iRecordCount > 0 Then
                For i = 0 To iRecordCount - 1
                    lst2.Items.Add(Rst.Tables(0).Rows(i)("empid") & " " & Rst.Tables(0).Rows(i)("name"))
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        OldGroupName = CurrentGroupName
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click

        If MsgBox("确定清空当前已选择的条件内容吗?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' Resetting OldGroupName makes a later click on the same group reload it.
        txtGroupName.Text = ""
        lst2.Items.Clear()
        OldGroupName = ""

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' With no selected item, SelectedItems.Item(0) throws and the Catch shows it. The group name
    ''' is copied to txtGroupName so saving reuses it.
    ''' </summary>
    Private Sub LV_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LV.Click
        Try
            Dim i As Int32 = LV.SelectedItems.Item(0).Index
            CurrentGroupName = LV.Items.Item(i).Text
            If CurrentGroupName <> OldGroupName Then
                txtGroupName.Text = CurrentGroupName
                GetEmpGroupList()
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub LV_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LV.DoubleClick
        Try
            Dim i As Int32 = LV.SelectedItems.Item(0).Index
            CurrentGroupName = LV.Items.Item(i).Text
            If MsgBox("确定删除成员组:" & CurrentGroupName & " 吗?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
            Dim strDllName As String = pub_DllPath + "deleteservice.dll"
            Dim mAssembly As [Assembly] = [Assembly].LoadFrom(strDllName)
            Dim objType As Type = mAssembly.GetType("DeleteData")
            Dim obj As Object = Activator.CreateInstance(objType)
            Dim method As MethodInfo = objType.GetMethod("DeleteRecords")
            ' DeleteRecords gets the table name empgroup and the group name; its returned message
            ' is shown before LV is reloaded and the editing fields are reset.
            Dim args() As Object = {pub_UserName, pub_Password, "empgroup", CurrentGroupName}
            Dim outMsg As String = method.Invoke(obj, args)
            MsgBox(outMsg)
            Call GetEmpGroupHeaderList()
            txtGroupName.Text = ""
            lst2.Items.Clear()
            OldGroupName = ""
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
End Class
