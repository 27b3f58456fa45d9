' Lets the user pick a payroll year and month and either approve that month's salary or revert its
' approval. On load, the form fills the year and month lists and preselects the previous month.
' The OK handler checks the selection and asks for confirmation. It then loads the service
' assembly from pub_DllPath at run time, calls its ApproveSalary method through reflection, and
' shows the returned text. The radio buttons change the label, and the checked one decides the
' action that is sent.
Imports System.Reflection
Imports System.Math
Public Class frmSalaryApprove

    Private Sub frmSalaryApprove_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ThisMonth, ThisYear, I As Integer
        I = 0
        ThisYear = Now.Year
        ThisMonth = Now.Month
        ' Fills four years, from two before the current year to one after it.
        For I = ThisYear - 2 To ThisYear + 1
            txtYear.Items.Add(I)
        Next
        I = 1
        Do Until I > 12
            txtMonth.Items.Add(I)
            I += 1
        Loop
        ' Defaults to the previous month. In January the month becomes 0, so it wraps to 12 of the
        ' prior year, which is still in the list because the list starts two years back.
        ThisMonth = ThisMonth - 1
        If ThisMonth = 0 Then
            ThisMonth = 12
            ThisYear = ThisYear - 1
        End If
        txtYear.Text = ThisYear
        txtMonth.Text = ThisMonth
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim result As String = ""
        Dim assem As Assembly
        Dim args() As Object
        Dim typ As Type
        Dim obj As Object
        Dim mi As MethodInfo
        Dim serviceFilename As String
        Dim ApproveYear, ApproveMonth As Integer
        Dim msg As String = "批核"
        Dim type_ As String = "salary"
        Dim action_ As String = "approve"
        ' Reapprove changes both the wording of the prompts and the action string sent to the
        ' service.
        If rdReApprove.Checked Then
            msg = "还原批核"
            action_ = "reapprove"
        End If
        If Len(txtYear.Text) = 0 Then
            MsgBox("请选择要" & msg & "的工资年份。")
            txtYear.Focus()
            Exit Sub
        End If
        If Len(txtMonth.Text) = 0 Then
            MsgBox("请选择要" & msg & "的工资月份。")
            txtMonth.Focus()
            Exit Sub
        End If
        ' The empty checks above keep CInt from seeing blank text.
        ApproveYear = CInt(txtYear.Text)
        ApproveMonth = CInt(txtMonth.Text)
        If MsgBox("确定要" & msg & txtYear.Text & "年" & txtMonth.Text & "月份的工资吗？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        serviceFilename = pub_DllPath & "processservice.dll"
        assem = Assembly.LoadFrom(serviceFilename)
        typ = assem.GetType("ProcessData")
        obj = Activator.CreateInstance(typ)
        mi = typ.GetMethod("ApproveSalary")
        ' The order must match ApproveSalary's parameters: credentials, the "salary" type, the
        ' year, the month, then the action.
        args = New Object() {pub_UserName, pub_Password, type_, ApproveYear, ApproveMonth, action_}
        Try
            result = mi.Invoke(obj, args)
            ' The match with "OK" ignores case, and any other reply is shown as the service's own
            ' message.
            If UCase(result) = "OK" Then
                MsgBox(txtYear.Text & "年" & txtMonth.Text & "月份的工资已" & msg)
            Else
                MsgBox(result)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Dispose()
    End Sub

    Private Sub rdApprove_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdApprove.CheckedChanged
        If rdApprove.Checked Then
            lblMsg.Text = "当前要批核的是:"
        End If
    End Sub

    Private Sub rdReApprove_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdReApprove.CheckedChanged
        If rdReApprove.Checked Then
            lblMsg.Text = "当前要还原的是:"
        End If
    End Sub
End Class
