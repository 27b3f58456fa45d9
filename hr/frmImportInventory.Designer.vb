<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportInventory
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

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportInventory))
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtFileName = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnDel = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label20 = New System.Windows.Forms.Label
        Me.btnInvTypeMatch = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.btnInvType = New System.Windows.Forms.Button
        Me.LblType = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnInvTypeSubAdd = New System.Windows.Forms.Button
        Me.btnInvTypeAdd = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtInvTypeField = New System.Windows.Forms.ComboBox
        Me.BtnRefershInvType = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.TV = New System.Windows.Forms.TreeView
        Me.SourceTypeLst = New System.Windows.Forms.ListBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.lblMsg = New System.Windows.Forms.Label
        Me.HeaderMatchGV = New System.Windows.Forms.DataGridView
        Me.tmpGV = New System.Windows.Forms.DataGridView
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.btnImport = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.lblTotRec = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.btnConnect = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtSheet = New System.Windows.Forms.TextBox
        Me.SourceGV = New System.Windows.Forms.DataGridView
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.btnOpen = New System.Windows.Forms.Button
        Me.picProgress = New System.Windows.Forms.PictureBox
        Me.TabPage1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.HeaderMatchGV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tmpGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.SourceGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        CType(Me.picProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.Location = New System.Drawing.Point(10, 119)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(126, 53)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "细分法：细分法是用树状形式展示商品分类，这种方法需预先在系统的商品分类管理里定义几个大分类，然后将外来分" & _
            "类配对到各个大分类下面。"
        '
        'txtFileName
        '
        Me.txtFileName.Location = New System.Drawing.Point(147, 12)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(356, 21)
        Me.txtFileName.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.Location = New System.Drawing.Point(10, 44)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(126, 75)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "商品分类配对是将外面数据的分类导入系统，作为商品分类，导入外来的商品分类信息，建" & _
            "议使用以下两种方式："
        '
        'btnDel
        '
        Me.btnDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnDel.Location = New System.Drawing.Point(552, 235)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(115, 21)
        Me.btnDel.TabIndex = 28
        Me.btnDel.Text = "删除当前分类(D)"
        Me.btnDel.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.Location = New System.Drawing.Point(13, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(116, 12)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "分类配对使用指引:"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btnDel)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.btnInvTypeMatch)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.btnInvType)
        Me.TabPage1.Controls.Add(Me.LblType)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.btnInvTypeSubAdd)
        Me.TabPage1.Controls.Add(Me.btnInvTypeAdd)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.txtInvTypeField)
        Me.TabPage1.Controls.Add(Me.BtnRefershInvType)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.TV)
        Me.TabPage1.Controls.Add(Me.SourceTypeLst)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(826, 258)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "第一步：商品分类创建与配对"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label20.Location = New System.Drawing.Point(211, 222)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(105, 25)
        Me.Label20.TabIndex = 27
        Me.Label20.Text = "左边选择的对象和右边相同"
        '
        'btnInvTypeMatch
        '
        Me.btnInvTypeMatch.Location = New System.Drawing.Point(211, 189)
        Me.btnInvTypeMatch.Name = "btnInvTypeMatch"
        Me.btnInvTypeMatch.Size = New System.Drawing.Size(101, 28)
        Me.btnInvTypeMatch.TabIndex = 26
        Me.btnInvTypeMatch.Text = "配对分类"
        Me.btnInvTypeMatch.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label12.Location = New System.Drawing.Point(213, 145)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(101, 39)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "以右边选择的分类为对象，新建下一级分类"
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label11.Location = New System.Drawing.Point(213, 88)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(105, 19)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "添加独立最上层树"
        '
        'btnInvType
        '
        Me.btnInvType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInvType.Location = New System.Drawing.Point(606, 2)
        Me.btnInvType.Name = "btnInvType"
        Me.btnInvType.Size = New System.Drawing.Size(73, 20)
        Me.btnInvType.TabIndex = 22
        Me.btnInvType.Text = "分类管理"
        Me.btnInvType.UseVisualStyleBackColor = True
        '
        'LblType
        '
        Me.LblType.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblType.AutoSize = True
        Me.LblType.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LblType.Location = New System.Drawing.Point(330, 242)
        Me.LblType.Name = "LblType"
        Me.LblType.Size = New System.Drawing.Size(44, 12)
        Me.LblType.TabIndex = 21
        Me.LblType.Text = "分类名"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Location = New System.Drawing.Point(686, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(138, 239)
        Me.Panel1.TabIndex = 20
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.Location = New System.Drawing.Point(8, 182)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(126, 53)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "简分法：简分法是直接将外来商品类别名称全部当作主类，以列表形式分类。"
        '
        'btnInvTypeSubAdd
        '
        Me.btnInvTypeSubAdd.Location = New System.Drawing.Point(213, 112)
        Me.btnInvTypeSubAdd.Name = "btnInvTypeSubAdd"
        Me.btnInvTypeSubAdd.Size = New System.Drawing.Size(101, 28)
        Me.btnInvTypeSubAdd.TabIndex = 19
        Me.btnInvTypeSubAdd.Text = "添加下级分类"
        Me.btnInvTypeSubAdd.UseVisualStyleBackColor = True
        '
        'btnInvTypeAdd
        '
        Me.btnInvTypeAdd.Location = New System.Drawing.Point(213, 55)
        Me.btnInvTypeAdd.Name = "btnInvTypeAdd"
        Me.btnInvTypeAdd.Size = New System.Drawing.Size(101, 28)
        Me.btnInvTypeAdd.TabIndex = 18
        Me.btnInvTypeAdd.Text = "添加顶层主类"
        Me.btnInvTypeAdd.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label9.Location = New System.Drawing.Point(13, 39)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(116, 12)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "商品分类筛选结果:"
        '
        'txtInvTypeField
        '
        Me.txtInvTypeField.FormattingEnabled = True
        Me.txtInvTypeField.Location = New System.Drawing.Point(83, 14)
        Me.txtInvTypeField.Name = "txtInvTypeField"
        Me.txtInvTypeField.Size = New System.Drawing.Size(134, 20)
        Me.txtInvTypeField.TabIndex = 15
        '
        'BtnRefershInvType
        '
        Me.BtnRefershInvType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnRefershInvType.Location = New System.Drawing.Point(507, 2)
        Me.BtnRefershInvType.Name = "BtnRefershInvType"
        Me.BtnRefershInvType.Size = New System.Drawing.Size(89, 20)
        Me.BtnRefershInvType.TabIndex = 10
        Me.BtnRefershInvType.Text = "刷新系统分类"
        Me.BtnRefershInvType.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.Location = New System.Drawing.Point(330, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(135, 12)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "当前系统商品分类状态"
        '
        'TV
        '
        Me.TV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TV.Location = New System.Drawing.Point(324, 22)
        Me.TV.Name = "TV"
        Me.TV.Size = New System.Drawing.Size(357, 213)
        Me.TV.TabIndex = 6
        '
        'SourceTypeLst
        '
        Me.SourceTypeLst.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SourceTypeLst.FormattingEnabled = True
        Me.SourceTypeLst.ItemHeight = 12
        Me.SourceTypeLst.Location = New System.Drawing.Point(15, 52)
        Me.SourceTypeLst.Name = "SourceTypeLst"
        Me.SourceTypeLst.Size = New System.Drawing.Size(190, 184)
        Me.SourceTypeLst.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.Location = New System.Drawing.Point(9, 18)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(76, 11)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "商品分类列:"
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label23.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label23.Location = New System.Drawing.Point(19, 52)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(336, 19)
        Me.Label23.TabIndex = 15
        Me.Label23.Text = "电子文档导入要求："
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label22.Location = New System.Drawing.Point(39, 71)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(632, 18)
        Me.Label22.TabIndex = 14
        Me.Label22.Text = "1.首先在上面打开要导入的电子文档(Excel文档),并检查是否有异常。"
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label21.Location = New System.Drawing.Point(9, 16)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(811, 33)
        Me.Label21.TabIndex = 13
        Me.Label21.Text = "    此功能能实现将外部的商品电子文档(Excel文档)导入当前系统，导入的电子文档没有要求格式标准，系统会自动引导" & _
            "你将电子文档的格式变成可导入的格式，然后将电子文档内容导入系统。使用此功能前，请参考以下要求和方法进行导入。"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lblMsg)
        Me.TabPage2.Controls.Add(Me.HeaderMatchGV)
        Me.TabPage2.Controls.Add(Me.tmpGV)
        Me.TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.Controls.Add(Me.btnImport)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Location = New System.Drawing.Point(4, 21)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(826, 258)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "第二步：商品列标题名称配对"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'lblMsg
        '
        Me.lblMsg.AutoSize = True
        Me.lblMsg.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblMsg.Location = New System.Drawing.Point(190, 220)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(31, 12)
        Me.lblMsg.TabIndex = 24
        Me.lblMsg.Text = "进度"
        '
        'HeaderMatchGV
        '
        Me.HeaderMatchGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.HeaderMatchGV.Location = New System.Drawing.Point(3, 21)
        Me.HeaderMatchGV.Name = "HeaderMatchGV"
        Me.HeaderMatchGV.RowTemplate.Height = 20
        Me.HeaderMatchGV.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.HeaderMatchGV.Size = New System.Drawing.Size(673, 185)
        Me.HeaderMatchGV.TabIndex = 8
        '
        'tmpGV
        '
        Me.tmpGV.AllowUserToAddRows = False
        Me.tmpGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tmpGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tmpGV.Location = New System.Drawing.Point(351, 30)
        Me.tmpGV.Name = "tmpGV"
        Me.tmpGV.RowTemplate.Height = 23
        Me.tmpGV.Size = New System.Drawing.Size(136, 148)
        Me.tmpGV.TabIndex = 23
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Location = New System.Drawing.Point(682, 6)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(138, 239)
        Me.Panel2.TabIndex = 22
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label14.Location = New System.Drawing.Point(10, 119)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(126, 53)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "操作方法：在右边表格里第一列是电子文档的标题明细，在第二列里选择相应的名称即可。"
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label15.Location = New System.Drawing.Point(10, 44)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(126, 75)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "标题名称配对是将当前电子文档(Excel)里的标题名称与系统里商品结构库的字段名称进行匹配的过程。"
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label16.Location = New System.Drawing.Point(13, 8)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(116, 12)
        Me.Label16.TabIndex = 11
        Me.Label16.Text = "标题名称配对指引:"
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label17.Location = New System.Drawing.Point(8, 182)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(126, 53)
        Me.Label17.TabIndex = 14
        Me.Label17.Text = "注意事项：没有配对的行将视为不处理项忽略。"
        '
        'btnImport
        '
        Me.btnImport.Location = New System.Drawing.Point(11, 212)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(166, 30)
        Me.btnImport.TabIndex = 21
        Me.btnImport.Text = "开始导入商品"
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label13.Location = New System.Drawing.Point(6, 6)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(83, 12)
        Me.Label13.TabIndex = 18
        Me.Label13.Text = "标题名称配对"
        '
        'Label24
        '
        Me.Label24.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label24.Location = New System.Drawing.Point(39, 89)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(632, 18)
        Me.Label24.TabIndex = 16
        Me.Label24.Text = "2.必须做好商品分类的配对"
        '
        'Label25
        '
        Me.Label25.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label25.Location = New System.Drawing.Point(65, 107)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(632, 18)
        Me.Label25.TabIndex = 17
        Me.Label25.Text = "a.在第一步操作里选择电子文档里那一列属于商品类别列，系统会自动将这列的内容生成" & _
            "唯一的名称作为分类名。"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(554, 17)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(47, 12)
        Me.Label18.TabIndex = 11
        Me.Label18.Text = "工作表:"
        '
        'lblTotRec
        '
        Me.lblTotRec.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotRec.AutoSize = True
        Me.lblTotRec.Location = New System.Drawing.Point(69, 157)
        Me.lblTotRec.Name = "lblTotRec"
        Me.lblTotRec.Size = New System.Drawing.Size(11, 12)
        Me.lblTotRec.TabIndex = 9
        Me.lblTotRec.Text = "0"
        '
        'Label26
        '
        Me.Label26.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label26.Location = New System.Drawing.Point(65, 123)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(735, 35)
        Me.Label26.TabIndex = 18
        Me.Label26.Text = "b.将系统自动生成的分类名称根据实际情况与系统的分类进行配对(配对方法有：直接作" & _
            "为一个主大类、在系统某一分类下作为一下分类、   与系统某一分类属相同分类直接进行配对)。"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 157)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "结果记录:"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Title = "选择商品结构名称"
        '
        'btnConnect
        '
        Me.btnConnect.Location = New System.Drawing.Point(712, 13)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(84, 20)
        Me.btnConnect.TabIndex = 5
        Me.btnConnect.Text = "连接Excel"
        Me.btnConnect.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.txtSheet)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.lblTotRec)
        Me.GroupBox1.Controls.Add(Me.btnConnect)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.btnOpen)
        Me.GroupBox1.Controls.Add(Me.SourceGV)
        Me.GroupBox1.Controls.Add(Me.txtFileName)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(834, 174)
        Me.GroupBox1.TabIndex = 236
        Me.GroupBox1.TabStop = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.Label19.Location = New System.Drawing.Point(599, 39)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(173, 12)
        Me.Label19.TabIndex = 12
        Me.Label19.Text = "工作表是指文档左下角的表名称"
        '
        'txtSheet
        '
        Me.txtSheet.Location = New System.Drawing.Point(596, 12)
        Me.txtSheet.Name = "txtSheet"
        Me.txtSheet.Size = New System.Drawing.Size(94, 21)
        Me.txtSheet.TabIndex = 10
        Me.txtSheet.Text = "sheet1"
        '
        'SourceGV
        '
        Me.SourceGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SourceGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SourceGV.Location = New System.Drawing.Point(6, 54)
        Me.SourceGV.Name = "SourceGV"
        Me.SourceGV.RowTemplate.Height = 23
        Me.SourceGV.Size = New System.Drawing.Size(821, 100)
        Me.SourceGV.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(137, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "商品库电子文档(Excel):"
        '
        'Label32
        '
        Me.Label32.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label32.Location = New System.Drawing.Point(39, 236)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(632, 18)
        Me.Label32.TabIndex = 24
        Me.Label32.Text = "4.向导导入电子文档内容时以商品编号为标识，如果电子文档里的商品编号已经存在系统" & _
            "商品库里，将忽略不会导入。"
        '
        'Label29
        '
        Me.Label29.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label29.Location = New System.Drawing.Point(65, 218)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(632, 18)
        Me.Label29.TabIndex = 23
        Me.Label29.Text = "c.没有进行配对的列名称将被忽略，不会导入系统。"
        '
        'Label30
        '
        Me.Label30.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label30.Location = New System.Drawing.Point(65, 202)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(735, 14)
        Me.Label30.TabIndex = 22
        Me.Label30.Text = "b.在第二步里，系统自动生成电子文档每列内容，此时你可以根据每列名称选择适合的" & _
            "系统商品列名称与它进行配对。"
        '
        'Label31
        '
        Me.Label31.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label31.Location = New System.Drawing.Point(65, 186)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(761, 18)
        Me.Label31.TabIndex = 21
        Me.Label31.Text = "a.导入时没有要求电子文档格式，所以必须将电子文档的每列名称与系统对应的列进行配" & _
            "对处理，才能让系统识别电子文档列所对应的系统列。"
        '
        'Label28
        '
        Me.Label28.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label28.Location = New System.Drawing.Point(39, 170)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(632, 18)
        Me.Label28.TabIndex = 20
        Me.Label28.Text = "3.电子文档(Excel文档)列标题配对"
        '
        'Label27
        '
        Me.Label27.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label27.Location = New System.Drawing.Point(65, 150)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(632, 18)
        Me.Label27.TabIndex = 19
        Me.Label27.Text = "c.在电子文档里没有配对过的行记录，将无法导入系统。"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label32)
        Me.TabPage3.Controls.Add(Me.Label29)
        Me.TabPage3.Controls.Add(Me.Label30)
        Me.TabPage3.Controls.Add(Me.Label31)
        Me.TabPage3.Controls.Add(Me.Label28)
        Me.TabPage3.Controls.Add(Me.Label27)
        Me.TabPage3.Controls.Add(Me.Label26)
        Me.TabPage3.Controls.Add(Me.Label25)
        Me.TabPage3.Controls.Add(Me.Label24)
        Me.TabPage3.Controls.Add(Me.Label23)
        Me.TabPage3.Controls.Add(Me.Label22)
        Me.TabPage3.Controls.Add(Me.Label21)
        Me.TabPage3.Location = New System.Drawing.Point(4, 21)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(826, 258)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "导入前必读"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(5, 187)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(834, 283)
        Me.TabControl1.TabIndex = 237
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'btnOpen
        '
        Me.btnOpen.BackColor = System.Drawing.Color.Transparent
        Me.btnOpen.Image = My.Resources.Resources.openfolder
        Me.btnOpen.Location = New System.Drawing.Point(509, 12)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(35, 19)
        Me.btnOpen.TabIndex = 2
        Me.btnOpen.UseVisualStyleBackColor = False
        '
        'picProgress
        '
        Me.picProgress.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picProgress.Image = CType(resources.GetObject("picProgress.Image"), System.Drawing.Image)
        Me.picProgress.Location = New System.Drawing.Point(464, 178)
        Me.picProgress.Name = "picProgress"
        Me.picProgress.Size = New System.Drawing.Size(32, 32)
        Me.picProgress.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picProgress.TabIndex = 238
        Me.picProgress.TabStop = False
        Me.picProgress.Visible = False
        '
        'frmImportInventory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(845, 476)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.picProgress)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "frmImportInventory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "批量导入商品"
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.HeaderMatchGV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tmpGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.SourceGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        CType(Me.picProgress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents btnInvTypeMatch As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnInvType As System.Windows.Forms.Button
    Friend WithEvents LblType As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnInvTypeSubAdd As System.Windows.Forms.Button
    Friend WithEvents btnInvTypeAdd As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtInvTypeField As System.Windows.Forms.ComboBox
    Friend WithEvents BtnRefershInvType As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TV As System.Windows.Forms.TreeView
    Friend WithEvents SourceTypeLst As System.Windows.Forms.ListBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents HeaderMatchGV As System.Windows.Forms.DataGridView
    Friend WithEvents tmpGV As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblTotRec As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnConnect As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtSheet As System.Windows.Forms.TextBox
    Friend WithEvents SourceGV As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents picProgress As System.Windows.Forms.PictureBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
