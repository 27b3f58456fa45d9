<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShipList
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnOpen = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnOpen
        '
        Me.btnOpen.Location = New System.Drawing.Point(12, 12)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(100, 26)
        Me.btnOpen.TabIndex = 0
        Me.btnOpen.Text = "送货单(&O)"
        Me.btnOpen.UseVisualStyleBackColor = True
        '
        'frmShipList
        '
        Me.ClientSize = New System.Drawing.Size(300, 60)
        Me.Controls.Add(Me.btnOpen)
        Me.Name = "frmShipList"
        Me.Text = "送货单管理"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOpen As System.Windows.Forms.Button
End Class
