' Holds the designer half of an employee-entry form: the control fields, the form's private state
' and the constructor that builds the layout. The constructor calls InitializeComponent, which
' assigns the WithEvents control fields, so event handlers declared with Handles on those fields
' become attached. Field initializers run before the constructor body, so the helper objects and
' the captured user name and password exist before any control does. Dispose releases the
' designer's component container and then always hands off to the base form.
Imports System.Data.SqlClient
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEmployeeAdd
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form releases its window and child controls even if
        ' disposing the component container throws.
        Try
            ' disposing is False when called from the finalizer; other managed objects may already
            ' be finalized then, so the container is only touched on an explicit Dispose.
            ' components stays Nothing if no container-held components were ever created.
            If disposing AndAlso components IsNot Nothing Then
                ' Disposing the container also disposes the non-visual components registered in
                ' it.
                components.Dispose()
            End If
        Finally
            ' Runs last so the base class can tear down the window handle after this class has
            ' released its own resources.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every WithEvents control field below is Nothing until InitializeComponent assigns it, so no
    ''' code may read these fields before the constructor has run it. Reassigning a WithEvents field
    ''' detaches handlers from the old object and attaches them to the new one.
    ''' </summary>
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Declared as a ComboBox despite the txt prefix, as are txtSex, txtClan, txtWed, txtNative,
    ''' txtDegree, txtNativeType, txtPos, txtDept and txtSalType. Their Text can hold typed input
    ''' that matches no list item, so code reading them should not assume SelectedIndex is set.
    ''' </summary>
    Friend WithEvents txtLicenseCode As System.Windows.Forms.ComboBox
    Friend WithEvents txtLicense As System.Windows.Forms.TextBox
    Friend WithEvents txtIdValidity As System.Windows.Forms.TextBox
    Friend WithEvents txtBorn As System.Windows.Forms.TextBox
    Friend WithEvents txtPost As System.Windows.Forms.TextBox
    Friend WithEvents txtId As System.Windows.Forms.TextBox
    Friend WithEvents txtTel As System.Windows.Forms.TextBox
    Friend WithEvents txtSex As System.Windows.Forms.ComboBox
    Friend WithEvents txtClan As System.Windows.Forms.ComboBox
    Friend WithEvents txtCardNo2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtWed As System.Windows.Forms.ComboBox
    Friend WithEvents txtWedValidity As System.Windows.Forms.TextBox
    Friend WithEvents txtNative As System.Windows.Forms.ComboBox
    Friend WithEvents txtDegree As System.Windows.Forms.ComboBox
    Friend WithEvents txtNativeType As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblBasicSalary3Name2 As System.Windows.Forms.Label
    Friend WithEvents lblBasicSalary2Name2 As System.Windows.Forms.Label
    Friend WithEvents _Lbl_62 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents chkAvoidRent As System.Windows.Forms.CheckBox
    Friend WithEvents lblBasicSalary1Name2 As System.Windows.Forms.Label
    Friend WithEvents txtRent As System.Windows.Forms.TextBox
    Friend WithEvents _Lbl_45 As System.Windows.Forms.Label
    Friend WithEvents txtCardNo As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The A2 to E2 salary boxes pair with the lblBasicSalary...Name2 labels, in the same way that
    ''' the A to E boxes pair with the lblBasicSalary...Name labels.
    ''' </summary>
    Friend WithEvents txtBasicSalaryC2 As System.Windows.Forms.TextBox
    Friend WithEvents txtBasicSalaryB2 As System.Windows.Forms.TextBox
    Friend WithEvents txtBasicSalaryA2 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblBasicSalary5Name2 As System.Windows.Forms.Label
    Friend WithEvents lblBasicSalary4Name2 As System.Windows.Forms.Label
    Friend WithEvents txtInsure As System.Windows.Forms.TextBox
    Friend WithEvents txtBasicSalaryE As System.Windows.Forms.TextBox
    Friend WithEvents _Lbl_29 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblBasicSalary5Name As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents txtBasicSalaryD As System.Windows.Forms.TextBox
    Friend WithEvents lblBasicSalary4Name As System.Windows.Forms.Label
    Friend WithEvents chkManager As System.Windows.Forms.CheckBox
    Friend WithEvents _Lbl_4 As System.Windows.Forms.Label
    Friend WithEvents _Lbl_5 As System.Windows.Forms.Label
    Friend WithEvents _Lbl_6 As System.Windows.Forms.Label
    Friend WithEvents _Lbl_37 As System.Windows.Forms.Label
    Friend WithEvents _Lbl_7 As System.Windows.Forms.Label
    Friend WithEvents _Lbl_8 As System.Windows.Forms.Label
    Friend WithEvents _Lbl_9 As System.Windows.Forms.Label
    Friend WithEvents _Lbl_10 As System.Windows.Forms.Label
    Friend WithEvents _Lbl_11 As System.Windows.Forms.Label
    Friend WithEvents _Lbl_12 As System.Windows.Forms.Label
    ''' <summary>
    ''' Declared as a Button, not a CheckBox, so it raises Click and has no Checked state.
    ''' </summary>
    Friend WithEvents ChkIs10 As System.Windows.Forms.Button
    ''' <summary>
    ''' Panel that holds the tv tree view together with the lblOk and lblClose labels used inside
    ''' it.
    ''' </summary>
    Friend WithEvents tvPanel As System.Windows.Forms.Panel
    Friend WithEvents lblClose As System.Windows.Forms.Label
    Friend WithEvents lblOk As System.Windows.Forms.Label
    Friend WithEvents tv As System.Windows.Forms.TreeView
    Friend WithEvents txtCust_i As System.Windows.Forms.TextBox
    Friend WithEvents lblCust9 As System.Windows.Forms.Label
    Friend WithEvents txtCust_g As System.Windows.Forms.TextBox
    Friend WithEvents lblPos As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtCust_h As System.Windows.Forms.TextBox
    Friend WithEvents btnCustField As System.Windows.Forms.Button
    Friend WithEvents txtEname As System.Windows.Forms.TextBox
    Friend WithEvents lblCust7 As System.Windows.Forms.Label
    Friend WithEvents txtPos As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblCust8 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblCust5 As System.Windows.Forms.Label
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents txtCust_e As System.Windows.Forms.TextBox
    Friend WithEvents txtCust_f As System.Windows.Forms.TextBox
    Friend WithEvents lblCust6 As System.Windows.Forms.Label
    Friend WithEvents txtCust_d As System.Windows.Forms.TextBox
    Friend WithEvents lblCust4 As System.Windows.Forms.Label
    Friend WithEvents txtCust_b As System.Windows.Forms.TextBox
    Friend WithEvents lblCust2 As System.Windows.Forms.Label
    Friend WithEvents txtCust_c As System.Windows.Forms.TextBox
    Friend WithEvents lblCust3 As System.Windows.Forms.Label
    Friend WithEvents txtCust_a As System.Windows.Forms.TextBox
    Friend WithEvents lblCust1 As System.Windows.Forms.Label
    Friend WithEvents _Lbl_53 As System.Windows.Forms.Label
    Friend WithEvents _Lbl_52 As System.Windows.Forms.Label
    Friend WithEvents _Lbl_20 As System.Windows.Forms.Label
    Friend WithEvents txtBankNo As System.Windows.Forms.TextBox
    Friend WithEvents _Lbl_21 As System.Windows.Forms.Label
    Friend WithEvents txtIcId As System.Windows.Forms.TextBox
    Friend WithEvents _Lbl_47 As System.Windows.Forms.Label
    Friend WithEvents txtBankNo2 As System.Windows.Forms.TextBox
    Friend WithEvents txtBasicSalaryC As System.Windows.Forms.TextBox
    Friend WithEvents txtBasicSalaryB As System.Windows.Forms.TextBox
    Friend WithEvents txtBasicSalaryA As System.Windows.Forms.TextBox
    Friend WithEvents lblBasicSalary1Name As System.Windows.Forms.Label
    Friend WithEvents _Lbl_44 As System.Windows.Forms.Label
    Friend WithEvents lblBasicSalary3Name As System.Windows.Forms.Label
    Friend WithEvents lblBasicSalary2Name As System.Windows.Forms.Label
    Friend WithEvents txtDept As System.Windows.Forms.ComboBox
    Friend WithEvents txtSalType As System.Windows.Forms.ComboBox
    Friend WithEvents txtBasicSalaryD2 As System.Windows.Forms.TextBox
    Friend WithEvents chkUnionist As System.Windows.Forms.CheckBox
    Friend WithEvents txtAgedInsu As System.Windows.Forms.TextBox
    Friend WithEvents txtCureInsu As System.Windows.Forms.TextBox
    Friend WithEvents txtCardId As System.Windows.Forms.TextBox
    Friend WithEvents _Lbl_43 As System.Windows.Forms.Label
    Friend WithEvents txtPartyDate As System.Windows.Forms.TextBox
    Friend WithEvents txtUnionistDate As System.Windows.Forms.TextBox
    Friend WithEvents txtInjuryInsu As System.Windows.Forms.TextBox
    Friend WithEvents txtLeagueDate As System.Windows.Forms.TextBox
    Friend WithEvents _Lbl_46 As System.Windows.Forms.Label
    Friend WithEvents _Lbl_50 As System.Windows.Forms.Label
    Friend WithEvents _Lbl_40 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkDormKey As System.Windows.Forms.CheckBox
    Friend WithEvents txtSetNo As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtBedNo As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtLiveOut As System.Windows.Forms.TextBox
    Friend WithEvents txtDormNo As System.Windows.Forms.TextBox
    Friend WithEvents txtTakeNo As System.Windows.Forms.TextBox
    Friend WithEvents txtStoreNo As System.Windows.Forms.TextBox
    Friend WithEvents txtLiveIn As System.Windows.Forms.TextBox
    Friend WithEvents _Lbl_36 As System.Windows.Forms.Label
    Friend WithEvents _Lbl_35 As System.Windows.Forms.Label
    Friend WithEvents _Lbl_25 As System.Windows.Forms.Label
    Friend WithEvents _Lbl_24 As System.Windows.Forms.Label
    Friend WithEvents _Lbl_23 As System.Windows.Forms.Label
    Friend WithEvents _Lbl_22 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtWorkNo As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents txtRemk As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents txtJobRemk As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDegreeRemk As System.Windows.Forms.TextBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents pic1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtFileName1 As System.Windows.Forms.TextBox
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    ''' <summary>
    ''' Timer1 raises Tick on the UI thread only while it is enabled.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' PictureBox kept separate from pic1. It is declared alongside the timer and the upload fields
    ''' at the end of the list.
    ''' </summary>
    Friend WithEvents picProgress As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' The state fields are Dim at class level and therefore Private to the form. The string fields
    ''' start as "" rather than Nothing, so members such as Length or Trim can be called on them
    ''' before any assignment.
    ''' </summary>
    Dim mSeqId As String = ""
    Dim oldWorkNo As String = ""
    Dim FocusId As String = ""
    ''' <summary>
    ''' Department code and name are kept as a pair, both empty until set.
    ''' </summary>
    Dim mDeptCode As String = "", mDeptName As String = ""
    ''' <summary>
    ''' Position code and name are kept as a pair in the same way as the department fields.
    ''' </summary>
    Dim mPosCode As String = "", mPosName As String = ""
    ''' <summary>
    ''' mUserId and mPassword copy pub_UserName and pub_Password once, when the form is constructed.
    ''' If those values change afterwards, this form keeps the old ones.
    ''' </summary>
    Dim mTagCode As String = "", RightStr As String = "", mUserId As String = pub_UserName, mPassword As String = pub_Password
    ''' <summary>
    ''' Each form instance creates its own clsProcessTree and clsCommon objects, before
    ''' InitializeComponent runs.
    ''' </summary>
    Dim MyProcess As New clsProcessTree
    Dim MyCommon As New clsCommon
    ''' <summary>
    ''' mpicName and tmpPicName both start empty and are separate fields, so one picture name can be
    ''' held apart from the other.
    ''' </summary>
    Dim mpicName As String = ""
    Dim tmpPicName As String = ""
    ''' <summary>
    ''' Relative path with a backslash separator and no leading separator, so it only resolves when
    ''' combined with a base location.
    ''' </summary>
    Dim mPicDirectory As String = "employee\photo"
    ''' <summary>
    ''' isChangePic starts False for every new form. UploadThreadId and url start empty and are
    ''' declared on the same line as the picture-change flag.
    ''' </summary>
    Dim isChangePic As Boolean = False, UploadThreadId As String = "", url As String = ""

    ''' <summary>
    ''' Constructor for the form. InitializeComponent must be the first call so that the controls
    ''' exist and are wired before any other setup touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
