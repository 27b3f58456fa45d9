<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTrainAdd
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtDescn = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtStartDate = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtEndDate = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtOrgain = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtTrainUser = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtResult = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtPermit = New System.Windows.Forms.TextBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 24)
        Me.Label1.Text = "培训内容:"
        Me.txtDescn.Location = New System.Drawing.Point(90, 20)
        Me.txtDescn.Size = New System.Drawing.Size(400, 21)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 54)
        Me.Label2.Text = "起始日期:"
        Me.txtStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtStartDate.CustomFormat = "yyyy-MM-dd"
        Me.txtStartDate.Location = New System.Drawing.Point(90, 50)
        Me.txtStartDate.Size = New System.Drawing.Size(150, 20)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(270, 54)
        Me.Label3.Text = "结束日期:"
        Me.txtEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtEndDate.CustomFormat = "yyyy-MM-dd"
        Me.txtEndDate.Location = New System.Drawing.Point(340, 50)
        Me.txtEndDate.Size = New System.Drawing.Size(150, 20)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 84)
        Me.Label4.Text = "培训机构:"
        Me.txtOrgain.Location = New System.Drawing.Point(90, 80)
        Me.txtOrgain.Size = New System.Drawing.Size(150, 21)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(270, 84)
        Me.Label5.Text = "培训人员:"
        Me.txtTrainUser.Location = New System.Drawing.Point(340, 80)
        Me.txtTrainUser.Size = New System.Drawing.Size(150, 21)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 114)
        Me.Label6.Text = "培训结果:"
        Me.txtResult.Location = New System.Drawing.Point(90, 110)
        Me.txtResult.Size = New System.Drawing.Size(150, 20)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(270, 114)
        Me.Label7.Text = "证书:"
        Me.txtPermit.Location = New System.Drawing.Point(340, 110)
        Me.txtPermit.Size = New System.Drawing.Size(150, 21)
        Me.btnSave.Location = New System.Drawing.Point(300, 150)
        Me.btnSave.Size = New System.Drawing.Size(80, 26)
        Me.btnSave.Text = "保存(&S)"
        Me.btnClose.Location = New System.Drawing.Point(395, 150)
        Me.btnClose.Size = New System.Drawing.Size(80, 26)
        Me.btnClose.Text = "关闭(&C)"
        Me.AcceptButton = Me.btnSave
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(510, 190)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.txtDescn, Me.Label2, Me.txtStartDate, Me.Label3, Me.txtEndDate, Me.Label4, Me.txtOrgain, _
            Me.Label5, Me.txtTrainUser, Me.Label6, Me.txtResult, Me.Label7, Me.txtPermit, Me.btnSave, Me.btnClose})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTrainAdd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "培训登记"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDescn As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtOrgain As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtTrainUser As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtResult As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtPermit As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
