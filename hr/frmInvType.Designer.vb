<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInvType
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
        Me.GB = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtBonusPer = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtLimitPricePer = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtRetailBPer = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtRemk = New System.Windows.Forms.TextBox
        Me.txtRetailAPer = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtType = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtSeq = New System.Windows.Forms.TextBox
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.TV = New System.Windows.Forms.TreeView
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.rdInvType = New System.Windows.Forms.RadioButton
        Me.rdWebType = New System.Windows.Forms.RadioButton
        Me.GB.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnDel
        '
        Me.btnDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnDel.Location = New System.Drawing.Point(203, 364)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(75, 22)
        Me.btnDel.TabIndex = 13
        Me.btnDel.Text = "删除(D)"
        Me.btnDel.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnClose.Location = New System.Drawing.Point(574, 479)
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
        Me.lblType.Location = New System.Drawing.Point(561, 11)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(44, 12)
        Me.lblType.TabIndex = 31
        Me.lblType.Text = "未选择"
        '
        'GB
        '
        Me.GB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GB.Controls.Add(Me.Panel1)
        Me.GB.Controls.Add(Me.Label4)
        Me.GB.Controls.Add(Me.Label9)
        Me.GB.Controls.Add(Me.txtBonusPer)
        Me.GB.Controls.Add(Me.Label10)
        Me.GB.Controls.Add(Me.txtLimitPricePer)
        Me.GB.Controls.Add(Me.Label6)
        Me.GB.Controls.Add(Me.btnDel)
        Me.GB.Controls.Add(Me.txtRetailBPer)
        Me.GB.Controls.Add(Me.Label5)
        Me.GB.Controls.Add(Me.Label3)
        Me.GB.Controls.Add(Me.txtRemk)
        Me.GB.Controls.Add(Me.txtRetailAPer)
        Me.GB.Controls.Add(Me.Label1)
        Me.GB.Controls.Add(Me.txtType)
        Me.GB.Controls.Add(Me.Label2)
        Me.GB.Controls.Add(Me.txtSeq)
        Me.GB.Controls.Add(Me.btnEdit)
        Me.GB.Controls.Add(Me.btnAdd)
        Me.GB.Location = New System.Drawing.Point(433, 35)
        Me.GB.Name = "GB"
        Me.GB.Size = New System.Drawing.Size(293, 406)
        Me.GB.TabIndex = 28
        Me.GB.TabStop = False
        Me.GB.Text = "功能编辑"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel1.Location = New System.Drawing.Point(0, 203)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(290, 2)
        Me.Panel1.TabIndex = 235
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 188)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 12)
        Me.Label4.TabIndex = 234
        Me.Label4.Text = "售价比例设置"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(26, 310)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(47, 12)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "积分(%)"
        '
        'txtBonusPer
        '
        Me.txtBonusPer.Location = New System.Drawing.Point(88, 306)
        Me.txtBonusPer.Name = "txtBonusPer"
        Me.txtBonusPer.Size = New System.Drawing.Size(60, 21)
        Me.txtBonusPer.TabIndex = 9
        Me.txtBonusPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(26, 283)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 12)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "限售价(%)"
        '
        'txtLimitPricePer
        '
        Me.txtLimitPricePer.Location = New System.Drawing.Point(88, 279)
        Me.txtLimitPricePer.Name = "txtLimitPricePer"
        Me.txtLimitPricePer.Size = New System.Drawing.Size(60, 21)
        Me.txtLimitPricePer.TabIndex = 8
        Me.txtLimitPricePer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(26, 250)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 12)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "零售价(%)"
        '
        'txtRetailBPer
        '
        Me.txtRetailBPer.Location = New System.Drawing.Point(88, 246)
        Me.txtRetailBPer.Name = "txtRetailBPer"
        Me.txtRetailBPer.Size = New System.Drawing.Size(60, 21)
        Me.txtRetailBPer.TabIndex = 7
        Me.txtRetailBPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(26, 111)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 12)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "备注说明:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(26, 217)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "批发价(%)"
        '
        'txtRemk
        '
        Me.txtRemk.Location = New System.Drawing.Point(88, 106)
        Me.txtRemk.Multiline = True
        Me.txtRemk.Name = "txtRemk"
        Me.txtRemk.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemk.Size = New System.Drawing.Size(172, 60)
        Me.txtRemk.TabIndex = 10
        '
        'txtRetailAPer
        '
        Me.txtRetailAPer.Location = New System.Drawing.Point(88, 213)
        Me.txtRetailAPer.Name = "txtRetailAPer"
        Me.txtRetailAPer.Size = New System.Drawing.Size(60, 21)
        Me.txtRetailAPer.TabIndex = 6
        Me.txtRetailAPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(26, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "分类名称:"
        '
        'txtType
        '
        Me.txtType.Location = New System.Drawing.Point(88, 67)
        Me.txtType.Name = "txtType"
        Me.txtType.Size = New System.Drawing.Size(172, 21)
        Me.txtType.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(26, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "序号:"
        '
        'txtSeq
        '
        Me.txtSeq.Location = New System.Drawing.Point(88, 35)
        Me.txtSeq.Name = "txtSeq"
        Me.txtSeq.Size = New System.Drawing.Size(40, 21)
        Me.txtSeq.TabIndex = 2
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnEdit.Location = New System.Drawing.Point(110, 364)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 22)
        Me.btnEdit.TabIndex = 12
        Me.btnEdit.Text = "修改(E)"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnAdd.Location = New System.Drawing.Point(19, 364)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 22)
        Me.btnAdd.TabIndex = 11
        Me.btnAdd.Text = "添加(&A)"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'TV
        '
        Me.TV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TV.Font = New System.Drawing.Font("宋体", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TV.Location = New System.Drawing.Point(1, 36)
        Me.TV.Name = "TV"
        Me.TV.Size = New System.Drawing.Size(403, 439)
        Me.TV.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label8.Location = New System.Drawing.Point(435, 444)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(263, 12)
        Me.Label8.TabIndex = 32
        Me.Label8.Text = "提示:在主节点状态下添加内容可建立最顶层树。"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(435, 11)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(119, 12)
        Me.Label7.TabIndex = 30
        Me.Label7.Text = "当前编辑的分类名称:"
        '
        'rdInvType
        '
        Me.rdInvType.AutoSize = True
        Me.rdInvType.Checked = True
        Me.rdInvType.Location = New System.Drawing.Point(12, 12)
        Me.rdInvType.Name = "rdInvType"
        Me.rdInvType.Size = New System.Drawing.Size(155, 16)
        Me.rdInvType.TabIndex = 33
        Me.rdInvType.TabStop = True
        Me.rdInvType.Text = "基本分类(公司内部使用)"
        Me.rdInvType.UseVisualStyleBackColor = True
        '
        'rdWebType
        '
        Me.rdWebType.AutoSize = True
        Me.rdWebType.Location = New System.Drawing.Point(180, 12)
        Me.rdWebType.Name = "rdWebType"
        Me.rdWebType.Size = New System.Drawing.Size(155, 16)
        Me.rdWebType.TabIndex = 34
        Me.rdWebType.Text = "网店分类(网上商城使用)"
        Me.rdWebType.UseVisualStyleBackColor = True
        '
        'frmInvType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(734, 524)
        Me.Controls.Add(Me.rdWebType)
        Me.Controls.Add(Me.rdInvType)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.GB)
        Me.Controls.Add(Me.TV)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Name = "frmInvType"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "商品分类"
        Me.GB.ResumeLayout(False)
        Me.GB.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents GB As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtRemk As System.Windows.Forms.TextBox
    Friend WithEvents txtRetailAPer As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtType As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSeq As System.Windows.Forms.TextBox
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents TV As System.Windows.Forms.TreeView
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtBonusPer As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtLimitPricePer As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtRetailBPer As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rdInvType As System.Windows.Forms.RadioButton
    Friend WithEvents rdWebType As System.Windows.Forms.RadioButton
End Class
