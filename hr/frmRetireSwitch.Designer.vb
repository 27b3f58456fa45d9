<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRetireSwitch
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblEmp = New System.Windows.Forms.Label
        Me.rdWork = New System.Windows.Forms.RadioButton
        Me.rdRetire = New System.Windows.Forms.RadioButton
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblEmp
        '
        Me.lblEmp.Location = New System.Drawing.Point(12, 12)
        Me.lblEmp.Name = "lblEmp"
        Me.lblEmp.Size = New System.Drawing.Size(256, 18)
        Me.lblEmp.TabIndex = 0
        '
        'rdWork
        '
        Me.rdWork.AutoSize = True
        Me.rdWork.Location = New System.Drawing.Point(40, 42)
        Me.rdWork.Name = "rdWork"
        Me.rdWork.TabIndex = 1
        Me.rdWork.Text = "在职"
        Me.rdWork.UseVisualStyleBackColor = True
        '
        'rdRetire
        '
        Me.rdRetire.AutoSize = True
        Me.rdRetire.Location = New System.Drawing.Point(150, 42)
        Me.rdRetire.Name = "rdRetire"
        Me.rdRetire.TabIndex = 2
        Me.rdRetire.Text = "离职"
        Me.rdRetire.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(80, 76)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(89, 26)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "确定(&O)"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(179, 76)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(89, 26)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "取消(&C)"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmRetireSwitch
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(280, 114)
        Me.Controls.Add(Me.lblEmp)
        Me.Controls.Add(Me.rdWork)
        Me.Controls.Add(Me.rdRetire)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRetireSwitch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "在职(离职)状态切换"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblEmp As System.Windows.Forms.Label
    Friend WithEvents rdWork As System.Windows.Forms.RadioButton
    Friend WithEvents rdRetire As System.Windows.Forms.RadioButton
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
