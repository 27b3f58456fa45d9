<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBankInOutAdd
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
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtsBank = New System.Windows.Forms.ComboBox()
        Me.txtChargeUser = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTicketNo = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtRemk = New System.Windows.Forms.TextBox()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.txtAccDate = New System.Windows.Forms.DateTimePicker()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.txtFormNo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtdBank = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(208, 150)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(17, 12)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "元"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(32, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(59, 12)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "转出账号:"
        '
        'txtsBank
        '
        Me.txtsBank.BackColor = System.Drawing.SystemColors.Window
        Me.txtsBank.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtsBank.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtsBank.Location = New System.Drawing.Point(100, 65)
        Me.txtsBank.Name = "txtsBank"
        Me.txtsBank.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtsBank.Size = New System.Drawing.Size(152, 20)
        Me.txtsBank.TabIndex = 3
        '
        'txtChargeUser
        '
        Me.txtChargeUser.AcceptsReturn = True
        Me.txtChargeUser.BackColor = System.Drawing.SystemColors.Window
        Me.txtChargeUser.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtChargeUser.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtChargeUser.Location = New System.Drawing.Point(103, 281)
        Me.txtChargeUser.MaxLength = 0
        Me.txtChargeUser.Name = "txtChargeUser"
        Me.txtChargeUser.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtChargeUser.Size = New System.Drawing.Size(153, 21)
        Me.txtChargeUser.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(35, 284)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(47, 12)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "经办人:"
        '
        'txtTicketNo
        '
        Me.txtTicketNo.AcceptsReturn = True
        Me.txtTicketNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtTicketNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTicketNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtTicketNo.Location = New System.Drawing.Point(100, 231)
        Me.txtTicketNo.MaxLength = 0
        Me.txtTicketNo.Name = "txtTicketNo"
        Me.txtTicketNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTicketNo.Size = New System.Drawing.Size(153, 21)
        Me.txtTicketNo.TabIndex = 12
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(32, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "单据编号:"
        '
        'txtRemk
        '
        Me.txtRemk.AcceptsReturn = True
        Me.txtRemk.BackColor = System.Drawing.SystemColors.Window
        Me.txtRemk.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRemk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtRemk.Location = New System.Drawing.Point(100, 330)
        Me.txtRemk.MaxLength = 0
        Me.txtRemk.Name = "txtRemk"
        Me.txtRemk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRemk.Size = New System.Drawing.Size(265, 21)
        Me.txtRemk.TabIndex = 16
        '
        'txtAmount
        '
        Me.txtAmount.AcceptsReturn = True
        Me.txtAmount.BackColor = System.Drawing.SystemColors.Window
        Me.txtAmount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAmount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtAmount.Location = New System.Drawing.Point(100, 139)
        Me.txtAmount.MaxLength = 0
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAmount.Size = New System.Drawing.Size(100, 21)
        Me.txtAmount.TabIndex = 7
        Me.txtAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAccDate
        '
        Me.txtAccDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtAccDate.Location = New System.Drawing.Point(100, 185)
        Me.txtAccDate.Name = "txtAccDate"
        Me.txtAccDate.Size = New System.Drawing.Size(99, 21)
        Me.txtAccDate.TabIndex = 10
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(35, 333)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(35, 12)
        Me.Label12.TabIndex = 15
        Me.Label12.Text = "备注:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(32, 148)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(59, 12)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "支出金额:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(35, 189)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(59, 12)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "发生日期:"
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.btnSave.Location = New System.Drawing.Point(56, 392)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(93, 22)
        Me.btnSave.TabIndex = 17
        Me.btnSave.Text = "保存记录(&S)"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(210, 392)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(69, 22)
        Me.btnClose.TabIndex = 18
        Me.btnClose.Text = "关闭(&C)"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'txtFormNo
        '
        Me.txtFormNo.AcceptsReturn = True
        Me.txtFormNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtFormNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFormNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtFormNo.Location = New System.Drawing.Point(100, 21)
        Me.txtFormNo.MaxLength = 0
        Me.txtFormNo.Name = "txtFormNo"
        Me.txtFormNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFormNo.Size = New System.Drawing.Size(153, 21)
        Me.txtFormNo.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(35, 231)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(35, 12)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "票号:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(32, 107)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "转入账号:"
        '
        'txtdBank
        '
        Me.txtdBank.BackColor = System.Drawing.SystemColors.Window
        Me.txtdBank.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtdBank.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtdBank.Location = New System.Drawing.Point(100, 104)
        Me.txtdBank.Name = "txtdBank"
        Me.txtdBank.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtdBank.Size = New System.Drawing.Size(152, 20)
        Me.txtdBank.TabIndex = 5
        '
        'frmBankInOutAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(392, 448)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtdBank)
        Me.Controls.Add(Me.txtFormNo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtsBank)
        Me.Controls.Add(Me.txtChargeUser)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtTicketNo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtRemk)
        Me.Controls.Add(Me.txtAmount)
        Me.Controls.Add(Me.txtAccDate)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "frmBankInOutAdd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "银行存取款登记"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents txtsBank As System.Windows.Forms.ComboBox
    Public WithEvents txtChargeUser As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents txtTicketNo As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents txtRemk As System.Windows.Forms.TextBox
    Public WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtAccDate As System.Windows.Forms.DateTimePicker
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Public WithEvents txtFormNo As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents txtdBank As System.Windows.Forms.ComboBox
End Class
