<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCompactSampleEdit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCompactSampleEdit))
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.bntImport = New System.Windows.Forms.Button
        Me.txtTestDate = New System.Windows.Forms.MaskedTextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.edit1 = New AxDHTMLEDLib.AxDHTMLEdit
        CType(Me.edit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(765, 475)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(60, 22)
        Me.btnClose.TabIndex = 151
        Me.btnClose.Text = "取消(&C)"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(646, 475)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(60, 22)
        Me.btnSave.TabIndex = 150
        Me.btnSave.Text = "保存(S)"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'bntImport
        '
        Me.bntImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bntImport.Location = New System.Drawing.Point(2, 475)
        Me.bntImport.Name = "bntImport"
        Me.bntImport.Size = New System.Drawing.Size(107, 22)
        Me.bntImport.TabIndex = 152
        Me.bntImport.Text = "导入合同样本"
        Me.bntImport.UseVisualStyleBackColor = True
        '
        'txtTestDate
        '
        Me.txtTestDate.Location = New System.Drawing.Point(7, 438)
        Me.txtTestDate.Mask = "0000-00-00"
        Me.txtTestDate.Name = "txtTestDate"
        Me.txtTestDate.Size = New System.Drawing.Size(132, 21)
        Me.txtTestDate.TabIndex = 154
        Me.txtTestDate.ValidatingType = GetType(Date)
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(145, 438)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(62, 24)
        Me.Button1.TabIndex = 155
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'edit1
        '
        Me.edit1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edit1.Enabled = True
        Me.edit1.Location = New System.Drawing.Point(2, 12)
        Me.edit1.Name = "edit1"
        Me.edit1.OcxState = CType(resources.GetObject("edit1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.edit1.Size = New System.Drawing.Size(839, 420)
        Me.edit1.TabIndex = 156
        '
        'frmCompactSampleEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(841, 519)
        Me.Controls.Add(Me.edit1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtTestDate)
        Me.Controls.Add(Me.bntImport)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Name = "frmCompactSampleEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "合同样本管理"
        CType(Me.edit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents bntImport As System.Windows.Forms.Button
    Friend WithEvents txtTestDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents edit1 As AxDHTMLEDLib.AxDHTMLEdit
End Class
