<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInvTypeTransfer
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
        Me.txtdType = New System.Windows.Forms.ComboBox
        Me.txtsType = New System.Windows.Forms.ComboBox
        Me.tvPanel = New System.Windows.Forms.Panel
        Me.lblClose = New System.Windows.Forms.Label
        Me.lblOk = New System.Windows.Forms.Label
        Me.tv = New System.Windows.Forms.TreeView
        Me.Label11 = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.chkIsDel = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.tvPanel.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtdType
        '
        Me.txtdType.BackColor = System.Drawing.SystemColors.Window
        Me.txtdType.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtdType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtdType.Location = New System.Drawing.Point(98, 59)
        Me.txtdType.Name = "txtdType"
        Me.txtdType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtdType.Size = New System.Drawing.Size(204, 20)
        Me.txtdType.TabIndex = 315
        '
        'txtsType
        '
        Me.txtsType.BackColor = System.Drawing.SystemColors.Window
        Me.txtsType.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtsType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtsType.Location = New System.Drawing.Point(98, 17)
        Me.txtsType.Name = "txtsType"
        Me.txtsType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtsType.Size = New System.Drawing.Size(204, 20)
        Me.txtsType.TabIndex = 313
        '
        'tvPanel
        '
        Me.tvPanel.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.tvPanel.Controls.Add(Me.lblClose)
        Me.tvPanel.Controls.Add(Me.lblOk)
        Me.tvPanel.Controls.Add(Me.tv)
        Me.tvPanel.Location = New System.Drawing.Point(98, 35)
        Me.tvPanel.Name = "tvPanel"
        Me.tvPanel.Size = New System.Drawing.Size(61, 67)
        Me.tvPanel.TabIndex = 316
        Me.tvPanel.Visible = False
        '
        'lblClose
        '
        Me.lblClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblClose.AutoSize = True
        Me.lblClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblClose.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblClose.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblClose.Location = New System.Drawing.Point(24, 54)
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
        Me.lblOk.Location = New System.Drawing.Point(-17, 54)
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
        Me.tv.Location = New System.Drawing.Point(3, 3)
        Me.tv.Name = "tv"
        Me.tv.Size = New System.Drawing.Size(55, 48)
        Me.tv.TabIndex = 41
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 12)
        Me.Label11.TabIndex = 312
        Me.Label11.Text = "选择原分类:"
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.btnOK.Location = New System.Drawing.Point(84, 297)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(84, 22)
        Me.btnOK.TabIndex = 314
        Me.btnOK.Text = "迁移商品"
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 12)
        Me.Label1.TabIndex = 317
        Me.Label1.Text = "选择目标分类:"
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.btnClose.Location = New System.Drawing.Point(217, 297)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(60, 22)
        Me.btnClose.TabIndex = 318
        Me.btnClose.Text = "关闭(&C)"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'chkIsDel
        '
        Me.chkIsDel.AutoSize = True
        Me.chkIsDel.Location = New System.Drawing.Point(98, 108)
        Me.chkIsDel.Name = "chkIsDel"
        Me.chkIsDel.Size = New System.Drawing.Size(132, 16)
        Me.chkIsDel.TabIndex = 319
        Me.chkIsDel.Text = "迁移后将原分类删除"
        Me.chkIsDel.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 320
        Me.Label2.Text = "迁移规则:"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(33, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(273, 30)
        Me.Label3.TabIndex = 321
        Me.Label3.Text = "1.此过程将原分类里的所有商品的所属分类替换成目标分类。"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(33, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(273, 38)
        Me.Label4.TabIndex = 322
        Me.Label4.Text = "2.当原分类不是最后一层时，表示原分类及下层所有分类全部迁移到目标分类里。"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 144)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(322, 131)
        Me.GroupBox1.TabIndex = 323
        Me.GroupBox1.TabStop = False
        '
        'frmInvTypeTransfer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(362, 382)
        Me.Controls.Add(Me.tvPanel)
        Me.Controls.Add(Me.chkIsDel)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtdType)
        Me.Controls.Add(Me.txtsType)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInvTypeTransfer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "迁移商品所属分类"
        Me.tvPanel.ResumeLayout(False)
        Me.tvPanel.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents txtdType As System.Windows.Forms.ComboBox
    Public WithEvents txtsType As System.Windows.Forms.ComboBox
    Friend WithEvents tvPanel As System.Windows.Forms.Panel
    Friend WithEvents lblClose As System.Windows.Forms.Label
    Friend WithEvents lblOk As System.Windows.Forms.Label
    Friend WithEvents tv As System.Windows.Forms.TreeView
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents chkIsDel As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
