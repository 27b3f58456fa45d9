<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCardCnt
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.empGV = New System.Windows.Forms.DataGridView
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtDate = New System.Windows.Forms.DateTimePicker
        Me.btnOpen = New System.Windows.Forms.Button
        CType(Me.empGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'empGV
        '
        Me.empGV.AllowUserToAddRows = False
        Me.empGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.empGV.Location = New System.Drawing.Point(12, 44)
        Me.empGV.MultiSelect = False
        Me.empGV.Name = "empGV"
        Me.empGV.ReadOnly = True
        Me.empGV.RowTemplate.Height = 23
        Me.empGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.empGV.Size = New System.Drawing.Size(360, 300)
        Me.empGV.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "日期:"
        '
        'txtDate
        '
        Me.txtDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.txtDate.Location = New System.Drawing.Point(60, 12)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(100, 21)
        Me.txtDate.TabIndex = 1
        '
        'btnOpen
        '
        Me.btnOpen.Location = New System.Drawing.Point(272, 10)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(100, 26)
        Me.btnOpen.TabIndex = 2
        Me.btnOpen.Text = "刷卡明细(&O)"
        Me.btnOpen.UseVisualStyleBackColor = True
        '
        'frmCardCnt
        '
        Me.ClientSize = New System.Drawing.Size(384, 356)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDate)
        Me.Controls.Add(Me.btnOpen)
        Me.Controls.Add(Me.empGV)
        Me.Name = "frmCardCnt"
        Me.Text = "刷卡数据管理"
        CType(Me.empGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents empGV As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnOpen As System.Windows.Forms.Button
End Class
