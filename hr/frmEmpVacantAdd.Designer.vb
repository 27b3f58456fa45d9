<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmpVacantAdd
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtReqDate = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtSex = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtWed = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtClan = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtNative = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtDegree = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtReqPos = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtReqSalary = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtStatus = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtTel = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtPhone = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtId = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 24)
        Me.Label1.Text = "招聘日期:"
        Me.txtReqDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.txtReqDate.CustomFormat = "yyyy-MM-dd"
        Me.txtReqDate.Location = New System.Drawing.Point(90, 20)
        Me.txtReqDate.Size = New System.Drawing.Size(150, 20)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(270, 24)
        Me.Label2.Text = "姓名:"
        Me.txtName.Location = New System.Drawing.Point(340, 20)
        Me.txtName.Size = New System.Drawing.Size(150, 21)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 54)
        Me.Label3.Text = "性别:"
        Me.txtSex.Location = New System.Drawing.Point(90, 50)
        Me.txtSex.Size = New System.Drawing.Size(150, 20)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(270, 54)
        Me.Label4.Text = "婚否:"
        Me.txtWed.Location = New System.Drawing.Point(340, 50)
        Me.txtWed.Size = New System.Drawing.Size(150, 20)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 84)
        Me.Label5.Text = "民族:"
        Me.txtClan.Location = New System.Drawing.Point(90, 80)
        Me.txtClan.Size = New System.Drawing.Size(150, 21)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(270, 84)
        Me.Label6.Text = "籍贯:"
        Me.txtNative.Location = New System.Drawing.Point(340, 80)
        Me.txtNative.Size = New System.Drawing.Size(150, 21)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(20, 114)
        Me.Label7.Text = "最高学历:"
        Me.txtDegree.Location = New System.Drawing.Point(90, 110)
        Me.txtDegree.Size = New System.Drawing.Size(150, 21)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(270, 114)
        Me.Label8.Text = "申请职位:"
        Me.txtReqPos.Location = New System.Drawing.Point(340, 110)
        Me.txtReqPos.Size = New System.Drawing.Size(150, 21)
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(20, 144)
        Me.Label9.Text = "要求薪金:"
        Me.txtReqSalary.Location = New System.Drawing.Point(90, 140)
        Me.txtReqSalary.Size = New System.Drawing.Size(150, 21)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(270, 144)
        Me.Label10.Text = "录用情况:"
        Me.txtStatus.Location = New System.Drawing.Point(340, 140)
        Me.txtStatus.Size = New System.Drawing.Size(150, 20)
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(20, 174)
        Me.Label11.Text = "联系电话:"
        Me.txtTel.Location = New System.Drawing.Point(90, 170)
        Me.txtTel.Size = New System.Drawing.Size(150, 21)
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(270, 174)
        Me.Label12.Text = "手机:"
        Me.txtPhone.Location = New System.Drawing.Point(340, 170)
        Me.txtPhone.Size = New System.Drawing.Size(150, 21)
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(20, 204)
        Me.Label13.Text = "身份证号:"
        Me.txtId.Location = New System.Drawing.Point(90, 200)
        Me.txtId.Size = New System.Drawing.Size(150, 21)
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(20, 234)
        Me.Label14.Text = "常住地址:"
        Me.txtAddress.Location = New System.Drawing.Point(90, 230)
        Me.txtAddress.Size = New System.Drawing.Size(400, 21)
        Me.btnSave.Location = New System.Drawing.Point(300, 270)
        Me.btnSave.Size = New System.Drawing.Size(80, 26)
        Me.btnSave.Text = "保存(&S)"
        Me.btnClose.Location = New System.Drawing.Point(395, 270)
        Me.btnClose.Size = New System.Drawing.Size(80, 26)
        Me.btnClose.Text = "关闭(&C)"
        Me.AcceptButton = Me.btnSave
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(510, 310)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.txtReqDate, Me.Label2, Me.txtName, Me.Label3, Me.txtSex, Me.Label4, Me.txtWed, _
            Me.Label5, Me.txtClan, Me.Label6, Me.txtNative, Me.Label7, Me.txtDegree, Me.Label8, Me.txtReqPos, _
            Me.Label9, Me.txtReqSalary, Me.Label10, Me.txtStatus, Me.Label11, Me.txtTel, Me.Label12, Me.txtPhone, _
            Me.Label13, Me.txtId, Me.Label14, Me.txtAddress, Me.btnSave, Me.btnClose})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEmpVacantAdd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "招聘登记"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtReqDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSex As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtWed As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtClan As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtNative As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtDegree As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtReqPos As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtReqSalary As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtTel As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtId As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
