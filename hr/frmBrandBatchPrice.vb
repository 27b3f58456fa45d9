' Sets every quote of one brand to new prices and bonuses in a single batch. Load takes the brand
' code left in pub_tmpId, applies the user's rights and shows the brand name. The edit button
' rounds the ten inputs to the price decimal setting, then calls UpdateTreeNodes in
' updateservice.dll through reflection and shows what it returns.
Imports System.Reflection

Public Class frmBrandBatchPrice
    Dim mCode As String = ""
    Dim RightStr As String = ""

    Private Sub frmBrandBatchPrice_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The shared value is cleared once read, so a later form cannot pick up a stale brand
        ' code.
        mCode = pub_tmpId
        pub_tmpId = ""
        Call GetUserRight()
        ' GetUserRight may already have called Close, but Load keeps running after that, so this
        ' repeats its test to skip the brand lookup.
        If Len(RightStr) > 0 AndAlso Mid(RightStr, 1, 1) = 0 Then
            Exit Sub
        End If
        If Len(mCode) > 0 Then
            Dim clsDb As New clsCommon
            ' Single quotes are doubled so the code cannot break the quoted condition, and
            ' appending "" makes the result a string.
            lblBrand.Text = clsDb.ReturnValue("brand", "brand", "code='" & Replace(mCode, "'", "''") & "'") & ""
            clsDb = Nothing
        End If
    End Sub

    Private Sub frmBrandBatchPrice_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim bonus1 As String
        Dim bonus2 As String
        Dim bonus3 As String
        Dim bonus4 As String
        Dim bonus5 As String
        Dim price1 As String
        Dim price2 As String
        Dim price3 As String
        Dim price4 As String
        Dim price5 As String

        Dim parentId As String = mCode

        Dim myPoint As Integer
        If Len(parentId) = 0 Then
            MsgBox("没有选择品牌信息！", vbOKCancel)
            Exit Sub
        End If

        If MsgBox("确定调整当前品牌的所有报价吗？", vbYesNo, "信息提示") = vbNo Then
            Exit Sub
        End If

        myPoint = pub_PriceDotLen   '"0.00"

        '上下浮动此处需要,其它函数不处理
        price1 = Math.Round(Val(txtPrice1.Text & ""), myPoint)
        price2 = Math.Round(Val(txtPrice2.Text & ""), myPoint)
        price3 = Math.Round(Val(txtPrice3.Text & ""), myPoint)
        price4 = Math.Round(Val(txtPrice4.Text & ""), myPoint)
        price5 = Math.Round(Val(txtPrice5.Text & ""), myPoint)

        bonus1 = Math.Round(Val(txtBonus1.Text & ""), myPoint)
        bonus2 = Math.Round(Val(txtBonus2.Text & ""), myPoint)
        bonus3 = Math.Round(Val(txtBonus3.Text & ""), myPoint)
        bonus4 = Math.Round(Val(txtBonus4.Text & ""), myPoint)
        bonus5 = Math.Round(Val(txtBonus5.Text & ""), myPoint)

        Try
            Dim DllFileName As String = pub_DllPath & "updateservice.dll"
            Dim asm As Assembly = Assembly.LoadFrom(DllFileName)    '加载文件

            Dim UpdateType As Type = asm.GetType("UpdateData")
            Dim mUpdate As Object = Activator.CreateInstance(UpdateType)     '创建对象
            Dim myMethod As MethodInfo = UpdateType.GetMethod("UpdateTreeNodes")

            ' Invoke throws if this count or these types do not fit the method's parameters, and
            ' the Catch below shows that error.
            Dim myParams() As Object = New Object() {pub_UserName, pub_Password, "brandbatchprice", parentId, _
                                       price1, price2, price3, price4, price5, _
                                       bonus1, bonus2, bonus3, bonus4, bonus5, _
                                "", "", "", "", ""}

            Dim str As String = CStr(myMethod.Invoke(mUpdate, myParams))   '执行更新
            MsgBox("str=" & str)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Dispose()
    End Sub

    Private Sub GetUserRight()
        Dim clsDb As New clsLoginChecking
        ' The first character of the rights string gates opening the form, the second gates
        ' editing, and an empty string disables editing.
        RightStr = clsDb.GetUserRight("invtype", True)
        If Len(RightStr) > 0 Then
            If Mid(RightStr, 1, 1) = 0 Then
                MsgBox("没有打开可查询权限！", vbOKOnly + vbExclamation, "信息提示")
                Me.Close()
                Exit Sub
            End If

            If Mid(RightStr, 2, 1) = 0 Then
                btnEdit.Enabled = False
            End If

        Else
            btnEdit.Enabled = False
        End If

        clsDb = Nothing
    End Sub
End Class
