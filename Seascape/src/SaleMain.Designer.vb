<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SaleMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SaleMain))
        Me.PBottom = New System.Windows.Forms.Panel
        Me.labShowtmrData = New System.Windows.Forms.Label
        Me.labSpeed = New System.Windows.Forms.Label
        Me.labMessage = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.labXs = New System.Windows.Forms.Label
        Me.PTop = New System.Windows.Forms.Panel
        Me.labm = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.pic_Mail = New System.Windows.Forms.PictureBox
        Me.lab_Mail = New System.Windows.Forms.Label
        Me.lab_Ad_Theme = New System.Windows.Forms.Label
        Me.pic_AD = New System.Windows.Forms.PictureBox
        Me.paneKey = New System.Windows.Forms.Panel
        Me.labKey2 = New System.Windows.Forms.Label
        Me.labKey = New System.Windows.Forms.Label
        Me.PRight = New System.Windows.Forms.Panel
        Me.PRightMid = New System.Windows.Forms.Panel
        Me.PRightTop = New System.Windows.Forms.Panel
        Me.pCard = New Seascape.VipViewPanel
        Me.Pic = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.LabTimer = New System.Windows.Forms.Panel
        Me.labT = New System.Windows.Forms.Label
        Me.pWeather = New System.Windows.Forms.Panel
        Me.labVer = New System.Windows.Forms.Label
        Me.lab_Cods_Ver = New System.Windows.Forms.Label
        Me.lab_Pod_Ver = New System.Windows.Forms.Label
        Me.labWeather = New System.Windows.Forms.Label
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.pShu = New System.Windows.Forms.PictureBox
        Me.pRightBottom = New System.Windows.Forms.Panel
        Me.PMain = New System.Windows.Forms.Panel
        Me.Ttime = New System.Windows.Forms.Timer(Me.components)
        Me.TimerStop = New System.Windows.Forms.Timer(Me.components)
        Me.TPlatform = New System.Windows.Forms.Timer(Me.components)
        Me.PBottom.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PTop.SuspendLayout()
        CType(Me.pic_Mail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_AD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.paneKey.SuspendLayout()
        Me.PRight.SuspendLayout()
        Me.PRightTop.SuspendLayout()
        CType(Me.Pic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LabTimer.SuspendLayout()
        Me.pWeather.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pShu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pRightBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'PBottom
        '
        Me.PBottom.BackColor = System.Drawing.Color.Black
        Me.PBottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PBottom.Controls.Add(Me.labShowtmrData)
        Me.PBottom.Controls.Add(Me.labSpeed)
        Me.PBottom.Controls.Add(Me.labMessage)
        Me.PBottom.Controls.Add(Me.PictureBox4)
        Me.PBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PBottom.Location = New System.Drawing.Point(0, 534)
        Me.PBottom.Name = "PBottom"
        Me.PBottom.Size = New System.Drawing.Size(560, 66)
        Me.PBottom.TabIndex = 0
        '
        'labShowtmrData
        '
        Me.labShowtmrData.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.labShowtmrData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labShowtmrData.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labShowtmrData.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.labShowtmrData.Location = New System.Drawing.Point(0, 38)
        Me.labShowtmrData.Name = "labShowtmrData"
        Me.labShowtmrData.Size = New System.Drawing.Size(407, 26)
        Me.labShowtmrData.TabIndex = 0
        Me.labShowtmrData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labSpeed
        '
        Me.labSpeed.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.labSpeed.Dock = System.Windows.Forms.DockStyle.Right
        Me.labSpeed.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labSpeed.ForeColor = System.Drawing.Color.Cyan
        Me.labSpeed.Location = New System.Drawing.Point(407, 38)
        Me.labSpeed.Name = "labSpeed"
        Me.labSpeed.Size = New System.Drawing.Size(151, 26)
        Me.labSpeed.TabIndex = 2
        Me.labSpeed.Text = "速度"
        Me.labSpeed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labSpeed.Visible = False
        '
        'labMessage
        '
        Me.labMessage.Dock = System.Windows.Forms.DockStyle.Top
        Me.labMessage.Font = New System.Drawing.Font("微软雅黑", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labMessage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labMessage.Location = New System.Drawing.Point(0, 5)
        Me.labMessage.Name = "labMessage"
        Me.labMessage.Size = New System.Drawing.Size(558, 33)
        Me.labMessage.TabIndex = 6
        Me.labMessage.Text = "消息栏..."
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.BackgroundImage = CType(resources.GetObject("PictureBox4.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox4.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(558, 5)
        Me.PictureBox4.TabIndex = 37
        Me.PictureBox4.TabStop = False
        '
        'labXs
        '
        Me.labXs.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.labXs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labXs.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.labXs.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labXs.ForeColor = System.Drawing.Color.White
        Me.labXs.Location = New System.Drawing.Point(0, 38)
        Me.labXs.Name = "labXs"
        Me.labXs.Size = New System.Drawing.Size(240, 27)
        Me.labXs.TabIndex = 3
        Me.labXs.Text = "(初始化...)"
        Me.labXs.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PTop
        '
        Me.PTop.BackColor = System.Drawing.Color.Black
        Me.PTop.Controls.Add(Me.labm)
        Me.PTop.Controls.Add(Me.Label1)
        Me.PTop.Controls.Add(Me.pic_Mail)
        Me.PTop.Controls.Add(Me.lab_Mail)
        Me.PTop.Controls.Add(Me.lab_Ad_Theme)
        Me.PTop.Controls.Add(Me.pic_AD)
        Me.PTop.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PTop.Location = New System.Drawing.Point(0, 482)
        Me.PTop.Name = "PTop"
        Me.PTop.Size = New System.Drawing.Size(560, 52)
        Me.PTop.TabIndex = 1
        '
        'labm
        '
        Me.labm.BackColor = System.Drawing.Color.Black
        Me.labm.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.labm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labm.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labm.ForeColor = System.Drawing.Color.White
        Me.labm.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.labm.Location = New System.Drawing.Point(196, 0)
        Me.labm.Name = "labm"
        Me.labm.Size = New System.Drawing.Size(225, 41)
        Me.labm.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Location = New System.Drawing.Point(191, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(5, 52)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Label1"
        '
        'pic_Mail
        '
        Me.pic_Mail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pic_Mail.Dock = System.Windows.Forms.DockStyle.Right
        Me.pic_Mail.Image = CType(resources.GetObject("pic_Mail.Image"), System.Drawing.Image)
        Me.pic_Mail.Location = New System.Drawing.Point(421, 0)
        Me.pic_Mail.Name = "pic_Mail"
        Me.pic_Mail.Size = New System.Drawing.Size(56, 52)
        Me.pic_Mail.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Mail.TabIndex = 16
        Me.pic_Mail.TabStop = False
        Me.pic_Mail.Visible = False
        '
        'lab_Mail
        '
        Me.lab_Mail.BackColor = System.Drawing.Color.Transparent
        Me.lab_Mail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lab_Mail.Dock = System.Windows.Forms.DockStyle.Right
        Me.lab_Mail.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_Mail.ForeColor = System.Drawing.Color.Fuchsia
        Me.lab_Mail.Location = New System.Drawing.Point(477, 0)
        Me.lab_Mail.Name = "lab_Mail"
        Me.lab_Mail.Size = New System.Drawing.Size(83, 52)
        Me.lab_Mail.TabIndex = 17
        Me.lab_Mail.Text = "【100】78+F4查看"
        Me.lab_Mail.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lab_Mail.Visible = False
        '
        'lab_Ad_Theme
        '
        Me.lab_Ad_Theme.BackColor = System.Drawing.Color.Transparent
        Me.lab_Ad_Theme.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lab_Ad_Theme.Dock = System.Windows.Forms.DockStyle.Left
        Me.lab_Ad_Theme.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_Ad_Theme.ForeColor = System.Drawing.Color.Fuchsia
        Me.lab_Ad_Theme.Location = New System.Drawing.Point(88, 0)
        Me.lab_Ad_Theme.Name = "lab_Ad_Theme"
        Me.lab_Ad_Theme.Size = New System.Drawing.Size(103, 52)
        Me.lab_Ad_Theme.TabIndex = 20
        Me.lab_Ad_Theme.Text = "够30立减5元"
        Me.lab_Ad_Theme.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lab_Ad_Theme.Visible = False
        '
        'pic_AD
        '
        Me.pic_AD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pic_AD.Dock = System.Windows.Forms.DockStyle.Left
        Me.pic_AD.Image = CType(resources.GetObject("pic_AD.Image"), System.Drawing.Image)
        Me.pic_AD.Location = New System.Drawing.Point(0, 0)
        Me.pic_AD.Name = "pic_AD"
        Me.pic_AD.Size = New System.Drawing.Size(88, 52)
        Me.pic_AD.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_AD.TabIndex = 19
        Me.pic_AD.TabStop = False
        Me.pic_AD.Visible = False
        '
        'paneKey
        '
        Me.paneKey.Controls.Add(Me.labKey2)
        Me.paneKey.Controls.Add(Me.labKey)
        Me.paneKey.Cursor = System.Windows.Forms.Cursors.Hand
        Me.paneKey.Dock = System.Windows.Forms.DockStyle.Fill
        Me.paneKey.Location = New System.Drawing.Point(0, 0)
        Me.paneKey.Name = "paneKey"
        Me.paneKey.Size = New System.Drawing.Size(240, 38)
        Me.paneKey.TabIndex = 15
        '
        'labKey2
        '
        Me.labKey2.BackColor = System.Drawing.Color.Transparent
        Me.labKey2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labKey2.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labKey2.ForeColor = System.Drawing.Color.Silver
        Me.labKey2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labKey2.Location = New System.Drawing.Point(103, 8)
        Me.labKey2.Name = "labKey2"
        Me.labKey2.Size = New System.Drawing.Size(64, 25)
        Me.labKey2.TabIndex = 15
        Me.labKey2.Text = "键盘"
        Me.labKey2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labKey
        '
        Me.labKey.BackColor = System.Drawing.Color.Transparent
        Me.labKey.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labKey.Font = New System.Drawing.Font("微软雅黑", 24.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labKey.ForeColor = System.Drawing.Color.White
        Me.labKey.Image = CType(resources.GetObject("labKey.Image"), System.Drawing.Image)
        Me.labKey.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labKey.Location = New System.Drawing.Point(39, 0)
        Me.labKey.Name = "labKey"
        Me.labKey.Size = New System.Drawing.Size(68, 39)
        Me.labKey.TabIndex = 14
        Me.labKey.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PRight
        '
        Me.PRight.BackColor = System.Drawing.Color.Black
        Me.PRight.Controls.Add(Me.PRightMid)
        Me.PRight.Controls.Add(Me.PRightTop)
        Me.PRight.Controls.Add(Me.pShu)
        Me.PRight.Controls.Add(Me.pRightBottom)
        Me.PRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.PRight.Location = New System.Drawing.Point(560, 0)
        Me.PRight.Name = "PRight"
        Me.PRight.Size = New System.Drawing.Size(240, 600)
        Me.PRight.TabIndex = 2
        '
        'PRightMid
        '
        Me.PRightMid.BackColor = System.Drawing.Color.Black
        Me.PRightMid.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.PRightMid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PRightMid.Location = New System.Drawing.Point(1, 175)
        Me.PRightMid.Name = "PRightMid"
        Me.PRightMid.Size = New System.Drawing.Size(239, 360)
        Me.PRightMid.TabIndex = 1
        '
        'PRightTop
        '
        Me.PRightTop.BackColor = System.Drawing.Color.Black
        Me.PRightTop.Controls.Add(Me.pCard)
        Me.PRightTop.Controls.Add(Me.Pic)
        Me.PRightTop.Controls.Add(Me.PictureBox1)
        Me.PRightTop.Controls.Add(Me.LabTimer)
        Me.PRightTop.Controls.Add(Me.pWeather)
        Me.PRightTop.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.PRightTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PRightTop.Location = New System.Drawing.Point(1, 0)
        Me.PRightTop.Name = "PRightTop"
        Me.PRightTop.Size = New System.Drawing.Size(239, 175)
        Me.PRightTop.TabIndex = 8
        '
        'pCard
        '
        Me.pCard.BackColor = System.Drawing.Color.Red
        Me.pCard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pCard.Location = New System.Drawing.Point(0, 0)
        Me.pCard.Name = "pCard"
        Me.pCard.Size = New System.Drawing.Size(239, 76)
        Me.pCard.TabIndex = 36
        Me.pCard.Visible = False
        '
        'Pic
        '
        Me.Pic.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pic.Image = CType(resources.GetObject("Pic.Image"), System.Drawing.Image)
        Me.Pic.Location = New System.Drawing.Point(0, 0)
        Me.Pic.Name = "Pic"
        Me.Pic.Size = New System.Drawing.Size(239, 76)
        Me.Pic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic.TabIndex = 11
        Me.Pic.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox1.Location = New System.Drawing.Point(0, 76)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(239, 5)
        Me.PictureBox1.TabIndex = 35
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'LabTimer
        '
        Me.LabTimer.Controls.Add(Me.labT)
        Me.LabTimer.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabTimer.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabTimer.ForeColor = System.Drawing.Color.White
        Me.LabTimer.Location = New System.Drawing.Point(0, 81)
        Me.LabTimer.Name = "LabTimer"
        Me.LabTimer.Size = New System.Drawing.Size(239, 20)
        Me.LabTimer.TabIndex = 10
        '
        'labT
        '
        Me.labT.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.labT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labT.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labT.ForeColor = System.Drawing.Color.White
        Me.labT.Location = New System.Drawing.Point(0, 0)
        Me.labT.Name = "labT"
        Me.labT.Size = New System.Drawing.Size(239, 20)
        Me.labT.TabIndex = 0
        Me.labT.Text = "2011-06-01 12:12:12"
        Me.labT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pWeather
        '
        Me.pWeather.Controls.Add(Me.labVer)
        Me.pWeather.Controls.Add(Me.lab_Cods_Ver)
        Me.pWeather.Controls.Add(Me.lab_Pod_Ver)
        Me.pWeather.Controls.Add(Me.labWeather)
        Me.pWeather.Controls.Add(Me.PictureBox3)
        Me.pWeather.Controls.Add(Me.PictureBox2)
        Me.pWeather.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pWeather.Location = New System.Drawing.Point(0, 101)
        Me.pWeather.Name = "pWeather"
        Me.pWeather.Size = New System.Drawing.Size(239, 74)
        Me.pWeather.TabIndex = 31
        '
        'labVer
        '
        Me.labVer.BackColor = System.Drawing.Color.Transparent
        Me.labVer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labVer.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labVer.ForeColor = System.Drawing.Color.Lime
        Me.labVer.Location = New System.Drawing.Point(0, 2)
        Me.labVer.Name = "labVer"
        Me.labVer.Size = New System.Drawing.Size(239, 36)
        Me.labVer.TabIndex = 39
        Me.labVer.Text = "主程序:0.0.0.0" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  服务:0.0.0.0 2011-06-10 12:00:00"
        Me.labVer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lab_Cods_Ver
        '
        Me.lab_Cods_Ver.BackColor = System.Drawing.Color.Transparent
        Me.lab_Cods_Ver.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lab_Cods_Ver.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_Cods_Ver.ForeColor = System.Drawing.Color.Lime
        Me.lab_Cods_Ver.Location = New System.Drawing.Point(0, 38)
        Me.lab_Cods_Ver.Name = "lab_Cods_Ver"
        Me.lab_Cods_Ver.Size = New System.Drawing.Size(239, 17)
        Me.lab_Cods_Ver.TabIndex = 40
        Me.lab_Cods_Ver.Text = "配置号:20160112_01"
        Me.lab_Cods_Ver.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lab_Pod_Ver
        '
        Me.lab_Pod_Ver.BackColor = System.Drawing.Color.Transparent
        Me.lab_Pod_Ver.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lab_Pod_Ver.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_Pod_Ver.ForeColor = System.Drawing.Color.Cyan
        Me.lab_Pod_Ver.Location = New System.Drawing.Point(0, 55)
        Me.lab_Pod_Ver.Name = "lab_Pod_Ver"
        Me.lab_Pod_Ver.Size = New System.Drawing.Size(239, 17)
        Me.lab_Pod_Ver.TabIndex = 41
        Me.lab_Pod_Ver.Text = "小票版本:20160112_01"
        Me.lab_Pod_Ver.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labWeather
        '
        Me.labWeather.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labWeather.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labWeather.ForeColor = System.Drawing.Color.LightGray
        Me.labWeather.Location = New System.Drawing.Point(64, 8)
        Me.labWeather.Name = "labWeather"
        Me.labWeather.Size = New System.Drawing.Size(172, 60)
        Me.labWeather.TabIndex = 1
        Me.labWeather.Text = "【晴天】"
        Me.labWeather.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labWeather.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.BackgroundImage = CType(resources.GetObject("PictureBox3.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(239, 2)
        Me.PictureBox3.TabIndex = 34
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BackgroundImage = CType(resources.GetObject("PictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox2.Location = New System.Drawing.Point(0, 72)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(239, 2)
        Me.PictureBox2.TabIndex = 30
        Me.PictureBox2.TabStop = False
        '
        'pShu
        '
        Me.pShu.Dock = System.Windows.Forms.DockStyle.Left
        Me.pShu.Image = CType(resources.GetObject("pShu.Image"), System.Drawing.Image)
        Me.pShu.Location = New System.Drawing.Point(0, 0)
        Me.pShu.Name = "pShu"
        Me.pShu.Size = New System.Drawing.Size(1, 535)
        Me.pShu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pShu.TabIndex = 9
        Me.pShu.TabStop = False
        '
        'pRightBottom
        '
        Me.pRightBottom.Controls.Add(Me.paneKey)
        Me.pRightBottom.Controls.Add(Me.labXs)
        Me.pRightBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pRightBottom.Location = New System.Drawing.Point(0, 535)
        Me.pRightBottom.Name = "pRightBottom"
        Me.pRightBottom.Size = New System.Drawing.Size(240, 65)
        Me.pRightBottom.TabIndex = 10
        '
        'PMain
        '
        Me.PMain.BackColor = System.Drawing.Color.Black
        Me.PMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PMain.Location = New System.Drawing.Point(0, 0)
        Me.PMain.Name = "PMain"
        Me.PMain.Size = New System.Drawing.Size(560, 482)
        Me.PMain.TabIndex = 4
        '
        'Ttime
        '
        Me.Ttime.Interval = 1000
        '
        'TimerStop
        '
        Me.TimerStop.Interval = 400
        '
        'TPlatform
        '
        Me.TPlatform.Interval = 1000
        '
        'SaleMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.PMain)
        Me.Controls.Add(Me.PTop)
        Me.Controls.Add(Me.PBottom)
        Me.Controls.Add(Me.PRight)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "SaleMain"
        Me.ShowInTaskbar = False
        Me.Text = "营业收款"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PBottom.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PTop.ResumeLayout(False)
        Me.PTop.PerformLayout()
        CType(Me.pic_Mail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_AD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.paneKey.ResumeLayout(False)
        Me.PRight.ResumeLayout(False)
        Me.PRightTop.ResumeLayout(False)
        CType(Me.Pic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LabTimer.ResumeLayout(False)
        Me.pWeather.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pShu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pRightBottom.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PBottom As System.Windows.Forms.Panel
    Friend WithEvents PTop As System.Windows.Forms.Panel
    Friend WithEvents PRight As System.Windows.Forms.Panel
    Friend WithEvents PMain As System.Windows.Forms.Panel
    Friend WithEvents PRightMid As System.Windows.Forms.Panel
    Friend WithEvents PRightTop As System.Windows.Forms.Panel
    Friend WithEvents Ttime As System.Windows.Forms.Timer
    Friend WithEvents LabTimer As System.Windows.Forms.Panel
    Friend WithEvents labm As System.Windows.Forms.TextBox
    Friend WithEvents Pic As System.Windows.Forms.PictureBox
    Friend WithEvents pWeather As System.Windows.Forms.Panel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents labWeather As System.Windows.Forms.Label
    Friend WithEvents labShowtmrData As System.Windows.Forms.Label
    Friend WithEvents labT As System.Windows.Forms.Label
    Friend WithEvents labKey As System.Windows.Forms.Label
    Friend WithEvents labSpeed As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents pShu As System.Windows.Forms.PictureBox
    Friend WithEvents paneKey As System.Windows.Forms.Panel
    Friend WithEvents labKey2 As System.Windows.Forms.Label
    Friend WithEvents labXs As System.Windows.Forms.Label
    Friend WithEvents labVer As System.Windows.Forms.Label
    Friend WithEvents TimerStop As System.Windows.Forms.Timer
    Friend WithEvents labMessage As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents pRightBottom As System.Windows.Forms.Panel
    Friend WithEvents pCard As Seascape.VipViewPanel
    Friend WithEvents TPlatform As System.Windows.Forms.Timer
    Friend WithEvents pic_Mail As System.Windows.Forms.PictureBox
    Friend WithEvents lab_Mail As System.Windows.Forms.Label
    Friend WithEvents lab_Cods_Ver As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pic_AD As System.Windows.Forms.PictureBox
    Friend WithEvents lab_Ad_Theme As System.Windows.Forms.Label
    Friend WithEvents lab_Pod_Ver As System.Windows.Forms.Label
End Class
