<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCollectEcard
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
        Me.components = New System.ComponentModel.Container
        Me.deviceGV = New System.Windows.Forms.DataGridView
        Me.lblMsg = New System.Windows.Forms.Label
        Me.btnCollect = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.deviceGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'deviceGV
        '
        Me.deviceGV.AllowUserToAddRows = False
        Me.deviceGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.deviceGV.Location = New System.Drawing.Point(12, 12)
        Me.deviceGV.MultiSelect = False
        Me.deviceGV.Name = "deviceGV"
        Me.deviceGV.ReadOnly = True
        Me.deviceGV.RowTemplate.Height = 23
        Me.deviceGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.deviceGV.Size = New System.Drawing.Size(460, 200)
        Me.deviceGV.TabIndex = 0
        '
        'lblMsg
        '
        Me.lblMsg.Location = New System.Drawing.Point(12, 220)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(460, 36)
        Me.lblMsg.TabIndex = 1
        '
        'btnCollect
        '
        Me.btnCollect.Location = New System.Drawing.Point(177, 262)
        Me.btnCollect.Name = "btnCollect"
        Me.btnCollect.Size = New System.Drawing.Size(89, 26)
        Me.btnCollect.TabIndex = 2
        Me.btnCollect.Text = "采集数据(&G)"
        Me.btnCollect.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(280, 262)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(89, 26)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "清除数据(&D)"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(383, 262)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(89, 26)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "关闭(&C)"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'frmCollectEcard
        '
        Me.ClientSize = New System.Drawing.Size(484, 300)
        Me.Controls.Add(Me.deviceGV)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.btnCollect)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCollectEcard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "采集数据"
        CType(Me.deviceGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents deviceGV As System.Windows.Forms.DataGridView
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents btnCollect As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
