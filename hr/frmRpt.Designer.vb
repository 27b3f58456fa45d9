<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRpt
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.s_menu = New System.Windows.Forms.MenuStrip
        Me.s_menu_print = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_close = New System.Windows.Forms.ToolStripMenuItem
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.s_menu.SuspendLayout()
        Me.SuspendLayout()
        '
        's_menu
        '
        Me.s_menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.s_menu_print, Me.s_menu_close})
        Me.s_menu.Location = New System.Drawing.Point(0, 0)
        Me.s_menu.Name = "s_menu"
        Me.s_menu.Size = New System.Drawing.Size(360, 24)
        Me.s_menu.TabIndex = 0
        '
        's_menu_print
        '
        Me.s_menu_print.Name = "s_menu_print"
        Me.s_menu_print.Size = New System.Drawing.Size(75, 20)
        Me.s_menu_print.Text = "打印(&P)"
        '
        's_menu_close
        '
        Me.s_menu_close.Name = "s_menu_close"
        Me.s_menu_close.Size = New System.Drawing.Size(75, 20)
        Me.s_menu_close.Text = "关闭(&C)"
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'frmRpt
        '
        Me.ClientSize = New System.Drawing.Size(360, 100)
        Me.Controls.Add(Me.s_menu)
        Me.MainMenuStrip = Me.s_menu
        Me.Name = "frmRpt"
        Me.Text = "报表"
        Me.s_menu.ResumeLayout(False)
        Me.s_menu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents s_menu As System.Windows.Forms.MenuStrip
    Friend WithEvents s_menu_print As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_close As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
