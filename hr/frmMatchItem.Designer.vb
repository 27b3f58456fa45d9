<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMatchItem
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtItemNo = New System.Windows.Forms.TextBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.lblDescn = New System.Windows.Forms.Label
        Me.lblNorm = New System.Windows.Forms.Label
        Me.btnFind = New System.Windows.Forms.Button
        Me.rdSameItem = New System.Windows.Forms.RadioButton
        Me.rdMatchItem = New System.Windows.Forms.RadioButton
        Me.chkIsClear = New System.Windows.Forms.CheckBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lst = New System.Windows.Forms.ListBox
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(41, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "配对的商品编号:"
        '
        'txtItemNo
        '
        Me.txtItemNo.Location = New System.Drawing.Point(142, 18)
        Me.txtItemNo.Name = "txtItemNo"
        Me.txtItemNo.Size = New System.Drawing.Size(189, 21)
        Me.txtItemNo.TabIndex = 1
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.btnSave.Location = New System.Drawing.Point(123, 177)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(60, 22)
        Me.btnSave.TabIndex = 42
        Me.btnSave.Text = "保存(&S)"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(244, 177)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(60, 22)
        Me.btnClose.TabIndex = 43
        Me.btnClose.Text = "关闭(&C)"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'lblDescn
        '
        Me.lblDescn.AutoSize = True
        Me.lblDescn.Location = New System.Drawing.Point(140, 49)
        Me.lblDescn.Name = "lblDescn"
        Me.lblDescn.Size = New System.Drawing.Size(53, 12)
        Me.lblDescn.TabIndex = 44
        Me.lblDescn.Text = "商品名称"
        '
        'lblNorm
        '
        Me.lblNorm.AutoSize = True
        Me.lblNorm.Location = New System.Drawing.Point(140, 77)
        Me.lblNorm.Name = "lblNorm"
        Me.lblNorm.Size = New System.Drawing.Size(29, 12)
        Me.lblNorm.TabIndex = 45
        Me.lblNorm.Text = "规格"
        '
        'btnFind
        '
        Me.btnFind.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.btnFind.Location = New System.Drawing.Point(337, 18)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(60, 22)
        Me.btnFind.TabIndex = 46
        Me.btnFind.Text = "查找(&F)"
        Me.btnFind.UseVisualStyleBackColor = False
        '
        'rdSameItem
        '
        Me.rdSameItem.AutoSize = True
        Me.rdSameItem.Location = New System.Drawing.Point(123, 109)
        Me.rdSameItem.Name = "rdSameItem"
        Me.rdSameItem.Size = New System.Drawing.Size(107, 16)
        Me.rdSameItem.TabIndex = 47
        Me.rdSameItem.TabStop = True
        Me.rdSameItem.Text = "配对同类型商品"
        Me.rdSameItem.UseVisualStyleBackColor = True
        '
        'rdMatchItem
        '
        Me.rdMatchItem.AutoSize = True
        Me.rdMatchItem.Location = New System.Drawing.Point(256, 109)
        Me.rdMatchItem.Name = "rdMatchItem"
        Me.rdMatchItem.Size = New System.Drawing.Size(95, 16)
        Me.rdMatchItem.TabIndex = 48
        Me.rdMatchItem.TabStop = True
        Me.rdMatchItem.Text = "配对相关商品"
        Me.rdMatchItem.UseVisualStyleBackColor = True
        '
        'chkIsClear
        '
        Me.chkIsClear.AutoSize = True
        Me.chkIsClear.Location = New System.Drawing.Point(123, 146)
        Me.chkIsClear.Name = "chkIsClear"
        Me.chkIsClear.Size = New System.Drawing.Size(228, 16)
        Me.chkIsClear.TabIndex = 49
        Me.chkIsClear.Text = "配对前清空此商品的原配对的所有信息"
        Me.chkIsClear.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel1.Location = New System.Drawing.Point(0, 98)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(470, 2)
        Me.Panel1.TabIndex = 235
        '
        'lst
        '
        Me.lst.FormattingEnabled = True
        Me.lst.ItemHeight = 12
        Me.lst.Location = New System.Drawing.Point(393, 60)
        Me.lst.Name = "lst"
        Me.lst.Size = New System.Drawing.Size(52, 40)
        Me.lst.TabIndex = 236
        Me.lst.Visible = False
        '
        'frmMatchItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(467, 218)
        Me.Controls.Add(Me.lst)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.chkIsClear)
        Me.Controls.Add(Me.rdMatchItem)
        Me.Controls.Add(Me.rdSameItem)
        Me.Controls.Add(Me.btnFind)
        Me.Controls.Add(Me.lblNorm)
        Me.Controls.Add(Me.lblDescn)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.txtItemNo)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMatchItem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "编辑商品配对"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtItemNo As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblDescn As System.Windows.Forms.Label
    Friend WithEvents lblNorm As System.Windows.Forms.Label
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents rdSameItem As System.Windows.Forms.RadioButton
    Friend WithEvents rdMatchItem As System.Windows.Forms.RadioButton
    Friend WithEvents chkIsClear As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lst As System.Windows.Forms.ListBox
End Class
