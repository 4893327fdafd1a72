<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class touch_SpList
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(touch_SpList))
        Me.p_TouchGroup = New System.Windows.Forms.Panel()
        Me.Sp9 = New Seascape.Sp_Touch_Item()
        Me.labNextPage = New Seascape.Sp_Touch_Item()
        Me.labPrevPage = New Seascape.Sp_Touch_Item()
        Me.Lp = New System.Windows.Forms.Label()
        Me.Sp8 = New Seascape.Sp_Touch_Item()
        Me.Sp7 = New Seascape.Sp_Touch_Item()
        Me.Sp6 = New Seascape.Sp_Touch_Item()
        Me.Sp5 = New Seascape.Sp_Touch_Item()
        Me.Sp4 = New Seascape.Sp_Touch_Item()
        Me.Sp3 = New Seascape.Sp_Touch_Item()
        Me.Sp2 = New Seascape.Sp_Touch_Item()
        Me.Sp1 = New Seascape.Sp_Touch_Item()
        Me.Sp0 = New Seascape.Sp_Touch_Item()
        Me.pShu = New System.Windows.Forms.PictureBox()
        Me.p_SpPage = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Page9 = New Seascape.Sp_Touch_Item()
        Me.Page8 = New Seascape.Sp_Touch_Item()
        Me.Page7 = New Seascape.Sp_Touch_Item()
        Me.Page6 = New Seascape.Sp_Touch_Item()
        Me.Page5 = New Seascape.Sp_Touch_Item()
        Me.Page4 = New Seascape.Sp_Touch_Item()
        Me.Page3 = New Seascape.Sp_Touch_Item()
        Me.Page2 = New Seascape.Sp_Touch_Item()
        Me.Page1 = New Seascape.Sp_Touch_Item()
        Me.Page0 = New Seascape.Sp_Touch_Item()
        Me.Pb = New System.Windows.Forms.PictureBox()
        Me.p_SpList = New System.Windows.Forms.Panel()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.ST0 = New Seascape.Sp_Touch_Item()
        Me.ST20 = New Seascape.Sp_Touch_Item()
        Me.ST19 = New Seascape.Sp_Touch_Item()
        Me.ST18 = New Seascape.Sp_Touch_Item()
        Me.ST17 = New Seascape.Sp_Touch_Item()
        Me.ST16 = New Seascape.Sp_Touch_Item()
        Me.ST15 = New Seascape.Sp_Touch_Item()
        Me.ST14 = New Seascape.Sp_Touch_Item()
        Me.ST13 = New Seascape.Sp_Touch_Item()
        Me.ST12 = New Seascape.Sp_Touch_Item()
        Me.ST11 = New Seascape.Sp_Touch_Item()
        Me.ST10 = New Seascape.Sp_Touch_Item()
        Me.ST9 = New Seascape.Sp_Touch_Item()
        Me.ST8 = New Seascape.Sp_Touch_Item()
        Me.ST7 = New Seascape.Sp_Touch_Item()
        Me.ST6 = New Seascape.Sp_Touch_Item()
        Me.ST5 = New Seascape.Sp_Touch_Item()
        Me.ST4 = New Seascape.Sp_Touch_Item()
        Me.ST3 = New Seascape.Sp_Touch_Item()
        Me.ST2 = New Seascape.Sp_Touch_Item()
        Me.ST1 = New Seascape.Sp_Touch_Item()
        Me.p_Sl = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.P_Sl_Input = New System.Windows.Forms.Panel()
        Me.butt_Cha = New Seascape.Sp_Touch_Item()
        Me.butt_Other = New Seascape.Sp_Touch_Item()
        Me.butt_Three = New Seascape.Sp_Touch_Item()
        Me.butt_One = New Seascape.Sp_Touch_Item()
        Me.butt_Tow = New Seascape.Sp_Touch_Item()
        Me.butt_Half = New Seascape.Sp_Touch_Item()
        Me.p_Sl_Bottom = New System.Windows.Forms.Panel()
        Me.text_Search = New System.Windows.Forms.TextBox()
        Me.Sp_Touch_Item1 = New Seascape.Sp_Touch_Item()
        Me.Timer1 = New System.Windows.Forms.Timer()
        Me.p_TouchGroup.SuspendLayout()
        CType(Me.pShu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.p_SpPage.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.p_SpList.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.p_Sl.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.P_Sl_Input.SuspendLayout()
        Me.p_Sl_Bottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'p_TouchGroup
        '
        Me.p_TouchGroup.Controls.Add(Me.Sp9)
        Me.p_TouchGroup.Controls.Add(Me.labNextPage)
        Me.p_TouchGroup.Controls.Add(Me.labPrevPage)
        Me.p_TouchGroup.Controls.Add(Me.Lp)
        Me.p_TouchGroup.Controls.Add(Me.Sp8)
        Me.p_TouchGroup.Controls.Add(Me.Sp7)
        Me.p_TouchGroup.Controls.Add(Me.Sp6)
        Me.p_TouchGroup.Controls.Add(Me.Sp5)
        Me.p_TouchGroup.Controls.Add(Me.Sp4)
        Me.p_TouchGroup.Controls.Add(Me.Sp3)
        Me.p_TouchGroup.Controls.Add(Me.Sp2)
        Me.p_TouchGroup.Controls.Add(Me.Sp1)
        Me.p_TouchGroup.Controls.Add(Me.Sp0)
        Me.p_TouchGroup.Controls.Add(Me.pShu)
        Me.p_TouchGroup.Dock = System.Windows.Forms.DockStyle.Right
        Me.p_TouchGroup.Location = New System.Drawing.Point(483, 0)
        Me.p_TouchGroup.Name = "p_TouchGroup"
        Me.p_TouchGroup.Size = New System.Drawing.Size(152, 678)
        Me.p_TouchGroup.TabIndex = 13
        '
        'Sp9
        '
        Me.Sp9.BackColor = System.Drawing.Color.Transparent
        Me.Sp9.checkedColor = System.Drawing.Color.Red
        Me.Sp9.clickColor = System.Drawing.Color.Red
        Me.Sp9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Sp9.drawColor = System.Drawing.Color.Green
        Me.Sp9.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Sp9.ForeColor = System.Drawing.Color.White
        Me.Sp9.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.Center
        Me.Sp9.isChecked = False
        Me.Sp9.Location = New System.Drawing.Point(6, 534)
        Me.Sp9.Name = "Sp9"
        Me.Sp9.ObjMe = Nothing
        Me.Sp9.opacity = 255
        Me.Sp9.parentid = ""
        Me.Sp9.radius = 2
        Me.Sp9.showtext = "第一页" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(品类1)"
        Me.Sp9.Size = New System.Drawing.Size(142, 55)
        Me.Sp9.SK = ""
        Me.Sp9.TabIndex = 120
        Me.Sp9.touchSendText = False
        '
        'labNextPage
        '
        Me.labNextPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.labNextPage.BackColor = System.Drawing.Color.Transparent
        Me.labNextPage.checkedColor = System.Drawing.Color.Red
        Me.labNextPage.clickColor = System.Drawing.Color.Red
        Me.labNextPage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labNextPage.drawColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labNextPage.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labNextPage.ForeColor = System.Drawing.Color.White
        Me.labNextPage.isChecked = False
        Me.labNextPage.Location = New System.Drawing.Point(79, 629)
        Me.labNextPage.Name = "labNextPage"
        Me.labNextPage.ObjMe = Nothing
        Me.labNextPage.opacity = 255
        Me.labNextPage.parentid = ""
        Me.labNextPage.radius = 4
        Me.labNextPage.showtext = "下一页"
        Me.labNextPage.Size = New System.Drawing.Size(70, 45)
        Me.labNextPage.SK = ""
        Me.labNextPage.TabIndex = 119
        Me.labNextPage.touchSendText = False
        '
        'labPrevPage
        '
        Me.labPrevPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.labPrevPage.BackColor = System.Drawing.Color.Transparent
        Me.labPrevPage.checkedColor = System.Drawing.Color.Red
        Me.labPrevPage.clickColor = System.Drawing.Color.Red
        Me.labPrevPage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labPrevPage.drawColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPrevPage.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labPrevPage.ForeColor = System.Drawing.Color.White
        Me.labPrevPage.isChecked = False
        Me.labPrevPage.Location = New System.Drawing.Point(3, 629)
        Me.labPrevPage.Name = "labPrevPage"
        Me.labPrevPage.ObjMe = Nothing
        Me.labPrevPage.opacity = 255
        Me.labPrevPage.parentid = ""
        Me.labPrevPage.radius = 4
        Me.labPrevPage.showtext = "上一页"
        Me.labPrevPage.Size = New System.Drawing.Size(70, 45)
        Me.labPrevPage.SK = ""
        Me.labPrevPage.TabIndex = 118
        Me.labPrevPage.touchSendText = False
        '
        'Lp
        '
        Me.Lp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lp.BackColor = System.Drawing.Color.White
        Me.Lp.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lp.ForeColor = System.Drawing.Color.Fuchsia
        Me.Lp.Location = New System.Drawing.Point(4, 593)
        Me.Lp.Name = "Lp"
        Me.Lp.Size = New System.Drawing.Size(145, 31)
        Me.Lp.TabIndex = 117
        Me.Lp.Text = "(0/0)"
        Me.Lp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Sp8
        '
        Me.Sp8.BackColor = System.Drawing.Color.Transparent
        Me.Sp8.checkedColor = System.Drawing.Color.Red
        Me.Sp8.clickColor = System.Drawing.Color.Red
        Me.Sp8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Sp8.drawColor = System.Drawing.Color.Green
        Me.Sp8.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Sp8.ForeColor = System.Drawing.Color.White
        Me.Sp8.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.Center
        Me.Sp8.isChecked = False
        Me.Sp8.Location = New System.Drawing.Point(6, 475)
        Me.Sp8.Name = "Sp8"
        Me.Sp8.ObjMe = Nothing
        Me.Sp8.opacity = 255
        Me.Sp8.parentid = ""
        Me.Sp8.radius = 2
        Me.Sp8.showtext = "第一页" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(品类1)"
        Me.Sp8.Size = New System.Drawing.Size(142, 55)
        Me.Sp8.SK = ""
        Me.Sp8.TabIndex = 116
        Me.Sp8.touchSendText = False
        '
        'Sp7
        '
        Me.Sp7.BackColor = System.Drawing.Color.Transparent
        Me.Sp7.checkedColor = System.Drawing.Color.Red
        Me.Sp7.clickColor = System.Drawing.Color.Red
        Me.Sp7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Sp7.drawColor = System.Drawing.Color.Green
        Me.Sp7.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Sp7.ForeColor = System.Drawing.Color.White
        Me.Sp7.isChecked = False
        Me.Sp7.Location = New System.Drawing.Point(6, 416)
        Me.Sp7.Name = "Sp7"
        Me.Sp7.ObjMe = Nothing
        Me.Sp7.opacity = 255
        Me.Sp7.parentid = ""
        Me.Sp7.radius = 2
        Me.Sp7.showtext = "第一页" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(品类1)"
        Me.Sp7.Size = New System.Drawing.Size(142, 55)
        Me.Sp7.SK = ""
        Me.Sp7.TabIndex = 115
        Me.Sp7.touchSendText = False
        '
        'Sp6
        '
        Me.Sp6.BackColor = System.Drawing.Color.Transparent
        Me.Sp6.checkedColor = System.Drawing.Color.Red
        Me.Sp6.clickColor = System.Drawing.Color.Red
        Me.Sp6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Sp6.drawColor = System.Drawing.Color.Green
        Me.Sp6.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Sp6.ForeColor = System.Drawing.Color.White
        Me.Sp6.isChecked = False
        Me.Sp6.Location = New System.Drawing.Point(6, 357)
        Me.Sp6.Name = "Sp6"
        Me.Sp6.ObjMe = Nothing
        Me.Sp6.opacity = 255
        Me.Sp6.parentid = ""
        Me.Sp6.radius = 2
        Me.Sp6.showtext = "第一页" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(品类1)"
        Me.Sp6.Size = New System.Drawing.Size(142, 55)
        Me.Sp6.SK = ""
        Me.Sp6.TabIndex = 114
        Me.Sp6.touchSendText = False
        '
        'Sp5
        '
        Me.Sp5.BackColor = System.Drawing.Color.Transparent
        Me.Sp5.checkedColor = System.Drawing.Color.Red
        Me.Sp5.clickColor = System.Drawing.Color.Red
        Me.Sp5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Sp5.drawColor = System.Drawing.Color.Green
        Me.Sp5.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Sp5.ForeColor = System.Drawing.Color.White
        Me.Sp5.isChecked = False
        Me.Sp5.Location = New System.Drawing.Point(6, 298)
        Me.Sp5.Name = "Sp5"
        Me.Sp5.ObjMe = Nothing
        Me.Sp5.opacity = 255
        Me.Sp5.parentid = ""
        Me.Sp5.radius = 2
        Me.Sp5.showtext = "第一页" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(品类1)"
        Me.Sp5.Size = New System.Drawing.Size(142, 55)
        Me.Sp5.SK = ""
        Me.Sp5.TabIndex = 113
        Me.Sp5.touchSendText = False
        '
        'Sp4
        '
        Me.Sp4.BackColor = System.Drawing.Color.Transparent
        Me.Sp4.checkedColor = System.Drawing.Color.Red
        Me.Sp4.clickColor = System.Drawing.Color.Red
        Me.Sp4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Sp4.drawColor = System.Drawing.Color.Green
        Me.Sp4.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Sp4.ForeColor = System.Drawing.Color.White
        Me.Sp4.isChecked = False
        Me.Sp4.Location = New System.Drawing.Point(6, 239)
        Me.Sp4.Name = "Sp4"
        Me.Sp4.ObjMe = Nothing
        Me.Sp4.opacity = 255
        Me.Sp4.parentid = ""
        Me.Sp4.radius = 2
        Me.Sp4.showtext = "第一页" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(品类1)"
        Me.Sp4.Size = New System.Drawing.Size(142, 55)
        Me.Sp4.SK = ""
        Me.Sp4.TabIndex = 112
        Me.Sp4.touchSendText = False
        '
        'Sp3
        '
        Me.Sp3.BackColor = System.Drawing.Color.Transparent
        Me.Sp3.checkedColor = System.Drawing.Color.Red
        Me.Sp3.clickColor = System.Drawing.Color.Red
        Me.Sp3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Sp3.drawColor = System.Drawing.Color.Green
        Me.Sp3.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Sp3.ForeColor = System.Drawing.Color.White
        Me.Sp3.isChecked = False
        Me.Sp3.Location = New System.Drawing.Point(6, 180)
        Me.Sp3.Name = "Sp3"
        Me.Sp3.ObjMe = Nothing
        Me.Sp3.opacity = 255
        Me.Sp3.parentid = ""
        Me.Sp3.radius = 2
        Me.Sp3.showtext = "第一页" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(品类1)"
        Me.Sp3.Size = New System.Drawing.Size(142, 55)
        Me.Sp3.SK = ""
        Me.Sp3.TabIndex = 111
        Me.Sp3.touchSendText = False
        '
        'Sp2
        '
        Me.Sp2.BackColor = System.Drawing.Color.Transparent
        Me.Sp2.checkedColor = System.Drawing.Color.Red
        Me.Sp2.clickColor = System.Drawing.Color.Red
        Me.Sp2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Sp2.drawColor = System.Drawing.Color.Green
        Me.Sp2.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Sp2.ForeColor = System.Drawing.Color.White
        Me.Sp2.isChecked = False
        Me.Sp2.Location = New System.Drawing.Point(6, 121)
        Me.Sp2.Name = "Sp2"
        Me.Sp2.ObjMe = Nothing
        Me.Sp2.opacity = 255
        Me.Sp2.parentid = ""
        Me.Sp2.radius = 2
        Me.Sp2.showtext = "第一页" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(品类1)"
        Me.Sp2.Size = New System.Drawing.Size(142, 55)
        Me.Sp2.SK = ""
        Me.Sp2.TabIndex = 110
        Me.Sp2.touchSendText = False
        '
        'Sp1
        '
        Me.Sp1.BackColor = System.Drawing.Color.Transparent
        Me.Sp1.checkedColor = System.Drawing.Color.Red
        Me.Sp1.clickColor = System.Drawing.Color.Red
        Me.Sp1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Sp1.drawColor = System.Drawing.Color.Green
        Me.Sp1.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Sp1.ForeColor = System.Drawing.Color.White
        Me.Sp1.isChecked = False
        Me.Sp1.Location = New System.Drawing.Point(6, 62)
        Me.Sp1.Name = "Sp1"
        Me.Sp1.ObjMe = Nothing
        Me.Sp1.opacity = 255
        Me.Sp1.parentid = ""
        Me.Sp1.radius = 2
        Me.Sp1.showtext = "第一页" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(品类1)"
        Me.Sp1.Size = New System.Drawing.Size(142, 55)
        Me.Sp1.SK = ""
        Me.Sp1.TabIndex = 109
        Me.Sp1.touchSendText = False
        '
        'Sp0
        '
        Me.Sp0.BackColor = System.Drawing.Color.Transparent
        Me.Sp0.checkedColor = System.Drawing.Color.Red
        Me.Sp0.clickColor = System.Drawing.Color.Red
        Me.Sp0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Sp0.drawColor = System.Drawing.Color.Green
        Me.Sp0.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Sp0.ForeColor = System.Drawing.Color.White
        Me.Sp0.isChecked = False
        Me.Sp0.Location = New System.Drawing.Point(6, 3)
        Me.Sp0.Name = "Sp0"
        Me.Sp0.ObjMe = Nothing
        Me.Sp0.opacity = 255
        Me.Sp0.parentid = ""
        Me.Sp0.radius = 2
        Me.Sp0.showtext = "第一页" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(品类1)"
        Me.Sp0.Size = New System.Drawing.Size(142, 55)
        Me.Sp0.SK = ""
        Me.Sp0.TabIndex = 108
        Me.Sp0.touchSendText = False
        '
        'pShu
        '
        Me.pShu.Dock = System.Windows.Forms.DockStyle.Left
        Me.pShu.Image = CType(resources.GetObject("pShu.Image"), System.Drawing.Image)
        Me.pShu.Location = New System.Drawing.Point(0, 0)
        Me.pShu.Name = "pShu"
        Me.pShu.Size = New System.Drawing.Size(1, 678)
        Me.pShu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pShu.TabIndex = 69
        Me.pShu.TabStop = False
        '
        'p_SpPage
        '
        Me.p_SpPage.Controls.Add(Me.PictureBox2)
        Me.p_SpPage.Controls.Add(Me.Page9)
        Me.p_SpPage.Controls.Add(Me.Page8)
        Me.p_SpPage.Controls.Add(Me.Page7)
        Me.p_SpPage.Controls.Add(Me.Page6)
        Me.p_SpPage.Controls.Add(Me.Page5)
        Me.p_SpPage.Controls.Add(Me.Page4)
        Me.p_SpPage.Controls.Add(Me.Page3)
        Me.p_SpPage.Controls.Add(Me.Page2)
        Me.p_SpPage.Controls.Add(Me.Page1)
        Me.p_SpPage.Controls.Add(Me.Page0)
        Me.p_SpPage.Controls.Add(Me.Pb)
        Me.p_SpPage.Dock = System.Windows.Forms.DockStyle.Top
        Me.p_SpPage.Location = New System.Drawing.Point(0, 0)
        Me.p_SpPage.Name = "p_SpPage"
        Me.p_SpPage.Size = New System.Drawing.Size(483, 105)
        Me.p_SpPage.TabIndex = 14
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BackgroundImage = CType(resources.GetObject("PictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox2.Location = New System.Drawing.Point(0, 100)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(483, 5)
        Me.PictureBox2.TabIndex = 102
        Me.PictureBox2.TabStop = False
        '
        'Page9
        '
        Me.Page9.BackColor = System.Drawing.Color.Transparent
        Me.Page9.checkedColor = System.Drawing.Color.Red
        Me.Page9.clickColor = System.Drawing.Color.Red
        Me.Page9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Page9.drawColor = System.Drawing.Color.Purple
        Me.Page9.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Page9.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Page9.isChecked = False
        Me.Page9.Location = New System.Drawing.Point(384, 56)
        Me.Page9.Name = "Page9"
        Me.Page9.ObjMe = Nothing
        Me.Page9.opacity = 255
        Me.Page9.parentid = ""
        Me.Page9.radius = 2
        Me.Page9.showtext = "第五页"
        Me.Page9.Size = New System.Drawing.Size(88, 45)
        Me.Page9.SK = ""
        Me.Page9.TabIndex = 101
        Me.Page9.touchSendText = False
        '
        'Page8
        '
        Me.Page8.BackColor = System.Drawing.Color.Transparent
        Me.Page8.checkedColor = System.Drawing.Color.Red
        Me.Page8.clickColor = System.Drawing.Color.Red
        Me.Page8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Page8.drawColor = System.Drawing.Color.Purple
        Me.Page8.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Page8.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Page8.isChecked = False
        Me.Page8.Location = New System.Drawing.Point(291, 56)
        Me.Page8.Name = "Page8"
        Me.Page8.ObjMe = Nothing
        Me.Page8.opacity = 255
        Me.Page8.parentid = ""
        Me.Page8.radius = 2
        Me.Page8.showtext = "第四页"
        Me.Page8.Size = New System.Drawing.Size(88, 45)
        Me.Page8.SK = ""
        Me.Page8.TabIndex = 100
        Me.Page8.touchSendText = False
        '
        'Page7
        '
        Me.Page7.BackColor = System.Drawing.Color.Transparent
        Me.Page7.checkedColor = System.Drawing.Color.Red
        Me.Page7.clickColor = System.Drawing.Color.Red
        Me.Page7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Page7.drawColor = System.Drawing.Color.Purple
        Me.Page7.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Page7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Page7.isChecked = False
        Me.Page7.Location = New System.Drawing.Point(197, 56)
        Me.Page7.Name = "Page7"
        Me.Page7.ObjMe = Nothing
        Me.Page7.opacity = 255
        Me.Page7.parentid = ""
        Me.Page7.radius = 2
        Me.Page7.showtext = "第三页"
        Me.Page7.Size = New System.Drawing.Size(88, 45)
        Me.Page7.SK = ""
        Me.Page7.TabIndex = 99
        Me.Page7.touchSendText = False
        '
        'Page6
        '
        Me.Page6.BackColor = System.Drawing.Color.Transparent
        Me.Page6.checkedColor = System.Drawing.Color.Red
        Me.Page6.clickColor = System.Drawing.Color.Red
        Me.Page6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Page6.drawColor = System.Drawing.Color.Purple
        Me.Page6.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Page6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Page6.isChecked = False
        Me.Page6.Location = New System.Drawing.Point(103, 56)
        Me.Page6.Name = "Page6"
        Me.Page6.ObjMe = Nothing
        Me.Page6.opacity = 255
        Me.Page6.parentid = ""
        Me.Page6.radius = 2
        Me.Page6.showtext = "第二页"
        Me.Page6.Size = New System.Drawing.Size(88, 45)
        Me.Page6.SK = ""
        Me.Page6.TabIndex = 98
        Me.Page6.touchSendText = False
        '
        'Page5
        '
        Me.Page5.BackColor = System.Drawing.Color.Transparent
        Me.Page5.checkedColor = System.Drawing.Color.Red
        Me.Page5.clickColor = System.Drawing.Color.Red
        Me.Page5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Page5.drawColor = System.Drawing.Color.Purple
        Me.Page5.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Page5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Page5.isChecked = False
        Me.Page5.Location = New System.Drawing.Point(9, 56)
        Me.Page5.Name = "Page5"
        Me.Page5.ObjMe = Nothing
        Me.Page5.opacity = 255
        Me.Page5.parentid = ""
        Me.Page5.radius = 2
        Me.Page5.showtext = "第一页"
        Me.Page5.Size = New System.Drawing.Size(88, 45)
        Me.Page5.SK = ""
        Me.Page5.TabIndex = 97
        Me.Page5.touchSendText = False
        '
        'Page4
        '
        Me.Page4.BackColor = System.Drawing.Color.Transparent
        Me.Page4.checkedColor = System.Drawing.Color.Red
        Me.Page4.clickColor = System.Drawing.Color.Red
        Me.Page4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Page4.drawColor = System.Drawing.Color.Purple
        Me.Page4.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Page4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Page4.isChecked = False
        Me.Page4.Location = New System.Drawing.Point(384, 7)
        Me.Page4.Name = "Page4"
        Me.Page4.ObjMe = Nothing
        Me.Page4.opacity = 255
        Me.Page4.parentid = ""
        Me.Page4.radius = 2
        Me.Page4.showtext = "第五页"
        Me.Page4.Size = New System.Drawing.Size(88, 45)
        Me.Page4.SK = ""
        Me.Page4.TabIndex = 96
        Me.Page4.touchSendText = False
        '
        'Page3
        '
        Me.Page3.BackColor = System.Drawing.Color.Transparent
        Me.Page3.checkedColor = System.Drawing.Color.Red
        Me.Page3.clickColor = System.Drawing.Color.Red
        Me.Page3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Page3.drawColor = System.Drawing.Color.Purple
        Me.Page3.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Page3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Page3.isChecked = False
        Me.Page3.Location = New System.Drawing.Point(291, 7)
        Me.Page3.Name = "Page3"
        Me.Page3.ObjMe = Nothing
        Me.Page3.opacity = 255
        Me.Page3.parentid = ""
        Me.Page3.radius = 2
        Me.Page3.showtext = "第四页"
        Me.Page3.Size = New System.Drawing.Size(88, 45)
        Me.Page3.SK = ""
        Me.Page3.TabIndex = 95
        Me.Page3.touchSendText = False
        '
        'Page2
        '
        Me.Page2.BackColor = System.Drawing.Color.Transparent
        Me.Page2.checkedColor = System.Drawing.Color.Red
        Me.Page2.clickColor = System.Drawing.Color.Red
        Me.Page2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Page2.drawColor = System.Drawing.Color.Purple
        Me.Page2.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Page2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Page2.isChecked = False
        Me.Page2.Location = New System.Drawing.Point(197, 7)
        Me.Page2.Name = "Page2"
        Me.Page2.ObjMe = Nothing
        Me.Page2.opacity = 255
        Me.Page2.parentid = ""
        Me.Page2.radius = 2
        Me.Page2.showtext = "第三页"
        Me.Page2.Size = New System.Drawing.Size(88, 45)
        Me.Page2.SK = ""
        Me.Page2.TabIndex = 94
        Me.Page2.touchSendText = False
        '
        'Page1
        '
        Me.Page1.BackColor = System.Drawing.Color.Transparent
        Me.Page1.checkedColor = System.Drawing.Color.Red
        Me.Page1.clickColor = System.Drawing.Color.Red
        Me.Page1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Page1.drawColor = System.Drawing.Color.Purple
        Me.Page1.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Page1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Page1.isChecked = False
        Me.Page1.Location = New System.Drawing.Point(103, 7)
        Me.Page1.Name = "Page1"
        Me.Page1.ObjMe = Nothing
        Me.Page1.opacity = 255
        Me.Page1.parentid = ""
        Me.Page1.radius = 2
        Me.Page1.showtext = "第二页"
        Me.Page1.Size = New System.Drawing.Size(88, 45)
        Me.Page1.SK = ""
        Me.Page1.TabIndex = 93
        Me.Page1.touchSendText = False
        '
        'Page0
        '
        Me.Page0.BackColor = System.Drawing.Color.Transparent
        Me.Page0.checkedColor = System.Drawing.Color.Red
        Me.Page0.clickColor = System.Drawing.Color.Red
        Me.Page0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Page0.drawColor = System.Drawing.Color.Purple
        Me.Page0.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Page0.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Page0.isChecked = False
        Me.Page0.Location = New System.Drawing.Point(9, 7)
        Me.Page0.Name = "Page0"
        Me.Page0.ObjMe = Nothing
        Me.Page0.opacity = 255
        Me.Page0.parentid = ""
        Me.Page0.radius = 2
        Me.Page0.showtext = "第一页"
        Me.Page0.Size = New System.Drawing.Size(88, 45)
        Me.Page0.SK = ""
        Me.Page0.TabIndex = 92
        Me.Page0.touchSendText = False
        '
        'Pb
        '
        Me.Pb.BackColor = System.Drawing.Color.Transparent
        Me.Pb.BackgroundImage = CType(resources.GetObject("Pb.BackgroundImage"), System.Drawing.Image)
        Me.Pb.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Pb.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pb.Location = New System.Drawing.Point(0, 0)
        Me.Pb.Name = "Pb"
        Me.Pb.Size = New System.Drawing.Size(483, 3)
        Me.Pb.TabIndex = 83
        Me.Pb.TabStop = False
        '
        'p_SpList
        '
        Me.p_SpList.BackColor = System.Drawing.Color.Transparent
        Me.p_SpList.Controls.Add(Me.PictureBox3)
        Me.p_SpList.Controls.Add(Me.ST0)
        Me.p_SpList.Controls.Add(Me.ST20)
        Me.p_SpList.Controls.Add(Me.ST19)
        Me.p_SpList.Controls.Add(Me.ST18)
        Me.p_SpList.Controls.Add(Me.ST17)
        Me.p_SpList.Controls.Add(Me.ST16)
        Me.p_SpList.Controls.Add(Me.ST15)
        Me.p_SpList.Controls.Add(Me.ST14)
        Me.p_SpList.Controls.Add(Me.ST13)
        Me.p_SpList.Controls.Add(Me.ST12)
        Me.p_SpList.Controls.Add(Me.ST11)
        Me.p_SpList.Controls.Add(Me.ST10)
        Me.p_SpList.Controls.Add(Me.ST9)
        Me.p_SpList.Controls.Add(Me.ST8)
        Me.p_SpList.Controls.Add(Me.ST7)
        Me.p_SpList.Controls.Add(Me.ST6)
        Me.p_SpList.Controls.Add(Me.ST5)
        Me.p_SpList.Controls.Add(Me.ST4)
        Me.p_SpList.Controls.Add(Me.ST3)
        Me.p_SpList.Controls.Add(Me.ST2)
        Me.p_SpList.Controls.Add(Me.ST1)
        Me.p_SpList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.p_SpList.Location = New System.Drawing.Point(0, 105)
        Me.p_SpList.Name = "p_SpList"
        Me.p_SpList.Size = New System.Drawing.Size(483, 492)
        Me.p_SpList.TabIndex = 15
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.BackgroundImage = CType(resources.GetObject("PictureBox3.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox3.Location = New System.Drawing.Point(0, 487)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(483, 5)
        Me.PictureBox3.TabIndex = 135
        Me.PictureBox3.TabStop = False
        '
        'ST0
        '
        Me.ST0.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ST0.BackColor = System.Drawing.Color.Transparent
        Me.ST0.checkedColor = System.Drawing.Color.Red
        Me.ST0.clickColor = System.Drawing.Color.Red
        Me.ST0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ST0.drawColor = System.Drawing.Color.Black
        Me.ST0.Font = New System.Drawing.Font("微软雅黑", 9.5!)
        Me.ST0.ForeColor = System.Drawing.Color.White
        Me.ST0.isChecked = False
        Me.ST0.Location = New System.Drawing.Point(7, 5)
        Me.ST0.Name = "ST0"
        Me.ST0.ObjMe = Nothing
        Me.ST0.opacity = 255
        Me.ST0.parentid = ""
        Me.ST0.radius = 20
        Me.ST0.showtext = "这里显示商品" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（可能显示图片）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "【编号也显示】"
        Me.ST0.Size = New System.Drawing.Size(142, 62)
        Me.ST0.SK = ""
        Me.ST0.TabIndex = 114
        Me.ST0.touchSendText = False
        '
        'ST20
        '
        Me.ST20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ST20.BackColor = System.Drawing.Color.Transparent
        Me.ST20.checkedColor = System.Drawing.Color.Red
        Me.ST20.clickColor = System.Drawing.Color.Red
        Me.ST20.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ST20.drawColor = System.Drawing.Color.Black
        Me.ST20.Font = New System.Drawing.Font("微软雅黑", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ST20.ForeColor = System.Drawing.Color.White
        Me.ST20.isChecked = False
        Me.ST20.Location = New System.Drawing.Point(335, 420)
        Me.ST20.Name = "ST20"
        Me.ST20.ObjMe = Nothing
        Me.ST20.opacity = 255
        Me.ST20.parentid = ""
        Me.ST20.radius = 20
        Me.ST20.showtext = "这里显示商品" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（可能显示图片）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "【编号也显示】"
        Me.ST20.Size = New System.Drawing.Size(142, 62)
        Me.ST20.SK = ""
        Me.ST20.TabIndex = 134
        Me.ST20.touchSendText = False
        '
        'ST19
        '
        Me.ST19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ST19.BackColor = System.Drawing.Color.Transparent
        Me.ST19.checkedColor = System.Drawing.Color.Red
        Me.ST19.clickColor = System.Drawing.Color.Red
        Me.ST19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ST19.drawColor = System.Drawing.Color.Black
        Me.ST19.Font = New System.Drawing.Font("微软雅黑", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ST19.ForeColor = System.Drawing.Color.White
        Me.ST19.isChecked = False
        Me.ST19.Location = New System.Drawing.Point(172, 420)
        Me.ST19.Name = "ST19"
        Me.ST19.ObjMe = Nothing
        Me.ST19.opacity = 255
        Me.ST19.parentid = ""
        Me.ST19.radius = 20
        Me.ST19.showtext = "这里显示商品" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（可能显示图片）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "【编号也显示】"
        Me.ST19.Size = New System.Drawing.Size(142, 62)
        Me.ST19.SK = ""
        Me.ST19.TabIndex = 133
        Me.ST19.touchSendText = False
        '
        'ST18
        '
        Me.ST18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ST18.BackColor = System.Drawing.Color.Transparent
        Me.ST18.checkedColor = System.Drawing.Color.Red
        Me.ST18.clickColor = System.Drawing.Color.Red
        Me.ST18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ST18.drawColor = System.Drawing.Color.Black
        Me.ST18.Font = New System.Drawing.Font("微软雅黑", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ST18.ForeColor = System.Drawing.Color.White
        Me.ST18.isChecked = False
        Me.ST18.Location = New System.Drawing.Point(7, 420)
        Me.ST18.Name = "ST18"
        Me.ST18.ObjMe = Nothing
        Me.ST18.opacity = 255
        Me.ST18.parentid = ""
        Me.ST18.radius = 20
        Me.ST18.showtext = "这里显示商品" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（可能显示图片）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "【编号也显示】"
        Me.ST18.Size = New System.Drawing.Size(142, 62)
        Me.ST18.SK = ""
        Me.ST18.TabIndex = 132
        Me.ST18.touchSendText = False
        '
        'ST17
        '
        Me.ST17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ST17.BackColor = System.Drawing.Color.Transparent
        Me.ST17.checkedColor = System.Drawing.Color.Red
        Me.ST17.clickColor = System.Drawing.Color.Red
        Me.ST17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ST17.drawColor = System.Drawing.Color.Black
        Me.ST17.Font = New System.Drawing.Font("微软雅黑", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ST17.ForeColor = System.Drawing.Color.White
        Me.ST17.isChecked = False
        Me.ST17.Location = New System.Drawing.Point(335, 350)
        Me.ST17.Name = "ST17"
        Me.ST17.ObjMe = Nothing
        Me.ST17.opacity = 255
        Me.ST17.parentid = ""
        Me.ST17.radius = 20
        Me.ST17.showtext = "这里显示商品" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（可能显示图片）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "【编号也显示】"
        Me.ST17.Size = New System.Drawing.Size(142, 62)
        Me.ST17.SK = ""
        Me.ST17.TabIndex = 131
        Me.ST17.touchSendText = False
        '
        'ST16
        '
        Me.ST16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ST16.BackColor = System.Drawing.Color.Transparent
        Me.ST16.checkedColor = System.Drawing.Color.Red
        Me.ST16.clickColor = System.Drawing.Color.Red
        Me.ST16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ST16.drawColor = System.Drawing.Color.Black
        Me.ST16.Font = New System.Drawing.Font("微软雅黑", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ST16.ForeColor = System.Drawing.Color.White
        Me.ST16.isChecked = False
        Me.ST16.Location = New System.Drawing.Point(172, 350)
        Me.ST16.Name = "ST16"
        Me.ST16.ObjMe = Nothing
        Me.ST16.opacity = 255
        Me.ST16.parentid = ""
        Me.ST16.radius = 20
        Me.ST16.showtext = "这里显示商品" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（可能显示图片）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "【编号也显示】"
        Me.ST16.Size = New System.Drawing.Size(142, 62)
        Me.ST16.SK = ""
        Me.ST16.TabIndex = 130
        Me.ST16.touchSendText = False
        '
        'ST15
        '
        Me.ST15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ST15.BackColor = System.Drawing.Color.Transparent
        Me.ST15.checkedColor = System.Drawing.Color.Red
        Me.ST15.clickColor = System.Drawing.Color.Red
        Me.ST15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ST15.drawColor = System.Drawing.Color.Black
        Me.ST15.Font = New System.Drawing.Font("微软雅黑", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ST15.ForeColor = System.Drawing.Color.White
        Me.ST15.isChecked = False
        Me.ST15.Location = New System.Drawing.Point(7, 350)
        Me.ST15.Name = "ST15"
        Me.ST15.ObjMe = Nothing
        Me.ST15.opacity = 255
        Me.ST15.parentid = ""
        Me.ST15.radius = 20
        Me.ST15.showtext = "这里显示商品" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（可能显示图片）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "【编号也显示】"
        Me.ST15.Size = New System.Drawing.Size(142, 62)
        Me.ST15.SK = ""
        Me.ST15.TabIndex = 129
        Me.ST15.touchSendText = False
        '
        'ST14
        '
        Me.ST14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ST14.BackColor = System.Drawing.Color.Transparent
        Me.ST14.checkedColor = System.Drawing.Color.Red
        Me.ST14.clickColor = System.Drawing.Color.Red
        Me.ST14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ST14.drawColor = System.Drawing.Color.Black
        Me.ST14.Font = New System.Drawing.Font("微软雅黑", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ST14.ForeColor = System.Drawing.Color.White
        Me.ST14.isChecked = False
        Me.ST14.Location = New System.Drawing.Point(335, 281)
        Me.ST14.Name = "ST14"
        Me.ST14.ObjMe = Nothing
        Me.ST14.opacity = 255
        Me.ST14.parentid = ""
        Me.ST14.radius = 20
        Me.ST14.showtext = "这里显示商品" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（可能显示图片）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "【编号也显示】"
        Me.ST14.Size = New System.Drawing.Size(142, 62)
        Me.ST14.SK = ""
        Me.ST14.TabIndex = 128
        Me.ST14.touchSendText = False
        '
        'ST13
        '
        Me.ST13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ST13.BackColor = System.Drawing.Color.Transparent
        Me.ST13.checkedColor = System.Drawing.Color.Red
        Me.ST13.clickColor = System.Drawing.Color.Red
        Me.ST13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ST13.drawColor = System.Drawing.Color.Black
        Me.ST13.Font = New System.Drawing.Font("微软雅黑", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ST13.ForeColor = System.Drawing.Color.White
        Me.ST13.isChecked = False
        Me.ST13.Location = New System.Drawing.Point(172, 281)
        Me.ST13.Name = "ST13"
        Me.ST13.ObjMe = Nothing
        Me.ST13.opacity = 255
        Me.ST13.parentid = ""
        Me.ST13.radius = 20
        Me.ST13.showtext = "这里显示商品" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（可能显示图片）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "【编号也显示】"
        Me.ST13.Size = New System.Drawing.Size(142, 62)
        Me.ST13.SK = ""
        Me.ST13.TabIndex = 127
        Me.ST13.touchSendText = False
        '
        'ST12
        '
        Me.ST12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ST12.BackColor = System.Drawing.Color.Transparent
        Me.ST12.checkedColor = System.Drawing.Color.Red
        Me.ST12.clickColor = System.Drawing.Color.Red
        Me.ST12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ST12.drawColor = System.Drawing.Color.Black
        Me.ST12.Font = New System.Drawing.Font("微软雅黑", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ST12.ForeColor = System.Drawing.Color.White
        Me.ST12.isChecked = False
        Me.ST12.Location = New System.Drawing.Point(7, 281)
        Me.ST12.Name = "ST12"
        Me.ST12.ObjMe = Nothing
        Me.ST12.opacity = 255
        Me.ST12.parentid = ""
        Me.ST12.radius = 20
        Me.ST12.showtext = "这里显示商品" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（可能显示图片）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "【编号也显示】"
        Me.ST12.Size = New System.Drawing.Size(142, 62)
        Me.ST12.SK = ""
        Me.ST12.TabIndex = 126
        Me.ST12.touchSendText = False
        '
        'ST11
        '
        Me.ST11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ST11.BackColor = System.Drawing.Color.Transparent
        Me.ST11.checkedColor = System.Drawing.Color.Red
        Me.ST11.clickColor = System.Drawing.Color.Red
        Me.ST11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ST11.drawColor = System.Drawing.Color.Black
        Me.ST11.Font = New System.Drawing.Font("微软雅黑", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ST11.ForeColor = System.Drawing.Color.White
        Me.ST11.isChecked = False
        Me.ST11.Location = New System.Drawing.Point(335, 212)
        Me.ST11.Name = "ST11"
        Me.ST11.ObjMe = Nothing
        Me.ST11.opacity = 255
        Me.ST11.parentid = ""
        Me.ST11.radius = 20
        Me.ST11.showtext = "这里显示商品" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（可能显示图片）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "【编号也显示】"
        Me.ST11.Size = New System.Drawing.Size(142, 62)
        Me.ST11.SK = ""
        Me.ST11.TabIndex = 125
        Me.ST11.touchSendText = False
        '
        'ST10
        '
        Me.ST10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ST10.BackColor = System.Drawing.Color.Transparent
        Me.ST10.checkedColor = System.Drawing.Color.Red
        Me.ST10.clickColor = System.Drawing.Color.Red
        Me.ST10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ST10.drawColor = System.Drawing.Color.Black
        Me.ST10.Font = New System.Drawing.Font("微软雅黑", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ST10.ForeColor = System.Drawing.Color.White
        Me.ST10.isChecked = False
        Me.ST10.Location = New System.Drawing.Point(172, 212)
        Me.ST10.Name = "ST10"
        Me.ST10.ObjMe = Nothing
        Me.ST10.opacity = 255
        Me.ST10.parentid = ""
        Me.ST10.radius = 20
        Me.ST10.showtext = "这里显示商品" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（可能显示图片）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "【编号也显示】"
        Me.ST10.Size = New System.Drawing.Size(142, 62)
        Me.ST10.SK = ""
        Me.ST10.TabIndex = 124
        Me.ST10.touchSendText = False
        '
        'ST9
        '
        Me.ST9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ST9.BackColor = System.Drawing.Color.Transparent
        Me.ST9.checkedColor = System.Drawing.Color.Red
        Me.ST9.clickColor = System.Drawing.Color.Red
        Me.ST9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ST9.drawColor = System.Drawing.Color.Black
        Me.ST9.Font = New System.Drawing.Font("微软雅黑", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ST9.ForeColor = System.Drawing.Color.White
        Me.ST9.isChecked = False
        Me.ST9.Location = New System.Drawing.Point(7, 212)
        Me.ST9.Name = "ST9"
        Me.ST9.ObjMe = Nothing
        Me.ST9.opacity = 255
        Me.ST9.parentid = ""
        Me.ST9.radius = 20
        Me.ST9.showtext = "这里显示商品" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（可能显示图片）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "【编号也显示】"
        Me.ST9.Size = New System.Drawing.Size(142, 62)
        Me.ST9.SK = ""
        Me.ST9.TabIndex = 123
        Me.ST9.touchSendText = False
        '
        'ST8
        '
        Me.ST8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ST8.BackColor = System.Drawing.Color.Transparent
        Me.ST8.checkedColor = System.Drawing.Color.Red
        Me.ST8.clickColor = System.Drawing.Color.Red
        Me.ST8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ST8.drawColor = System.Drawing.Color.Black
        Me.ST8.Font = New System.Drawing.Font("微软雅黑", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ST8.ForeColor = System.Drawing.Color.White
        Me.ST8.isChecked = False
        Me.ST8.Location = New System.Drawing.Point(335, 143)
        Me.ST8.Name = "ST8"
        Me.ST8.ObjMe = Nothing
        Me.ST8.opacity = 255
        Me.ST8.parentid = ""
        Me.ST8.radius = 20
        Me.ST8.showtext = "这里显示商品" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（可能显示图片）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "【编号也显示】"
        Me.ST8.Size = New System.Drawing.Size(142, 62)
        Me.ST8.SK = ""
        Me.ST8.TabIndex = 122
        Me.ST8.touchSendText = False
        '
        'ST7
        '
        Me.ST7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ST7.BackColor = System.Drawing.Color.Transparent
        Me.ST7.checkedColor = System.Drawing.Color.Red
        Me.ST7.clickColor = System.Drawing.Color.Red
        Me.ST7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ST7.drawColor = System.Drawing.Color.Black
        Me.ST7.Font = New System.Drawing.Font("微软雅黑", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ST7.ForeColor = System.Drawing.Color.White
        Me.ST7.isChecked = False
        Me.ST7.Location = New System.Drawing.Point(172, 143)
        Me.ST7.Name = "ST7"
        Me.ST7.ObjMe = Nothing
        Me.ST7.opacity = 255
        Me.ST7.parentid = ""
        Me.ST7.radius = 20
        Me.ST7.showtext = "这里显示商品" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（可能显示图片）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "【编号也显示】"
        Me.ST7.Size = New System.Drawing.Size(142, 62)
        Me.ST7.SK = ""
        Me.ST7.TabIndex = 121
        Me.ST7.touchSendText = False
        '
        'ST6
        '
        Me.ST6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ST6.BackColor = System.Drawing.Color.Transparent
        Me.ST6.checkedColor = System.Drawing.Color.Red
        Me.ST6.clickColor = System.Drawing.Color.Red
        Me.ST6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ST6.drawColor = System.Drawing.Color.Black
        Me.ST6.Font = New System.Drawing.Font("微软雅黑", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ST6.ForeColor = System.Drawing.Color.White
        Me.ST6.isChecked = False
        Me.ST6.Location = New System.Drawing.Point(7, 143)
        Me.ST6.Name = "ST6"
        Me.ST6.ObjMe = Nothing
        Me.ST6.opacity = 255
        Me.ST6.parentid = ""
        Me.ST6.radius = 20
        Me.ST6.showtext = "这里显示商品" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（可能显示图片）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "【编号也显示】"
        Me.ST6.Size = New System.Drawing.Size(142, 62)
        Me.ST6.SK = ""
        Me.ST6.TabIndex = 120
        Me.ST6.touchSendText = False
        '
        'ST5
        '
        Me.ST5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ST5.BackColor = System.Drawing.Color.Transparent
        Me.ST5.checkedColor = System.Drawing.Color.Red
        Me.ST5.clickColor = System.Drawing.Color.Red
        Me.ST5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ST5.drawColor = System.Drawing.Color.Black
        Me.ST5.Font = New System.Drawing.Font("微软雅黑", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ST5.ForeColor = System.Drawing.Color.White
        Me.ST5.isChecked = False
        Me.ST5.Location = New System.Drawing.Point(335, 74)
        Me.ST5.Name = "ST5"
        Me.ST5.ObjMe = Nothing
        Me.ST5.opacity = 255
        Me.ST5.parentid = ""
        Me.ST5.radius = 20
        Me.ST5.showtext = "这里显示商品" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（可能显示图片）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "【编号也显示】"
        Me.ST5.Size = New System.Drawing.Size(142, 62)
        Me.ST5.SK = ""
        Me.ST5.TabIndex = 119
        Me.ST5.touchSendText = False
        '
        'ST4
        '
        Me.ST4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ST4.BackColor = System.Drawing.Color.Transparent
        Me.ST4.checkedColor = System.Drawing.Color.Red
        Me.ST4.clickColor = System.Drawing.Color.Red
        Me.ST4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ST4.drawColor = System.Drawing.Color.Black
        Me.ST4.Font = New System.Drawing.Font("微软雅黑", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ST4.ForeColor = System.Drawing.Color.White
        Me.ST4.isChecked = False
        Me.ST4.Location = New System.Drawing.Point(172, 74)
        Me.ST4.Name = "ST4"
        Me.ST4.ObjMe = Nothing
        Me.ST4.opacity = 255
        Me.ST4.parentid = ""
        Me.ST4.radius = 20
        Me.ST4.showtext = "这里显示商品" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（可能显示图片）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "【编号也显示】"
        Me.ST4.Size = New System.Drawing.Size(142, 62)
        Me.ST4.SK = ""
        Me.ST4.TabIndex = 118
        Me.ST4.touchSendText = False
        '
        'ST3
        '
        Me.ST3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ST3.BackColor = System.Drawing.Color.Transparent
        Me.ST3.checkedColor = System.Drawing.Color.Red
        Me.ST3.clickColor = System.Drawing.Color.Red
        Me.ST3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ST3.drawColor = System.Drawing.Color.Black
        Me.ST3.Font = New System.Drawing.Font("微软雅黑", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ST3.ForeColor = System.Drawing.Color.White
        Me.ST3.isChecked = False
        Me.ST3.Location = New System.Drawing.Point(7, 74)
        Me.ST3.Name = "ST3"
        Me.ST3.ObjMe = Nothing
        Me.ST3.opacity = 255
        Me.ST3.parentid = ""
        Me.ST3.radius = 20
        Me.ST3.showtext = "这里显示商品" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（可能显示图片）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "【编号也显示】"
        Me.ST3.Size = New System.Drawing.Size(142, 62)
        Me.ST3.SK = ""
        Me.ST3.TabIndex = 117
        Me.ST3.touchSendText = False
        '
        'ST2
        '
        Me.ST2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ST2.BackColor = System.Drawing.Color.Transparent
        Me.ST2.checkedColor = System.Drawing.Color.Red
        Me.ST2.clickColor = System.Drawing.Color.Red
        Me.ST2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ST2.drawColor = System.Drawing.Color.Black
        Me.ST2.Font = New System.Drawing.Font("微软雅黑", 9.5!)
        Me.ST2.ForeColor = System.Drawing.Color.White
        Me.ST2.isChecked = False
        Me.ST2.Location = New System.Drawing.Point(335, 5)
        Me.ST2.Name = "ST2"
        Me.ST2.ObjMe = Nothing
        Me.ST2.opacity = 255
        Me.ST2.parentid = ""
        Me.ST2.radius = 20
        Me.ST2.showtext = "这里显示商品" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（可能显示图片）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "【编号也显示】"
        Me.ST2.Size = New System.Drawing.Size(142, 62)
        Me.ST2.SK = ""
        Me.ST2.TabIndex = 116
        Me.ST2.touchSendText = False
        '
        'ST1
        '
        Me.ST1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ST1.BackColor = System.Drawing.Color.Transparent
        Me.ST1.checkedColor = System.Drawing.Color.Red
        Me.ST1.clickColor = System.Drawing.Color.Red
        Me.ST1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ST1.drawColor = System.Drawing.Color.Black
        Me.ST1.Font = New System.Drawing.Font("微软雅黑", 9.5!)
        Me.ST1.ForeColor = System.Drawing.Color.White
        Me.ST1.isChecked = False
        Me.ST1.Location = New System.Drawing.Point(172, 5)
        Me.ST1.Name = "ST1"
        Me.ST1.ObjMe = Nothing
        Me.ST1.opacity = 255
        Me.ST1.parentid = ""
        Me.ST1.radius = 20
        Me.ST1.showtext = "这里显示商品" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（可能显示图片）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "【编号也显示】"
        Me.ST1.Size = New System.Drawing.Size(142, 62)
        Me.ST1.SK = ""
        Me.ST1.TabIndex = 115
        Me.ST1.touchSendText = False
        '
        'p_Sl
        '
        Me.p_Sl.Controls.Add(Me.PictureBox1)
        Me.p_Sl.Controls.Add(Me.P_Sl_Input)
        Me.p_Sl.Controls.Add(Me.p_Sl_Bottom)
        Me.p_Sl.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.p_Sl.Location = New System.Drawing.Point(0, 597)
        Me.p_Sl.Name = "p_Sl"
        Me.p_Sl.Size = New System.Drawing.Size(483, 81)
        Me.p_Sl.TabIndex = 16
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox1.Location = New System.Drawing.Point(0, 45)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(483, 3)
        Me.PictureBox1.TabIndex = 84
        Me.PictureBox1.TabStop = False
        '
        'P_Sl_Input
        '
        Me.P_Sl_Input.Controls.Add(Me.butt_Cha)
        Me.P_Sl_Input.Controls.Add(Me.butt_Other)
        Me.P_Sl_Input.Controls.Add(Me.butt_Three)
        Me.P_Sl_Input.Controls.Add(Me.butt_One)
        Me.P_Sl_Input.Controls.Add(Me.butt_Tow)
        Me.P_Sl_Input.Controls.Add(Me.butt_Half)
        Me.P_Sl_Input.Dock = System.Windows.Forms.DockStyle.Fill
        Me.P_Sl_Input.Location = New System.Drawing.Point(0, 0)
        Me.P_Sl_Input.Name = "P_Sl_Input"
        Me.P_Sl_Input.Size = New System.Drawing.Size(483, 48)
        Me.P_Sl_Input.TabIndex = 126
        '
        'butt_Cha
        '
        Me.butt_Cha.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.butt_Cha.BackColor = System.Drawing.Color.Transparent
        Me.butt_Cha.checkedColor = System.Drawing.Color.Black
        Me.butt_Cha.clickColor = System.Drawing.Color.Black
        Me.butt_Cha.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Cha.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_Cha.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Cha.ForeColor = System.Drawing.Color.Yellow
        Me.butt_Cha.isChecked = False
        Me.butt_Cha.Location = New System.Drawing.Point(412, 0)
        Me.butt_Cha.Name = "butt_Cha"
        Me.butt_Cha.ObjMe = Nothing
        Me.butt_Cha.opacity = 255
        Me.butt_Cha.parentid = ""
        Me.butt_Cha.radius = 10
        Me.butt_Cha.showtext = "查询"
        Me.butt_Cha.Size = New System.Drawing.Size(70, 42)
        Me.butt_Cha.SK = ""
        Me.butt_Cha.TabIndex = 125
        Me.butt_Cha.touchSendText = False
        '
        'butt_Other
        '
        Me.butt_Other.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.butt_Other.BackColor = System.Drawing.Color.Transparent
        Me.butt_Other.checkedColor = System.Drawing.Color.Red
        Me.butt_Other.clickColor = System.Drawing.Color.Red
        Me.butt_Other.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Other.drawColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_Other.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Other.ForeColor = System.Drawing.Color.White
        Me.butt_Other.isChecked = False
        Me.butt_Other.Location = New System.Drawing.Point(238, 0)
        Me.butt_Other.Name = "butt_Other"
        Me.butt_Other.ObjMe = Nothing
        Me.butt_Other.opacity = 255
        Me.butt_Other.parentid = ""
        Me.butt_Other.radius = 10
        Me.butt_Other.showtext = "其他数量"
        Me.butt_Other.Size = New System.Drawing.Size(99, 42)
        Me.butt_Other.SK = ""
        Me.butt_Other.TabIndex = 124
        Me.butt_Other.touchSendText = False
        '
        'butt_Three
        '
        Me.butt_Three.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.butt_Three.BackColor = System.Drawing.Color.Transparent
        Me.butt_Three.checkedColor = System.Drawing.Color.Red
        Me.butt_Three.clickColor = System.Drawing.Color.Red
        Me.butt_Three.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Three.drawColor = System.Drawing.Color.Green
        Me.butt_Three.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Three.ForeColor = System.Drawing.Color.White
        Me.butt_Three.isChecked = False
        Me.butt_Three.Location = New System.Drawing.Point(160, 0)
        Me.butt_Three.Name = "butt_Three"
        Me.butt_Three.ObjMe = Nothing
        Me.butt_Three.opacity = 255
        Me.butt_Three.parentid = ""
        Me.butt_Three.radius = 10
        Me.butt_Three.showtext = "3数量"
        Me.butt_Three.Size = New System.Drawing.Size(74, 42)
        Me.butt_Three.SK = ""
        Me.butt_Three.TabIndex = 123
        Me.butt_Three.touchSendText = False
        '
        'butt_One
        '
        Me.butt_One.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.butt_One.BackColor = System.Drawing.Color.Transparent
        Me.butt_One.checkedColor = System.Drawing.Color.Red
        Me.butt_One.clickColor = System.Drawing.Color.Red
        Me.butt_One.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_One.drawColor = System.Drawing.Color.Green
        Me.butt_One.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_One.ForeColor = System.Drawing.Color.White
        Me.butt_One.isChecked = False
        Me.butt_One.Location = New System.Drawing.Point(2, 0)
        Me.butt_One.Name = "butt_One"
        Me.butt_One.ObjMe = Nothing
        Me.butt_One.opacity = 255
        Me.butt_One.parentid = ""
        Me.butt_One.radius = 10
        Me.butt_One.showtext = "1数量"
        Me.butt_One.Size = New System.Drawing.Size(74, 42)
        Me.butt_One.SK = ""
        Me.butt_One.TabIndex = 121
        Me.butt_One.touchSendText = False
        '
        'butt_Tow
        '
        Me.butt_Tow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.butt_Tow.BackColor = System.Drawing.Color.Transparent
        Me.butt_Tow.checkedColor = System.Drawing.Color.Red
        Me.butt_Tow.clickColor = System.Drawing.Color.Red
        Me.butt_Tow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Tow.drawColor = System.Drawing.Color.Green
        Me.butt_Tow.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Tow.ForeColor = System.Drawing.Color.White
        Me.butt_Tow.isChecked = False
        Me.butt_Tow.Location = New System.Drawing.Point(81, 0)
        Me.butt_Tow.Name = "butt_Tow"
        Me.butt_Tow.ObjMe = Nothing
        Me.butt_Tow.opacity = 255
        Me.butt_Tow.parentid = ""
        Me.butt_Tow.radius = 10
        Me.butt_Tow.showtext = "2数量"
        Me.butt_Tow.Size = New System.Drawing.Size(74, 42)
        Me.butt_Tow.SK = ""
        Me.butt_Tow.TabIndex = 122
        Me.butt_Tow.touchSendText = False
        '
        'butt_Half
        '
        Me.butt_Half.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.butt_Half.BackColor = System.Drawing.Color.Transparent
        Me.butt_Half.checkedColor = System.Drawing.Color.Red
        Me.butt_Half.clickColor = System.Drawing.Color.Red
        Me.butt_Half.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Half.drawColor = System.Drawing.Color.Navy
        Me.butt_Half.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Half.ForeColor = System.Drawing.Color.Yellow
        Me.butt_Half.isChecked = False
        Me.butt_Half.Location = New System.Drawing.Point(340, 0)
        Me.butt_Half.Name = "butt_Half"
        Me.butt_Half.ObjMe = Nothing
        Me.butt_Half.opacity = 255
        Me.butt_Half.parentid = ""
        Me.butt_Half.radius = 10
        Me.butt_Half.showtext = "半份"
        Me.butt_Half.Size = New System.Drawing.Size(70, 42)
        Me.butt_Half.SK = ""
        Me.butt_Half.TabIndex = 120
        Me.butt_Half.touchSendText = False
        Me.butt_Half.Visible = False
        '
        'p_Sl_Bottom
        '
        Me.p_Sl_Bottom.Controls.Add(Me.text_Search)
        Me.p_Sl_Bottom.Controls.Add(Me.Sp_Touch_Item1)
        Me.p_Sl_Bottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.p_Sl_Bottom.Location = New System.Drawing.Point(0, 48)
        Me.p_Sl_Bottom.Name = "p_Sl_Bottom"
        Me.p_Sl_Bottom.Size = New System.Drawing.Size(483, 33)
        Me.p_Sl_Bottom.TabIndex = 127
        Me.p_Sl_Bottom.Visible = False
        '
        'text_Search
        '
        Me.text_Search.Dock = System.Windows.Forms.DockStyle.Fill
        Me.text_Search.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.text_Search.Location = New System.Drawing.Point(0, 0)
        Me.text_Search.Name = "text_Search"
        Me.text_Search.Size = New System.Drawing.Size(438, 33)
        Me.text_Search.TabIndex = 125
        '
        'Sp_Touch_Item1
        '
        Me.Sp_Touch_Item1.BackColor = System.Drawing.Color.Transparent
        Me.Sp_Touch_Item1.checkedColor = System.Drawing.Color.Red
        Me.Sp_Touch_Item1.clickColor = System.Drawing.Color.Red
        Me.Sp_Touch_Item1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Sp_Touch_Item1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Sp_Touch_Item1.drawColor = System.Drawing.Color.Red
        Me.Sp_Touch_Item1.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Sp_Touch_Item1.ForeColor = System.Drawing.Color.White
        Me.Sp_Touch_Item1.isChecked = False
        Me.Sp_Touch_Item1.Location = New System.Drawing.Point(438, 0)
        Me.Sp_Touch_Item1.Name = "Sp_Touch_Item1"
        Me.Sp_Touch_Item1.ObjMe = Nothing
        Me.Sp_Touch_Item1.opacity = 255
        Me.Sp_Touch_Item1.parentid = ""
        Me.Sp_Touch_Item1.radius = 10
        Me.Sp_Touch_Item1.showtext = "X"
        Me.Sp_Touch_Item1.Size = New System.Drawing.Size(45, 33)
        Me.Sp_Touch_Item1.SK = ""
        Me.Sp_Touch_Item1.TabIndex = 126
        Me.Sp_Touch_Item1.touchSendText = False
        '
        'Timer1
        '
        '
        'touch_SpList
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Black
        Me.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Controls.Add(Me.p_SpList)
        Me.Controls.Add(Me.p_SpPage)
        Me.Controls.Add(Me.p_Sl)
        Me.Controls.Add(Me.p_TouchGroup)
        Me.Name = "touch_SpList"
        Me.Size = New System.Drawing.Size(635, 678)
        Me.p_TouchGroup.ResumeLayout(False)
        CType(Me.pShu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p_SpPage.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p_SpList.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p_Sl.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.P_Sl_Input.ResumeLayout(False)
        Me.p_Sl_Bottom.ResumeLayout(False)
        Me.p_Sl_Bottom.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents p_TouchGroup As System.Windows.Forms.Panel
    Friend WithEvents p_SpPage As System.Windows.Forms.Panel
    Friend WithEvents pShu As System.Windows.Forms.PictureBox
    Friend WithEvents Pb As System.Windows.Forms.PictureBox
    Friend WithEvents Page4 As Seascape.Sp_Touch_Item
    Friend WithEvents Page3 As Seascape.Sp_Touch_Item
    Friend WithEvents Page2 As Seascape.Sp_Touch_Item
    Friend WithEvents Page1 As Seascape.Sp_Touch_Item
    Friend WithEvents Page0 As Seascape.Sp_Touch_Item
    Friend WithEvents Sp0 As Seascape.Sp_Touch_Item
    Friend WithEvents Sp8 As Seascape.Sp_Touch_Item
    Friend WithEvents Sp7 As Seascape.Sp_Touch_Item
    Friend WithEvents Sp6 As Seascape.Sp_Touch_Item
    Friend WithEvents Sp5 As Seascape.Sp_Touch_Item
    Friend WithEvents Sp4 As Seascape.Sp_Touch_Item
    Friend WithEvents Sp3 As Seascape.Sp_Touch_Item
    Friend WithEvents Sp2 As Seascape.Sp_Touch_Item
    Friend WithEvents Sp1 As Seascape.Sp_Touch_Item
    Friend WithEvents Lp As System.Windows.Forms.Label
    Friend WithEvents labNextPage As Seascape.Sp_Touch_Item
    Friend WithEvents labPrevPage As Seascape.Sp_Touch_Item
    Friend WithEvents p_SpList As System.Windows.Forms.Panel
    Friend WithEvents ST0 As Seascape.Sp_Touch_Item
    Friend WithEvents ST20 As Seascape.Sp_Touch_Item
    Friend WithEvents ST19 As Seascape.Sp_Touch_Item
    Friend WithEvents ST18 As Seascape.Sp_Touch_Item
    Friend WithEvents ST17 As Seascape.Sp_Touch_Item
    Friend WithEvents ST16 As Seascape.Sp_Touch_Item
    Friend WithEvents ST15 As Seascape.Sp_Touch_Item
    Friend WithEvents ST14 As Seascape.Sp_Touch_Item
    Friend WithEvents ST13 As Seascape.Sp_Touch_Item
    Friend WithEvents ST12 As Seascape.Sp_Touch_Item
    Friend WithEvents ST11 As Seascape.Sp_Touch_Item
    Friend WithEvents ST10 As Seascape.Sp_Touch_Item
    Friend WithEvents ST9 As Seascape.Sp_Touch_Item
    Friend WithEvents ST8 As Seascape.Sp_Touch_Item
    Friend WithEvents ST7 As Seascape.Sp_Touch_Item
    Friend WithEvents ST6 As Seascape.Sp_Touch_Item
    Friend WithEvents ST5 As Seascape.Sp_Touch_Item
    Friend WithEvents ST4 As Seascape.Sp_Touch_Item
    Friend WithEvents ST3 As Seascape.Sp_Touch_Item
    Friend WithEvents ST2 As Seascape.Sp_Touch_Item
    Friend WithEvents ST1 As Seascape.Sp_Touch_Item
    Friend WithEvents p_Sl As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents butt_One As Seascape.Sp_Touch_Item
    Friend WithEvents butt_Half As Seascape.Sp_Touch_Item
    Friend WithEvents butt_Three As Seascape.Sp_Touch_Item
    Friend WithEvents butt_Tow As Seascape.Sp_Touch_Item
    Friend WithEvents butt_Other As Seascape.Sp_Touch_Item
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Sp9 As Seascape.Sp_Touch_Item
    Friend WithEvents Page9 As Seascape.Sp_Touch_Item
    Friend WithEvents Page8 As Seascape.Sp_Touch_Item
    Friend WithEvents Page7 As Seascape.Sp_Touch_Item
    Friend WithEvents Page6 As Seascape.Sp_Touch_Item
    Friend WithEvents Page5 As Seascape.Sp_Touch_Item
    Friend WithEvents text_Search As System.Windows.Forms.TextBox
    Friend WithEvents P_Sl_Input As System.Windows.Forms.Panel
    Friend WithEvents p_Sl_Bottom As System.Windows.Forms.Panel
    Friend WithEvents Sp_Touch_Item1 As Seascape.Sp_Touch_Item
    Friend WithEvents butt_Cha As Seascape.Sp_Touch_Item
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
End Class
