<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBasicSalaryEdit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBasicSalaryEdit))
        Me.btnClose = New System.Windows.Forms.Button
        Me.lblGuideMsg = New System.Windows.Forms.Label
        Me.plNormal = New System.Windows.Forms.Panel
        Me.rdSample = New System.Windows.Forms.RadioButton
        Me.rdNormal = New System.Windows.Forms.RadioButton
        Me.btnFind = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtMonth = New System.Windows.Forms.ComboBox
        Me.txtYear = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtFind = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtDept = New System.Windows.Forms.ComboBox
        Me.lblTotEmpRec = New System.Windows.Forms.Label
        Me.tvPanel = New System.Windows.Forms.Panel
        Me.lblClose = New System.Windows.Forms.Label
        Me.lblOk = New System.Windows.Forms.Label
        Me.tv = New System.Windows.Forms.TreeView
        Me.GV = New System.Windows.Forms.DataGridView
        Me.picProgress = New System.Windows.Forms.PictureBox
        Me.lblApprove = New System.Windows.Forms.Label
        Me.chkIsUpdateEmployee = New System.Windows.Forms.CheckBox()
        Me.plNormal.SuspendLayout()
        Me.tvPanel.SuspendLayout()
        CType(Me.GV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(630, 1)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(59, 26)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "关闭(&C)"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblGuideMsg
        '
        Me.lblGuideMsg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblGuideMsg.AutoSize = True
        Me.lblGuideMsg.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblGuideMsg.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblGuideMsg.Location = New System.Drawing.Point(264, 534)
        Me.lblGuideMsg.Name = "lblGuideMsg"
        Me.lblGuideMsg.Size = New System.Drawing.Size(29, 12)
        Me.lblGuideMsg.TabIndex = 181
        Me.lblGuideMsg.Text = "未知"
        Me.lblGuideMsg.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'plNormal
        '
        Me.plNormal.Controls.Add(Me.rdSample)
        Me.plNormal.Controls.Add(Me.rdNormal)
        Me.plNormal.Location = New System.Drawing.Point(689, 1)
        Me.plNormal.Name = "plNormal"
        Me.plNormal.Size = New System.Drawing.Size(104, 26)
        Me.plNormal.TabIndex = 183
        '
        'rdSample
        '
        Me.rdSample.AutoSize = True
        Me.rdSample.Location = New System.Drawing.Point(55, 9)
        Me.rdSample.Name = "rdSample"
        Me.rdSample.Size = New System.Drawing.Size(47, 16)
        Me.rdSample.TabIndex = 13
        Me.rdSample.TabStop = True
        Me.rdSample.Text = "样版"
        Me.rdSample.UseVisualStyleBackColor = True
        '
        'rdNormal
        '
        Me.rdNormal.AutoSize = True
        Me.rdNormal.Location = New System.Drawing.Point(6, 9)
        Me.rdNormal.Name = "rdNormal"
        Me.rdNormal.Size = New System.Drawing.Size(47, 16)
        Me.rdNormal.TabIndex = 12
        Me.rdNormal.TabStop = True
        Me.rdNormal.Text = "正常"
        Me.rdNormal.UseVisualStyleBackColor = True
        '
        'btnFind
        '
        Me.btnFind.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnFind.Location = New System.Drawing.Point(551, 3)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(57, 23)
        Me.btnFind.TabIndex = 179
        Me.btnFind.Text = "查找(&F)"
        Me.btnFind.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(199, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 12)
        Me.Label5.TabIndex = 173
        Me.Label5.Text = "月"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(131, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 12)
        Me.Label4.TabIndex = 171
        Me.Label4.Text = "年"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 169
        Me.Label3.Text = "当前处理:"
        '
        'txtMonth
        '
        Me.txtMonth.FormattingEnabled = True
        Me.txtMonth.Location = New System.Drawing.Point(149, 5)
        Me.txtMonth.Name = "txtMonth"
        Me.txtMonth.Size = New System.Drawing.Size(50, 20)
        Me.txtMonth.TabIndex = 172
        '
        'txtYear
        '
        Me.txtYear.FormattingEnabled = True
        Me.txtYear.Location = New System.Drawing.Point(64, 5)
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Size = New System.Drawing.Size(67, 20)
        Me.txtYear.TabIndex = 170
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(426, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 12)
        Me.Label2.TabIndex = 177
        Me.Label2.Text = "关键字:"
        '
        'txtFind
        '
        Me.txtFind.Location = New System.Drawing.Point(474, 5)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(71, 21)
        Me.txtFind.TabIndex = 178
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(224, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 174
        Me.Label1.Text = "部门名称:"
        '
        'txtDept
        '
        Me.txtDept.FormattingEnabled = True
        Me.txtDept.Location = New System.Drawing.Point(283, 5)
        Me.txtDept.Name = "txtDept"
        Me.txtDept.Size = New System.Drawing.Size(128, 20)
        Me.txtDept.TabIndex = 175
        '
        'lblTotEmpRec
        '
        Me.lblTotEmpRec.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotEmpRec.AutoSize = True
        Me.lblTotEmpRec.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblTotEmpRec.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblTotEmpRec.Location = New System.Drawing.Point(10, 534)
        Me.lblTotEmpRec.Name = "lblTotEmpRec"
        Me.lblTotEmpRec.Size = New System.Drawing.Size(29, 12)
        Me.lblTotEmpRec.TabIndex = 180
        Me.lblTotEmpRec.Text = "未知"
        Me.lblTotEmpRec.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tvPanel
        '
        Me.tvPanel.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.tvPanel.Controls.Add(Me.lblClose)
        Me.tvPanel.Controls.Add(Me.lblOk)
        Me.tvPanel.Controls.Add(Me.tv)
        Me.tvPanel.Location = New System.Drawing.Point(285, 25)
        Me.tvPanel.Name = "tvPanel"
        Me.tvPanel.Size = New System.Drawing.Size(53, 67)
        Me.tvPanel.TabIndex = 182
        Me.tvPanel.Visible = False
        '
        'lblClose
        '
        Me.lblClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblClose.AutoSize = True
        Me.lblClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblClose.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblClose.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblClose.Location = New System.Drawing.Point(12, 52)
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
        Me.lblOk.Location = New System.Drawing.Point(-29, 52)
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
        Me.tv.Size = New System.Drawing.Size(47, 48)
        Me.tv.TabIndex = 41
        '
        'GV
        '
        Me.GV.AllowUserToAddRows = False
        Me.GV.AllowUserToOrderColumns = True
        Me.GV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GV.Location = New System.Drawing.Point(4, 31)
        Me.GV.Name = "GV"
        Me.GV.RowTemplate.Height = 23
        Me.GV.Size = New System.Drawing.Size(824, 486)
        Me.GV.TabIndex = 184
        '
        'picProgress
        '
        Me.picProgress.Image = CType(resources.GetObject("picProgress.Image"), System.Drawing.Image)
        Me.picProgress.Location = New System.Drawing.Point(484, 270)
        Me.picProgress.Name = "picProgress"
        Me.picProgress.Size = New System.Drawing.Size(32, 32)
        Me.picProgress.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picProgress.TabIndex = 185
        Me.picProgress.TabStop = False
        Me.picProgress.Visible = False
        '
        'lblApprove
        '
        Me.lblApprove.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblApprove.AutoSize = True
        Me.lblApprove.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblApprove.ForeColor = System.Drawing.Color.Red
        Me.lblApprove.Location = New System.Drawing.Point(426, 534)
        Me.lblApprove.Name = "lblApprove"
        Me.lblApprove.Size = New System.Drawing.Size(29, 12)
        Me.lblApprove.TabIndex = 186
        Me.lblApprove.Text = "未知"
        Me.lblApprove.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkIsUpdateEmployee
        '
        Me.chkIsUpdateEmployee.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkIsUpdateEmployee.AutoSize = True
        Me.chkIsUpdateEmployee.Checked = True
        Me.chkIsUpdateEmployee.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsUpdateEmployee.Location = New System.Drawing.Point(676, 523)
        Me.chkIsUpdateEmployee.Name = "chkIsUpdateEmployee"
        Me.chkIsUpdateEmployee.Size = New System.Drawing.Size(144, 16)
        Me.chkIsUpdateEmployee.TabIndex = 187
        Me.chkIsUpdateEmployee.Text = "同步更新员工档案内容"
        Me.chkIsUpdateEmployee.UseVisualStyleBackColor = True
        '
        'frmBasicSalaryEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(832, 555)
        Me.Controls.Add(Me.chkIsUpdateEmployee)
        Me.Controls.Add(Me.lblApprove)
        Me.Controls.Add(Me.picProgress)
        Me.Controls.Add(Me.lblGuideMsg)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.plNormal)
        Me.Controls.Add(Me.btnFind)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtMonth)
        Me.Controls.Add(Me.txtYear)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtFind)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDept)
        Me.Controls.Add(Me.lblTotEmpRec)
        Me.Controls.Add(Me.tvPanel)
        Me.Controls.Add(Me.GV)
        Me.Name = "frmBasicSalaryEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "员工基本工资管理"
        Me.plNormal.ResumeLayout(False)
        Me.plNormal.PerformLayout()
        Me.tvPanel.ResumeLayout(False)
        Me.tvPanel.PerformLayout()
        CType(Me.GV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picProgress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents picProgress As System.Windows.Forms.PictureBox
    Friend WithEvents lblGuideMsg As System.Windows.Forms.Label
    Friend WithEvents plNormal As System.Windows.Forms.Panel
    Friend WithEvents rdSample As System.Windows.Forms.RadioButton
    Friend WithEvents rdNormal As System.Windows.Forms.RadioButton
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtMonth As System.Windows.Forms.ComboBox
    Friend WithEvents txtYear As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFind As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDept As System.Windows.Forms.ComboBox
    Friend WithEvents lblTotEmpRec As System.Windows.Forms.Label
    Friend WithEvents tvPanel As System.Windows.Forms.Panel
    Friend WithEvents lblClose As System.Windows.Forms.Label
    Friend WithEvents lblOk As System.Windows.Forms.Label
    Friend WithEvents tv As System.Windows.Forms.TreeView
    Friend WithEvents GV As System.Windows.Forms.DataGridView
    Friend WithEvents lblApprove As System.Windows.Forms.Label
    Friend WithEvents chkIsUpdateEmployee As System.Windows.Forms.CheckBox
End Class
