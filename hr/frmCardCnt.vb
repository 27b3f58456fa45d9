''' <summary>
''' The employees in service; btnOpen opens frmCardCntDt on the chosen one (pub_tmpId) and day (pub_tmpValue).
''' </summary>
Public Class frmCardCnt

    Private Sub frmCardCnt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim clsCm As New clsCommon
        empGV.DataSource = clsCm.GetCustomerDs("employee", "empid as 标识,workno as 工号,name as 姓名", "retire=0", "workno").Tables(0)
    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        If empGV.CurrentRow Is Nothing Then
            MsgBox("请选择员工", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        pub_tmpId = empGV.CurrentRow.Cells(0).Value & ""
        pub_tmpValue = Format(txtDate.Value, "yyyy-MM-dd")
        Dim f As New frmCardCntDt
        f.Show()
    End Sub
End Class
