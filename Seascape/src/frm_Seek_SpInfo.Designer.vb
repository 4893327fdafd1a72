<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Seek_SpInfo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Seek_SpInfo))
        Me.p_Info = New System.Windows.Forms.Panel
        Me.text_hyj = New System.Windows.Forms.TextBox
        Me.text_pfj = New System.Windows.Forms.TextBox
        Me.text_lsj = New System.Windows.Forms.TextBox
        Me.text_dssl = New System.Windows.Forms.TextBox
        Me.text_bz = New System.Windows.Forms.TextBox
        Me.text_longmc = New System.Windows.Forms.TextBox
        Me.text_dw = New System.Windows.Forms.TextBox
        Me.text_spgg = New System.Windows.Forms.TextBox
        Me.text_Spno = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.butt_Quit = New TouchPro.MicroLabel(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.text_jhj = New System.Windows.Forms.TextBox
        Me.lab_jhj = New System.Windows.Forms.Label
        Me.text_psj = New System.Windows.Forms.TextBox
        Me.lab_psj = New System.Windows.Forms.Label
        Me.p_Info.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'p_Info
        '
        Me.p_Info.BackColor = System.Drawing.Color.Black
        Me.p_Info.Controls.Add(Me.text_psj)
        Me.p_Info.Controls.Add(Me.lab_psj)
        Me.p_Info.Controls.Add(Me.text_jhj)
        Me.p_Info.Controls.Add(Me.lab_jhj)
        Me.p_Info.Controls.Add(Me.text_hyj)
        Me.p_Info.Controls.Add(Me.text_pfj)
        Me.p_Info.Controls.Add(Me.text_lsj)
        Me.p_Info.Controls.Add(Me.text_dssl)
        Me.p_Info.Controls.Add(Me.text_bz)
        Me.p_Info.Controls.Add(Me.text_longmc)
        Me.p_Info.Controls.Add(Me.text_dw)
        Me.p_Info.Controls.Add(Me.text_spgg)
        Me.p_Info.Controls.Add(Me.text_Spno)
        Me.p_Info.Controls.Add(Me.Label10)
        Me.p_Info.Controls.Add(Me.Label9)
        Me.p_Info.Controls.Add(Me.Label8)
        Me.p_Info.Controls.Add(Me.Label7)
        Me.p_Info.Controls.Add(Me.Label6)
        Me.p_Info.Controls.Add(Me.Label5)
        Me.p_Info.Controls.Add(Me.Label4)
        Me.p_Info.Controls.Add(Me.Label3)
        Me.p_Info.Controls.Add(Me.Label2)
        Me.p_Info.Controls.Add(Me.PictureBox2)
        Me.p_Info.Controls.Add(Me.Panel2)
        Me.p_Info.Controls.Add(Me.PictureBox1)
        Me.p_Info.Controls.Add(Me.Label1)
        Me.p_Info.Dock = System.Windows.Forms.DockStyle.Fill
        Me.p_Info.Location = New System.Drawing.Point(3, 3)
        Me.p_Info.Name = "p_Info"
        Me.p_Info.Size = New System.Drawing.Size(677, 483)
        Me.p_Info.TabIndex = 0
        '
        'text_hyj
        '
        Me.text_hyj.BackColor = System.Drawing.Color.Black
        Me.text_hyj.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.text_hyj.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.text_hyj.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.text_hyj.Location = New System.Drawing.Point(556, 300)
        Me.text_hyj.Name = "text_hyj"
        Me.text_hyj.ReadOnly = True
        Me.text_hyj.Size = New System.Drawing.Size(118, 27)
        Me.text_hyj.TabIndex = 56
        Me.text_hyj.TabStop = False
        Me.text_hyj.Text = "text_hyj"
        Me.text_hyj.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'text_pfj
        '
        Me.text_pfj.BackColor = System.Drawing.Color.Black
        Me.text_pfj.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.text_pfj.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.text_pfj.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.text_pfj.Location = New System.Drawing.Point(316, 300)
        Me.text_pfj.Name = "text_pfj"
        Me.text_pfj.ReadOnly = True
        Me.text_pfj.Size = New System.Drawing.Size(166, 27)
        Me.text_pfj.TabIndex = 55
        Me.text_pfj.TabStop = False
        Me.text_pfj.Text = "text_pfj"
        Me.text_pfj.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'text_lsj
        '
        Me.text_lsj.BackColor = System.Drawing.Color.Black
        Me.text_lsj.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.text_lsj.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.text_lsj.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.text_lsj.Location = New System.Drawing.Point(70, 300)
        Me.text_lsj.Name = "text_lsj"
        Me.text_lsj.ReadOnly = True
        Me.text_lsj.Size = New System.Drawing.Size(166, 27)
        Me.text_lsj.TabIndex = 54
        Me.text_lsj.TabStop = False
        Me.text_lsj.Text = "text_lsj"
        Me.text_lsj.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'text_dssl
        '
        Me.text_dssl.BackColor = System.Drawing.Color.Black
        Me.text_dssl.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.text_dssl.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.text_dssl.ForeColor = System.Drawing.Color.Lime
        Me.text_dssl.Location = New System.Drawing.Point(69, 230)
        Me.text_dssl.Name = "text_dssl"
        Me.text_dssl.ReadOnly = True
        Me.text_dssl.Size = New System.Drawing.Size(593, 27)
        Me.text_dssl.TabIndex = 53
        Me.text_dssl.TabStop = False
        Me.text_dssl.Text = "text_dssl"
        '
        'text_bz
        '
        Me.text_bz.BackColor = System.Drawing.Color.Black
        Me.text_bz.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.text_bz.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.text_bz.ForeColor = System.Drawing.Color.Lime
        Me.text_bz.Location = New System.Drawing.Point(69, 171)
        Me.text_bz.Name = "text_bz"
        Me.text_bz.ReadOnly = True
        Me.text_bz.Size = New System.Drawing.Size(593, 27)
        Me.text_bz.TabIndex = 52
        Me.text_bz.TabStop = False
        Me.text_bz.Text = "text_bz"
        '
        'text_longmc
        '
        Me.text_longmc.BackColor = System.Drawing.Color.Black
        Me.text_longmc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.text_longmc.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.text_longmc.ForeColor = System.Drawing.Color.Lime
        Me.text_longmc.Location = New System.Drawing.Point(69, 118)
        Me.text_longmc.Name = "text_longmc"
        Me.text_longmc.ReadOnly = True
        Me.text_longmc.Size = New System.Drawing.Size(593, 27)
        Me.text_longmc.TabIndex = 51
        Me.text_longmc.TabStop = False
        Me.text_longmc.Text = "text_longmc"
        '
        'text_dw
        '
        Me.text_dw.BackColor = System.Drawing.Color.Black
        Me.text_dw.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.text_dw.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.text_dw.ForeColor = System.Drawing.Color.Lime
        Me.text_dw.Location = New System.Drawing.Point(537, 68)
        Me.text_dw.Name = "text_dw"
        Me.text_dw.ReadOnly = True
        Me.text_dw.Size = New System.Drawing.Size(125, 27)
        Me.text_dw.TabIndex = 50
        Me.text_dw.TabStop = False
        Me.text_dw.Text = "text_dw"
        '
        'text_spgg
        '
        Me.text_spgg.BackColor = System.Drawing.Color.Black
        Me.text_spgg.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.text_spgg.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.text_spgg.ForeColor = System.Drawing.Color.Lime
        Me.text_spgg.Location = New System.Drawing.Point(305, 68)
        Me.text_spgg.Name = "text_spgg"
        Me.text_spgg.ReadOnly = True
        Me.text_spgg.Size = New System.Drawing.Size(166, 27)
        Me.text_spgg.TabIndex = 49
        Me.text_spgg.TabStop = False
        Me.text_spgg.Text = "text_spgg"
        '
        'text_Spno
        '
        Me.text_Spno.BackColor = System.Drawing.Color.Black
        Me.text_Spno.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.text_Spno.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.text_Spno.ForeColor = System.Drawing.Color.Lime
        Me.text_Spno.Location = New System.Drawing.Point(69, 68)
        Me.text_Spno.Name = "text_Spno"
        Me.text_Spno.ReadOnly = True
        Me.text_Spno.Size = New System.Drawing.Size(166, 27)
        Me.text_Spno.TabIndex = 48
        Me.text_Spno.TabStop = False
        Me.text_Spno.Text = "text_spno"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(481, 70)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(58, 27)
        Me.Label10.TabIndex = 47
        Me.Label10.Text = "单位:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(241, 69)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(58, 27)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "规格:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(481, 300)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 27)
        Me.Label8.TabIndex = 45
        Me.Label8.Text = "会员价:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(241, 300)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 27)
        Me.Label7.TabIndex = 44
        Me.Label7.Text = "批发价:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(13, 300)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 27)
        Me.Label6.TabIndex = 43
        Me.Label6.Text = "售价:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(13, 230)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 27)
        Me.Label5.TabIndex = 42
        Me.Label5.Text = "库存:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(13, 171)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 27)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "条码:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(13, 118)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 27)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "品名:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(13, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 27)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "编号:"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BackgroundImage = CType(resources.GetObject("PictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox2.Location = New System.Drawing.Point(0, 422)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(677, 5)
        Me.PictureBox2.TabIndex = 38
        Me.PictureBox2.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.butt_Quit)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 427)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(677, 56)
        Me.Panel2.TabIndex = 37
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(152, 14)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(250, 28)
        Me.Label11.TabIndex = 46
        Me.Label11.Text = "(按[ESC]或[取消]键退出)"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butt_Quit
        '
        Me.butt_Quit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butt_Quit.BackColor = System.Drawing.Color.Gray
        Me.butt_Quit.clickColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_Quit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Quit.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Quit.ForeColor = System.Drawing.Color.Maroon
        Me.butt_Quit.Image = CType(resources.GetObject("butt_Quit.Image"), System.Drawing.Image)
        Me.butt_Quit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_Quit.Location = New System.Drawing.Point(532, 5)
        Me.butt_Quit.Name = "butt_Quit"
        Me.butt_Quit.ObjMe = Nothing
        Me.butt_Quit.oldColor = System.Drawing.Color.Gray
        Me.butt_Quit.Size = New System.Drawing.Size(142, 46)
        Me.butt_Quit.TabIndex = 45
        Me.butt_Quit.Text = "退出"
        Me.butt_Quit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butt_Quit.touchSendText = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox1.Location = New System.Drawing.Point(0, 51)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(677, 5)
        Me.PictureBox1.TabIndex = 36
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("微软雅黑", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Yellow
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(677, 51)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "商品信息"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        '
        'text_jhj
        '
        Me.text_jhj.BackColor = System.Drawing.Color.Black
        Me.text_jhj.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.text_jhj.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.text_jhj.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.text_jhj.Location = New System.Drawing.Point(69, 367)
        Me.text_jhj.Name = "text_jhj"
        Me.text_jhj.ReadOnly = True
        Me.text_jhj.Size = New System.Drawing.Size(166, 27)
        Me.text_jhj.TabIndex = 58
        Me.text_jhj.TabStop = False
        Me.text_jhj.Text = "text_jhj"
        Me.text_jhj.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lab_jhj
        '
        Me.lab_jhj.AutoSize = True
        Me.lab_jhj.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_jhj.ForeColor = System.Drawing.Color.White
        Me.lab_jhj.Location = New System.Drawing.Point(12, 367)
        Me.lab_jhj.Name = "lab_jhj"
        Me.lab_jhj.Size = New System.Drawing.Size(58, 27)
        Me.lab_jhj.TabIndex = 57
        Me.lab_jhj.Text = "进价:"
        '
        'text_psj
        '
        Me.text_psj.BackColor = System.Drawing.Color.Black
        Me.text_psj.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.text_psj.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.text_psj.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.text_psj.Location = New System.Drawing.Point(316, 367)
        Me.text_psj.Name = "text_psj"
        Me.text_psj.ReadOnly = True
        Me.text_psj.Size = New System.Drawing.Size(166, 27)
        Me.text_psj.TabIndex = 60
        Me.text_psj.TabStop = False
        Me.text_psj.Text = "text_psj"
        Me.text_psj.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lab_psj
        '
        Me.lab_psj.AutoSize = True
        Me.lab_psj.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_psj.ForeColor = System.Drawing.Color.White
        Me.lab_psj.Location = New System.Drawing.Point(241, 367)
        Me.lab_psj.Name = "lab_psj"
        Me.lab_psj.Size = New System.Drawing.Size(78, 27)
        Me.lab_psj.TabIndex = 59
        Me.lab_psj.Text = "配送价:"
        '
        'frm_Seek_SpInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(683, 489)
        Me.ControlBox = False
        Me.Controls.Add(Me.p_Info)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Seek_SpInfo"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Seek_SpInfo"
        Me.p_Info.ResumeLayout(False)
        Me.p_Info.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents p_Info As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents butt_Quit As TouchPro.MicroLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents text_hyj As System.Windows.Forms.TextBox
    Friend WithEvents text_pfj As System.Windows.Forms.TextBox
    Friend WithEvents text_lsj As System.Windows.Forms.TextBox
    Friend WithEvents text_dssl As System.Windows.Forms.TextBox
    Friend WithEvents text_bz As System.Windows.Forms.TextBox
    Friend WithEvents text_longmc As System.Windows.Forms.TextBox
    Friend WithEvents text_dw As System.Windows.Forms.TextBox
    Friend WithEvents text_spgg As System.Windows.Forms.TextBox
    Friend WithEvents text_Spno As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents text_psj As System.Windows.Forms.TextBox
    Friend WithEvents lab_psj As System.Windows.Forms.Label
    Friend WithEvents text_jhj As System.Windows.Forms.TextBox
    Friend WithEvents lab_jhj As System.Windows.Forms.Label
End Class
