' Loads the first contract-sample row from the compactsample table when the form opens, shows its
' HTML in the edit1 editor, and writes the edited HTML back on save. Both the read and the write
' go through classes loaded by reflection from DLLs under pub_DllPath, called with the user name
' and password captured when the form is created. CurrentSeqId carries the row key from load to
' save, so a save after a failed or empty load sends an empty seqid.
Imports System.Reflection
Public Class frmCompactSampleEdit
    ''' <summary>
    ''' Stays empty if the lookup returns no rows or throws.
    ''' </summary>
    Dim CurrentSeqId As String = ""
    Dim mUserId As String = pub_UserName
    Dim mPassword As String = pub_Password
    Private Sub frmCompactSampleEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetCompactSample()
    End Sub

#Region "初始化功能"
    Private Sub GetCompactSample()
        Dim mDataSet As DataSet
        Dim mTableName As String = "compactsample"
        Dim mFieldName As String = "seqid,area,comtext"
        Dim mCondiction As String = "seqid>0"

        ' Created before the Try so the Dispose after it still has an object when loading fails
        ' before Invoke returns.
        mDataSet = New DataSet
        Try
            Dim mPath As String
            Dim mFrom As [Assembly]
            Dim mParams() As Object
            Dim mType As Type
            Dim oobject As Object
            Dim mi As MethodInfo
            mPath = pub_DllPath & "searchservice.dll"
            mFrom = Reflection.Assembly.LoadFrom(mPath)
            mType = mFrom.GetType("SearchData")
            oobject = Activator.CreateInstance(mType)
            mi = mType.GetMethod("GetSQLDataSet")
            ' Passed by position as credentials, table, comma-separated field list and filter, so
            ' the order must match GetSQLDataSet's parameters.
            mParams = New Object() {mUserId, mPassword, mTableName, mFieldName, mCondiction}
            mDataSet = mi.Invoke(oobject, mParams)

            If mDataSet.Tables.Count > 0 Then
                If mDataSet.Tables(0).Rows.Count > 0 Then
                    ' Only the first row is used; appending "" turns a DBNull field into an empty
                    ' string instead of throwing.
                    CurrentSeqId = mDataSet.Tables(0).Rows(0)("seqid") & ""
                    edit1.DocumentHTML = mDataSet.Tables(0).Rows(0)("comtext") & ""
                End If
            Else
                MsgBox("出错啦，无法返回表信息", MsgBoxStyle.Information, "信息提示")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        mDataSet.Dispose()
        mDataSet = Nothing
    End Sub
#End Region


    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim mIsSuccess As Boolean = False
        Dim i As Integer
        Dim mStatus As String = ""

        ' Len returns 0 for both an empty and a Nothing string, so either blocks the save.
        If Len(edit1.DocumentHTML) = 0 Then
            MsgBox("请输入合同样本内容!", MsgBoxStyle.Information, "信息提示")
            edit1.Focus()
            Return
        End If
        If MsgBox("确定保存当前合同样本吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        i = 0
        Dim mDataSet As DataSet
        mDataSet = New DataSet
        ' A one-row table pairs the edited HTML with the seqid remembered from loading.
        Dim mDataTable As DataTable = mDataSet.Tables.Add("compactsample")
        Dim mDataColumn As DataColumn
        mDataColumn = New DataColumn("comtext", GetType(String))
        mDataTable.Columns.Add(mDataColumn)
        mDataColumn = New DataColumn("seqid", GetType(String))
        mDataTable.Columns.Add(mDataColumn)
        Dim mDataRow As DataRow
        mDataRow = mDataTable.NewRow
        mDataRow(0) = edit1.DocumentHTML
        mDataRow(1) = CurrentSeqId
        mDataTable.Rows.Add(mDataRow)

        Try

            Dim mTableName1 As String = "compactsample"
            Dim mPath As String
            Dim mFrom As [Assembly]
            Dim mParams() As Object
            Dim mType As Type
            Dim oobject As Object
            Dim mi As MethodInfo
            mPath = pub_DllPath & "updateservice.dll"
            mFrom = Reflection.[Assembly].LoadFrom(mPath)
            mType = mFrom.GetType("UpdateData")
            oobject = Activator.CreateInstance(mType)
            mi = mType.GetMethod("UpdateRecords")
            mParams = New Object() {mUserId, mPassword, mTableName1, mDataSet}
            mStatus = mi.Invoke(oobject, mParams)

            ' Success depends only on the status text starting with "OK"; any other text is shown
            ' as the message, and a one-character status like "O" fails the test.
            If Mid(mStatus, 1, 2) = "OK" Then
                mIsSuccess = True
                MsgBox("合同样本已保存")
            Else
                mIsSuccess = False
                MsgBox(mStatus, MsgBoxStyle.Information, "信息提示")
            End If

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try

        mDataTable.Dispose()
        mDataSet.Dispose()
        mDataSet = Nothing
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Disposing the form also closes it.
        Me.Dispose()
    End Sub


    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        MsgBox(txtTestDate.Text)
    End Sub
End Class
