' Lets a user rename the labels of the customizable fields: nine each in the cust, leave, subadd
' and issue groups, six card names and five basic salary item names, which makes 47 text boxes in
' all. On load, GetCustomerFieldValue fills every box with a built-in default. It then replaces
' those values with the first row of the dftvalue table, fetched through the SearchData class in
' searchservice.dll. Pressing OK packs the 47 box values into a one-row DataSet and hands it to
' UpdateData.UpdateRecords in updateservice.dll for the customerfield table. Both service classes
' are loaded at run time by reflection from pub_DllPath and are called with the shared
' pub_UserName and pub_Password.
Imports System.Reflection

Public Class frmCustField

    ''' <summary>
    ''' The Boolean returned by GetCustomerFieldValue is discarded here, so a failed fetch only
    ''' shows the error box and leaves whatever labels were already set.
    ''' </summary>
    Private Sub frmCustField_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        GetCustomerFieldValue()
    End Sub
    ''' <summary>
    ''' Returns True only when the service call and every column read finish without an exception,
    ''' and False otherwise.
    ''' </summary>
    Function GetCustomerFieldValue() As Boolean
        ' Built-in labels are set first so that each box still shows a value when the stored row
        ' is missing or the fetch fails. The same nine labels repeat across the four groups.
        txtCust_a.Text = "自定义1" : txtCust_b.Text = "自定义2"
        txtCust_c.Text = "自定义3" : txtCust_d.Text = "自定义4"
        txtCust_e.Text = "自定义5" : txtCust_f.Text = "自定义6"
        txtCust_g.Text = "自定义7" : txtCust_h.Text = "自定义8"
        txtCust_i.Text = "自定义9"
        txtLeave_a.Text = "自定义1" : txtLeave_b.Text = "自定义2"
        txtLeave_c.Text = "自定义3" : txtLeave_d.Text = "自定义4"
        txtLeave_e.Text = "自定义5" : txtLeave_f.Text = "自定义6"
        txtLeave_g.Text = "自定义7" : txtLeave_h.Text = "自定义8"
        txtLeave_i.Text = "自定义9"
        txtSubAdd_a.Text = "自定义1" : txtSubAdd_b.Text = "自定义2"
        txtSubAdd_c.Text = "自定义3" : txtSubAdd_d.Text = "自定义4"
        txtSubAdd_e.Text = "自定义5" : txtSubAdd_f.Text = "自定义6"
        txtSubAdd_g.Text = "自定义7" : txtSubAdd_h.Text = "自定义8"
        txtSubAdd_i.Text = "自定义9"
        txtIssue_a.Text = "自定义1" : txtIssue_b.Text = "自定义2"
        txtIssue_c.Text = "自定义3" : txtIssue_d.Text = "自定义4"
        txtIssue_e.Text = "自定义5" : txtIssue_f.Text = "自定义6"
        txtIssue_g.Text = "自定义7" : txtIssue_h.Text = "自定义8"
        txtIssue_i.Text = "自定义9"

        ' The six card names default to morning in and out, afternoon in and out, and overtime in
        ' and out.
        txtCard1Name.Text = "上午上班" : txtCard2Name.Text = "上午下班"
        txtCard3Name.Text = "下午上班" : txtCard4Name.Text = "下午下班"
        txtCard5Name.Text = "加班上班" : txtCard6Name.Text = "加班下班"

        txtBasicSalary1Name.Text = "底薪" : txtBasicSalary2Name.Text = "特殊津贴"
        txtBasicSalary3Name.Text = "工龄津贴" : txtBasicSalary4Name.Text = "其他补贴1"
        txtBasicSalary5Name.Text = "其他补贴2"

        '取出系统默认设置数值
        Dim tblName As String
        Dim strFlds As String
        Dim strFltr As String
        Dim svcDs As DataSet
        Dim svcAssembly As Assembly
        Dim svcFile As String
        Dim svcType As Type
        Dim svc As Object
        Dim svcMethod As System.Reflection.MethodInfo
        Dim args() As Object
        Dim isLoaded As Boolean

        tblName = "dftvalue"
        ' The field list must name every column read below. If the returned table lacks one, Item
        ' throws and control drops into the Catch, so the boxes filled before that column keep the
        ' loaded values while the later ones keep their defaults.
        strFlds = "cust_a,cust_b,cust_c,cust_d,cust_e,cust_f,cust_g,cust_h,cust_i" & _
            ", leave_a,leave_b,leave_c,leave_d,leave_e,leave_f,leave_g,leave_h,leave_i" & _
            ", subadd_a,subadd_b,subadd_c,subadd_d,subadd_e,subadd_f,subadd_g,subadd_h,subadd_i" & _
            ", issue_a,issue_b,issue_c,issue_d,issue_e,issue_f,issue_g,issue_h,issue_i" & _
            ", card1name,card2name,card3name,card4name,card5name,card6name" & _
            ", basicsalary1name,basicsalary2name,basicsalary3name,basicsalary4name,basicsalary5name"
        ' The filter string is passed to the service unchanged as its selection condition.
        strFltr = "coname>=''"
        GetCustomerFieldValue = False
        ' Creating an empty DataSet here means svcDs still refers to a live object for the Dispose
        ' after the Try when Invoke throws before its result is assigned.
        svcDs = New DataSet
        '加载服务组件
        svcFile = pub_DllPath & "searchservice.dll"
        svcAssembly = Assembly.LoadFrom(svcFile)
        svcType = svcAssembly.GetType("SearchData")
        svc = Activator.CreateInstance(svcType)
        ' GetMethod matches by name alone, and the args array is positional: user name, password,
        ' table, field list, filter. Its order must follow the service method's parameters.
        svcMethod = svcType.GetMethod("GetSQLDataSet")
        args = New Object() {pub_UserName, pub_Password, tblName, strFlds, strFltr}
        Try
            '取出系统默认设置数值
            svcDs = svcMethod.Invoke(svc, args)
            isLoaded = True
            ' Only the first row is used. With no rows the defaults stay and the function still
            ' returns True. A DBNull column becomes an empty string through ToString, which blanks
            ' that box instead of keeping its default.
            If svcDs.Tables(0).Rows.Count > 0 Then
                txtCust_a.Text = svcDs.Tables(0).Rows(0).Item("cust_a").ToString
                txtCust_b.Text = svcDs.Tables(0).Rows(0).Item("cust_b").ToString
                txtCust_c.Text = svcDs.Tables(0).Rows(0).Item("cust_c").ToString
                txtCust_d.Text = svcDs.Tables(0).Rows(0).Item("cust_d").ToString
                txtCust_e.Text = svcDs.Tables(0).Rows(0).Item("cust_e").ToString
                txtCust_f.Text = svcDs.Tables(0).Rows(0).Item("cust_f").ToString
                txtCust_g.Text = svcDs.Tables(0).Rows(0).Item("cust_g").ToString
                txtCust_h.Text = svcDs.Tables(0).Rows(0).Item("cust_h").ToString
                txtCust_i.Text = svcDs.Tables(0).Rows(0).Item("cust_i").ToString
                txtLeave_a.Text = svcDs.Tables(0).Rows(0).Item("leave_a").ToString
                txtLeave_b.Text = svcDs.Tables(0).Rows(0).Item("leave_b").ToString
                txtLeave_c.Text = svcDs.Tables(0).Rows(0).Item("leave_c").ToString
                txtLeave_d.Text = svcDs.Tables(0).Rows(0).Item("leave_d").ToString
                txtLeave_e.Text = svcDs.Tables(0).Rows(0).Item("leave_e").ToString
                txtLeave_f.Text = svcDs.Tables(0).Rows(0).Item("leave_f").ToString
                txtLeave_g.Text = svcDs.Tables(0).Rows(0).Item("leave_g").ToString
                txtLeave_h.Text = svcDs.Tables(0).Rows(0).Item("leave_h").ToString
                txtLeave_i.Text = svcDs.Tables(0).Rows(0).Item("leave_i").ToString
                txtSubAdd_a.Text = svcDs.Tables(0).Rows(0).Item("subadd_a").ToString
                txtSubAdd_b.Text = svcDs.Tables(0).Rows(0).Item("subadd_b").ToString
                txtSubAdd_c.Text = svcDs.Tables(0).Rows(0).Item("subadd_c").ToString
                txtSubAdd_d.Text = svcDs.Tables(0).Rows(0).Item("subadd_d").ToString
                txtSubAdd_e.Text = svcDs.Tables(0).Rows(0).Item("subadd_e").ToString
                txtSubAdd_f.Text = svcDs.Tables(0).Rows(0).Item("subadd_f").ToString
                txtSubAdd_g.Text = svcDs.Tables(0).Rows(0).Item("subadd_g").ToString
                txtSubAdd_h.Text = svcDs.Tables(0).Rows(0).Item("subadd_h").ToString
                txtSubAdd_i.Text = svcDs.Tables(0).Rows(0).Item("subadd_i").ToString
                txtIssue_a.Text = svcDs.Tables(0).Rows(0).Item("issue_a").ToString
                txtIssue_b.Text = svcDs.Tables(0).Rows(0).Item("issue_b").ToString
                txtIssue_c.Text = svcDs.Tables(0).Rows(0).Item("issue_c").ToString
                txtIssue_d.Text = svcDs.Tables(0).Rows(0).Item("issue_d").ToString
                txtIssue_e.Text = svcDs.Tables(0).Rows(0).Item("issue_e").ToString
                txtIssue_f.Text = svcDs.Tables(0).Rows(0).Item("issue_f").ToString
                txtIssue_g.Text = svcDs.Tables(0).Rows(0).Item("issue_g").ToString
                txtIssue_h.Text = svcDs.Tables(0).Rows(0).Item("issue_h").ToString
                txtIssue_i.Text = svcDs.Tables(0).Rows(0).Item("issue_i").ToString

                txtCard1Name.Text = svcDs.Tables(0).Rows(0).Item("card1name").ToString
                txtCard2Name.Text = svcDs.Tables(0).Rows(0).Item("card2name").ToString
                txtCard3Name.Text = svcDs.Tables(0).Rows(0).Item("card3name").ToString
                txtCard4Name.Text = svcDs.Tables(0).Rows(0).Item("card4name").ToString
                txtCard5Name.Text = svcDs.Tables(0).Rows(0).Item("card5name").ToString
                txtCard6Name.Text = svcDs.Tables(0).Rows(0).Item("card6name").ToString
                txtBasicSalary1Name.Text = svcDs.Tables(0).Rows(0).Item("basicsalary1name").ToString
                txtBasicSalary2Name.Text = svcDs.Tables(0).Rows(0).Item("basicsalary2name").ToString
                txtBasicSalary3Name.Text = svcDs.Tables(0).Rows(0).Item("basicsalary3name").ToString
                txtBasicSalary4Name.Text = svcDs.Tables(0).Rows(0).Item("basicsalary4name").ToString
                txtBasicSalary5Name.Text = svcDs.Tables(0).Rows(0).Item("basicsalary5name").ToString
            End If
            GetCustomerFieldValue = True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        svcDs.Dispose()
        svcDs = Nothing
    End Function

    ''' <summary>
    ''' Saves to customerfield, which is a different table from the dftvalue table that
    ''' GetCustomerFieldValue reads.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim tblName As String
        Dim errString As String

        Dim svcDs As DataSet
        Dim svcAssembly As Assembly
        Dim svcFile As String
        Dim svcType As Type
        Dim svc As Object
        Dim svcMethod As System.Reflection.MethodInfo
        Dim args() As Object
        Dim dt As DataTable, dr As DataRow, dc As DataColumn

        '用于返回的数据集
        svcDs = New DataSet()

        ' The DataTable is named the same as tblName below. Every column is typed String because
        ' all the values come straight from text boxes.
        dt = svcDs.Tables.Add("customerfield")

        ' Columns are added in the same order as the field list in GetCustomerFieldValue, and this
        ' order fixes the indexes used when the row is filled. Adding, removing or moving a column
        ' here shifts every later index.
        dc = New DataColumn("cust_a", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("cust_b", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("cust_c", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("cust_d", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("cust_e", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("cust_f", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("cust_g", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("cust_h", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("cust_i", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("leave_a", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("leave_b", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("leave_c", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("leave_d", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("leave_e", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("leave_f", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("leave_g", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("leave_h", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("leave_i", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("subadd_a", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("subadd_b", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("subadd_c", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("subadd_d", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("subadd_e", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("subadd_f", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("subadd_g", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("subadd_h", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("subadd_i", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("issue_a", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("issue_b", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("issue_c", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("issue_d", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("issue_e", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("issue_f", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("issue_g", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("issue_h", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("issue_i", Type.GetType("System.String"))
        dt.Columns.Add(dc)

        dc = New DataColumn("card1name", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("card2name", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("card3name", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("card4name", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("card5name", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("card6name", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("basicsalary1name", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("basicsalary2name", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("basicsalary3name", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("basicsalary4name", Type.GetType("System.String"))
        dt.Columns.Add(dc)
        dc = New DataColumn("basicsalary5name", Type.GetType("System.String"))
        dt.Columns.Add(dc)

        ' Values are assigned by column index, not by name: 0 to 8 are cust, 9 to 17 leave, 18 to
        ' 26 subadd, 27 to 35 issue, 36 to 41 the card names and 42 to 46 the basic salary names.
        ' For example, subadd_c is index 18 + 2 = 20.
        dr = dt.NewRow
        dr(0) = txtCust_a.Text : dr(1) = txtCust_b.Text
        dr(2) = txtCust_c.Text : dr(3) = txtCust_d.Text
        dr(4) = txtCust_e.Text : dr(5) = txtCust_f.Text
        dr(6) = txtCust_g.Text : dr(7) = txtCust_h.Text
        dr(8) = txtCust_i.Text
        dr(9) = txtLeave_a.Text
        dr(10) = txtLeave_b.Text : dr(11) = txtLeave_c.Text
        dr(12) = txtLeave_d.Text : dr(13) = txtLeave_e.Text
        dr(14) = txtLeave_f.Text : dr(15) = txtLeave_g.Text
        dr(16) = txtLeave_h.Text : dr(17) = txtLeave_i.Text
        dr(18) = txtSubAdd_a.Text
        dr(19) = txtSubAdd_b.Text : dr(20) = txtSubAdd_c.Text
        dr(21) = txtSubAdd_d.Text : dr(22) = txtSubAdd_e.Text
        dr(23) = txtSubAdd_f.Text : dr(24) = txtSubAdd_g.Text
        dr(25) = txtSubAdd_h.Text : dr(26) = txtSubAdd_i.Text
        dr(27) = txtIssue_a.Text
        dr(28) = txtIssue_b.Text : dr(29) = txtIssue_c.Text
        dr(30) = txtIssue_d.Text : dr(31) = txtIssue_e.Text
        dr(32) = txtIssue_f.Text : dr(33) = txtIssue_g.Text
        dr(34) = txtIssue_h.Text : dr(35) = txtIssue_i.Text

        dr(36) = txtCard1Name.Text : dr(37) = txtCard2Name.Text
        dr(38) = txtCard3Name.Text : dr(39) = txtCard4Name.Text
        dr(40) = txtCard5Name.Text : dr(41) = txtCard6Name.Text
        dr(42) = txtBasicSalary1Name.Text : dr(43) = txtBasicSalary2Name.Text
        dr(44) = txtBasicSalary3Name.Text : dr(45) = txtBasicSalary4Name.Text
        dr(46) = txtBasicSalary5Name.Text
        ' The row has to be in the table before the call because the service receives only the
        ' DataSet.
        dt.Rows.Add(dr)

        '设置操作表
        tblName = "customerfield"

        ' This uses the same reflective loading as the fetch, again outside the Try. Here the
        ' whole DataSet travels as the fourth argument.
        svcFile = pub_DllPath & "updateservice.dll"
        svcAssembly = Assembly.LoadFrom(svcFile)
        svcType = svcAssembly.GetType("UpdateData")
        svc = Activator.CreateInstance(svcType)
        svcMethod = svcType.GetMethod("UpdateRecords")
        args = New Object() {pub_UserName, pub_Password, tblName, svcDs}
        Try
            '设置保存操作数值
            errString = svcMethod.Invoke(svc, args)
            ' Success is signalled by the exact string OK. Any other returned text is shown to the
            ' user in an information box.
            If errString = "OK" Then
                MsgBox("系统默认设置已保存！")
            Else
                MsgBox(errString, MsgBoxStyle.Information, "信息提示")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try

        ' The table and its DataSet are disposed whether the save succeeded, was refused or threw,
        ' because the Catch does not leave the method.
        dt.Dispose()
        svcDs.Dispose()
        svcDs = Nothing

    End Sub

    ''' <summary>
    ''' Closes the form without saving. Edits in the boxes reach the service only through OK.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
