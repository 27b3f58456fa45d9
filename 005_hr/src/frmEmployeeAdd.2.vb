Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop

Partial Public Class frmEmployeeAdd
    Inherits System.Windows.Forms.Form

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

    ''' <summary>
    ''' The first character of RightStr is the view right and the second is the edit right. "0" in
    ''' either position denies that right.
    ''' </summary>
    Private Sub frmEmployeeAdd_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim mypage As clsLoginChecking = New clsLoginChecking

        RightStr = mypage.GetUserRight("emp", True)
        ' An empty rights string closes the form without a message. A "0" view right shows a
        ' message first.
        If Len(RightStr) > 0 Then
            If CDbl(Mid(RightStr, 1, 1)) = 0 Then
                MsgBox("没有打开可查询权限！", MsgBoxStyle.Exclamation, "信息提示")
                ' Dispose plus Exit Sub stops the load here, so nothing below runs for a user
                ' without view rights.
                Dispose()
                Exit Sub
            End If
        Else
            Dispose()
            Exit Sub
        End If

        mypage = Nothing
        ' Without edit rights the form still opens for viewing. Only saving is blocked.
        If CDbl(Mid(RightStr, 2, 1)) = 0 Then
            btnSave.Enabled = False
        End If
        lblMsg.Text = ""
        Call GetDftSetting()
        ' pub_tmpId hands over the selected record. It is cleared once taken so the next opening
        ' of the form starts blank.
        If Len(pub_tmpId) > 0 Then
            mSeqId = pub_tmpId
            pub_tmpId = ""
            ' The choice lists and field labels are set up before the record is loaded.
            Call GetEmployeeValue()
        End If

    End Sub
    Private Sub frmEmployeeAdd_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The form disposes itself when closed, so each opening needs a new instance.
        Dispose()
    End Sub

    ' Declared for the form's Load; empty until the form's record loading is written.
    Private Sub GetEmployeeValue()
    End Sub

    Private Sub GetDftSetting()
        Dim obj As clsMDBCommon
        obj = New clsMDBCommon
        url = obj.GetMainHostHttp
        obj = Nothing

        ' Items are appended without clearing, so this must run only once per form instance, as it
        ' does from Load.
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
        ' Names are read from index 1 upward. The arrays must reach index 5 and index 9, and index
        ' 0 is not used here.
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
