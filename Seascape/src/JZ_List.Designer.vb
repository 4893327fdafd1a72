<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JZ_List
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(JZ_List))
        Me.p_TouchGroup = New System.Windows.Forms.Panel
        Me.lab_Title = New System.Windows.Forms.Label
        Me.butt_100 = New Seascape.Sp_Touch_Item
        Me.butt_50 = New Seascape.Sp_Touch_Item
        Me.butt_20 = New Seascape.Sp_Touch_Item
        Me.butt_15 = New Seascape.Sp_Touch_Item
        Me.butt_10 = New Seascape.Sp_Touch_Item
        Me.butt_5 = New Seascape.Sp_Touch_Item
        Me.butt_3 = New Seascape.Sp_Touch_Item
        Me.butt_2 = New Seascape.Sp_Touch_Item
        Me.butt_1 = New Seascape.Sp_Touch_Item
        Me.pShu = New System.Windows.Forms.PictureBox
        Me.p_SpPage = New System.Windows.Forms.Panel
        Me.butt_Alipay = New Seascape.Sp_Touch_Item
        Me.butt_Other = New Seascape.Sp_Touch_Item
        Me.butt_Zp = New Seascape.Sp_Touch_Item
        Me.butt_IC = New Seascape.Sp_Touch_Item
        Me.butt_Vip = New Seascape.Sp_Touch_Item
        Me.butt_xyk = New Seascape.Sp_Touch_Item
        Me.butt_Xj = New Seascape.Sp_Touch_Item
        Me.Pb = New System.Windows.Forms.PictureBox
        Me.p_SpList = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.che_AutoPrint = New Seascape.Sp_Touch_Item
        Me.NC = New Seascape.Num_Control
        Me.p_TouchGroup.SuspendLayout()
        CType(Me.pShu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.p_SpPage.SuspendLayout()
        CType(Me.Pb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.p_SpList.SuspendLayout()
        Me.SuspendLayout()
        '
        'p_TouchGroup
        '
        Me.p_TouchGroup.Controls.Add(Me.lab_Title)
        Me.p_TouchGroup.Controls.Add(Me.butt_100)
        Me.p_TouchGroup.Controls.Add(Me.butt_50)
        Me.p_TouchGroup.Controls.Add(Me.butt_3)
        Me.p_TouchGroup.Controls.Add(Me.butt_20)
        Me.p_TouchGroup.Controls.Add(Me.butt_15)
        Me.p_TouchGroup.Controls.Add(Me.butt_10)
        Me.p_TouchGroup.Controls.Add(Me.butt_5)
        Me.p_TouchGroup.Controls.Add(Me.butt_2)
        Me.p_TouchGroup.Controls.Add(Me.butt_1)
        Me.p_TouchGroup.Controls.Add(Me.pShu)
        Me.p_TouchGroup.Dock = System.Windows.Forms.DockStyle.Right
        Me.p_TouchGroup.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.p_TouchGroup.Location = New System.Drawing.Point(476, 0)
        Me.p_TouchGroup.Name = "p_TouchGroup"
        Me.p_TouchGroup.Size = New System.Drawing.Size(152, 600)
        Me.p_TouchGroup.TabIndex = 13
        '
        'lab_Title
        '
        Me.lab_Title.BackColor = System.Drawing.Color.Black
        Me.lab_Title.Dock = System.Windows.Forms.DockStyle.Top
        Me.lab_Title.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_Title.ForeColor = System.Drawing.Color.White
        Me.lab_Title.Location = New System.Drawing.Point(1, 0)
        Me.lab_Title.Name = "lab_Title"
        Me.lab_Title.Size = New System.Drawing.Size(151, 26)
        Me.lab_Title.TabIndex = 117
        Me.lab_Title.Text = "快捷现金结账"
        Me.lab_Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butt_100
        '
        Me.butt_100.BackColor = System.Drawing.Color.Transparent
        Me.butt_100.checkedColor = System.Drawing.Color.Red
        Me.butt_100.clickColor = System.Drawing.Color.Red
        Me.butt_100.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_100.drawColor = System.Drawing.Color.Green
        Me.butt_100.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_100.ForeColor = System.Drawing.Color.White
        Me.butt_100.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.Center
        Me.butt_100.isChecked = False
        Me.butt_100.Location = New System.Drawing.Point(5, 396)
        Me.butt_100.Name = "butt_100"
        Me.butt_100.ObjMe = Nothing
        Me.butt_100.opacity = 255
        Me.butt_100.parentid = ""
        Me.butt_100.radius = 2
        Me.butt_100.showtext = "100元"
        Me.butt_100.Size = New System.Drawing.Size(142, 54)
        Me.butt_100.SK = ""
        Me.butt_100.TabIndex = 116
        Me.butt_100.touchSendText = False
        '
        'butt_50
        '
        Me.butt_50.BackColor = System.Drawing.Color.Transparent
        Me.butt_50.checkedColor = System.Drawing.Color.Red
        Me.butt_50.clickColor = System.Drawing.Color.Red
        Me.butt_50.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_50.drawColor = System.Drawing.Color.Green
        Me.butt_50.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_50.ForeColor = System.Drawing.Color.White
        Me.butt_50.isChecked = False
        Me.butt_50.Location = New System.Drawing.Point(5, 335)
        Me.butt_50.Name = "butt_50"
        Me.butt_50.ObjMe = Nothing
        Me.butt_50.opacity = 255
        Me.butt_50.parentid = ""
        Me.butt_50.radius = 2
        Me.butt_50.showtext = "50元"
        Me.butt_50.Size = New System.Drawing.Size(142, 54)
        Me.butt_50.SK = ""
        Me.butt_50.TabIndex = 115
        Me.butt_50.touchSendText = False
        '
        'butt_20
        '
        Me.butt_20.BackColor = System.Drawing.Color.Transparent
        Me.butt_20.checkedColor = System.Drawing.Color.Red
        Me.butt_20.clickColor = System.Drawing.Color.Red
        Me.butt_20.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_20.drawColor = System.Drawing.Color.Green
        Me.butt_20.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_20.ForeColor = System.Drawing.Color.White
        Me.butt_20.isChecked = False
        Me.butt_20.Location = New System.Drawing.Point(5, 274)
        Me.butt_20.Name = "butt_20"
        Me.butt_20.ObjMe = Nothing
        Me.butt_20.opacity = 255
        Me.butt_20.parentid = ""
        Me.butt_20.radius = 2
        Me.butt_20.showtext = "20元"
        Me.butt_20.Size = New System.Drawing.Size(142, 54)
        Me.butt_20.SK = ""
        Me.butt_20.TabIndex = 114
        Me.butt_20.touchSendText = False
        '
        'butt_15
        '
        Me.butt_15.BackColor = System.Drawing.Color.Transparent
        Me.butt_15.checkedColor = System.Drawing.Color.Red
        Me.butt_15.clickColor = System.Drawing.Color.Red
        Me.butt_15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_15.drawColor = System.Drawing.Color.Green
        Me.butt_15.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_15.ForeColor = System.Drawing.Color.White
        Me.butt_15.isChecked = False
        Me.butt_15.Location = New System.Drawing.Point(5, 540)
        Me.butt_15.Name = "butt_15"
        Me.butt_15.ObjMe = Nothing
        Me.butt_15.opacity = 255
        Me.butt_15.parentid = ""
        Me.butt_15.radius = 2
        Me.butt_15.showtext = "15元"
        Me.butt_15.Size = New System.Drawing.Size(142, 54)
        Me.butt_15.SK = ""
        Me.butt_15.TabIndex = 113
        Me.butt_15.touchSendText = False
        Me.butt_15.Visible = False
        '
        'butt_10
        '
        Me.butt_10.BackColor = System.Drawing.Color.Transparent
        Me.butt_10.checkedColor = System.Drawing.Color.Red
        Me.butt_10.clickColor = System.Drawing.Color.Red
        Me.butt_10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_10.drawColor = System.Drawing.Color.Green
        Me.butt_10.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_10.ForeColor = System.Drawing.Color.White
        Me.butt_10.isChecked = False
        Me.butt_10.Location = New System.Drawing.Point(5, 213)
        Me.butt_10.Name = "butt_10"
        Me.butt_10.ObjMe = Nothing
        Me.butt_10.opacity = 255
        Me.butt_10.parentid = ""
        Me.butt_10.radius = 2
        Me.butt_10.showtext = "10元"
        Me.butt_10.Size = New System.Drawing.Size(142, 54)
        Me.butt_10.SK = ""
        Me.butt_10.TabIndex = 112
        Me.butt_10.touchSendText = False
        '
        'butt_5
        '
        Me.butt_5.BackColor = System.Drawing.Color.Transparent
        Me.butt_5.checkedColor = System.Drawing.Color.Red
        Me.butt_5.clickColor = System.Drawing.Color.Red
        Me.butt_5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_5.drawColor = System.Drawing.Color.Green
        Me.butt_5.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_5.ForeColor = System.Drawing.Color.White
        Me.butt_5.isChecked = False
        Me.butt_5.Location = New System.Drawing.Point(5, 153)
        Me.butt_5.Name = "butt_5"
        Me.butt_5.ObjMe = Nothing
        Me.butt_5.opacity = 255
        Me.butt_5.parentid = ""
        Me.butt_5.radius = 2
        Me.butt_5.showtext = "5元"
        Me.butt_5.Size = New System.Drawing.Size(142, 54)
        Me.butt_5.SK = ""
        Me.butt_5.TabIndex = 111
        Me.butt_5.touchSendText = False
        '
        'butt_3
        '
        Me.butt_3.BackColor = System.Drawing.Color.Transparent
        Me.butt_3.checkedColor = System.Drawing.Color.Red
        Me.butt_3.clickColor = System.Drawing.Color.Red
        Me.butt_3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_3.drawColor = System.Drawing.Color.Green
        Me.butt_3.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_3.ForeColor = System.Drawing.Color.White
        Me.butt_3.isChecked = False
        Me.butt_3.Location = New System.Drawing.Point(5, 480)
        Me.butt_3.Name = "butt_3"
        Me.butt_3.ObjMe = Nothing
        Me.butt_3.opacity = 255
        Me.butt_3.parentid = ""
        Me.butt_3.radius = 2
        Me.butt_3.showtext = "3元"
        Me.butt_3.Size = New System.Drawing.Size(142, 54)
        Me.butt_3.SK = ""
        Me.butt_3.TabIndex = 110
        Me.butt_3.touchSendText = False
        Me.butt_3.Visible = False
        '
        'butt_2
        '
        Me.butt_2.BackColor = System.Drawing.Color.Transparent
        Me.butt_2.checkedColor = System.Drawing.Color.Red
        Me.butt_2.clickColor = System.Drawing.Color.Red
        Me.butt_2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_2.drawColor = System.Drawing.Color.Green
        Me.butt_2.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_2.ForeColor = System.Drawing.Color.White
        Me.butt_2.isChecked = False
        Me.butt_2.Location = New System.Drawing.Point(5, 91)
        Me.butt_2.Name = "butt_2"
        Me.butt_2.ObjMe = Nothing
        Me.butt_2.opacity = 255
        Me.butt_2.parentid = ""
        Me.butt_2.radius = 2
        Me.butt_2.showtext = "2元"
        Me.butt_2.Size = New System.Drawing.Size(142, 54)
        Me.butt_2.SK = ""
        Me.butt_2.TabIndex = 109
        Me.butt_2.touchSendText = False
        '
        'butt_1
        '
        Me.butt_1.BackColor = System.Drawing.Color.Transparent
        Me.butt_1.checkedColor = System.Drawing.Color.Red
        Me.butt_1.clickColor = System.Drawing.Color.Red
        Me.butt_1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_1.drawColor = System.Drawing.Color.Green
        Me.butt_1.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_1.ForeColor = System.Drawing.Color.White
        Me.butt_1.isChecked = False
        Me.butt_1.Location = New System.Drawing.Point(5, 31)
        Me.butt_1.Name = "butt_1"
        Me.butt_1.ObjMe = Nothing
        Me.butt_1.opacity = 255
        Me.butt_1.parentid = ""
        Me.butt_1.radius = 2
        Me.butt_1.showtext = "1元"
        Me.butt_1.Size = New System.Drawing.Size(142, 53)
        Me.butt_1.SK = ""
        Me.butt_1.TabIndex = 108
        Me.butt_1.touchSendText = False
        '
        'pShu
        '
        Me.pShu.Dock = System.Windows.Forms.DockStyle.Left
        Me.pShu.Image = CType(resources.GetObject("pShu.Image"), System.Drawing.Image)
        Me.pShu.Location = New System.Drawing.Point(0, 0)
        Me.pShu.Name = "pShu"
        Me.pShu.Size = New System.Drawing.Size(1, 600)
        Me.pShu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pShu.TabIndex = 69
        Me.pShu.TabStop = False
        '
        'p_SpPage
        '
        Me.p_SpPage.Controls.Add(Me.butt_Alipay)
        Me.p_SpPage.Controls.Add(Me.butt_Other)
        Me.p_SpPage.Controls.Add(Me.butt_Zp)
        Me.p_SpPage.Controls.Add(Me.butt_IC)
        Me.p_SpPage.Controls.Add(Me.butt_Vip)
        Me.p_SpPage.Controls.Add(Me.butt_xyk)
        Me.p_SpPage.Controls.Add(Me.butt_Xj)
        Me.p_SpPage.Controls.Add(Me.Pb)
        Me.p_SpPage.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.p_SpPage.Location = New System.Drawing.Point(0, 600)
        Me.p_SpPage.Name = "p_SpPage"
        Me.p_SpPage.Size = New System.Drawing.Size(628, 78)
        Me.p_SpPage.TabIndex = 14
        '
        'butt_Alipay
        '
        Me.butt_Alipay.BackColor = System.Drawing.Color.Transparent
        Me.butt_Alipay.checkedColor = System.Drawing.Color.Blue
        Me.butt_Alipay.clickColor = System.Drawing.Color.Blue
        Me.butt_Alipay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Alipay.drawColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_Alipay.Font = New System.Drawing.Font("微软雅黑", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Alipay.ForeColor = System.Drawing.Color.Yellow
        Me.butt_Alipay.isChecked = False
        Me.butt_Alipay.Location = New System.Drawing.Point(167, 9)
        Me.butt_Alipay.Name = "butt_Alipay"
        Me.butt_Alipay.ObjMe = Nothing
        Me.butt_Alipay.opacity = 255
        Me.butt_Alipay.parentid = ""
        Me.butt_Alipay.radius = 12
        Me.butt_Alipay.showtext = "支付宝"
        Me.butt_Alipay.Size = New System.Drawing.Size(77, 62)
        Me.butt_Alipay.SK = ""
        Me.butt_Alipay.TabIndex = 98
        Me.butt_Alipay.touchSendText = False
        '
        'butt_Other
        '
        Me.butt_Other.BackColor = System.Drawing.Color.Transparent
        Me.butt_Other.checkedColor = System.Drawing.Color.Red
        Me.butt_Other.clickColor = System.Drawing.Color.Red
        Me.butt_Other.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Other.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_Other.Font = New System.Drawing.Font("微软雅黑", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Other.ForeColor = System.Drawing.Color.White
        Me.butt_Other.isChecked = False
        Me.butt_Other.Location = New System.Drawing.Point(492, 9)
        Me.butt_Other.Name = "butt_Other"
        Me.butt_Other.ObjMe = Nothing
        Me.butt_Other.opacity = 255
        Me.butt_Other.parentid = ""
        Me.butt_Other.radius = 12
        Me.butt_Other.showtext = "其他"
        Me.butt_Other.Size = New System.Drawing.Size(77, 62)
        Me.butt_Other.SK = ""
        Me.butt_Other.TabIndex = 97
        Me.butt_Other.touchSendText = False
        '
        'butt_Zp
        '
        Me.butt_Zp.BackColor = System.Drawing.Color.Transparent
        Me.butt_Zp.checkedColor = System.Drawing.Color.Red
        Me.butt_Zp.clickColor = System.Drawing.Color.Red
        Me.butt_Zp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Zp.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_Zp.Font = New System.Drawing.Font("微软雅黑", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Zp.ForeColor = System.Drawing.Color.White
        Me.butt_Zp.isChecked = False
        Me.butt_Zp.Location = New System.Drawing.Point(411, 9)
        Me.butt_Zp.Name = "butt_Zp"
        Me.butt_Zp.ObjMe = Nothing
        Me.butt_Zp.opacity = 255
        Me.butt_Zp.parentid = ""
        Me.butt_Zp.radius = 12
        Me.butt_Zp.showtext = "支票"
        Me.butt_Zp.Size = New System.Drawing.Size(77, 62)
        Me.butt_Zp.SK = ""
        Me.butt_Zp.TabIndex = 96
        Me.butt_Zp.touchSendText = False
        '
        'butt_IC
        '
        Me.butt_IC.BackColor = System.Drawing.Color.Transparent
        Me.butt_IC.checkedColor = System.Drawing.Color.Red
        Me.butt_IC.clickColor = System.Drawing.Color.Red
        Me.butt_IC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_IC.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_IC.Font = New System.Drawing.Font("微软雅黑", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_IC.ForeColor = System.Drawing.Color.White
        Me.butt_IC.isChecked = False
        Me.butt_IC.Location = New System.Drawing.Point(330, 9)
        Me.butt_IC.Name = "butt_IC"
        Me.butt_IC.ObjMe = Nothing
        Me.butt_IC.opacity = 255
        Me.butt_IC.parentid = ""
        Me.butt_IC.radius = 12
        Me.butt_IC.showtext = "IC卡"
        Me.butt_IC.Size = New System.Drawing.Size(77, 62)
        Me.butt_IC.SK = ""
        Me.butt_IC.TabIndex = 95
        Me.butt_IC.touchSendText = False
        '
        'butt_Vip
        '
        Me.butt_Vip.BackColor = System.Drawing.Color.Transparent
        Me.butt_Vip.checkedColor = System.Drawing.Color.Red
        Me.butt_Vip.clickColor = System.Drawing.Color.Red
        Me.butt_Vip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Vip.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_Vip.Font = New System.Drawing.Font("微软雅黑", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Vip.ForeColor = System.Drawing.Color.White
        Me.butt_Vip.isChecked = False
        Me.butt_Vip.Location = New System.Drawing.Point(248, 9)
        Me.butt_Vip.Name = "butt_Vip"
        Me.butt_Vip.ObjMe = Nothing
        Me.butt_Vip.opacity = 255
        Me.butt_Vip.parentid = ""
        Me.butt_Vip.radius = 12
        Me.butt_Vip.showtext = "储值卡"
        Me.butt_Vip.Size = New System.Drawing.Size(77, 62)
        Me.butt_Vip.SK = ""
        Me.butt_Vip.TabIndex = 94
        Me.butt_Vip.touchSendText = False
        '
        'butt_xyk
        '
        Me.butt_xyk.BackColor = System.Drawing.Color.Transparent
        Me.butt_xyk.checkedColor = System.Drawing.Color.Red
        Me.butt_xyk.clickColor = System.Drawing.Color.Red
        Me.butt_xyk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_xyk.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_xyk.Font = New System.Drawing.Font("微软雅黑", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_xyk.ForeColor = System.Drawing.Color.White
        Me.butt_xyk.isChecked = False
        Me.butt_xyk.Location = New System.Drawing.Point(85, 9)
        Me.butt_xyk.Name = "butt_xyk"
        Me.butt_xyk.ObjMe = Nothing
        Me.butt_xyk.opacity = 255
        Me.butt_xyk.parentid = ""
        Me.butt_xyk.radius = 12
        Me.butt_xyk.showtext = "信用卡"
        Me.butt_xyk.Size = New System.Drawing.Size(77, 62)
        Me.butt_xyk.SK = ""
        Me.butt_xyk.TabIndex = 93
        Me.butt_xyk.touchSendText = False
        '
        'butt_Xj
        '
        Me.butt_Xj.BackColor = System.Drawing.Color.Transparent
        Me.butt_Xj.checkedColor = System.Drawing.Color.Red
        Me.butt_Xj.clickColor = System.Drawing.Color.Red
        Me.butt_Xj.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Xj.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_Xj.Font = New System.Drawing.Font("微软雅黑", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Xj.ForeColor = System.Drawing.Color.White
        Me.butt_Xj.isChecked = False
        Me.butt_Xj.Location = New System.Drawing.Point(3, 9)
        Me.butt_Xj.Name = "butt_Xj"
        Me.butt_Xj.ObjMe = Nothing
        Me.butt_Xj.opacity = 255
        Me.butt_Xj.parentid = ""
        Me.butt_Xj.radius = 12
        Me.butt_Xj.showtext = "现金"
        Me.butt_Xj.Size = New System.Drawing.Size(77, 62)
        Me.butt_Xj.SK = ""
        Me.butt_Xj.TabIndex = 92
        Me.butt_Xj.touchSendText = False
        '
        'Pb
        '
        Me.Pb.BackColor = System.Drawing.Color.Transparent
        Me.Pb.BackgroundImage = CType(resources.GetObject("Pb.BackgroundImage"), System.Drawing.Image)
        Me.Pb.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Pb.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pb.Location = New System.Drawing.Point(0, 0)
        Me.Pb.Name = "Pb"
        Me.Pb.Size = New System.Drawing.Size(628, 3)
        Me.Pb.TabIndex = 83
        Me.Pb.TabStop = False
        '
        'p_SpList
        '
        Me.p_SpList.BackColor = System.Drawing.Color.Black
        Me.p_SpList.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p_SpList.Controls.Add(Me.Label1)
        Me.p_SpList.Controls.Add(Me.che_AutoPrint)
        Me.p_SpList.Controls.Add(Me.NC)
        Me.p_SpList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.p_SpList.Location = New System.Drawing.Point(0, 0)
        Me.p_SpList.Name = "p_SpList"
        Me.p_SpList.Size = New System.Drawing.Size(476, 600)
        Me.p_SpList.TabIndex = 15
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Yellow
        Me.Label1.Location = New System.Drawing.Point(77, 552)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(328, 27)
        Me.Label1.TabIndex = 128
        Me.Label1.Text = "(此处的【确认】键默认是现金结账)"
        '
        'che_AutoPrint
        '
        Me.che_AutoPrint.BackColor = System.Drawing.Color.Transparent
        Me.che_AutoPrint.checkedColor = System.Drawing.Color.Red
        Me.che_AutoPrint.clickColor = System.Drawing.Color.Red
        Me.che_AutoPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.che_AutoPrint.drawColor = System.Drawing.Color.Black
        Me.che_AutoPrint.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.che_AutoPrint.ForeColor = System.Drawing.Color.White
        Me.che_AutoPrint.isChecked = True
        Me.che_AutoPrint.Location = New System.Drawing.Point(152, 456)
        Me.che_AutoPrint.Name = "che_AutoPrint"
        Me.che_AutoPrint.ObjMe = Nothing
        Me.che_AutoPrint.opacity = 255
        Me.che_AutoPrint.parentid = ""
        Me.che_AutoPrint.radius = 12
        Me.che_AutoPrint.showtext = "立刻打印小票"
        Me.che_AutoPrint.Size = New System.Drawing.Size(177, 49)
        Me.che_AutoPrint.SK = ""
        Me.che_AutoPrint.TabIndex = 127
        Me.che_AutoPrint.touchSendText = False
        '
        'NC
        '
        Me.NC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NC.BackColor = System.Drawing.Color.Black
        Me.NC.isSendToTextBox = False
        Me.NC.Location = New System.Drawing.Point(66, 29)
        Me.NC.Name = "NC"
        Me.NC.numValue = ""
        Me.NC.Padding = New System.Windows.Forms.Padding(3)
        Me.NC.Size = New System.Drawing.Size(348, 405)
        Me.NC.TabIndex = 125
        '
        'JZ_List
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Black
        Me.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Controls.Add(Me.p_SpList)
        Me.Controls.Add(Me.p_TouchGroup)
        Me.Controls.Add(Me.p_SpPage)
        Me.Name = "JZ_List"
        Me.Size = New System.Drawing.Size(628, 678)
        Me.p_TouchGroup.ResumeLayout(False)
        CType(Me.pShu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p_SpPage.ResumeLayout(False)
        CType(Me.Pb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p_SpList.ResumeLayout(False)
        Me.p_SpList.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents p_TouchGroup As System.Windows.Forms.Panel
    Friend WithEvents p_SpPage As System.Windows.Forms.Panel
    Friend WithEvents pShu As System.Windows.Forms.PictureBox
    Friend WithEvents Pb As System.Windows.Forms.PictureBox
    Friend WithEvents butt_Zp As Seascape.Sp_Touch_Item
    Friend WithEvents butt_IC As Seascape.Sp_Touch_Item
    Friend WithEvents butt_Vip As Seascape.Sp_Touch_Item
    Friend WithEvents butt_xyk As Seascape.Sp_Touch_Item
    Friend WithEvents butt_Xj As Seascape.Sp_Touch_Item
    Friend WithEvents butt_1 As Seascape.Sp_Touch_Item
    Friend WithEvents butt_50 As Seascape.Sp_Touch_Item
    Friend WithEvents butt_20 As Seascape.Sp_Touch_Item
    Friend WithEvents butt_15 As Seascape.Sp_Touch_Item
    Friend WithEvents butt_10 As Seascape.Sp_Touch_Item
    Friend WithEvents butt_5 As Seascape.Sp_Touch_Item
    Friend WithEvents butt_3 As Seascape.Sp_Touch_Item
    Friend WithEvents butt_2 As Seascape.Sp_Touch_Item
    Friend WithEvents p_SpList As System.Windows.Forms.Panel
    Friend WithEvents lab_Title As System.Windows.Forms.Label
    Friend WithEvents butt_100 As Seascape.Sp_Touch_Item
    Friend WithEvents butt_Other As Seascape.Sp_Touch_Item
    Friend WithEvents NC As Seascape.Num_Control
    Friend WithEvents che_AutoPrint As Seascape.Sp_Touch_Item
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents butt_Alipay As Seascape.Sp_Touch_Item

End Class
