<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccType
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

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnDel = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.lblType = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtRemk = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtType = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtTypeId = New System.Windows.Forms.TextBox
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.TV = New System.Windows.Forms.TreeView
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.s_menu = New System.Windows.Forms.MenuStrip
        Me.s_menu_01 = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_02 = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_03 = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_04 = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_05 = New System.Windows.Forms.ToolStripMenuItem
        Me.s_menu_06 = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupBox1.SuspendLayout()
        Me.s_menu.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnDel
        '
        Me.btnDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnDel.Location = New System.Drawing.Point(252, 288)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(75, 22)
        Me.btnDel.TabIndex = 20
        Me.btnDel.Text = "删除(D)"
        Me.btnDel.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnClose.Location = New System.Drawing.Point(514, 480)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 22)
        Me.btnClose.TabIndex = 29
        Me.btnClose.Text = "关闭(&C)"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblType
        '
        Me.lblType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblType.AutoSize = True
        Me.lblType.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblType.ForeColor = System.Drawing.Color.Black
        Me.lblType.Location = New System.Drawing.Point(524, 57)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(44, 12)
        Me.lblType.TabIndex = 31
        Me.lblType.Text = "未选择"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.btnDel)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtRemk)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtType)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtTypeId)
        Me.GroupBox1.Controls.Add(Me.btnEdit)
        Me.GroupBox1.Controls.Add(Me.btnAdd)
        Me.GroupBox1.Location = New System.Drawing.Point(373, 81)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(360, 335)
        Me.GroupBox1.TabIndex = 28
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "功能编辑"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(26, 118)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 12)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "科目说明:"
        '
        'txtRemk
        '
        Me.txtRemk.Location = New System.Drawing.Point(88, 113)
        Me.txtRemk.Multiline = True
        Me.txtRemk.Name = "txtRemk"
        Me.txtRemk.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemk.Size = New System.Drawing.Size(172, 96)
        Me.txtRemk.TabIndex = 19
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(26, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "科目名称:"
        '
        'txtType
        '
        Me.txtType.Location = New System.Drawing.Point(88, 67)
        Me.txtType.Name = "txtType"
        Me.txtType.Size = New System.Drawing.Size(172, 21)
        Me.txtType.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(26, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "科目代码:"
        '
        'txtTypeId
        '
        Me.txtTypeId.Location = New System.Drawing.Point(88, 35)
        Me.txtTypeId.Name = "txtTypeId"
        Me.txtTypeId.Size = New System.Drawing.Size(107, 21)
        Me.txtTypeId.TabIndex = 9
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnEdit.Location = New System.Drawing.Point(141, 288)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 22)
        Me.btnEdit.TabIndex = 4
        Me.btnEdit.Text = "修改(E)"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnAdd.Location = New System.Drawing.Point(19, 288)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 22)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "添加(&A)"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'TV
        '
        Me.TV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TV.Font = New System.Drawing.Font("宋体", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TV.Location = New System.Drawing.Point(1, 40)
        Me.TV.Name = "TV"
        Me.TV.Size = New System.Drawing.Size(368, 477)
        Me.TV.TabIndex = 27
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label8.Location = New System.Drawing.Point(375, 452)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(263, 12)
        Me.Label8.TabIndex = 32
        Me.Label8.Text = "提示:在主节点状态下添加内容可建立最顶层树。"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(375, 57)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(143, 12)
        Me.Label7.TabIndex = 30
        Me.Label7.Text = "当前编辑的会计科目名称:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label3.Location = New System.Drawing.Point(201, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(113, 12)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "必须输入，不能重复"
        '
        's_menu
        '
        Me.s_menu.AutoSize = False
        Me.s_menu.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.s_menu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.s_menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.s_menu_01, Me.s_menu_02, Me.s_menu_03, Me.s_menu_04, Me.s_menu_05, Me.s_menu_06})
        Me.s_menu.Location = New System.Drawing.Point(0, 0)
        Me.s_menu.Name = "s_menu"
        Me.s_menu.Padding = New System.Windows.Forms.Padding(3)
        Me.s_menu.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.s_menu.Size = New System.Drawing.Size(734, 39)
        Me.s_menu.TabIndex = 305
        '
        's_menu_01
        '
        Me.s_menu_01.Name = "s_menu_01"
        Me.s_menu_01.Size = New System.Drawing.Size(53, 33)
        Me.s_menu_01.Text = "资产类"
        '
        's_menu_02
        '
        Me.s_menu_02.Name = "s_menu_02"
        Me.s_menu_02.Size = New System.Drawing.Size(53, 33)
        Me.s_menu_02.Text = "负债类"
        '
        's_menu_03
        '
        Me.s_menu_03.Name = "s_menu_03"
        Me.s_menu_03.Size = New System.Drawing.Size(77, 33)
        Me.s_menu_03.Text = "所有者权益"
        '
        's_menu_04
        '
        Me.s_menu_04.Name = "s_menu_04"
        Me.s_menu_04.Size = New System.Drawing.Size(53, 33)
        Me.s_menu_04.Text = "成本类"
        '
        's_menu_05
        '
        Me.s_menu_05.Name = "s_menu_05"
        Me.s_menu_05.Size = New System.Drawing.Size(65, 33)
        Me.s_menu_05.Text = "损益(收)"
        '
        's_menu_06
        '
        Me.s_menu_06.Name = "s_menu_06"
        Me.s_menu_06.Size = New System.Drawing.Size(65, 33)
        Me.s_menu_06.Text = "损益(支)"
        '
        'frmAccType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(734, 524)
        Me.Controls.Add(Me.s_menu)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TV)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Name = "frmAccType"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "会计科目"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.s_menu.ResumeLayout(False)
        Me.s_menu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtRemk As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtType As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTypeId As System.Windows.Forms.TextBox
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents TV As System.Windows.Forms.TreeView
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents s_menu As System.Windows.Forms.MenuStrip
    Friend WithEvents s_menu_01 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_02 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_03 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_04 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_05 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents s_menu_06 As System.Windows.Forms.ToolStripMenuItem
End Class
