' Holds the layout and starting state of a Windows form for browsing shipment summary records. The
' form has a data grid, a find panel with date, type and business filters, a paging bar and text
' boxes for quantity, amount and gain totals, plus a tree view and month calendar for picking
' values. The fields below keep the paging position, the column layout arrays, permission strings
' and empty identifiers for the count, item, sum, print and export background tasks. The
' constructor runs InitializeComponent before anything else, because the control fields stay
' Nothing until it has run.
Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Threading
Imports System.Globalization

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmShipSummaryList
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Form is still disposed, and its window handle released,
        ' even when disposing the component container throws.
        Try
            ' When disposing is False the call comes from the finalizer, so managed objects must
            ' not be touched. The container is Nothing when no container-bound components were
            ' ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This call must run in every case, since the base class tears down the form's handle
            ' and its child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the controls WithEvents lets event handlers attach to them with Handles clauses.
    ''' Each field is Nothing until InitializeComponent assigns it.
    ''' </summary>
    Friend WithEvents s_menu_print As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_top As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtActGain As System.Windows.Forms.TextBox
    Friend WithEvents lblActGain As System.Windows.Forms.Label
    Friend WithEvents txtTotGain As System.Windows.Forms.TextBox
    Friend WithEvents lblTotGain As System.Windows.Forms.Label
    Friend WithEvents txtTotAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtTotQty As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents s_menu_search As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Top As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnFindSwitch As System.Windows.Forms.Button
    Friend WithEvents t_menu_record_Preview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_export As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Last As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents picProgress As System.Windows.Forms.PictureBox
    Friend WithEvents panFind As System.Windows.Forms.Panel
    Friend WithEvents txtDateType As System.Windows.Forms.ComboBox
    Friend WithEvents txtType As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents txtFind As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDateTo As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDateFm As System.Windows.Forms.TextBox
    Friend WithEvents s_menu_close As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tvPanel As System.Windows.Forms.Panel
    Friend WithEvents lblClose As System.Windows.Forms.Label
    Friend WithEvents lblOk As System.Windows.Forms.Label
    Friend WithEvents tv As System.Windows.Forms.TreeView
    Friend WithEvents Calendar As System.Windows.Forms.MonthCalendar
    Friend WithEvents t_menu_record_Search As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents s_menu_Go As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Next As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblTotRec As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPerPage As System.Windows.Forms.ComboBox
    Friend WithEvents lblTotPage As System.Windows.Forms.Label
    Friend WithEvents t_menu_Record As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Print As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_record_Export As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents label5 As System.Windows.Forms.Label
    Friend WithEvents s_menu_sp2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblPage As System.Windows.Forms.Label
    Friend WithEvents txtGo As System.Windows.Forms.ComboBox
    Friend WithEvents s_menu As System.Windows.Forms.MenuStrip
    Friend WithEvents s_menu_preview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_next As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_last As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu As System.Windows.Forms.MenuStrip
    Friend WithEvents t_menu_Guide As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_guide_Ship As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_guide_ShipRpt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_menu_Help As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_help_HelpTopic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_help_AboutJXC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_help_OnlineHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GV As System.Windows.Forms.DataGridView
    Friend WithEvents m_guide_shipitem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Lst As System.Windows.Forms.ListBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblSumType As System.Windows.Forms.Label
    Friend WithEvents txtTotRejQty As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtTotDisAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtActAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtBusiness As System.Windows.Forms.ComboBox
    Friend WithEvents txtBusinType As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Starts empty and is only set if other code of the form assigns it.
    ''' </summary>
    Private mDeptCode As String = ""

    ''' <summary>
    ''' Paging is 1-based, so the first page shown is page 1, not 0.
    ''' </summary>
    Private mPage As Integer = 1
    ''' <summary>
    ''' Default rows per page before the user picks another size.
    ''' </summary>
    Private mPageSize As Integer = 25
    ''' <summary>
    ''' The page count and record total start at zero, meaning nothing has been counted yet.
    ''' </summary>
    Private mPageCount As Integer = 0
    Private mTotRec As Integer = 0
    Private mSeqId As String = ""
    Private mIDKey As String = ""
    Private oldlstID As Integer = 999
    Private IsGetCustView As Boolean = False
    Private ViewSQLStr As String = ""
    Private mGroupKey As String = ""
    Private mOrderKey As String = ""
    '最近定位列
    Private FocusID As String = ""
    ''' <summary>
    ''' Created with the form, so code that reads tmpDs never finds it Nothing.
    ''' </summary>
    Private tmpDs As DataSet = New DataSet
    '权限
    Private RightStr As String = ""
    ''' <summary>
    ''' Kept apart from RightStr so cost data can be gated on its own, together with IsInvCost,
    ''' which starts False and so hides cost until it is set.
    ''' </summary>
    Private CostRightStr As String = ""
    '是否可见成本信息
    Private IsInvCost As Boolean = False
    '结构数组
    Private FieldArr As String()
    '对齐
    Private AlignArr As String()
    '宽度
    Private WidthArr As String()
    ''' <summary>
    ''' IsReset starts True and IsReady starts False, so the form begins in a reset, not-yet-ready
    ''' state.
    ''' </summary>
    Private IsReset As Boolean = True
    Private IsReady As Boolean = False
    ''' <summary>
    ''' Starts False, so column-change handling stays off until this flag is set.
    ''' </summary>
    Private ReadyChangeColumns As Boolean = False
    ''' <summary>
    ''' Created up front like tmpDs, so it is never Nothing when first read.
    ''' </summary>
    Private CustWhereDs As DataSet = New DataSet
    '新增导出线程
    Private PageCountThreadId As String = ""
    Private ItemDtThreadId As String = ""
    Private SumThreadId As String = ""
    Private PrintThreadId As String = ""
    Private ExportThreadId As String = ""
    ''' <summary>
    ''' Starts False, so printing does not begin in the printing-records state.
    ''' </summary>
    Private IsPrintRec As Boolean = False


    '仓库传入参数
    Private mUserId As String = pub_UserName
    Private mPassword As String = pub_Password


    ''' <summary>
    ''' The type, business and tag selections start empty.
    ''' </summary>
    Private MTypeCode As String = ""
    Private mTypeName As String = ""
    Private MBusinCode As String = ""
    Private mBusiness As String = ""
    Private mTagCode As String = ""

    Private DatePos As Integer = 1

    ''' <summary>
    ''' InitializeComponent builds and wires every control, so it must come first in the
    ''' constructor.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
