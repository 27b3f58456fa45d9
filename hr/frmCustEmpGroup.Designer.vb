<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustEmpGroup
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCustEmpGroup))
        Me.Label4 = New System.Windows.Forms.Label
        Me.tvPanel = New System.Windows.Forms.Panel
        Me.lblClose = New System.Windows.Forms.Label
        Me.lblOk = New System.Windows.Forms.Label
        Me.tv = New System.Windows.Forms.TreeView
        Me.btnClose = New System.Windows.Forms.Button
        Me.txtDept = New System.Windows.Forms.ComboBox
        Me.LV = New System.Windows.Forms.ListView
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lst1 = New System.Windows.Forms.ListBox
        Me.lst2 = New System.Windows.Forms.ListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtFind = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtGroupName = New System.Windows.Forms.TextBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnSel = New System.Windows.Forms.Button
        Me.btnSelA = New System.Windows.Forms.Button
        Me.btnDsel = New System.Windows.Forms.Button
        Me.btnDselA = New System.Windows.Forms.Button
        Me.chkIncludeRetire = New System.Windows.Forms.CheckBox
        Me.btnClear = New System.Windows.Forms.PictureBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.tvPanel.SuspendLayout()
        CType(Me.btnClear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 106)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 12)
        Me.Label4.TabIndex = 84
        Me.Label4.Text = "部门名称:"
        '
        'tvPanel
        '
        Me.tvPanel.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.tvPanel.Controls.Add(Me.lblClose)
        Me.tvPanel.Controls.Add(Me.lblOk)
        Me.tvPanel.Controls.Add(Me.tv)
        Me.tvPanel.Location = New System.Drawing.Point(70, 123)
        Me.tvPanel.Name = "tvPanel"
        Me.tvPanel.Size = New System.Drawing.Size(56, 49)
        Me.tvPanel.TabIndex = 86
        Me.tvPanel.Visible = False
        '
        'lblClose
        '
        Me.lblClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblClose.AutoSize = True
        Me.lblClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblClose.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblClose.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblClose.Location = New System.Drawing.Point(15, 34)
        Me.lblClose.Name = "lblClose"
        Me.lblClose.Size = New System.Drawing.Size(31, 12)
        Me.lblClose.TabIndex = 44
        Me.lblClose.Text = "关闭"
        '
        'lblOk
        '
        Me.lblOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOk.AutoSize = True
        Me.lblOk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblOk.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblOk.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblOk.Location = New System.Drawing.Point(-26, 34)
        Me.lblOk.Name = "lblOk"
        Me.lblOk.Size = New System.Drawing.Size(31, 12)
        Me.lblOk.TabIndex = 43
        Me.lblOk.Text = "选择"
        '
        'tv
        '
        Me.tv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tv.Location = New System.Drawing.Point(2, 1)
        Me.tv.Name = "tv"
        Me.tv.Size = New System.Drawing.Size(50, 30)
        Me.tv.TabIndex = 41
        '
        'btnClose
        '
        Me.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnClose.Location = New System.Drawing.Point(393, 428)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(65, 25)
        Me.btnClose.TabIndex = 85
        Me.btnClose.Text = "关闭(&C)"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'txtDept
        '
        Me.txtDept.FormattingEnabled = True
        Me.txtDept.Location = New System.Drawing.Point(68, 103)
        Me.txtDept.Name = "txtDept"
        Me.txtDept.Size = New System.Drawing.Size(149, 20)
        Me.txtDept.TabIndex = 83
        '
        'LV
        '
        Me.LV.LabelWrap = False
        Me.LV.LargeImageList = Me.ImageList1
        Me.LV.Location = New System.Drawing.Point(12, 19)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(444, 77)
        Me.LV.SmallImageList = Me.ImageList1
        Me.LV.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.LV.StateImageList = Me.ImageList1
        Me.LV.TabIndex = 88
        Me.LV.UseCompatibleStateImageBehavior = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "view1.gif")
        '
        'lst1
        '
        Me.lst1.FormattingEnabled = True
        Me.lst1.ItemHeight = 12
        Me.lst1.Location = New System.Drawing.Point(12, 166)
        Me.lst1.Name = "lst1"
        Me.lst1.Size = New System.Drawing.Size(200, 280)
        Me.lst1.TabIndex = 89
        '
        'lst2
        '
        Me.lst2.FormattingEnabled = True
        Me.lst2.ItemHeight = 12
        Me.lst2.Location = New System.Drawing.Point(256, 103)
        Me.lst2.Name = "lst2"
        Me.lst2.Size = New System.Drawing.Size(200, 292)
        Me.lst2.TabIndex = 90
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 142)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 12)
        Me.Label2.TabIndex = 92
        Me.Label2.Text = "关键字:"
        '
        'txtFind
        '
        Me.txtFind.Location = New System.Drawing.Point(68, 139)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(145, 21)
        Me.txtFind.TabIndex = 91
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(238, 404)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 94
        Me.Label1.Text = "条件组名称"
        '
        'txtGroupName
        '
        Me.txtGroupName.Location = New System.Drawing.Point(303, 401)
        Me.txtGroupName.Name = "txtGroupName"
        Me.txtGroupName.Size = New System.Drawing.Size(137, 21)
        Me.txtGroupName.TabIndex = 93
        '
        'btnSave
        '
        Me.btnSave.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnSave.Location = New System.Drawing.Point(268, 428)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(99, 25)
        Me.btnSave.TabIndex = 95
        Me.btnSave.Text = "保存条件组(&S)"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnSel
        '
        Me.btnSel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnSel.Location = New System.Drawing.Point(219, 185)
        Me.btnSel.Name = "btnSel"
        Me.btnSel.Size = New System.Drawing.Size(25, 25)
        Me.btnSel.TabIndex = 96
        Me.btnSel.Text = ">"
        Me.btnSel.UseVisualStyleBackColor = True
        '
        'btnSelA
        '
        Me.btnSelA.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnSelA.Location = New System.Drawing.Point(220, 226)
        Me.btnSelA.Name = "btnSelA"
        Me.btnSelA.Size = New System.Drawing.Size(25, 25)
        Me.btnSelA.TabIndex = 97
        Me.btnSelA.Text = ">>"
        Me.btnSelA.UseVisualStyleBackColor = True
        '
        'btnDsel
        '
        Me.btnDsel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnDsel.Location = New System.Drawing.Point(219, 278)
        Me.btnDsel.Name = "btnDsel"
        Me.btnDsel.Size = New System.Drawing.Size(25, 25)
        Me.btnDsel.TabIndex = 98
        Me.btnDsel.Text = "<"
        Me.btnDsel.UseVisualStyleBackColor = True
        '
        'btnDselA
        '
        Me.btnDselA.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnDselA.Location = New System.Drawing.Point(219, 320)
        Me.btnDselA.Name = "btnDselA"
        Me.btnDselA.Size = New System.Drawing.Size(25, 25)
        Me.btnDselA.TabIndex = 99
        Me.btnDselA.Text = "<<"
        Me.btnDselA.UseVisualStyleBackColor = True
        '
        'chkIncludeRetire
        '
        Me.chkIncludeRetire.AutoSize = True
        Me.chkIncludeRetire.Location = New System.Drawing.Point(14, 451)
        Me.chkIncludeRetire.Name = "chkIncludeRetire"
        Me.chkIncludeRetire.Size = New System.Drawing.Size(84, 16)
        Me.chkIncludeRetire.TabIndex = 100
        Me.chkIncludeRetire.Text = "含离职员工"
        Me.chkIncludeRetire.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClear.Image = CType(resources.GetObject("btnClear.Image"), System.Drawing.Image)
        Me.btnClear.Location = New System.Drawing.Point(442, 402)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(18, 18)
        Me.btnClear.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.btnClear.TabIndex = 101
        Me.btnClear.TabStop = False
        Me.btnClear.Tag = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(197, 12)
        Me.Label3.TabIndex = 102
        Me.Label3.Text = "自定义成员组列表(双击删除组内容)"
        '
        'frmCustEmpGroup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(463, 471)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.chkIncludeRetire)
        Me.Controls.Add(Me.tvPanel)
        Me.Controls.Add(Me.btnDselA)
        Me.Controls.Add(Me.btnDsel)
        Me.Controls.Add(Me.btnSelA)
        Me.Controls.Add(Me.btnSel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtGroupName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtFind)
        Me.Controls.Add(Me.lst2)
        Me.Controls.Add(Me.lst1)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.txtDept)
        Me.MaximizeBox = False
        Me.Name = "frmCustEmpGroup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "自定义成员组设置"
        Me.tvPanel.ResumeLayout(False)
        Me.tvPanel.PerformLayout()
        CType(Me.btnClear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tvPanel As System.Windows.Forms.Panel
    Friend WithEvents lblClose As System.Windows.Forms.Label
    Friend WithEvents lblOk As System.Windows.Forms.Label
    Friend WithEvents tv As System.Windows.Forms.TreeView
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents txtDept As System.Windows.Forms.ComboBox
    Friend WithEvents LV As System.Windows.Forms.ListView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents lst1 As System.Windows.Forms.ListBox
    Friend WithEvents lst2 As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFind As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtGroupName As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnSel As System.Windows.Forms.Button
    Friend WithEvents btnSelA As System.Windows.Forms.Button
    Friend WithEvents btnDsel As System.Windows.Forms.Button
    Friend WithEvents btnDselA As System.Windows.Forms.Button
    Friend WithEvents chkIncludeRetire As System.Windows.Forms.CheckBox
    Friend WithEvents btnClear As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
