<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCashBankAdd
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtBankType = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtBankName = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtFullName = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtBillNo = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtCreateDate = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtBaseAmount = New System.Windows.Forms.TextBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 24)
        Me.Label1.Text = "账号类别:"
        Me.txtBankType.Location = New System.Drawing.Point(90, 20)
        Me.txtBankType.Size = New System.Drawing.Size(150, 20)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(270, 24)
        Me.Label2.Text = "账号名称:"
        Me.txtBankName.Location = New System.Drawing.Point(340, 20)
        Me.txtBankName.Size = New System.Drawing.Size(150, 21)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 54)
        Me.Label3.Text = "全称:"
        Me.txtFullName.Location = New System.Drawing.Point(90, 50)
        Me.txtFullName.Size = New System.Drawing.Size(400, 21)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 84)
        Me.Label4.Text = "银行账号:"
        Me.txtBillNo.Location = New System.Drawing.Point(90, 80)
        Me.txtBillNo.Size = New System.Drawing.Size(150, 21)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(270, 84)
        Me.Label5.Text = "开户日期:"
        Me.txtCreateDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtCreateDate.CustomFormat = "yyyy-MM-dd"
        Me.txtCreateDate.Location = New System.Drawing.Point(340, 80)
        Me.txtCreateDate.Size = New System.Drawing.Size(150, 20)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 114)
        Me.Label6.Text = "开户金额:"
        Me.txtBaseAmount.Location = New System.Drawing.Point(90, 110)
        Me.txtBaseAmount.Size = New System.Drawing.Size(150, 21)
        Me.btnSave.Location = New System.Drawing.Point(300, 145)
        Me.btnSave.Size = New System.Drawing.Size(80, 26)
        Me.btnSave.Text = "保存(&S)"
        Me.btnClose.Location = New System.Drawing.Point(395, 145)
        Me.btnClose.Size = New System.Drawing.Size(80, 26)
        Me.btnClose.Text = "关闭(&C)"
        Me.AcceptButton = Me.btnSave
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(510, 185)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.txtBankType, Me.Label2, Me.txtBankName, Me.Label3, Me.txtFullName, Me.Label4, Me.txtBillNo, _
            Me.Label5, Me.txtCreateDate, Me.Label6, Me.txtBaseAmount, Me.btnSave, Me.btnClose})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCashBankAdd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "添加现金银行"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtBankType As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtBankName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFullName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtBillNo As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCreateDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtBaseAmount As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
