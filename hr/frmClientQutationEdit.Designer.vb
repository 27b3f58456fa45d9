<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClientQutationEdit
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCode = New System.Windows.Forms.TextBox
        Me.lblShortName = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtItemNo = New System.Windows.Forms.TextBox
        Me.lblDescn = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtUnit = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtPrice = New System.Windows.Forms.TextBox
        Me.btnSelectClient = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 24)
        Me.Label1.Text = "客户:"
        Me.txtCode.Location = New System.Drawing.Point(90, 20)
        Me.txtCode.Size = New System.Drawing.Size(100, 21)
        Me.txtCode.ReadOnly = True
        Me.lblShortName.Location = New System.Drawing.Point(200, 24)
        Me.lblShortName.Size = New System.Drawing.Size(115, 21)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 59)
        Me.Label2.Text = "商品编号:"
        Me.txtItemNo.Location = New System.Drawing.Point(90, 55)
        Me.txtItemNo.Size = New System.Drawing.Size(100, 21)
        Me.lblDescn.Location = New System.Drawing.Point(200, 59)
        Me.lblDescn.Size = New System.Drawing.Size(200, 21)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 94)
        Me.Label3.Text = "单位:"
        Me.txtUnit.Location = New System.Drawing.Point(90, 90)
        Me.txtUnit.Size = New System.Drawing.Size(100, 20)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 129)
        Me.Label4.Text = "报价:"
        Me.txtPrice.Location = New System.Drawing.Point(90, 125)
        Me.txtPrice.Size = New System.Drawing.Size(100, 21)
        Me.btnSelectClient.Location = New System.Drawing.Point(320, 18)
        Me.btnSelectClient.Size = New System.Drawing.Size(80, 26)
        Me.btnSelectClient.Text = "选择客户"
        Me.btnSave.Location = New System.Drawing.Point(220, 165)
        Me.btnSave.Size = New System.Drawing.Size(80, 26)
        Me.btnSave.Text = "保存(&S)"
        Me.btnClose.Location = New System.Drawing.Point(315, 165)
        Me.btnClose.Size = New System.Drawing.Size(80, 26)
        Me.btnClose.Text = "关闭(&C)"
        Me.AcceptButton = Me.btnSave
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(420, 210)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.txtCode, Me.lblShortName, Me.Label2, Me.txtItemNo, Me.lblDescn, Me.Label3, Me.txtUnit, _
            Me.Label4, Me.txtPrice, Me.btnSelectClient, Me.btnSave, Me.btnClose})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmClientQutationEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "添加报价"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents lblShortName As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtItemNo As System.Windows.Forms.TextBox
    Friend WithEvents lblDescn As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtUnit As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPrice As System.Windows.Forms.TextBox
    Friend WithEvents btnSelectClient As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
