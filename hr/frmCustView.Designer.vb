<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustView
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboView = New System.Windows.Forms.ComboBox
        Me.btnNew = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtViewName = New System.Windows.Forms.TextBox
        Me.chkDefault = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.lstField = New System.Windows.Forms.ListBox
        Me.btnAddField = New System.Windows.Forms.Button
        Me.btnDelField = New System.Windows.Forms.Button
        Me.btnUp = New System.Windows.Forms.Button
        Me.btnDown = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.dgField = New System.Windows.Forms.DataGridView
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnDel = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        CType(Me.dgField, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "视图:"
        '
        'cboView
        '
        Me.cboView.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboView.Location = New System.Drawing.Point(80, 12)
        Me.cboView.Name = "cboView"
        Me.cboView.Size = New System.Drawing.Size(180, 20)
        Me.cboView.TabIndex = 1
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(270, 9)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(89, 26)
        Me.btnNew.TabIndex = 2
        Me.btnNew.Text = "新建(&N)"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "视图名称:"
        '
        'txtViewName
        '
        Me.txtViewName.Location = New System.Drawing.Point(80, 44)
        Me.txtViewName.Name = "txtViewName"
        Me.txtViewName.Size = New System.Drawing.Size(180, 21)
        Me.txtViewName.TabIndex = 4
        '
        'chkDefault
        '
        Me.chkDefault.AutoSize = True
        Me.chkDefault.Location = New System.Drawing.Point(270, 46)
        Me.chkDefault.Name = "chkDefault"
        Me.chkDefault.TabIndex = 5
        Me.chkDefault.Text = "设为我的默认视图"
        Me.chkDefault.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "可选项目:"
        '
        'lstField
        '
        Me.lstField.Location = New System.Drawing.Point(12, 96)
        Me.lstField.Name = "lstField"
        Me.lstField.Size = New System.Drawing.Size(200, 256)
        Me.lstField.TabIndex = 7
        '
        'btnAddField
        '
        Me.btnAddField.Location = New System.Drawing.Point(220, 130)
        Me.btnAddField.Name = "btnAddField"
        Me.btnAddField.Size = New System.Drawing.Size(40, 26)
        Me.btnAddField.TabIndex = 8
        Me.btnAddField.Text = ">"
        Me.btnAddField.UseVisualStyleBackColor = True
        '
        'btnDelField
        '
        Me.btnDelField.Location = New System.Drawing.Point(220, 166)
        Me.btnDelField.Name = "btnDelField"
        Me.btnDelField.Size = New System.Drawing.Size(40, 26)
        Me.btnDelField.TabIndex = 9
        Me.btnDelField.Text = "<"
        Me.btnDelField.UseVisualStyleBackColor = True
        '
        'btnUp
        '
        Me.btnUp.Location = New System.Drawing.Point(220, 220)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(40, 26)
        Me.btnUp.TabIndex = 10
        Me.btnUp.Text = "上移"
        Me.btnUp.UseVisualStyleBackColor = True
        '
        'btnDown
        '
        Me.btnDown.Location = New System.Drawing.Point(220, 256)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(40, 26)
        Me.btnDown.TabIndex = 11
        Me.btnDown.Text = "下移"
        Me.btnDown.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(268, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "视图项目:"
        '
        'dgField
        '
        Me.dgField.AllowUserToAddRows = False
        Me.dgField.AllowUserToDeleteRows = False
        Me.dgField.Location = New System.Drawing.Point(268, 96)
        Me.dgField.MultiSelect = False
        Me.dgField.RowHeadersWidth = 22
        Me.dgField.Name = "dgField"
        Me.dgField.Size = New System.Drawing.Size(280, 256)
        Me.dgField.TabIndex = 13
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(262, 362)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(89, 26)
        Me.btnSave.TabIndex = 14
        Me.btnSave.Text = "保存(&S)"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnDel
        '
        Me.btnDel.Location = New System.Drawing.Point(360, 362)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(89, 26)
        Me.btnDel.TabIndex = 15
        Me.btnDel.Text = "删除(&D)"
        Me.btnDel.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(459, 362)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(89, 26)
        Me.btnClose.TabIndex = 16
        Me.btnClose.Text = "关闭(&C)"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmCustView
        '
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(560, 400)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboView)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtViewName)
        Me.Controls.Add(Me.chkDefault)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lstField)
        Me.Controls.Add(Me.btnAddField)
        Me.Controls.Add(Me.btnDelField)
        Me.Controls.Add(Me.btnUp)
        Me.Controls.Add(Me.btnDown)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.dgField)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnDel)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCustView"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "视图"
        CType(Me.dgField, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboView As System.Windows.Forms.ComboBox
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtViewName As System.Windows.Forms.TextBox
    Friend WithEvents chkDefault As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lstField As System.Windows.Forms.ListBox
    Friend WithEvents btnAddField As System.Windows.Forms.Button
    Friend WithEvents btnDelField As System.Windows.Forms.Button
    Friend WithEvents btnUp As System.Windows.Forms.Button
    Friend WithEvents btnDown As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dgField As System.Windows.Forms.DataGridView
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
