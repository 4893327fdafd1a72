<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPdInstant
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPdInstant))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pT = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pb = New System.Windows.Forms.Panel()
        Me.labm = New System.Windows.Forms.TextBox()
        Me.labSl = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.buttQuit = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pKey = New System.Windows.Forms.Panel()
        Me.pXx = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.pdsl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dssl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.sy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.spno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.longmc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.labsyje = New System.Windows.Forms.Label()
        Me.labzmje = New System.Windows.Forms.Label()
        Me.labPdje = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.labtm = New System.Windows.Forms.Label()
        Me.labmrcs = New System.Windows.Forms.Label()
        Me.labfl = New System.Windows.Forms.Label()
        Me.lablsj = New System.Windows.Forms.Label()
        Me.labjhj = New System.Windows.Forms.Label()
        Me.labdw = New System.Windows.Forms.Label()
        Me.labspgg = New System.Windows.Forms.Label()
        Me.labmc = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.labCount = New System.Windows.Forms.Label()
        Me.pT.SuspendLayout()
        Me.pb.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.pXx.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pT
        '
        Me.pT.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pT.Controls.Add(Me.Label1)
        Me.pT.Dock = System.Windows.Forms.DockStyle.Top
        Me.pT.Location = New System.Drawing.Point(0, 0)
        Me.pT.Name = "pT"
        Me.pT.Size = New System.Drawing.Size(592, 39)
        Me.pT.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("黑体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(10, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(135, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "即时盘点系统"
        '
        'pb
        '
        Me.pb.BackColor = System.Drawing.Color.Black
        Me.pb.Controls.Add(Me.labm)
        Me.pb.Controls.Add(Me.labSl)
        Me.pb.Controls.Add(Me.PictureBox2)
        Me.pb.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pb.Location = New System.Drawing.Point(0, 526)
        Me.pb.Name = "pb"
        Me.pb.Size = New System.Drawing.Size(592, 59)
        Me.pb.TabIndex = 1
        '
        'labm
        '
        Me.labm.BackColor = System.Drawing.Color.Black
        Me.labm.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.labm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labm.Font = New System.Drawing.Font("Arial", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labm.ForeColor = System.Drawing.Color.White
        Me.labm.Location = New System.Drawing.Point(183, 3)
        Me.labm.Name = "labm"
        Me.labm.Size = New System.Drawing.Size(409, 56)
        Me.labm.TabIndex = 23
        Me.labm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'labSl
        '
        Me.labSl.Dock = System.Windows.Forms.DockStyle.Left
        Me.labSl.Font = New System.Drawing.Font("黑体", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labSl.ForeColor = System.Drawing.Color.White
        Me.labSl.Location = New System.Drawing.Point(0, 3)
        Me.labSl.Name = "labSl"
        Me.labSl.Size = New System.Drawing.Size(183, 56)
        Me.labSl.TabIndex = 24
        Me.labSl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BackgroundImage = CType(resources.GetObject("PictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(592, 3)
        Me.PictureBox2.TabIndex = 17
        Me.PictureBox2.TabStop = False
        '
        'buttQuit
        '
        Me.buttQuit.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.buttQuit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.buttQuit.Location = New System.Drawing.Point(0, 117)
        Me.buttQuit.Name = "buttQuit"
        Me.buttQuit.Size = New System.Drawing.Size(220, 53)
        Me.buttQuit.TabIndex = 13
        Me.buttQuit.Text = "退出"
        Me.buttQuit.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Gray
        Me.Panel1.Controls.Add(Me.pKey)
        Me.Panel1.Controls.Add(Me.pXx)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(592, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(220, 585)
        Me.Panel1.TabIndex = 2
        '
        'pKey
        '
        Me.pKey.BackColor = System.Drawing.Color.Black
        Me.pKey.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pKey.Location = New System.Drawing.Point(0, 0)
        Me.pKey.Name = "pKey"
        Me.pKey.Size = New System.Drawing.Size(220, 415)
        Me.pKey.TabIndex = 1
        '
        'pXx
        '
        Me.pXx.Controls.Add(Me.buttQuit)
        Me.pXx.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pXx.Location = New System.Drawing.Point(0, 415)
        Me.pXx.Name = "pXx"
        Me.pXx.Size = New System.Drawing.Size(220, 170)
        Me.pXx.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.dg)
        Me.Panel2.Controls.Add(Me.Panel5)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 39)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(592, 487)
        Me.Panel2.TabIndex = 3
        '
        'dg
        '
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToDeleteRows = False
        Me.dg.AllowUserToResizeColumns = False
        Me.dg.AllowUserToResizeRows = False
        Me.dg.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dg.BackgroundColor = System.Drawing.Color.Black
        Me.dg.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dg.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.pdsl, Me.dssl, Me.sy, Me.spno, Me.longmc})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg.DefaultCellStyle = DataGridViewCellStyle2
        Me.dg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dg.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dg.GridColor = System.Drawing.Color.DimGray
        Me.dg.Location = New System.Drawing.Point(0, 0)
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dg.RowHeadersVisible = False
        Me.dg.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.dg.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dg.RowTemplate.Height = 23
        Me.dg.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dg.Size = New System.Drawing.Size(592, 382)
        Me.dg.TabIndex = 22
        '
        'pdsl
        '
        Me.pdsl.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.pdsl.DataPropertyName = "pdsl"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Lime
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = "0.00"
        Me.pdsl.DefaultCellStyle = DataGridViewCellStyle5
        Me.pdsl.FillWeight = 30.0!
        Me.pdsl.HeaderText = "盘点数"
        Me.pdsl.Name = "pdsl"
        Me.pdsl.ReadOnly = True
        Me.pdsl.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.pdsl.Width = 78
        '
        'dssl
        '
        Me.dssl.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dssl.DataPropertyName = "dssl"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = "0.00"
        Me.dssl.DefaultCellStyle = DataGridViewCellStyle6
        Me.dssl.FillWeight = 30.0!
        Me.dssl.HeaderText = "微机数"
        Me.dssl.Name = "dssl"
        Me.dssl.ReadOnly = True
        Me.dssl.Width = 78
        '
        'sy
        '
        Me.sy.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.sy.DataPropertyName = "sysl"
        Me.sy.FillWeight = 70.0!
        Me.sy.HeaderText = "损益数"
        Me.sy.Name = "sy"
        Me.sy.ReadOnly = True
        Me.sy.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'spno
        '
        Me.spno.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.spno.DataPropertyName = "spno"
        Me.spno.FillWeight = 40.0!
        Me.spno.HeaderText = "编号"
        Me.spno.Name = "spno"
        Me.spno.ReadOnly = True
        Me.spno.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.spno.Width = 80
        '
        'longmc
        '
        Me.longmc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.longmc.DataPropertyName = "longmc"
        Me.longmc.FillWeight = 80.0!
        Me.longmc.HeaderText = "名称"
        Me.longmc.Name = "longmc"
        Me.longmc.ReadOnly = True
        Me.longmc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.DimGray
        Me.Panel5.Controls.Add(Me.labsyje)
        Me.Panel5.Controls.Add(Me.labzmje)
        Me.Panel5.Controls.Add(Me.labPdje)
        Me.Panel5.Controls.Add(Me.Panel3)
        Me.Panel5.Controls.Add(Me.labCount)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 382)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(592, 105)
        Me.Panel5.TabIndex = 6
        '
        'labsyje
        '
        Me.labsyje.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labsyje.ForeColor = System.Drawing.Color.Red
        Me.labsyje.Location = New System.Drawing.Point(438, 3)
        Me.labsyje.Name = "labsyje"
        Me.labsyje.Size = New System.Drawing.Size(151, 24)
        Me.labsyje.TabIndex = 4
        Me.labsyje.Text = "损益金额:"
        Me.labsyje.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labzmje
        '
        Me.labzmje.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labzmje.ForeColor = System.Drawing.Color.Lime
        Me.labzmje.Location = New System.Drawing.Point(261, 3)
        Me.labzmje.Name = "labzmje"
        Me.labzmje.Size = New System.Drawing.Size(174, 24)
        Me.labzmje.TabIndex = 3
        Me.labzmje.Text = "帐面金额:"
        Me.labzmje.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labPdje
        '
        Me.labPdje.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labPdje.ForeColor = System.Drawing.Color.Lime
        Me.labPdje.Location = New System.Drawing.Point(105, 3)
        Me.labPdje.Name = "labPdje"
        Me.labPdje.Size = New System.Drawing.Size(150, 24)
        Me.labPdje.TabIndex = 2
        Me.labPdje.Text = "盘点金额:"
        Me.labPdje.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Black
        Me.Panel3.Controls.Add(Me.labtm)
        Me.Panel3.Controls.Add(Me.labmrcs)
        Me.Panel3.Controls.Add(Me.labfl)
        Me.Panel3.Controls.Add(Me.lablsj)
        Me.Panel3.Controls.Add(Me.labjhj)
        Me.Panel3.Controls.Add(Me.labdw)
        Me.Panel3.Controls.Add(Me.labspgg)
        Me.Panel3.Controls.Add(Me.labmc)
        Me.Panel3.Controls.Add(Me.PictureBox1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 30)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(592, 75)
        Me.Panel3.TabIndex = 1
        '
        'labtm
        '
        Me.labtm.BackColor = System.Drawing.Color.Black
        Me.labtm.Font = New System.Drawing.Font("黑体", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labtm.ForeColor = System.Drawing.Color.White
        Me.labtm.Location = New System.Drawing.Point(3, 53)
        Me.labtm.Name = "labtm"
        Me.labtm.Size = New System.Drawing.Size(282, 20)
        Me.labtm.TabIndex = 28
        Me.labtm.Text = "条码:6901028149211"
        Me.labtm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labmrcs
        '
        Me.labmrcs.BackColor = System.Drawing.Color.Black
        Me.labmrcs.Font = New System.Drawing.Font("黑体", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labmrcs.ForeColor = System.Drawing.Color.White
        Me.labmrcs.Location = New System.Drawing.Point(434, 29)
        Me.labmrcs.Name = "labmrcs"
        Me.labmrcs.Size = New System.Drawing.Size(154, 23)
        Me.labmrcs.TabIndex = 27
        Me.labmrcs.Text = "厂家:000112"
        Me.labmrcs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labfl
        '
        Me.labfl.BackColor = System.Drawing.Color.Black
        Me.labfl.Font = New System.Drawing.Font("黑体", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labfl.ForeColor = System.Drawing.Color.White
        Me.labfl.Location = New System.Drawing.Point(286, 29)
        Me.labfl.Name = "labfl"
        Me.labfl.Size = New System.Drawing.Size(140, 23)
        Me.labfl.TabIndex = 26
        Me.labfl.Text = "分类:000112"
        Me.labfl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lablsj
        '
        Me.lablsj.BackColor = System.Drawing.Color.Black
        Me.lablsj.Font = New System.Drawing.Font("黑体", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lablsj.ForeColor = System.Drawing.Color.Lime
        Me.lablsj.Location = New System.Drawing.Point(443, 53)
        Me.lablsj.Name = "lablsj"
        Me.lablsj.Size = New System.Drawing.Size(146, 23)
        Me.lablsj.TabIndex = 25
        Me.lablsj.Text = "售价:25.86"
        Me.lablsj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labjhj
        '
        Me.labjhj.BackColor = System.Drawing.Color.Black
        Me.labjhj.Font = New System.Drawing.Font("黑体", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labjhj.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.labjhj.Location = New System.Drawing.Point(286, 53)
        Me.labjhj.Name = "labjhj"
        Me.labjhj.Size = New System.Drawing.Size(138, 23)
        Me.labjhj.TabIndex = 24
        Me.labjhj.Text = "进价:22.58"
        Me.labjhj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labdw
        '
        Me.labdw.BackColor = System.Drawing.Color.Black
        Me.labdw.Font = New System.Drawing.Font("黑体", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labdw.ForeColor = System.Drawing.Color.White
        Me.labdw.Location = New System.Drawing.Point(179, 29)
        Me.labdw.Name = "labdw"
        Me.labdw.Size = New System.Drawing.Size(106, 23)
        Me.labdw.TabIndex = 23
        Me.labdw.Text = "单位:瓶"
        Me.labdw.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labspgg
        '
        Me.labspgg.BackColor = System.Drawing.Color.Black
        Me.labspgg.Font = New System.Drawing.Font("黑体", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labspgg.ForeColor = System.Drawing.Color.White
        Me.labspgg.Location = New System.Drawing.Point(3, 30)
        Me.labspgg.Name = "labspgg"
        Me.labspgg.Size = New System.Drawing.Size(171, 20)
        Me.labspgg.TabIndex = 22
        Me.labspgg.Text = "规格:256*12"
        Me.labspgg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labmc
        '
        Me.labmc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labmc.BackColor = System.Drawing.Color.Black
        Me.labmc.Font = New System.Drawing.Font("黑体", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labmc.ForeColor = System.Drawing.Color.White
        Me.labmc.Location = New System.Drawing.Point(2, 5)
        Me.labmc.Name = "labmc"
        Me.labmc.Size = New System.Drawing.Size(584, 23)
        Me.labmc.TabIndex = 20
        Me.labmc.Text = "名称:【12345678】测试商品名称可能很长带上规格和单位"
        Me.labmc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(592, 3)
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'labCount
        '
        Me.labCount.ForeColor = System.Drawing.Color.White
        Me.labCount.Location = New System.Drawing.Point(5, 3)
        Me.labCount.Name = "labCount"
        Me.labCount.Size = New System.Drawing.Size(94, 24)
        Me.labCount.TabIndex = 0
        Me.labCount.Text = "数据量:1/1"
        '
        'frmPdInstant
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(812, 585)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.pb)
        Me.Controls.Add(Me.pT)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frmPdInstant"
        Me.Text = "即时盘点系统"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pT.ResumeLayout(False)
        Me.pT.PerformLayout()
        Me.pb.ResumeLayout(False)
        Me.pb.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.pXx.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pT As System.Windows.Forms.Panel
    Friend WithEvents pb As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents pXx As System.Windows.Forms.Panel
    Friend WithEvents pKey As System.Windows.Forms.Panel
    Friend WithEvents buttQuit As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents labCount As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents labm As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents labSl As System.Windows.Forms.Label
    Friend WithEvents labmc As System.Windows.Forms.Label
    Friend WithEvents labdw As System.Windows.Forms.Label
    Friend WithEvents labspgg As System.Windows.Forms.Label
    Friend WithEvents labjhj As System.Windows.Forms.Label
    Friend WithEvents lablsj As System.Windows.Forms.Label
    Friend WithEvents labfl As System.Windows.Forms.Label
    Friend WithEvents labmrcs As System.Windows.Forms.Label
    Friend WithEvents labtm As System.Windows.Forms.Label
    Friend WithEvents labsyje As System.Windows.Forms.Label
    Friend WithEvents labzmje As System.Windows.Forms.Label
    Friend WithEvents labPdje As System.Windows.Forms.Label
    Friend WithEvents pdsl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dssl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents sy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents spno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents longmc As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
