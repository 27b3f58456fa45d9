<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClientPay
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblClient = New System.Windows.Forms.Label
        Me.GV = New System.Windows.Forms.DataGridView
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtAmount = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtAccDate = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtPayMode = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtFormNo = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtRemk = New System.Windows.Forms.TextBox
        Me.btnSummary = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        CType(Me.GV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.lblClient.Location = New System.Drawing.Point(20, 15)
        Me.lblClient.Size = New System.Drawing.Size(470, 21)
        Me.GV.AllowUserToAddRows = False
        Me.GV.AllowUserToDeleteRows = False
        Me.GV.RowHeadersWidth = 22
        Me.GV.Location = New System.Drawing.Point(20, 40)
        Me.GV.Size = New System.Drawing.Size(470, 200)
        Me.GV.ReadOnly = True
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 259)
        Me.Label1.Text = "本次付款:"
        Me.txtAmount.Location = New System.Drawing.Point(90, 255)
        Me.txtAmount.Size = New System.Drawing.Size(150, 21)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(270, 259)
        Me.Label2.Text = "付款日期:"
        Me.txtAccDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtAccDate.CustomFormat = "yyyy-MM-dd"
        Me.txtAccDate.Location = New System.Drawing.Point(340, 255)
        Me.txtAccDate.Size = New System.Drawing.Size(150, 20)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 289)
        Me.Label3.Text = "结算方式:"
        Me.txtPayMode.Location = New System.Drawing.Point(90, 285)
        Me.txtPayMode.Size = New System.Drawing.Size(150, 20)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(270, 289)
        Me.Label4.Text = "凭证单号:"
        Me.txtFormNo.Location = New System.Drawing.Point(340, 285)
        Me.txtFormNo.Size = New System.Drawing.Size(150, 21)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 319)
        Me.Label5.Text = "摘要:"
        Me.txtRemk.Location = New System.Drawing.Point(90, 315)
        Me.txtRemk.Size = New System.Drawing.Size(300, 21)
        Me.btnSummary.Location = New System.Drawing.Point(410, 312)
        Me.btnSummary.Size = New System.Drawing.Size(80, 26)
        Me.btnSummary.Text = "选择摘要"
        Me.btnSave.Location = New System.Drawing.Point(300, 355)
        Me.btnSave.Size = New System.Drawing.Size(80, 26)
        Me.btnSave.Text = "保存(&S)"
        Me.btnClose.Location = New System.Drawing.Point(395, 355)
        Me.btnClose.Size = New System.Drawing.Size(80, 26)
        Me.btnClose.Text = "关闭(&C)"
        Me.AcceptButton = Me.btnSave
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(510, 395)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblClient, Me.GV, Me.Label1, Me.txtAmount, Me.Label2, Me.txtAccDate, Me.Label3, Me.txtPayMode, _
            Me.Label4, Me.txtFormNo, Me.Label5, Me.txtRemk, Me.btnSummary, Me.btnSave, Me.btnClose})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmClientPay"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "付款处理"
        CType(Me.GV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents lblClient As System.Windows.Forms.Label
    Friend WithEvents GV As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtAccDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPayMode As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtFormNo As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtRemk As System.Windows.Forms.TextBox
    Friend WithEvents btnSummary As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
