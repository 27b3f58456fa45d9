' Adds a new employee record or edits an existing one. The column list EmpFields drives both
' loading and saving: FieldBox finds the text box or tick box for each column. On load, the user's
' rights string decides whether the form opens at all and whether saving is allowed. A seqid
' passed in through pub_tmpId selects an existing record to load. A picked photo uploads on a
' worker thread whose completion handler writes shared slot arrays, and Timer1 polls those arrays
' on the UI thread. Option Strict Off is needed for implicit conversions such as indexing those
' arrays with the string UploadThreadId.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop

Partial Public Class frmEmployeeAdd
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' FieldBox finds these boxes by name, so a column in EmpFields such as "enterdate" reaches
    ''' txtEnterDate; Controls.Find compares names without regard to case.
    ''' </summary>
    Public WithEvents txtEnterDate As System.Windows.Forms.TextBox
    Public WithEvents txtEnterDate2 As System.Windows.Forms.TextBox
    Public WithEvents txtTestDate As System.Windows.Forms.TextBox
    Public WithEvents _Lbl_56 As System.Windows.Forms.Label
    Public WithEvents _Lbl_14 As System.Windows.Forms.Label
    Public WithEvents _Lbl_51 As System.Windows.Forms.Label
    Public WithEvents _Lbl_39 As System.Windows.Forms.Label
    Public WithEvents _Lbl_49 As System.Windows.Forms.Label
    Public WithEvents _Lbl_38 As System.Windows.Forms.Label
    Public WithEvents _Lbl_48 As System.Windows.Forms.Label
    Public WithEvents _Lbl_26 As System.Windows.Forms.Label
    Public WithEvents txtPermitReqDate As System.Windows.Forms.TextBox
    Public WithEvents txtPermit As System.Windows.Forms.TextBox
    Public WithEvents txtShack As System.Windows.Forms.TextBox
    Public WithEvents _Lbl_58 As System.Windows.Forms.Label
    Public WithEvents _Lbl_34 As System.Windows.Forms.Label
    Public WithEvents _Lbl_33 As System.Windows.Forms.Label
    Public WithEvents txtComLimit As System.Windows.Forms.TextBox
    Public WithEvents txtComStop As System.Windows.Forms.TextBox
    Public WithEvents txtComStart As System.Windows.Forms.TextBox
    Public WithEvents _Lbl_57 As System.Windows.Forms.Label
    Public WithEvents _Lbl_28 As System.Windows.Forms.Label
    Public WithEvents _Lbl_42 As System.Windows.Forms.Label
    Public WithEvents _Lbl_41 As System.Windows.Forms.Label
    Public WithEvents _Lbl_13 As System.Windows.Forms.Label
    Public WithEvents _Lbl_54 As System.Windows.Forms.Label
    Public WithEvents _Lbl_55 As System.Windows.Forms.Label
    Public WithEvents txtInsure2 As System.Windows.Forms.TextBox
    Public WithEvents txtBasicSalaryE2 As System.Windows.Forms.TextBox

    Private Sub frmEmployeeAdd_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim mypage As clsLoginChecking = New clsLoginChecking

        ' Each character of the rights string is one right: the first allows opening the form, the
        ' second allows saving.
        RightStr = mypage.GetUserRight("emp", True)
        If Len(RightStr) > 0 Then
            If CDbl(Mid(RightStr, 1, 1)) = 0 Then
                MsgBox("没有打开可查询权限！", MsgBoxStyle.Exclamation, "信息提示")
                ' Disposing inside Load closes the form before it is shown.
                Dispose()
                Exit Sub
            End If
        Else
            ' An empty rights string closes the form without any message.
            Dispose()
            Exit Sub
        End If

        mypage = Nothing
        ' Without the save right the form still opens, but only to view the record.
        If CDbl(Mid(RightStr, 2, 1)) = 0 Then
            btnSave.Enabled = False
        End If
        lblMsg.Text = ""
        ' This must run before GetEmployeeValue, because it sets url, which PhotoUrl needs to show
        ' the stored photo.
        Call GetDftSetting()
        If Len(pub_tmpId) > 0 Then
            mSeqId = pub_tmpId
            ' The hand-off value is cleared so that a later opening does not reload the same
            ' employee.
            pub_tmpId = ""
            Call GetEmployeeValue()
        End If

    End Sub
    Private Sub frmEmployeeAdd_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    ' The employee columns edited here; each is shown in the box txt<name> or the tick chk<name>.
    Private Const EmpFields As String = "workno,name,ename,sex,wed,clan,native,nativetype,degree,born,id,idvalidity,wedvalidity," & _
        "license,licensecode,post,tel,phone,address,cardno,cardno2,cardid,icid,bankno,bankno2,saltype,manager,avoidrent,rent," & _
        "insure,insure2,basicsalaryA,basicsalaryB,basicsalaryC,basicsalaryD,basicsalaryE,basicsalaryA2,basicsalaryB2,basicsalaryC2," & _
        "basicsalaryD2,basicsalaryE2,enterdate,enterdate2,testdate,comstart,comstop,comlimit,permitreqdate,permit,shack,unionist," & _
        "unionistdate,partydate,leaguedate,agedinsu,cureinsu,injuryinsu,dormno,dormkey,bedno,setno,storeno,takeno,livein,liveout," & _
        "remk,jobremk,degreeremk,cust_a,cust_b,cust_c,cust_d,cust_e,cust_f,cust_g,cust_h,cust_i"

    ''' <summary>
    ''' Looks for txt&lt;name&gt; first, then chk&lt;name&gt;, searching nested containers too. The
    ''' type does not matter, so "sex" finds the combo box txtSex. Every name in EmpFields must have
    ''' a matching control, or c(0) throws.
    ''' </summary>
    Private Function FieldBox(ByVal f As String) As Control
        Dim c() As Control = Controls.Find("txt" & f, True)
        If c.Length = 0 Then c = Controls.Find("chk" & f, True)
        Return c(0)
    End Function

    ' The employee pub_tmpId named (mSeqId), with the names of its department and position.
    Private Sub GetEmployeeValue()
        Dim ds As DataSet
        ' One row of employee by seqid, with the department and position names looked up from
        ' their codes through subqueries.
        ds = MyCommon.GetWhereDs("employee as A", "A.*,dept=(select Z.dept from dept as Z where Z.code=A.deptcode)," & _
            "pos=(select Z.pos from pos as Z where Z.code=A.poscode)", "", "", "A.seqid", "=", mSeqId)
        ' When no record is found, the form stays open with empty boxes and mSeqId still set.
        If ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then
            MsgBox("找不到员工档案！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        Dim r As DataRow = ds.Tables(0).Rows(0)
        For Each f As String In Split(EmpFields, ",")
            Dim c As Control = FieldBox(f)
            If TypeOf c Is CheckBox Then
                ' A NULL column leaves the box unticked; any other value goes through CBool.
                CType(c, CheckBox).Checked = Not IsDBNull(r(f)) AndAlso CBool(r(f))
            Else
                ' Appending "" turns a DBNull value into an empty string.
                c.Text = r(f) & ""
            End If
        Next
        ' The loaded work number is remembered so that btnSave checks for duplicates only when it
        ' changes.
        oldWorkNo = txtWorkNo.Text
        ' Codes are kept for saving, while only the names are displayed.
        mDeptCode = r("deptcode") & "" : mDeptName = r("dept") & "" : txtDept.Text = mDeptName
        mPosCode = r("poscode") & "" : mPosName = r("pos") & "" : txtPos.Text = mPosName
        mpicName = r("picname") & ""
        If Len(mpicName) > 0 Then pic1.ImageLocation = PhotoUrl()
    End Sub

    ' The server keeps uploaded pictures under its images/ folder.
    Private Function PhotoUrl() As String
        ' With mPicDirectory "emp\photo" and mpicName "p.jpg", this gives url &
        ' "/images/emp/photo/p.jpg".
        Return url & "/images/" & Replace(mPicDirectory, "\", "/") & "/" & mpicName
    End Function

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Len(txtWorkNo.Text) = 0 Or Len(txtName.Text) = 0 Then
            MsgBox("请输入工号和姓名!", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        ' A changed work number must not be another employee's.
        If txtWorkNo.Text <> oldWorkNo AndAlso Len(MyCommon.WhereValue("employee", "seqid", "workno", "=", txtWorkNo.Text)) > 0 Then
            MsgBox("工号" & txtWorkNo.Text & "已存在!", MsgBoxStyle.Information, "信息提示")
            txtWorkNo.Focus()
            Exit Sub
        End If
        Dim ds As New DataSet
        Dim tb As DataTable = ds.Tables.Add("employee")
        Dim row As DataRow = tb.NewRow
        ' Every column is typed String, so a tick box's Checked value is stored as text.
        For Each f As String In Split(EmpFields & ",deptcode,poscode,picname,seqid", ",")
            tb.Columns.Add(f, GetType(String))
        Next
        For Each f As String In Split(EmpFields, ",")
            Dim c As Control = FieldBox(f)
            If TypeOf c Is CheckBox Then row(f) = CType(c, CheckBox).Checked Else row(f) = c.Text
        Next
        row("deptcode") = mDeptCode
        row("poscode") = mPosCode
        row("picname") = mpicName
        ' A new employee has an empty seqid here.
        row("seqid") = mSeqId
        tb.Rows.Add(row)
        ' No seqid is a new employee (InsertRecords), else the record is updated.
        If New clsCommon().SaveRecord("employee", ds, Len(mSeqId) = 0) Then
            MsgBox("员工档案已保存", MsgBoxStyle.Information, "信息提示")
            ' The form closes only when SaveRecord reports success; otherwise it stays open with
            ' the edits kept.
            Close()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    ' Date boxes: the text is selected on entry, and a typed date such as 20240305 becomes 2024-03-05 on leaving.
    Private Sub DateBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtComStart.GotFocus, txtComStop.GotFocus, _
            txtEnterDate.GotFocus, txtEnterDate2.GotFocus, txtPermit.GotFocus, txtShack.GotFocus, txtTestDate.GotFocus
        ' Selecting all means a typed date replaces the old one instead of being inserted into it.
        CType(sender, TextBox).SelectAll()
    End Sub

    Private Sub DateBox_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtComStart.Validated, txtComStop.Validated, _
            txtEnterDate.Validated, txtEnterDate2.Validated, txtPermit.Validated, txtShack.Validated, txtTestDate.Validated
        Dim box As TextBox = sender
        ' An empty box is left empty rather than formatted.
        If Len(box.Text) > 0 Then box.Text = MyCommon.GetDateFormat(box.Text)
    End Sub

    ' The picked photo goes to the server's mPicDirectory at once; saving keeps its name with the record.
    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        ' A cancelled dialog changes nothing.
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        tmpPicName = OpenFileDialog1.FileName
        txtFileName1.Text = tmpPicName
        ' A slot still held by an earlier upload is handed back first, and UploadThreadId takes
        ' what ReleaseThreadLine returns.
        UploadThreadId = MyCommon.ReleaseThreadLine(UploadThreadId)
        Dim ThreadId As String = MyCommon.GetEmptyThreadLine
        ' An empty id means no free slot, so no upload starts.
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        Dim up As New clsProcessUploadImageToService
        up.set_m_FileName = tmpPicName
        up.set_m_HttpPathSubDirectory = mPicDirectory
        up.set_m_CustomerDirectory = ""
        ' The server file name is the current time to the second as 14 digits, so two uploads in
        ' the same second get the same name.
        up.set_m_destFileName = Format(Now, "yyyyMMddHHmmss")
        up.set_m_ThreadId = ThreadId
        ' The handler runs on the worker thread. It therefore only writes the shared slot arrays,
        ' and Timer1 reads them on the UI thread.
        AddHandler up.ProcessComplete_UploadImageToLocation, AddressOf ProcessCompleteUpload
        Dim th As New Threading.Thread(AddressOf up.UploadImageToLocation)
        ' The slot id is recorded before the thread starts, so the timer knows which slot to
        ' watch.
        UploadThreadId = ThreadId
        th.Start()
        ' Disabling the button keeps a single upload running at a time; Timer1_Tick enables it
        ' again.
        btnOpen.Enabled = False
        picProgress.Visible = True
        lblMsg.Text = "正在上传相片..."
        Timer1.Enabled = True
    End Sub

    Private Sub ProcessCompleteUpload(ByVal ret As String, ByVal ThreadId As Integer)
        ' ThreadIsBegin is cleared only after the reply is stored, so the timer never reads a
        ' reply that is not there yet.
        ThreadStr(ThreadId) = ret
        ThreadIsBegin(ThreadId) = False
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each tick does nothing until the watched slot's ThreadIsBegin flag is false.
        If Len(UploadThreadId) = 0 OrElse ThreadIsBegin(UploadThreadId) Then Exit Sub
        Dim ret As String = ThreadStr(UploadThreadId)
        ThreadStr(UploadThreadId) = ""
        ' The result is cleared, the slot unlocked and the id forgotten, so the slot can be reused
        ' and later ticks stay idle.
        ThreadIsLock(UploadThreadId) = False
        UploadThreadId = ""
        Timer1.Enabled = False
        picProgress.Visible = False
        btnOpen.Enabled = True
        ' The reply is "OK:" and the picture's name on the server.
        If UCase(Mid(ret, 1, 3)) = "OK:" Then
            mpicName = Mid(ret, 4)
            isChangePic = True
            pic1.ImageLocation = PhotoUrl()
            ' The new name reaches the database only when btnSave writes picname.
            lblMsg.Text = "相片已上传，保存后生效"
        Else
            lblMsg.Text = ""
            MsgBox(ret, MsgBoxStyle.Information, "信息提示")
        End If
    End Sub

    Private Sub pic1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic1.Click
        If Len(mpicName) = 0 Then Exit Sub
        ' frmShowPic receives the photo address through pub_tmpValue.
        pub_tmpValue = PhotoUrl()
        frmShowPic.ShowDialog()
    End Sub

    Private Sub GetDftSetting()
        Dim obj As clsMDBCommon
        obj = New clsMDBCommon
        ' The host address comes from clsMDBCommon and is the base of every photo URL.
        url = obj.GetMainHostHttp
        obj = Nothing

        ' These lists are filled on each load, so a new form instance starts with exactly these
        ' choices.
        With txtSalType
            .Items.Add("月薪")
            .Items.Add("日薪")
            .Items.Add("时薪")
        End With
        With txtSex
            .Items.Add("男")
            .Items.Add("女")
            .Items.Add("未知")
        End With
        With txtWed
            .Items.Add("未婚")
            .Items.Add("已婚")
            .Items.Add("离异")
            .Items.Add("丧偶")
        End With
        Call AssignCustName()
    End Sub

    Private Sub AssignCustName()
        ' The captions come from the global name arrays, read from index 1.
        lblBasicSalary1Name.Text = pub_cust_BasicSalaryName(1)
        lblBasicSalary2Name.Text = pub_cust_BasicSalaryName(2)
        lblBasicSalary3Name.Text = pub_cust_BasicSalaryName(3)
        lblBasicSalary4Name.Text = pub_cust_BasicSalaryName(4)
        lblBasicSalary5Name.Text = pub_cust_BasicSalaryName(5)

        lblCust1.Text = pub_cust_v(1)
        lblCust2.Text = pub_cust_v(2)
        lblCust3.Text = pub_cust_v(3)
        lblCust4.Text = pub_cust_v(4)
        lblCust5.Text = pub_cust_v(5)
        lblCust6.Text = pub_cust_v(6)
        lblCust7.Text = pub_cust_v(7)
        lblCust8.Text = pub_cust_v(8)
        lblCust9.Text = pub_cust_v(9)
    End Sub

End Class
