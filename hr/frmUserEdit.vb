''' <summary>
''' Adds or edits one user (table pw). frmRoleRight.NowUserName names the user to edit, empty for a
''' new one, which starts in the role selected in frmRoleRight (TagCode). The caller reloads its
''' user list afterwards.
''' </summary>
Public Class frmUserEdit
    ''' <summary>
    ''' Empty for a new user; a found record's seqid makes btnSave update instead of insert.
    ''' </summary>
    Dim CurrentSeqid As String = ""
    ''' <summary>
    ''' The name the form opened with; it exempts that name from the duplicate check and detects an
    ''' edit of the signed-in user's own account.
    ''' </summary>
    Dim oldUserName As String = ""

    Private Sub frmUserEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim TempClass As New clsProcessTree
        ' isnull(workno,'') keeps an employee without a work number from turning the whole descn
        ' into NULL; the list is ordered by department, then work number.
        Call TempClass.AssignComBomList_ByDataSet("employee", "seqid as idvalue,isnull(workno,'')+' '+name as descn", "", "deptcode,workno", cboEmp, "")
        Call TempClass.AssignComBomList_ByDataSet("role", "seqid as idvalue,role as descn", "", "code", cboRole, "")
        TempClass = Nothing
        ' Nothing is preselected, so btnSave's SelectedIndex checks catch an employee or role the
        ' user never picked.
        cboEmp.SelectedIndex = -1
        cboRole.SelectedIndex = -1
        ' A new user starts enabled; an edit overwrites this from canuse.
        chkCanUse.Checked = True
        oldUserName = frmRoleRight.NowUserName & ""
        Dim MyCommon As New clsCommon
        If Len(oldUserName) > 0 Then
            ' The user is looked up by name, not seqid; CurrentSeqid comes from this row.
            Dim ds As DataSet = MyCommon.GetWhereDs("pw", "seqid,username,password,empid,roleid,canuse", "", "", "username", "=", oldUserName)
            If ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
                With ds.Tables(0).Rows(0)
                    CurrentSeqid = .Item("seqid") & ""
                    txtUserName.Text = .Item("username") & ""
                    txtPassword.Text = .Item("password") & ""
                    ' The confirm box gets the same text so an unchanged password passes the match
                    ' check.
                    txtPassword2.Text = txtPassword.Text
                    ' A DBNull employee or role leaves that combo unselected, so saving forces a
                    ' pick.
                    If Not IsDBNull(.Item("empid")) Then cboEmp.SelectedValue = .Item("empid")
                    If Not IsDBNull(.Item("roleid")) Then cboRole.SelectedValue = .Item("roleid")
                    chkCanUse.Checked = .Item("canuse")
                End With
            End If
        Else
            ' A new user starts in the role whose code is frmRoleRight.TagCode; an empty result
            ' leaves the role unpicked.
            Dim mRoleId As String = MyCommon.WhereValue("role", "seqid", "code", "=", frmRoleRight.TagCode & "")
            ' CLng turns the text seqid into a number before it is matched against the combo's
            ' values.
            If Len(mRoleId) > 0 Then cboRole.SelectedValue = CLng(mRoleId)
        End If
        MyCommon = Nothing
    End Sub

    Private Sub frmUserEdit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim mUserName As String = Trim(txtUserName.Text)
        If Len(mUserName) = 0 Then
            MsgBox("请输入用户名！", MsgBoxStyle.Information, "信息提示")
            txtUserName.Focus()
            Exit Sub
        End If
        ' An empty password is refused even when both boxes agree.
        If Len(txtPassword.Text) = 0 Or txtPassword.Text <> txtPassword2.Text Then
            MsgBox("请输入密码，两次输入的密码要一致！", MsgBoxStyle.Information, "信息提示")
            txtPassword.Focus()
            Exit Sub
        End If
        If cboEmp.SelectedIndex < 0 Then
            MsgBox("请选择员工！", MsgBoxStyle.Information, "信息提示")
            cboEmp.Focus()
            Exit Sub
        End If
        If cboRole.SelectedIndex < 0 Then
            MsgBox("请选择角色！", MsgBoxStyle.Information, "信息提示")
            cboRole.Focus()
            Exit Sub
        End If
        Dim MyCommon As New clsCommon
        ' The comparison ignores case, so keeping one's own name, even as "Tom" to "tom", skips
        ' the lookup; any other name already present in pw is refused.
        If LCase(mUserName) <> LCase(oldUserName) AndAlso Len(MyCommon.WhereValue("pw", "seqid", "username", "=", mUserName)) > 0 Then
            MsgBox("用户名已存在！", MsgBoxStyle.Information, "信息提示")
            txtUserName.Focus()
            Exit Sub
        End If
        ' The role's code is saved next to its seqid as rolecode.
        Dim mRoleCode As String = MyCommon.WhereValue("role", "code", "seqid", "=", cboRole.SelectedValue & "")
        MyCommon = Nothing

        ' A one-row table named pw; every column is text except canuse, a Boolean.
        Dim DsUser As New DataSet
        Dim tb As DataTable = DsUser.Tables.Add("pw")
        For Each s As String In New String() {"username", "password", "empid", "roleid", "rolecode", "seqid"}
            tb.Columns.Add(s, GetType(String))
        Next
        tb.Columns.Add("canuse", GetType(Boolean))
        ' Values go in by position and must follow the column order above: username, password,
        ' empid, roleid, rolecode, seqid, canuse.
        tb.Rows.Add(mUserName, txtPassword.Text, cboEmp.SelectedValue, cboRole.SelectedValue, mRoleCode, CurrentSeqid, chkCanUse.Checked)

        ' An empty CurrentSeqid inserts a new row; otherwise the row with that seqid is updated.
        If New clsCommon().SaveRecord("pw", DsUser, Len(CurrentSeqid) = 0) Then
            ' Editing one's own account changes the name and password the next calls sign with.
            If LCase(oldUserName) = LCase(pub_UserName) Then
                pub_UserName = mUserName
                pub_Password = txtPassword.Text
            End If
            MsgBox("用户资料已保存", MsgBoxStyle.Information, "信息提示")
            Me.Close()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
