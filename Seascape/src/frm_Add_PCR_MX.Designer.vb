<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Add_PCR_MX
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

    'Windows 窗体设计器所必须的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必须的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Add_PCR_MX))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.butt_Add = New TouchPro.MicroLabel(Me.components)
        Me.Label6 = New System.Windows.Forms.Label()
        Me.butt_Jian = New TouchPro.MicroLabel(Me.components)
        Me.text_Sl = New System.Windows.Forms.TextBox()
        Me.MicroLabel2 = New TouchPro.MicroLabel(Me.components)
        Me.butt_Quit = New TouchPro.MicroLabel(Me.components)
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.text_lsj = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.text_dw = New System.Windows.Forms.TextBox()
        Me.text_bz = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.text_longmc = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.text_spgg = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.text_Spno = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.MicroLabel1 = New TouchPro.MicroLabel(Me.components)
        Me.butt_Seek = New TouchPro.MicroLabel(Me.components)
        Me.text_Sr = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Controls.Add(Me.butt_Add)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.butt_Jian)
        Me.Panel1.Controls.Add(Me.text_Sl)
        Me.Panel1.Controls.Add(Me.MicroLabel2)
        Me.Panel1.Controls.Add(Me.butt_Quit)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(716, 293)
        Me.Panel1.TabIndex = 0
        '
        'butt_Add
        '
        Me.butt_Add.BackColor = System.Drawing.Color.RoyalBlue
        Me.butt_Add.clickColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.butt_Add.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Add.Dock = System.Windows.Forms.DockStyle.Right
        Me.butt_Add.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Add.ForeColor = System.Drawing.Color.White
        Me.butt_Add.Image = CType(resources.GetObject("butt_Add.Image"), System.Drawing.Image)
        Me.butt_Add.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_Add.Location = New System.Drawing.Point(401, 237)
        Me.butt_Add.Name = "butt_Add"
        Me.butt_Add.ObjMe = Nothing
        Me.butt_Add.oldColor = System.Drawing.Color.RoyalBlue
        Me.butt_Add.Size = New System.Drawing.Size(159, 56)
        Me.butt_Add.TabIndex = 67
        Me.butt_Add.Text = "添加(&+)"
        Me.butt_Add.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butt_Add.touchSendText = False
        '
        'Label6
        '
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label6.Location = New System.Drawing.Point(560, 237)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(10, 56)
        Me.Label6.TabIndex = 71
        '
        'butt_Jian
        '
        Me.butt_Jian.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.butt_Jian.clickColor = System.Drawing.Color.Red
        Me.butt_Jian.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Jian.Dock = System.Windows.Forms.DockStyle.Left
        Me.butt_Jian.Font = New System.Drawing.Font("宋体", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Jian.ForeColor = System.Drawing.Color.White
        Me.butt_Jian.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_Jian.Location = New System.Drawing.Point(193, 237)
        Me.butt_Jian.Name = "butt_Jian"
        Me.butt_Jian.ObjMe = Nothing
        Me.butt_Jian.oldColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.butt_Jian.Size = New System.Drawing.Size(71, 56)
        Me.butt_Jian.TabIndex = 70
        Me.butt_Jian.Text = "-"
        Me.butt_Jian.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butt_Jian.touchSendText = False
        '
        'text_Sl
        '
        Me.text_Sl.BackColor = System.Drawing.Color.Black
        Me.text_Sl.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.text_Sl.Dock = System.Windows.Forms.DockStyle.Left
        Me.text_Sl.Font = New System.Drawing.Font("微软雅黑", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.text_Sl.ForeColor = System.Drawing.Color.White
        Me.text_Sl.Location = New System.Drawing.Point(68, 237)
        Me.text_Sl.Name = "text_Sl"
        Me.text_Sl.Size = New System.Drawing.Size(125, 64)
        Me.text_Sl.TabIndex = 68
        Me.text_Sl.Text = "1"
        Me.text_Sl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MicroLabel2
        '
        Me.MicroLabel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MicroLabel2.clickColor = System.Drawing.Color.Red
        Me.MicroLabel2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MicroLabel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.MicroLabel2.Font = New System.Drawing.Font("宋体", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.MicroLabel2.ForeColor = System.Drawing.Color.White
        Me.MicroLabel2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MicroLabel2.Location = New System.Drawing.Point(0, 237)
        Me.MicroLabel2.Name = "MicroLabel2"
        Me.MicroLabel2.ObjMe = Nothing
        Me.MicroLabel2.oldColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MicroLabel2.Size = New System.Drawing.Size(68, 56)
        Me.MicroLabel2.TabIndex = 69
        Me.MicroLabel2.Text = "+"
        Me.MicroLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MicroLabel2.touchSendText = False
        '
        'butt_Quit
        '
        Me.butt_Quit.BackColor = System.Drawing.Color.Green
        Me.butt_Quit.clickColor = System.Drawing.Color.Red
        Me.butt_Quit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Quit.Dock = System.Windows.Forms.DockStyle.Right
        Me.butt_Quit.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Quit.ForeColor = System.Drawing.Color.White
        Me.butt_Quit.Image = CType(resources.GetObject("butt_Quit.Image"), System.Drawing.Image)
        Me.butt_Quit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_Quit.Location = New System.Drawing.Point(570, 237)
        Me.butt_Quit.Name = "butt_Quit"
        Me.butt_Quit.ObjMe = Nothing
        Me.butt_Quit.oldColor = System.Drawing.Color.Green
        Me.butt_Quit.Size = New System.Drawing.Size(146, 56)
        Me.butt_Quit.TabIndex = 66
        Me.butt_Quit.Text = "退出"
        Me.butt_Quit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butt_Quit.touchSendText = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.text_lsj)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.text_dw)
        Me.Panel3.Controls.Add(Me.text_bz)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.text_longmc)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.text_spgg)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.text_Spno)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 59)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(716, 178)
        Me.Panel3.TabIndex = 65
        '
        'text_lsj
        '
        Me.text_lsj.BackColor = System.Drawing.Color.Black
        Me.text_lsj.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.text_lsj.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.text_lsj.ForeColor = System.Drawing.Color.Yellow
        Me.text_lsj.Location = New System.Drawing.Point(319, 124)
        Me.text_lsj.Name = "text_lsj"
        Me.text_lsj.ReadOnly = True
        Me.text_lsj.Size = New System.Drawing.Size(205, 27)
        Me.text_lsj.TabIndex = 66
        Me.text_lsj.TabStop = False
        Me.text_lsj.Text = "text_lsj"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Yellow
        Me.Label5.Location = New System.Drawing.Point(255, 124)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 27)
        Me.Label5.TabIndex = 65
        Me.Label5.Text = "价格:"
        '
        'text_dw
        '
        Me.text_dw.BackColor = System.Drawing.Color.Black
        Me.text_dw.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.text_dw.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.text_dw.ForeColor = System.Drawing.Color.Lime
        Me.text_dw.Location = New System.Drawing.Point(551, 21)
        Me.text_dw.Name = "text_dw"
        Me.text_dw.ReadOnly = True
        Me.text_dw.Size = New System.Drawing.Size(125, 27)
        Me.text_dw.TabIndex = 62
        Me.text_dw.TabStop = False
        Me.text_dw.Text = "text_dw"
        '
        'text_bz
        '
        Me.text_bz.BackColor = System.Drawing.Color.Black
        Me.text_bz.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.text_bz.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.text_bz.ForeColor = System.Drawing.Color.Lime
        Me.text_bz.Location = New System.Drawing.Point(83, 124)
        Me.text_bz.Name = "text_bz"
        Me.text_bz.ReadOnly = True
        Me.text_bz.Size = New System.Drawing.Size(593, 27)
        Me.text_bz.TabIndex = 64
        Me.text_bz.TabStop = False
        Me.text_bz.Text = "text_bz"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(27, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 27)
        Me.Label2.TabIndex = 54
        Me.Label2.Text = "编号:"
        '
        'text_longmc
        '
        Me.text_longmc.BackColor = System.Drawing.Color.Black
        Me.text_longmc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.text_longmc.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.text_longmc.ForeColor = System.Drawing.Color.Lime
        Me.text_longmc.Location = New System.Drawing.Point(83, 71)
        Me.text_longmc.Name = "text_longmc"
        Me.text_longmc.ReadOnly = True
        Me.text_longmc.Size = New System.Drawing.Size(593, 27)
        Me.text_longmc.TabIndex = 63
        Me.text_longmc.TabStop = False
        Me.text_longmc.Text = "text_longmc"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(27, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 27)
        Me.Label3.TabIndex = 55
        Me.Label3.Text = "品名:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(27, 124)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 27)
        Me.Label4.TabIndex = 56
        Me.Label4.Text = "条码:"
        '
        'text_spgg
        '
        Me.text_spgg.BackColor = System.Drawing.Color.Black
        Me.text_spgg.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.text_spgg.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.text_spgg.ForeColor = System.Drawing.Color.Lime
        Me.text_spgg.Location = New System.Drawing.Point(319, 21)
        Me.text_spgg.Name = "text_spgg"
        Me.text_spgg.ReadOnly = True
        Me.text_spgg.Size = New System.Drawing.Size(166, 27)
        Me.text_spgg.TabIndex = 61
        Me.text_spgg.TabStop = False
        Me.text_spgg.Text = "text_spgg"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(255, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(58, 27)
        Me.Label9.TabIndex = 58
        Me.Label9.Text = "规格:"
        '
        'text_Spno
        '
        Me.text_Spno.BackColor = System.Drawing.Color.Black
        Me.text_Spno.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.text_Spno.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.text_Spno.ForeColor = System.Drawing.Color.Lime
        Me.text_Spno.Location = New System.Drawing.Point(83, 21)
        Me.text_Spno.Name = "text_Spno"
        Me.text_Spno.ReadOnly = True
        Me.text_Spno.Size = New System.Drawing.Size(166, 27)
        Me.text_Spno.TabIndex = 60
        Me.text_Spno.TabStop = False
        Me.text_Spno.Text = "text_spno"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(495, 23)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(58, 27)
        Me.Label10.TabIndex = 59
        Me.Label10.Text = "单位:"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.MicroLabel1)
        Me.Panel2.Controls.Add(Me.butt_Seek)
        Me.Panel2.Controls.Add(Me.text_Sr)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.PictureBox2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(716, 59)
        Me.Panel2.TabIndex = 0
        '
        'MicroLabel1
        '
        Me.MicroLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MicroLabel1.BackColor = System.Drawing.Color.Green
        Me.MicroLabel1.clickColor = System.Drawing.Color.Lime
        Me.MicroLabel1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MicroLabel1.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.MicroLabel1.ForeColor = System.Drawing.Color.White
        Me.MicroLabel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MicroLabel1.Location = New System.Drawing.Point(620, 10)
        Me.MicroLabel1.Name = "MicroLabel1"
        Me.MicroLabel1.ObjMe = Nothing
        Me.MicroLabel1.oldColor = System.Drawing.Color.Green
        Me.MicroLabel1.Size = New System.Drawing.Size(93, 33)
        Me.MicroLabel1.TabIndex = 51
        Me.MicroLabel1.Text = "浏览"
        Me.MicroLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MicroLabel1.touchSendText = False
        '
        'butt_Seek
        '
        Me.butt_Seek.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butt_Seek.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_Seek.clickColor = System.Drawing.Color.Green
        Me.butt_Seek.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Seek.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Seek.ForeColor = System.Drawing.Color.White
        Me.butt_Seek.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_Seek.Location = New System.Drawing.Point(540, 10)
        Me.butt_Seek.Name = "butt_Seek"
        Me.butt_Seek.ObjMe = Nothing
        Me.butt_Seek.oldColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_Seek.Size = New System.Drawing.Size(74, 33)
        Me.butt_Seek.TabIndex = 50
        Me.butt_Seek.Text = "查询"
        Me.butt_Seek.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butt_Seek.touchSendText = False
        '
        'text_Sr
        '
        Me.text_Sr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.text_Sr.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.text_Sr.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.text_Sr.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.text_Sr.ForeColor = System.Drawing.Color.White
        Me.text_Sr.Location = New System.Drawing.Point(171, 12)
        Me.text_Sr.Name = "text_Sr"
        Me.text_Sr.Size = New System.Drawing.Size(364, 27)
        Me.text_Sr.TabIndex = 43
        Me.text_Sr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(10, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(157, 20)
        Me.Label1.TabIndex = 42
        Me.Label1.Text = "输入编号/条码:"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BackgroundImage = CType(resources.GetObject("PictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox2.Location = New System.Drawing.Point(0, 54)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(716, 5)
        Me.PictureBox2.TabIndex = 41
        Me.PictureBox2.TabStop = False
        '
        'frm_Add_PCR_MX
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(722, 299)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_Add_PCR_MX"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Add_PCR_MX"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents text_Sr As System.Windows.Forms.TextBox
    Friend WithEvents MicroLabel1 As TouchPro.MicroLabel
    Friend WithEvents butt_Seek As TouchPro.MicroLabel
    Friend WithEvents text_bz As System.Windows.Forms.TextBox
    Friend WithEvents text_longmc As System.Windows.Forms.TextBox
    Friend WithEvents text_dw As System.Windows.Forms.TextBox
    Friend WithEvents text_spgg As System.Windows.Forms.TextBox
    Friend WithEvents text_Spno As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents butt_Quit As TouchPro.MicroLabel
    Friend WithEvents butt_Add As TouchPro.MicroLabel
    Friend WithEvents butt_Jian As TouchPro.MicroLabel
    Friend WithEvents MicroLabel2 As TouchPro.MicroLabel
    Friend WithEvents text_Sl As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents text_lsj As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
