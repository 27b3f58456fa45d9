<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShipAddEdit
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtFind = New System.Windows.Forms.TextBox
        Me.btnFind = New System.Windows.Forms.Button
        Me.GV = New System.Windows.Forms.DataGridView
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtQty = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtUnit = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtPrice = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtDiscount = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtRemk = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        CType(Me.GV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Text = "商品编号/名称:"
        Me.txtFind.Location = New System.Drawing.Point(110, 11)
        Me.txtFind.Size = New System.Drawing.Size(180, 21)
        Me.btnFind.Location = New System.Drawing.Point(300, 9)
        Me.btnFind.Size = New System.Drawing.Size(70, 24)
        Me.btnFind.Text = "查找(&F)"
        Me.GV.AllowUserToAddRows = False
        Me.GV.AllowUserToDeleteRows = False
        Me.GV.ReadOnly = True
        Me.GV.MultiSelect = False
        Me.GV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GV.RowHeadersWidth = 22
        Me.GV.Location = New System.Drawing.Point(12, 40)
        Me.GV.Size = New System.Drawing.Size(600, 260)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 315)
        Me.Label2.Text = "数量:"
        Me.txtQty.Location = New System.Drawing.Point(60, 311)
        Me.txtQty.Size = New System.Drawing.Size(80, 21)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(160, 315)
        Me.Label3.Text = "单位:"
        Me.txtUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtUnit.Location = New System.Drawing.Point(205, 311)
        Me.txtUnit.Size = New System.Drawing.Size(80, 20)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(305, 315)
        Me.Label4.Text = "单价:"
        Me.txtPrice.Location = New System.Drawing.Point(350, 311)
        Me.txtPrice.Size = New System.Drawing.Size(80, 21)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(450, 315)
        Me.Label5.Text = "折扣(%):"
        Me.txtDiscount.Location = New System.Drawing.Point(520, 311)
        Me.txtDiscount.Size = New System.Drawing.Size(60, 21)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 347)
        Me.Label6.Text = "备注:"
        Me.txtRemk.Location = New System.Drawing.Point(60, 343)
        Me.txtRemk.Size = New System.Drawing.Size(370, 21)
        Me.btnOK.Location = New System.Drawing.Point(450, 340)
        Me.btnOK.Size = New System.Drawing.Size(75, 26)
        Me.btnOK.Text = "确定(&O)"
        Me.btnClose.Location = New System.Drawing.Point(537, 340)
        Me.btnClose.Size = New System.Drawing.Size(75, 26)
        Me.btnClose.Text = "关闭(&C)"
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(624, 380)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.txtFind, Me.btnFind, Me.GV, Me.Label2, Me.txtQty, Me.Label3, Me.txtUnit, _
            Me.Label4, Me.txtPrice, Me.Label5, Me.txtDiscount, Me.Label6, Me.txtRemk, Me.btnOK, Me.btnClose})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmShipAddEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "编辑送货单"
        CType(Me.GV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFind As System.Windows.Forms.TextBox
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents GV As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtQty As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtUnit As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPrice As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDiscount As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtRemk As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
