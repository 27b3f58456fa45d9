' Declares the controls and private state of an on-hand list form: a main grid, three more grids
' named for in, out and in-out records with their total boxes, a find panel, paging labels and
' combos, a tree view panel, a calendar, and two menu strips. Every control field is Friend
' WithEvents, so Handles clauses follow whichever instance the field holds. The private fields
' give paging, view, column-layout, thread-id and tab-tracking state its starting values.
' Constructing the form runs InitializeComponent. Disposing releases the components container
' before the base form cleans up.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System.ComponentModel


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOnHandList
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A WithEvents field is Nothing until a control is assigned to it. Assigning a new instance
    ''' moves every Handles binding to that instance, so replacing a control at run time keeps its
    ''' handlers attached.
    ''' </summary>
    Friend WithEvents txtDateType As System.Windows.Forms.ComboBox
    Friend WithEvents picProgress As System.Windows.Forms.PictureBox
    Friend WithEvents panFind As System.Windows.Forms.Panel
    Friend WithEvents txtType As System.Windows.Forms.ComboBox
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents txtFind As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDateTo As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDateFm As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents m_guide_InOutHis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_help_OnlineHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_guide_inventory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_Guide As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_help_AboutHr As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_Help As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_help_HelpTopic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblClose As System.Windows.Forms.Label
    Friend WithEvents tvPanel As System.Windows.Forms.Panel
    Friend WithEvents lblOk As System.Windows.Forms.Label
    Friend WithEvents tv As System.Windows.Forms.TreeView
    Friend WithEvents Calendar As System.Windows.Forms.MonthCalendar
    Friend WithEvents t_menu_record_Export As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnFindSwitch As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents t_menu_record_Print As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtCustView As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents s_menu_close As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblTotRec As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPerPage As System.Windows.Forms.ComboBox
    Friend WithEvents t_menu_record_Last As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblTotPage As System.Windows.Forms.Label
    Friend WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents s_menu_export As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_search As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_print As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_top As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblPage As System.Windows.Forms.Label
    Friend WithEvents t_menu_record_Top As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtGo As System.Windows.Forms.ComboBox
    Friend WithEvents t_menu_record_Preview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Search As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Next As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents picSelCustView As System.Windows.Forms.PictureBox
    Friend WithEvents s_menu_sp2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_Record As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu As System.Windows.Forms.MenuStrip
    Friend WithEvents s_menu_preview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_next As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_last As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_Go As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu As System.Windows.Forms.MenuStrip
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GV As System.Windows.Forms.DataGridView
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents panDt As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txtTotInRec As System.Windows.Forms.TextBox
    Friend WithEvents txtTotInQty As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents inGV As System.Windows.Forms.DataGridView
    Friend WithEvents txtTotOutRec As System.Windows.Forms.TextBox
    Friend WithEvents txtTotOutQty As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents outGV As System.Windows.Forms.DataGridView
    Friend WithEvents txtTotOutQtys As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtTotInOutRec As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtTotInQtys As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents inoutGV As System.Windows.Forms.DataGridView
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblDescn As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lblWrh As System.Windows.Forms.Label
    Friend WithEvents btnFindDt As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtStrId As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtOnHandType As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents t_menu_record_SetLoc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Sp1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents t_menu_record_Sp2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents t_menu_record_SelAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_DeSelAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_SetLoc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_sp1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtInvType As System.Windows.Forms.ComboBox

#Region "变量定义"
    ''' <summary>
    ''' The department code starts empty rather than Nothing, so string comparisons and
    ''' concatenation on it are safe before it is set.
    ''' </summary>
    Private mDeptCode As String = ""
    ''' <summary>
    ''' mPage starts at 1, so page numbering is one-based. Code that computes row offsets from it
    ''' must subtract one first. For example, page 2 at 25 rows per page starts after row 25.
    ''' </summary>
    Private mPage As Integer = 1
    ''' <summary>
    ''' Default rows per page. mPageCount and mTotRec below start at 0, so no page count or record
    ''' total exists until one is stored.
    ''' </summary>
    Private mPageSize As Integer = 25
    Private mPageCount As Integer = 0
    Private mTotRec As Integer = 0
    ''' <summary>
    ''' mSeqId and OldSeqId both start empty, so they compare equal at first. A change check between
    ''' them reports no change until one of them is assigned.
    ''' </summary>
    Private mSeqId As String = ""
    Private OldSeqId As String = ""
    ''' <summary>
    ''' IsGetCustView starts False, and both view-name fields start empty.
    ''' </summary>
    Private IsGetCustView As Boolean = False
    Private CustViewName As String = ""
    Private OldCustViewName As String = ""
    ''' <summary>
    ''' The default view name is a fixed non-empty label. It stays distinct from the empty
    ''' CustViewName and OldCustViewName values.
    ''' </summary>
    Private dftCustViewName As String = "默认视图"
    Private ViewSQLStr As String = ""
    ''' <summary>
    ''' tmpDs and CustWhereDs are created with the form, so they are never Nothing while the
    ''' instance exists and can be reused without a null check.
    ''' </summary>
    Private tmpDs As New DataSet()
    Private RightStr As String = ""
    ''' <summary>
    ''' These six column arrays are declared without bounds, so each stays Nothing until an array is
    ''' assigned. Reading Length or indexing before then throws a NullReferenceException.
    ''' </summary>
    Private FieldArr() As String
    Private AlignArr() As String
    Private WidthArr() As String
    ''' <summary>
    ''' IsReset is the one flag here that starts True. IsReady and ReadyChangeColumns start False.
    ''' </summary>
    Private IsReset As Boolean = True
    Private DtFieldArr() As String
    Private DtAlignArr() As String
    Private DtWidthArr() As String
    Private IsReady As Boolean = False
    Private ReadyChangeColumns As Boolean = False
    Private CustWhereDs As New DataSet()
    ''' <summary>
    ''' All five thread-id strings start empty, so comparing a stored id against them gives no match
    ''' until an id is written.
    ''' </summary>
    Private PageCountThreadId As String = ""
    Private OnhandThreadId As String = ""
    Private InOutThreadId As String = ""
    Private PrintThreadId As String = ""
    Private ExportThreadId As String = ""
    Private IsPrintRec As Boolean = False
    ''' <summary>
    ''' These field initializers read the shared user name and password once, when the form instance
    ''' is constructed. Later changes to the mdlPublic values are not seen by this form.
    ''' </summary>
    Private mUserId As String = mdlPublic.pub_UserName
    Private mPassword As String = mdlPublic.pub_Password
    ''' <summary>
    ''' The inventory-type, type-code, type-name and tag-code fields start empty rather than
    ''' Nothing.
    ''' </summary>
    Private InvTypeTable As String = ""
    Private MTypeCode As String = ""
    Private mTypeName As String = ""
    Private mTagCode As String = ""
    ''' <summary>
    ''' DatePos starts at 1.
    ''' </summary>
    Private DatePos As Integer = 1
    ''' <summary>
    ''' tabID and oldTabId both start at 0, so a comparison between them shows no tab change until
    ''' one is updated.
    ''' </summary>
    Private tabID As Integer = 0
    Private oldTabId As Integer = 0
    ''' <summary>
    ''' The three load flags for the in, out and in-out data start False, one flag per grid.
    ''' </summary>
    Private isGetIn As Boolean = False
    Private isGetOut As Boolean = False
    Private isGetInOut As Boolean = False

#End Region

    ''' <summary>
    ''' InitializeComponent must run before anything touches the control fields, because they are
    ''' Nothing until it assigns them. New code added to this constructor belongs after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure MyBase.Dispose runs even if disposing the components throws,
        ' so the form's own handle and resources are still released.
        Try
            ' Managed components are released only when disposing is True. On the finalizer path,
            ' disposing is False and other managed objects must not be touched. The Nothing check
            ' covers a form whose container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
