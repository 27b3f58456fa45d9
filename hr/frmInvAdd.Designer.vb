<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInvAdd
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtItemNo = New System.Windows.Forms.TextBox
        Me.lblDescn = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtUnit = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtPrice = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtLastPrice = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtNowPrice = New System.Windows.Forms.TextBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 24)
        Me.Label1.Text = "商品编号:"
        Me.txtItemNo.Location = New System.Drawing.Point(90, 20)
        Me.txtItemNo.Size = New System.Drawing.Size(100, 21)
        Me.lblDescn.Location = New System.Drawing.Point(200, 24)
        Me.lblDescn.Size = New System.Drawing.Size(200, 21)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 59)
        Me.Label2.Text = "单位:"
        Me.txtUnit.Location = New System.Drawing.Point(90, 55)
        Me.txtUnit.Size = New System.Drawing.Size(100, 20)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 94)
        Me.Label3.Text = "成本价:"
        Me.txtPrice.Location = New System.Drawing.Point(90, 90)
        Me.txtPrice.Size = New System.Drawing.Size(100, 21)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 129)
        Me.Label4.Text = "批发价:"
        Me.txtLastPrice.Location = New System.Drawing.Point(90, 125)
        Me.txtLastPrice.Size = New System.Drawing.Size(100, 21)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 164)
        Me.Label5.Text = "最新进货价:"
        Me.txtNowPrice.Location = New System.Drawing.Point(100, 160)
        Me.txtNowPrice.Size = New System.Drawing.Size(100, 21)
        Me.btnSave.Location = New System.Drawing.Point(220, 200)
        Me.btnSave.Size = New System.Drawing.Size(80, 26)
        Me.btnSave.Text = "保存(&S)"
        Me.btnClose.Location = New System.Drawing.Point(315, 200)
        Me.btnClose.Size = New System.Drawing.Size(80, 26)
        Me.btnClose.Text = "关闭(&C)"
        Me.AcceptButton = Me.btnSave
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(420, 245)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.txtItemNo, Me.lblDescn, Me.Label2, Me.txtUnit, Me.Label3, Me.txtPrice, Me.Label4, _
            Me.txtLastPrice, Me.Label5, Me.txtNowPrice, Me.btnSave, Me.btnClose})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInvAdd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "批量调价"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtItemNo As System.Windows.Forms.TextBox
    Friend WithEvents lblDescn As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtUnit As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPrice As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtLastPrice As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtNowPrice As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
