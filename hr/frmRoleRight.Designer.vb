<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRoleRight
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
        Me.r1 = New System.Windows.Forms.TabPage
        Me.btnUnSel = New System.Windows.Forms.Button
        Me.btnSel = New System.Windows.Forms.Button
        Me.dgRole = New System.Windows.Forms.DataGridView
        Me.btnAddUser = New System.Windows.Forms.Button
        Me.tabControl = New System.Windows.Forms.TabControl
        Me.r2 = New System.Windows.Forms.TabPage
        Me.btnDelUser = New System.Windows.Forms.Button
        Me.btnEditUser = New System.Windows.Forms.Button
        Me.dgUser = New System.Windows.Forms.DataGridView
        Me.r3 = New System.Windows.Forms.TabPage
        Me.lbldRoleRight = New System.Windows.Forms.Label
        Me.lblsRoleRight = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnDelRight = New System.Windows.Forms.Button
        Me.btnSelRight = New System.Windows.Forms.Button
        Me.Dtv = New System.Windows.Forms.TreeView
        Me.Stv = New System.Windows.Forms.TreeView
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.chkIsSuper = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtRole = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnAdd = New System.Windows.Forms.Button
        Me.txtSeq = New System.Windows.Forms.TextBox
        Me.btnEdit = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.TV = New System.Windows.Forms.TreeView
        Me.lblRole = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.r1.SuspendLayout()
        CType(Me.dgRole, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabControl.SuspendLayout()
        Me.r2.SuspendLayout()
        CType(Me.dgUser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.r3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnDel
        '
        Me.btnDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnDel.Location = New System.Drawing.Point(177, 79)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(80, 22)
        Me.btnDel.TabIndex = 20
        Me.btnDel.Text = "删除角色(D)"
        Me.btnDel.UseVisualStyleBackColor = True
        '
        'r1
        '
        Me.r1.BackColor = System.Drawing.SystemColors.Control
        Me.r1.Controls.Add(Me.btnUnSel)
        Me.r1.Controls.Add(Me.btnSel)
        Me.r1.Controls.Add(Me.dgRole)
        Me.r1.Location = New System.Drawing.Point(4, 21)
        Me.r1.Name = "r1"
        Me.r1.Padding = New System.Windows.Forms.Padding(3)
        Me.r1.Size = New System.Drawing.Size(603, 458)
        Me.r1.TabIndex = 0
        Me.r1.Text = "角色权限分配"
        Me.r1.UseVisualStyleBackColor = True
        '
        'btnUnSel
        '
        Me.btnUnSel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnUnSel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnUnSel.Location = New System.Drawing.Point(106, 430)
        Me.btnUnSel.Name = "btnUnSel"
        Me.btnUnSel.Size = New System.Drawing.Size(77, 25)
        Me.btnUnSel.TabIndex = 27
        Me.btnUnSel.Text = "反选"
        Me.btnUnSel.UseVisualStyleBackColor = True
        '
        'btnSel
        '
        Me.btnSel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnSel.Location = New System.Drawing.Point(15, 430)
        Me.btnSel.Name = "btnSel"
        Me.btnSel.Size = New System.Drawing.Size(77, 25)
        Me.btnSel.TabIndex = 26
        Me.btnSel.Text = "全选"
        Me.btnSel.UseVisualStyleBackColor = True
        '
        'dgRole
        '
        Me.dgRole.AllowUserToAddRows = False
        Me.dgRole.AllowUserToDeleteRows = False
        Me.dgRole.AllowUserToOrderColumns = True
        Me.dgRole.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgRole.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgRole.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgRole.Location = New System.Drawing.Point(3, 10)
        Me.dgRole.Name = "dgRole"
        Me.dgRole.RowTemplate.Height = 29
        Me.dgRole.Size = New System.Drawing.Size(598, 411)
        Me.dgRole.TabIndex = 0
        Me.dgRole.VirtualMode = True
        '
        'btnAddUser
        '
        Me.btnAddUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAddUser.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnAddUser.Location = New System.Drawing.Point(11, 430)
        Me.btnAddUser.Name = "btnAddUser"
        Me.btnAddUser.Size = New System.Drawing.Size(77, 25)
        Me.btnAddUser.TabIndex = 24
        Me.btnAddUser.Text = "添加新用户"
        Me.btnAddUser.UseVisualStyleBackColor = True
        '
        'tabControl
        '
        Me.tabControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabControl.Controls.Add(Me.r3)
        Me.tabControl.Controls.Add(Me.r1)
        Me.tabControl.Controls.Add(Me.r2)
        Me.tabControl.Location = New System.Drawing.Point(271, 28)
        Me.tabControl.Name = "tabControl"
        Me.tabControl.SelectedIndex = 0
        Me.tabControl.Size = New System.Drawing.Size(611, 483)
        Me.tabControl.TabIndex = 34
        '
        'r2
        '
        Me.r2.BackColor = System.Drawing.SystemColors.Control
        Me.r2.Controls.Add(Me.btnDelUser)
        Me.r2.Controls.Add(Me.btnEditUser)
        Me.r2.Controls.Add(Me.dgUser)
        Me.r2.Controls.Add(Me.btnAddUser)
        Me.r2.Location = New System.Drawing.Point(4, 21)
        Me.r2.Name = "r2"
        Me.r2.Padding = New System.Windows.Forms.Padding(3)
        Me.r2.Size = New System.Drawing.Size(603, 458)
        Me.r2.TabIndex = 1
        Me.r2.Text = "角色用户管理"
        Me.r2.UseVisualStyleBackColor = True
        '
        'btnDelUser
        '
        Me.btnDelUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelUser.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnDelUser.Location = New System.Drawing.Point(194, 430)
        Me.btnDelUser.Name = "btnDelUser"
        Me.btnDelUser.Size = New System.Drawing.Size(77, 25)
        Me.btnDelUser.TabIndex = 26
        Me.btnDelUser.Text = "删除用户"
        Me.btnDelUser.UseVisualStyleBackColor = True
        '
        'btnEditUser
        '
        Me.btnEditUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEditUser.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnEditUser.Location = New System.Drawing.Point(102, 430)
        Me.btnEditUser.Name = "btnEditUser"
        Me.btnEditUser.Size = New System.Drawing.Size(77, 25)
        Me.btnEditUser.TabIndex = 25
        Me.btnEditUser.Text = "编辑用户"
        Me.btnEditUser.UseVisualStyleBackColor = True
        '
        'dgUser
        '
        Me.dgUser.AllowUserToAddRows = False
        Me.dgUser.AllowUserToDeleteRows = False
        Me.dgUser.AllowUserToOrderColumns = True
        Me.dgUser.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgUser.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgUser.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgUser.Location = New System.Drawing.Point(3, 10)
        Me.dgUser.Name = "dgUser"
        Me.dgUser.RowTemplate.Height = 29
        Me.dgUser.Size = New System.Drawing.Size(598, 411)
        Me.dgUser.TabIndex = 1
        Me.dgUser.VirtualMode = True
        '
        'r3
        '
        Me.r3.BackColor = System.Drawing.SystemColors.Control
        Me.r3.Controls.Add(Me.lbldRoleRight)
        Me.r3.Controls.Add(Me.lblsRoleRight)
        Me.r3.Controls.Add(Me.Label5)
        Me.r3.Controls.Add(Me.Label4)
        Me.r3.Controls.Add(Me.btnDelRight)
        Me.r3.Controls.Add(Me.btnSelRight)
        Me.r3.Controls.Add(Me.Dtv)
        Me.r3.Controls.Add(Me.Stv)
        Me.r3.Location = New System.Drawing.Point(4, 21)
        Me.r3.Name = "r3"
        Me.r3.Size = New System.Drawing.Size(603, 458)
        Me.r3.TabIndex = 2
        Me.r3.Text = "权限组分配"
        Me.r3.UseVisualStyleBackColor = True
        '
        'lbldRoleRight
        '
        Me.lbldRoleRight.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbldRoleRight.AutoSize = True
        Me.lbldRoleRight.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbldRoleRight.Location = New System.Drawing.Point(347, 441)
        Me.lbldRoleRight.Name = "lbldRoleRight"
        Me.lbldRoleRight.Size = New System.Drawing.Size(31, 12)
        Me.lbldRoleRight.TabIndex = 14
        Me.lbldRoleRight.Text = "内容"
        '
        'lblsRoleRight
        '
        Me.lblsRoleRight.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblsRoleRight.AutoSize = True
        Me.lblsRoleRight.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblsRoleRight.Location = New System.Drawing.Point(3, 443)
        Me.lblsRoleRight.Name = "lblsRoleRight"
        Me.lblsRoleRight.Size = New System.Drawing.Size(31, 12)
        Me.lblsRoleRight.TabIndex = 13
        Me.lblsRoleRight.Text = "内容"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.Location = New System.Drawing.Point(347, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(109, 12)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "已选择权限组列表"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(109, 12)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "可选择权限组列表"
        '
        'btnDelRight
        '
        Me.btnDelRight.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelRight.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnDelRight.Location = New System.Drawing.Point(263, 245)
        Me.btnDelRight.Name = "btnDelRight"
        Me.btnDelRight.Size = New System.Drawing.Size(75, 22)
        Me.btnDelRight.TabIndex = 4
        Me.btnDelRight.Text = "<<删除选择"
        Me.btnDelRight.UseVisualStyleBackColor = True
        '
        'btnSelRight
        '
        Me.btnSelRight.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelRight.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnSelRight.Location = New System.Drawing.Point(263, 167)
        Me.btnSelRight.Name = "btnSelRight"
        Me.btnSelRight.Size = New System.Drawing.Size(75, 22)
        Me.btnSelRight.TabIndex = 3
        Me.btnSelRight.Text = ">>添加选项"
        Me.btnSelRight.UseVisualStyleBackColor = True
        '
        'Dtv
        '
        Me.Dtv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Dtv.Font = New System.Drawing.Font("宋体", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Dtv.Location = New System.Drawing.Point(349, 35)
        Me.Dtv.Name = "Dtv"
        Me.Dtv.Size = New System.Drawing.Size(250, 405)
        Me.Dtv.TabIndex = 2
        '
        'Stv
        '
        Me.Stv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Stv.Font = New System.Drawing.Font("宋体", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Stv.Location = New System.Drawing.Point(3, 35)
        Me.Stv.Name = "Stv"
        Me.Stv.Size = New System.Drawing.Size(251, 405)
        Me.Stv.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.chkIsSuper)
        Me.GroupBox1.Controls.Add(Me.btnDel)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtRole)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.btnAdd)
        Me.GroupBox1.Controls.Add(Me.txtSeq)
        Me.GroupBox1.Controls.Add(Me.btnEdit)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 402)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(263, 109)
        Me.GroupBox1.TabIndex = 32
        Me.GroupBox1.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label6.Location = New System.Drawing.Point(72, 60)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(173, 12)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "(最高级别角色拥有完整权限组)"
        '
        'chkIsSuper
        '
        Me.chkIsSuper.AutoSize = True
        Me.chkIsSuper.Location = New System.Drawing.Point(55, 44)
        Me.chkIsSuper.Name = "chkIsSuper"
        Me.chkIsSuper.Size = New System.Drawing.Size(120, 16)
        Me.chkIsSuper.TabIndex = 15
        Me.chkIsSuper.Text = "作为最高级别角色"
        Me.chkIsSuper.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(93, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "角色名称:"
        '
        'txtRole
        '
        Me.txtRole.Location = New System.Drawing.Point(154, 17)
        Me.txtRole.Name = "txtRole"
        Me.txtRole.Size = New System.Drawing.Size(100, 21)
        Me.txtRole.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 12)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "顺序号:"
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnAdd.Location = New System.Drawing.Point(5, 79)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(79, 22)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "添加角色(&A)"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'txtSeq
        '
        Me.txtSeq.Location = New System.Drawing.Point(55, 17)
        Me.txtSeq.Name = "txtSeq"
        Me.txtSeq.Size = New System.Drawing.Size(29, 21)
        Me.txtSeq.TabIndex = 9
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnEdit.Location = New System.Drawing.Point(92, 79)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(79, 22)
        Me.btnEdit.TabIndex = 4
        Me.btnEdit.Text = "修改角色(E)"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.Location = New System.Drawing.Point(2, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 12)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "角色列表"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnClose.Location = New System.Drawing.Point(788, 477)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(77, 25)
        Me.btnClose.TabIndex = 35
        Me.btnClose.Text = "关闭(&C)"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'TV
        '
        Me.TV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TV.Location = New System.Drawing.Point(4, 25)
        Me.TV.Name = "TV"
        Me.TV.Size = New System.Drawing.Size(263, 371)
        Me.TV.TabIndex = 31
        '
        'lblRole
        '
        Me.lblRole.AutoSize = True
        Me.lblRole.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblRole.ForeColor = System.Drawing.Color.Black
        Me.lblRole.Location = New System.Drawing.Point(395, 9)
        Me.lblRole.Name = "lblRole"
        Me.lblRole.Size = New System.Drawing.Size(44, 12)
        Me.lblRole.TabIndex = 37
        Me.lblRole.Text = "未选择"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(276, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(119, 12)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = "当前处理的角色名称:"
        '
        'frmRoleRight
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(882, 523)
        Me.Controls.Add(Me.tabControl)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.TV)
        Me.Controls.Add(Me.lblRole)
        Me.Controls.Add(Me.Label7)
        Me.Name = "frmRoleRight"
        Me.Text = "角色权限管理"
        Me.r1.ResumeLayout(False)
        CType(Me.dgRole, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabControl.ResumeLayout(False)
        Me.r2.ResumeLayout(False)
        CType(Me.dgUser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.r3.ResumeLayout(False)
        Me.r3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents r1 As System.Windows.Forms.TabPage
    Friend WithEvents btnUnSel As System.Windows.Forms.Button
    Friend WithEvents btnSel As System.Windows.Forms.Button
    Friend WithEvents dgRole As System.Windows.Forms.DataGridView
    Friend WithEvents btnAddUser As System.Windows.Forms.Button
    Friend WithEvents tabControl As System.Windows.Forms.TabControl
    Friend WithEvents r2 As System.Windows.Forms.TabPage
    Friend WithEvents btnDelUser As System.Windows.Forms.Button
    Friend WithEvents dgUser As System.Windows.Forms.DataGridView
    Friend WithEvents r3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtRole As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents txtSeq As System.Windows.Forms.TextBox
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents TV As System.Windows.Forms.TreeView
    Friend WithEvents lblRole As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnEditUser As System.Windows.Forms.Button
    Friend WithEvents btnDelRight As System.Windows.Forms.Button
    Friend WithEvents btnSelRight As System.Windows.Forms.Button
    Friend WithEvents Dtv As System.Windows.Forms.TreeView
    Friend WithEvents Stv As System.Windows.Forms.TreeView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbldRoleRight As System.Windows.Forms.Label
    Friend WithEvents lblsRoleRight As System.Windows.Forms.Label
    Friend WithEvents chkIsSuper As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
