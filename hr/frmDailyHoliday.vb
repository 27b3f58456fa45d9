' Maintains a list of default holidays, each with a holiday type and a date. On load the form
' reads the user's rights string for the "po" key and sets the button states from it. It then
' fills the grid through a search library that it loads at run time by reflection. Saving and
' deleting call insert and delete libraries the same way, passing the shared user name and
' password, and reload the grid when they succeed. The grid row last entered, tracked by RowEnter,
' decides which record a delete removes.
Option Explicit On
Imports System.Drawing.Drawing2D
Imports Microsoft.Win32
Imports VB = Microsoft.VisualBasic
Imports System.Reflection
Imports System.Data.SqlClient

Public Class frmDailyHoliday
    ''' <summary>
    ''' Set by GV_RowEnter and read by btnDel_Click. It starts at 0, so a delete before any row is
    ''' entered targets the first grid row.
    ''' </summary>
    Private mRowIndex As Integer = 0
    ''' <summary>
    ''' Character 2 of this string gates adding and character 3 gates deleting, where "1" allows and
    ''' "0" forbids.
    ''' </summary>
    Private RightStr As String = ""

    Private Sub frmDailyHoliday_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtHdType.Items.Add("法定假")
        txtHdType.Items.Add("年假")
        txtHdType.Text = "法定假"

        '檢查用戶的權限，只讀權限檢查為"po"
        Dim [myClass] As New clsLoginChecking
        RightStr = [myClass].GetUserRight("po", True)
        ' An empty rights string means no access, so the form disposes itself and never loads the
        ' grid.
        If Len(RightStr) = 0 Then
            Me.Dispose()
            Exit Sub
        End If
        [myClass] = Nothing

        '設置按鈕的使用狀態
        Call SetMenuStatus()

        Call GetDefaultHoliday()
    End Sub

    Private Sub GetDefaultHoliday()
        Dim mTable As String = "defaultholiday"
        ' The aliases become the grid headers. seqid is the first column so it can be hidden as
        ' column 0 and still be read as the delete key.
        Dim mFields As String = "seqid,hdtype as '假期类型',hddate '放假日期'"
        ' Keeps only rows whose holiday type is non-empty.
        Dim mCriteria As String = "hdtype>''"
        Dim mOrderString As String = "hddate"

        Dim MyDataSet As New DataSet

        Try
            Dim strLibPath As String = pub_DllPath & "searchservice.dll"
            Dim mDll As [Assembly] = Assembly.LoadFrom(strLibPath)
            Dim objType As Type = mDll.GetType("SearchData")
            Dim objInstance As Object = Activator.CreateInstance(objType)
            Dim objMethodInfo As System.Reflection.MethodInfo = objType.GetMethod("GetSQLDataSetByOrderKey")
            Dim mParam() As Object = {pub_UserName, pub_Password, mTable, mFields, mCriteria, mOrderString}
            MyDataSet = objMethodInfo.Invoke(objInstance, mParam)

            '顯示數據到gridview中
            GV.DataSource = MyDataSet.Tables(0)
            GV.AllowUserToAddRows = False
            GV.ReadOnly = True
            ' The seqid column is hidden but its value stays in the cells for btnDel_Click.
            GV.Columns(0).Visible = False
            GV.Columns(1).Width = 120
            GV.Columns(2).Width = 200

            '設置刪除按鈕可使用
            If Mid(RightStr, 3, 1) = "1" Then
                btnDel.Enabled = True
                If MyDataSet.Tables(0).Rows.Count = 0 Then btnDel.Enabled = False
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        MyDataSet = Nothing
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Dim mReturn As Boolean = False
        Dim mRecords As Integer
        Dim strMsg As String = ""

        If Len(txtHdType.Text) = 0 Then
            MsgBox("请选择假期类型!")
            txtHdType.Focus()
            Exit Sub
        End If

        ' Typed text that matches neither of the two list entries is rejected.
        If txtHdType.Text <> "法定假" And txtHdType.Text <> "年假" Then
            MsgBox("假期类型请选择'法定假'或'年假'!")
            txtHdType.Focus()
            Exit Sub
        End If

        If MsgBox("确定保存假期吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        mRecords = 0
        Dim myDataSet As New DataSet
        ' The table name and column names are passed to the insert library. The date is sent as
        ' the text shown in txtHdDate.
        Dim myTable As DataTable = myDataSet.Tables.Add("defaultholiday")
        Dim myColumn As DataColumn
        myColumn = New DataColumn("hdtype", GetType(System.String))
        myTable.Columns.Add(myColumn)
        myColumn = New DataColumn("hddate", GetType(System.String))
        myTable.Columns.Add(myColumn)

        Dim myRow As DataRow
        myRow = myTable.NewRow()
        myRow(0) = txtHdType.Text
        myRow(1) = txtHdDate.Text
        myTable.Rows.Add(myRow)

        Try
            Dim strTable As String = "defaultholiday"
            Dim strLibPath As String = pub_DllPath & "insertservice.dll"
            Dim mDll As [Assembly] = Assembly.LoadFrom(strLibPath)
            Dim objType As Type = mDll.GetType("InsertData")
            Dim objInstance As Object = Activator.CreateInstance(objType)

            '調用類模塊裏面的方法名稱
            Dim objMethodInfo As System.Reflection.MethodInfo = objType.GetMethod("InsertRecords")

            '配置方法需要的參數: 用户名，数据表名称，数据集
            '把参数传递给参数数组
            Dim objParam() As Object = {pub_UserName, pub_Password, strTable, myDataSet}

            '调用方法的参数，开始调用计算
            strMsg = objMethodInfo.Invoke(objInstance, objParam)
            ' Any reply that begins with "OK" counts as success, for example "OK 1". Any other
            ' reply is shown to the user as the error.
            If Mid(strMsg, 1, 2) = "OK" Then
                mReturn = True
                MsgBox("假期已保存")
            Else
                mReturn = False
                MsgBox(strMsg, MsgBoxStyle.Information, "信息提示")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
        myTable.Dispose()
        myDataSet.Dispose()
        myDataSet = Nothing

        ' The grid is reloaded only after a successful insert, so a failed save leaves the current
        ' list unchanged.
        If mReturn = True Then
            Call GetDefaultHoliday()
        End If
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim mIndex, strMsg As String
        Dim strTable, strHdDate As String

        Try
            strTable = "defaultholiday"

            ' The key comes from hidden column 0 and the confirmation date from column 2, both
            ' taken from the row at mRowIndex.
            mIndex = GV.Rows(mRowIndex).Cells(0).Value.ToString
            strHdDate = GV.Rows(mRowIndex).Cells(2).Value.ToString
            strMsg = "确定删除假期:" & strHdDate & " 吗？"
            If MsgBox(strMsg, MsgBoxStyle.YesNo, "信息提示") = vbYes Then
                Dim strLibPath As String = pub_DllPath & "deleteservice.dll"
                Dim mDll As [Assembly] = Assembly.LoadFrom(strLibPath)
                Dim objType As Type = mDll.GetType("DeleteData")
                Dim objInstance As Object = Activator.CreateInstance(objType)

                '調用類模塊裏面的方法名稱
                Dim objMethodInfo As System.Reflection.MethodInfo = objType.GetMethod("DeleteRecords")

                '配置方法需要的參數: 用户名，数据表名称，數據庫關鍵字
                '把参数传递给参数数组
                Dim objParam() As Object = {pub_UserName, pub_Password, strTable, mIndex}

                '调用方法的参数，开始调用计算
                strMsg = objMethodInfo.Invoke(objInstance, objParam)
                ' Unlike the save check, the delete reply must equal "OK" exactly. Any other text
                ' is shown as an error and the grid is not reloaded.
                If strMsg = "OK" Then
                    Call GetDefaultHoliday()
                Else
                    MsgBox(strMsg, MsgBoxStyle.Information, "信息提示")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub GV_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GV.RowEnter
        ' The row index is turned into a string and then implicitly converted back to Integer when
        ' it is stored.
        mRowIndex = e.RowIndex.ToString
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Dispose()
    End Sub

    Private Sub SetMenuStatus()
        ''設置添加按鈕可使用
        If Mid(RightStr, 2, 1) = 0 Then
            btnOk.Enabled = False
            btnCountCard.Enabled = False
            chkAutoCount.Enabled = False
        End If

        ''設置刪除按鈕可使用
        If Mid(RightStr, 3, 1) = 0 Then
            btnDel.Enabled = False
        End If
    End Sub

    Private Sub btnCountCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCountCard.Click

    End Sub

End Class
