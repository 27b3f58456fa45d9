<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMainMenu
    Inherits System.Windows.Forms.Form

    '必需的设计器变量
    Private components As System.ComponentModel.IContainer

    'menu

    '系统设置

    '门店管理
    Friend WithEvents Label15 As System.Windows.Forms.Label
    ''' <summary>
    ''' Label15 and Label27 are declared WithEvents, so a handler written with a Handles clause
    ''' follows the field: assigning a different Label to it detaches the handler from the old
    ''' control and attaches it to the new one.
    ''' </summary>
    Friend WithEvents Label27 As System.Windows.Forms.Label
    ''' <summary>
    ''' Friend, so any code in the same assembly can reach this PictureBox, not just this form.
    ''' </summary>
    Friend WithEvents picStore_MonthlyCount As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' These ToolStripMenuItem fields are WithEvents, so Click handlers can bind to them through
    ''' Handles; while a field holds Nothing, no handler on it runs.
    ''' </summary>
    Friend WithEvents m_store_rec As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_store_recbw As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_store_recrpt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_store_ProcessCount As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_system_otherdata As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_system_role As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_system_passwordchg As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_help_about As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_sal_salarysummary As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_sal_salarymonthlysummary As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ToolStripSeparator only draws a divider between neighbouring menu items and carries no
    ''' command of its own.
    ''' </summary>
    Friend WithEvents m_sal_sp5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents m_sal_SalRptC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_sal_bankAccount As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_card_addcard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_card_addholiday As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_card_count As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_card_approve As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_card_sp5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents picChk_DailyHoliday As System.Windows.Forms.PictureBox
    Friend WithEvents m_chk_dailyHoliday As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Color on the dialog is meaningful only when ShowDialog returns DialogResult.OK. On Cancel it
    ''' keeps its previous value.
    ''' </summary>
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    ''' <summary>
    ''' Like the other Labels here, events on this one reach Handles-bound code only through this
    ''' WithEvents field.
    ''' </summary>
    Friend WithEvents lbl_menu_CheckinRptC As System.Windows.Forms.Label
#Region " Windows Form Designer generated code "
#End Region

End Class
