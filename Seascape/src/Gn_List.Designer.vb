<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Gn_List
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Gn_List))
        Me.p_TouchGroup = New System.Windows.Forms.Panel()
        Me.butt_Gz6 = New Seascape.Sp_Touch_Item()
        Me.lab_Title = New System.Windows.Forms.Label()
        Me.butt_Gz5 = New Seascape.Sp_Touch_Item()
        Me.butt_Gz4 = New Seascape.Sp_Touch_Item()
        Me.butt_Gz3 = New Seascape.Sp_Touch_Item()
        Me.butt_Gz2 = New Seascape.Sp_Touch_Item()
        Me.butt_Gz1 = New Seascape.Sp_Touch_Item()
        Me.pShu = New System.Windows.Forms.PictureBox()
        Me.p_SpPage = New System.Windows.Forms.Panel()
        Me.butt_PrintHelp = New Seascape.Sp_Touch_Item()
        Me.butt_SeekQuick = New Seascape.Sp_Touch_Item()
        Me.butt_CloseDisplay = New Seascape.Sp_Touch_Item()
        Me.butt_CloseOpenBox = New Seascape.Sp_Touch_Item()
        Me.butt_ClosePrint = New Seascape.Sp_Touch_Item()
        Me.butt_VipJfdh = New Seascape.Sp_Touch_Item()
        Me.butt_ICjfdh = New Seascape.Sp_Touch_Item()
        Me.butt_GetToday = New Seascape.Sp_Touch_Item()
        Me.butt_GetAll = New Seascape.Sp_Touch_Item()
        Me.butt_BmFw = New Seascape.Sp_Touch_Item()
        Me.butt_CopyXp = New Seascape.Sp_Touch_Item()
        Me.butt_CKSLH = New Seascape.Sp_Touch_Item()
        Me.butt_XSTH = New Seascape.Sp_Touch_Item()
        Me.butt_QT_Openbox = New Seascape.Sp_Touch_Item()
        Me.butt_Kq = New Seascape.Sp_Touch_Item()
        Me.butt_DoReport = New Seascape.Sp_Touch_Item()
        Me.Pb = New System.Windows.Forms.PictureBox()
        Me.p_SpList = New System.Windows.Forms.Panel()
        Me.NC = New Seascape.Num_Control()
        Me.p_TouchGroup.SuspendLayout()
        CType(Me.pShu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.p_SpPage.SuspendLayout()
        CType(Me.Pb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.p_SpList.SuspendLayout()
        Me.SuspendLayout()
        '
        'p_TouchGroup
        '
        Me.p_TouchGroup.Controls.Add(Me.butt_Gz6)
        Me.p_TouchGroup.Controls.Add(Me.lab_Title)
        Me.p_TouchGroup.Controls.Add(Me.butt_Gz5)
        Me.p_TouchGroup.Controls.Add(Me.butt_Gz4)
        Me.p_TouchGroup.Controls.Add(Me.butt_Gz3)
        Me.p_TouchGroup.Controls.Add(Me.butt_Gz2)
        Me.p_TouchGroup.Controls.Add(Me.butt_Gz1)
        Me.p_TouchGroup.Controls.Add(Me.pShu)
        Me.p_TouchGroup.Dock = System.Windows.Forms.DockStyle.Right
        Me.p_TouchGroup.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.p_TouchGroup.Location = New System.Drawing.Point(401, 0)
        Me.p_TouchGroup.Name = "p_TouchGroup"
        Me.p_TouchGroup.Size = New System.Drawing.Size(227, 403)
        Me.p_TouchGroup.TabIndex = 13
        '
        'butt_Gz6
        '
        Me.butt_Gz6.BackColor = System.Drawing.Color.Transparent
        Me.butt_Gz6.checkedColor = System.Drawing.Color.Yellow
        Me.butt_Gz6.clickColor = System.Drawing.Color.Red
        Me.butt_Gz6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Gz6.drawColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_Gz6.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Gz6.ForeColor = System.Drawing.Color.White
        Me.butt_Gz6.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_Gz6.isChecked = False
        Me.butt_Gz6.Location = New System.Drawing.Point(5, 340)
        Me.butt_Gz6.Name = "butt_Gz6"
        Me.butt_Gz6.ObjMe = Nothing
        Me.butt_Gz6.opacity = 255
        Me.butt_Gz6.radius = 2
        Me.butt_Gz6.showtext = "6#(空)"
        Me.butt_Gz6.Size = New System.Drawing.Size(219, 58)
        Me.butt_Gz6.SK = ""
        Me.butt_Gz6.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_Gz6.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_Gz6.TabIndex = 118
        Me.butt_Gz6.touchSendText = False
        '
        'lab_Title
        '
        Me.lab_Title.BackColor = System.Drawing.Color.Black
        Me.lab_Title.Dock = System.Windows.Forms.DockStyle.Top
        Me.lab_Title.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_Title.ForeColor = System.Drawing.Color.White
        Me.lab_Title.Location = New System.Drawing.Point(1, 0)
        Me.lab_Title.Name = "lab_Title"
        Me.lab_Title.Size = New System.Drawing.Size(226, 26)
        Me.lab_Title.TabIndex = 117
        Me.lab_Title.Text = "快捷挂账"
        Me.lab_Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butt_Gz5
        '
        Me.butt_Gz5.BackColor = System.Drawing.Color.Transparent
        Me.butt_Gz5.checkedColor = System.Drawing.Color.Yellow
        Me.butt_Gz5.clickColor = System.Drawing.Color.Red
        Me.butt_Gz5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Gz5.drawColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_Gz5.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Gz5.ForeColor = System.Drawing.Color.White
        Me.butt_Gz5.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_Gz5.isChecked = False
        Me.butt_Gz5.Location = New System.Drawing.Point(5, 278)
        Me.butt_Gz5.Name = "butt_Gz5"
        Me.butt_Gz5.ObjMe = Nothing
        Me.butt_Gz5.opacity = 255
        Me.butt_Gz5.radius = 2
        Me.butt_Gz5.showtext = "5#(空)"
        Me.butt_Gz5.Size = New System.Drawing.Size(219, 58)
        Me.butt_Gz5.SK = ""
        Me.butt_Gz5.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_Gz5.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_Gz5.TabIndex = 112
        Me.butt_Gz5.touchSendText = False
        '
        'butt_Gz4
        '
        Me.butt_Gz4.BackColor = System.Drawing.Color.Transparent
        Me.butt_Gz4.checkedColor = System.Drawing.Color.Yellow
        Me.butt_Gz4.clickColor = System.Drawing.Color.Red
        Me.butt_Gz4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Gz4.drawColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_Gz4.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Gz4.ForeColor = System.Drawing.Color.White
        Me.butt_Gz4.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_Gz4.isChecked = False
        Me.butt_Gz4.Location = New System.Drawing.Point(5, 216)
        Me.butt_Gz4.Name = "butt_Gz4"
        Me.butt_Gz4.ObjMe = Nothing
        Me.butt_Gz4.opacity = 255
        Me.butt_Gz4.radius = 2
        Me.butt_Gz4.showtext = "4#(空)"
        Me.butt_Gz4.Size = New System.Drawing.Size(219, 58)
        Me.butt_Gz4.SK = ""
        Me.butt_Gz4.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_Gz4.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_Gz4.TabIndex = 111
        Me.butt_Gz4.touchSendText = False
        '
        'butt_Gz3
        '
        Me.butt_Gz3.BackColor = System.Drawing.Color.Transparent
        Me.butt_Gz3.checkedColor = System.Drawing.Color.Yellow
        Me.butt_Gz3.clickColor = System.Drawing.Color.Red
        Me.butt_Gz3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Gz3.drawColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_Gz3.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Gz3.ForeColor = System.Drawing.Color.White
        Me.butt_Gz3.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_Gz3.isChecked = False
        Me.butt_Gz3.Location = New System.Drawing.Point(5, 154)
        Me.butt_Gz3.Name = "butt_Gz3"
        Me.butt_Gz3.ObjMe = Nothing
        Me.butt_Gz3.opacity = 255
        Me.butt_Gz3.radius = 2
        Me.butt_Gz3.showtext = "3#(空)"
        Me.butt_Gz3.Size = New System.Drawing.Size(219, 58)
        Me.butt_Gz3.SK = ""
        Me.butt_Gz3.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_Gz3.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_Gz3.TabIndex = 110
        Me.butt_Gz3.touchSendText = False
        '
        'butt_Gz2
        '
        Me.butt_Gz2.BackColor = System.Drawing.Color.Transparent
        Me.butt_Gz2.checkedColor = System.Drawing.Color.Yellow
        Me.butt_Gz2.clickColor = System.Drawing.Color.Red
        Me.butt_Gz2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Gz2.drawColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_Gz2.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Gz2.ForeColor = System.Drawing.Color.White
        Me.butt_Gz2.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_Gz2.isChecked = False
        Me.butt_Gz2.Location = New System.Drawing.Point(5, 92)
        Me.butt_Gz2.Name = "butt_Gz2"
        Me.butt_Gz2.ObjMe = Nothing
        Me.butt_Gz2.opacity = 255
        Me.butt_Gz2.radius = 2
        Me.butt_Gz2.showtext = "2#(空)"
        Me.butt_Gz2.Size = New System.Drawing.Size(219, 58)
        Me.butt_Gz2.SK = ""
        Me.butt_Gz2.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_Gz2.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_Gz2.TabIndex = 109
        Me.butt_Gz2.touchSendText = False
        '
        'butt_Gz1
        '
        Me.butt_Gz1.BackColor = System.Drawing.Color.Transparent
        Me.butt_Gz1.checkedColor = System.Drawing.Color.Yellow
        Me.butt_Gz1.clickColor = System.Drawing.Color.Red
        Me.butt_Gz1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Gz1.drawColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_Gz1.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Gz1.ForeColor = System.Drawing.Color.White
        Me.butt_Gz1.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_Gz1.isChecked = True
        Me.butt_Gz1.Location = New System.Drawing.Point(5, 29)
        Me.butt_Gz1.Name = "butt_Gz1"
        Me.butt_Gz1.ObjMe = Nothing
        Me.butt_Gz1.opacity = 255
        Me.butt_Gz1.radius = 2
        Me.butt_Gz1.showtext = "1#  13-12-30 14:00:00" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(品种:20)(金额:128.88)"
        Me.butt_Gz1.Size = New System.Drawing.Size(219, 58)
        Me.butt_Gz1.SK = ""
        Me.butt_Gz1.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_Gz1.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_Gz1.TabIndex = 108
        Me.butt_Gz1.touchSendText = False
        '
        'pShu
        '
        Me.pShu.Dock = System.Windows.Forms.DockStyle.Left
        Me.pShu.Image = CType(resources.GetObject("pShu.Image"), System.Drawing.Image)
        Me.pShu.Location = New System.Drawing.Point(0, 0)
        Me.pShu.Name = "pShu"
        Me.pShu.Size = New System.Drawing.Size(1, 403)
        Me.pShu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pShu.TabIndex = 69
        Me.pShu.TabStop = False
        '
        'p_SpPage
        '
        Me.p_SpPage.Controls.Add(Me.butt_PrintHelp)
        Me.p_SpPage.Controls.Add(Me.butt_SeekQuick)
        Me.p_SpPage.Controls.Add(Me.butt_CloseDisplay)
        Me.p_SpPage.Controls.Add(Me.butt_CloseOpenBox)
        Me.p_SpPage.Controls.Add(Me.butt_ClosePrint)
        Me.p_SpPage.Controls.Add(Me.butt_VipJfdh)
        Me.p_SpPage.Controls.Add(Me.butt_ICjfdh)
        Me.p_SpPage.Controls.Add(Me.butt_GetToday)
        Me.p_SpPage.Controls.Add(Me.butt_GetAll)
        Me.p_SpPage.Controls.Add(Me.butt_BmFw)
        Me.p_SpPage.Controls.Add(Me.butt_CopyXp)
        Me.p_SpPage.Controls.Add(Me.butt_CKSLH)
        Me.p_SpPage.Controls.Add(Me.butt_XSTH)
        Me.p_SpPage.Controls.Add(Me.butt_QT_Openbox)
        Me.p_SpPage.Controls.Add(Me.butt_Kq)
        Me.p_SpPage.Controls.Add(Me.butt_DoReport)
        Me.p_SpPage.Controls.Add(Me.Pb)
        Me.p_SpPage.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.p_SpPage.Location = New System.Drawing.Point(0, 403)
        Me.p_SpPage.Name = "p_SpPage"
        Me.p_SpPage.Size = New System.Drawing.Size(628, 275)
        Me.p_SpPage.TabIndex = 14
        '
        'butt_PrintHelp
        '
        Me.butt_PrintHelp.BackColor = System.Drawing.Color.Transparent
        Me.butt_PrintHelp.checkedColor = System.Drawing.Color.Lime
        Me.butt_PrintHelp.clickColor = System.Drawing.Color.Red
        Me.butt_PrintHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_PrintHelp.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_PrintHelp.Font = New System.Drawing.Font("微软雅黑", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_PrintHelp.ForeColor = System.Drawing.Color.White
        Me.butt_PrintHelp.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_PrintHelp.isChecked = False
        Me.butt_PrintHelp.Location = New System.Drawing.Point(3, 207)
        Me.butt_PrintHelp.Name = "butt_PrintHelp"
        Me.butt_PrintHelp.ObjMe = Nothing
        Me.butt_PrintHelp.opacity = 255
        Me.butt_PrintHelp.radius = 12
        Me.butt_PrintHelp.showtext = "帮助说明"
        Me.butt_PrintHelp.Size = New System.Drawing.Size(151, 59)
        Me.butt_PrintHelp.SK = ""
        Me.butt_PrintHelp.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_PrintHelp.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_PrintHelp.TabIndex = 155
        Me.butt_PrintHelp.Tag = "Close"
        Me.butt_PrintHelp.touchSendText = False
        '
        'butt_SeekQuick
        '
        Me.butt_SeekQuick.BackColor = System.Drawing.Color.Transparent
        Me.butt_SeekQuick.checkedColor = System.Drawing.Color.Red
        Me.butt_SeekQuick.clickColor = System.Drawing.Color.Red
        Me.butt_SeekQuick.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_SeekQuick.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_SeekQuick.Font = New System.Drawing.Font("微软雅黑", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_SeekQuick.ForeColor = System.Drawing.Color.White
        Me.butt_SeekQuick.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_SeekQuick.isChecked = False
        Me.butt_SeekQuick.Location = New System.Drawing.Point(3, 142)
        Me.butt_SeekQuick.Name = "butt_SeekQuick"
        Me.butt_SeekQuick.ObjMe = Nothing
        Me.butt_SeekQuick.opacity = 255
        Me.butt_SeekQuick.radius = 12
        Me.butt_SeekQuick.showtext = "商品快捷查询"
        Me.butt_SeekQuick.Size = New System.Drawing.Size(151, 59)
        Me.butt_SeekQuick.SK = ""
        Me.butt_SeekQuick.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_SeekQuick.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_SeekQuick.TabIndex = 154
        Me.butt_SeekQuick.touchSendText = False
        '
        'butt_CloseDisplay
        '
        Me.butt_CloseDisplay.BackColor = System.Drawing.Color.Transparent
        Me.butt_CloseDisplay.checkedColor = System.Drawing.Color.Lime
        Me.butt_CloseDisplay.clickColor = System.Drawing.Color.Red
        Me.butt_CloseDisplay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_CloseDisplay.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_CloseDisplay.Font = New System.Drawing.Font("微软雅黑", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_CloseDisplay.ForeColor = System.Drawing.Color.White
        Me.butt_CloseDisplay.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_CloseDisplay.isChecked = False
        Me.butt_CloseDisplay.Location = New System.Drawing.Point(474, 207)
        Me.butt_CloseDisplay.Name = "butt_CloseDisplay"
        Me.butt_CloseDisplay.ObjMe = Nothing
        Me.butt_CloseDisplay.opacity = 255
        Me.butt_CloseDisplay.radius = 12
        Me.butt_CloseDisplay.showtext = "关闭顾客显示" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(暂时)"
        Me.butt_CloseDisplay.Size = New System.Drawing.Size(151, 59)
        Me.butt_CloseDisplay.SK = ""
        Me.butt_CloseDisplay.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_CloseDisplay.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_CloseDisplay.TabIndex = 153
        Me.butt_CloseDisplay.Tag = "Close"
        Me.butt_CloseDisplay.touchSendText = False
        '
        'butt_CloseOpenBox
        '
        Me.butt_CloseOpenBox.BackColor = System.Drawing.Color.Transparent
        Me.butt_CloseOpenBox.checkedColor = System.Drawing.Color.Lime
        Me.butt_CloseOpenBox.clickColor = System.Drawing.Color.Red
        Me.butt_CloseOpenBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_CloseOpenBox.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_CloseOpenBox.Font = New System.Drawing.Font("微软雅黑", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_CloseOpenBox.ForeColor = System.Drawing.Color.White
        Me.butt_CloseOpenBox.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_CloseOpenBox.isChecked = False
        Me.butt_CloseOpenBox.Location = New System.Drawing.Point(317, 207)
        Me.butt_CloseOpenBox.Name = "butt_CloseOpenBox"
        Me.butt_CloseOpenBox.ObjMe = Nothing
        Me.butt_CloseOpenBox.opacity = 255
        Me.butt_CloseOpenBox.radius = 12
        Me.butt_CloseOpenBox.showtext = "关闭开钱箱" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(暂时)"
        Me.butt_CloseOpenBox.Size = New System.Drawing.Size(151, 59)
        Me.butt_CloseOpenBox.SK = ""
        Me.butt_CloseOpenBox.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_CloseOpenBox.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_CloseOpenBox.TabIndex = 152
        Me.butt_CloseOpenBox.Tag = "Close"
        Me.butt_CloseOpenBox.touchSendText = False
        '
        'butt_ClosePrint
        '
        Me.butt_ClosePrint.BackColor = System.Drawing.Color.Transparent
        Me.butt_ClosePrint.checkedColor = System.Drawing.Color.Lime
        Me.butt_ClosePrint.clickColor = System.Drawing.Color.Red
        Me.butt_ClosePrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_ClosePrint.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_ClosePrint.Font = New System.Drawing.Font("微软雅黑", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_ClosePrint.ForeColor = System.Drawing.Color.White
        Me.butt_ClosePrint.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_ClosePrint.isChecked = False
        Me.butt_ClosePrint.Location = New System.Drawing.Point(160, 207)
        Me.butt_ClosePrint.Name = "butt_ClosePrint"
        Me.butt_ClosePrint.ObjMe = Nothing
        Me.butt_ClosePrint.opacity = 255
        Me.butt_ClosePrint.radius = 12
        Me.butt_ClosePrint.showtext = "关闭打印小票" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(暂时)"
        Me.butt_ClosePrint.Size = New System.Drawing.Size(151, 59)
        Me.butt_ClosePrint.SK = ""
        Me.butt_ClosePrint.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_ClosePrint.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_ClosePrint.TabIndex = 151
        Me.butt_ClosePrint.Tag = "Close"
        Me.butt_ClosePrint.touchSendText = False
        '
        'butt_VipJfdh
        '
        Me.butt_VipJfdh.BackColor = System.Drawing.Color.Transparent
        Me.butt_VipJfdh.checkedColor = System.Drawing.Color.Red
        Me.butt_VipJfdh.clickColor = System.Drawing.Color.Red
        Me.butt_VipJfdh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_VipJfdh.drawColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_VipJfdh.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_VipJfdh.ForeColor = System.Drawing.Color.White
        Me.butt_VipJfdh.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_VipJfdh.isChecked = False
        Me.butt_VipJfdh.Location = New System.Drawing.Point(160, 76)
        Me.butt_VipJfdh.Name = "butt_VipJfdh"
        Me.butt_VipJfdh.ObjMe = Nothing
        Me.butt_VipJfdh.opacity = 255
        Me.butt_VipJfdh.radius = 10
        Me.butt_VipJfdh.showtext = "VIP" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "积分兑换"
        Me.butt_VipJfdh.Size = New System.Drawing.Size(151, 59)
        Me.butt_VipJfdh.SK = ""
        Me.butt_VipJfdh.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_VipJfdh.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_VipJfdh.TabIndex = 150
        Me.butt_VipJfdh.touchSendText = False
        '
        'butt_ICjfdh
        '
        Me.butt_ICjfdh.BackColor = System.Drawing.Color.Transparent
        Me.butt_ICjfdh.checkedColor = System.Drawing.Color.Red
        Me.butt_ICjfdh.clickColor = System.Drawing.Color.Red
        Me.butt_ICjfdh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_ICjfdh.drawColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_ICjfdh.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_ICjfdh.ForeColor = System.Drawing.Color.White
        Me.butt_ICjfdh.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_ICjfdh.isChecked = False
        Me.butt_ICjfdh.Location = New System.Drawing.Point(3, 76)
        Me.butt_ICjfdh.Name = "butt_ICjfdh"
        Me.butt_ICjfdh.ObjMe = Nothing
        Me.butt_ICjfdh.opacity = 255
        Me.butt_ICjfdh.radius = 10
        Me.butt_ICjfdh.showtext = "IC卡" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "积分兑换"
        Me.butt_ICjfdh.Size = New System.Drawing.Size(151, 59)
        Me.butt_ICjfdh.SK = ""
        Me.butt_ICjfdh.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_ICjfdh.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_ICjfdh.TabIndex = 147
        Me.butt_ICjfdh.touchSendText = False
        '
        'butt_GetToday
        '
        Me.butt_GetToday.BackColor = System.Drawing.Color.Transparent
        Me.butt_GetToday.checkedColor = System.Drawing.Color.Red
        Me.butt_GetToday.clickColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_GetToday.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_GetToday.drawColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_GetToday.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_GetToday.ForeColor = System.Drawing.Color.White
        Me.butt_GetToday.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_GetToday.isChecked = False
        Me.butt_GetToday.Location = New System.Drawing.Point(317, 10)
        Me.butt_GetToday.Name = "butt_GetToday"
        Me.butt_GetToday.ObjMe = Nothing
        Me.butt_GetToday.opacity = 255
        Me.butt_GetToday.radius = 12
        Me.butt_GetToday.showtext = "强制更新" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "本日更改"
        Me.butt_GetToday.Size = New System.Drawing.Size(151, 59)
        Me.butt_GetToday.SK = ""
        Me.butt_GetToday.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_GetToday.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_GetToday.TabIndex = 103
        Me.butt_GetToday.touchSendText = False
        Me.butt_GetToday.Visible = False
        '
        'butt_GetAll
        '
        Me.butt_GetAll.BackColor = System.Drawing.Color.Transparent
        Me.butt_GetAll.checkedColor = System.Drawing.Color.Red
        Me.butt_GetAll.clickColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_GetAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_GetAll.drawColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_GetAll.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_GetAll.ForeColor = System.Drawing.Color.White
        Me.butt_GetAll.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_GetAll.isChecked = False
        Me.butt_GetAll.Location = New System.Drawing.Point(160, 10)
        Me.butt_GetAll.Name = "butt_GetAll"
        Me.butt_GetAll.ObjMe = Nothing
        Me.butt_GetAll.opacity = 255
        Me.butt_GetAll.radius = 12
        Me.butt_GetAll.showtext = "强制更新" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "全部商品"
        Me.butt_GetAll.Size = New System.Drawing.Size(151, 59)
        Me.butt_GetAll.SK = ""
        Me.butt_GetAll.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_GetAll.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_GetAll.TabIndex = 102
        Me.butt_GetAll.touchSendText = False
        Me.butt_GetAll.Visible = False
        '
        'butt_BmFw
        '
        Me.butt_BmFw.BackColor = System.Drawing.Color.Transparent
        Me.butt_BmFw.checkedColor = System.Drawing.Color.Fuchsia
        Me.butt_BmFw.clickColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_BmFw.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_BmFw.drawColor = System.Drawing.Color.Fuchsia
        Me.butt_BmFw.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_BmFw.ForeColor = System.Drawing.Color.Yellow
        Me.butt_BmFw.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_BmFw.isChecked = False
        Me.butt_BmFw.Location = New System.Drawing.Point(474, 9)
        Me.butt_BmFw.Name = "butt_BmFw"
        Me.butt_BmFw.ObjMe = Nothing
        Me.butt_BmFw.opacity = 255
        Me.butt_BmFw.radius = 12
        Me.butt_BmFw.showtext = "便民服务"
        Me.butt_BmFw.Size = New System.Drawing.Size(151, 59)
        Me.butt_BmFw.SK = ""
        Me.butt_BmFw.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_BmFw.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_BmFw.TabIndex = 101
        Me.butt_BmFw.touchSendText = False
        '
        'butt_CopyXp
        '
        Me.butt_CopyXp.BackColor = System.Drawing.Color.Transparent
        Me.butt_CopyXp.checkedColor = System.Drawing.Color.Red
        Me.butt_CopyXp.clickColor = System.Drawing.Color.Red
        Me.butt_CopyXp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_CopyXp.drawColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_CopyXp.Font = New System.Drawing.Font("微软雅黑", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_CopyXp.ForeColor = System.Drawing.Color.White
        Me.butt_CopyXp.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_CopyXp.isChecked = False
        Me.butt_CopyXp.Location = New System.Drawing.Point(317, 76)
        Me.butt_CopyXp.Name = "butt_CopyXp"
        Me.butt_CopyXp.ObjMe = Nothing
        Me.butt_CopyXp.opacity = 255
        Me.butt_CopyXp.radius = 12
        Me.butt_CopyXp.showtext = "复制小票"
        Me.butt_CopyXp.Size = New System.Drawing.Size(151, 59)
        Me.butt_CopyXp.SK = ""
        Me.butt_CopyXp.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_CopyXp.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_CopyXp.TabIndex = 100
        Me.butt_CopyXp.touchSendText = False
        '
        'butt_CKSLH
        '
        Me.butt_CKSLH.BackColor = System.Drawing.Color.Transparent
        Me.butt_CKSLH.checkedColor = System.Drawing.Color.Red
        Me.butt_CKSLH.clickColor = System.Drawing.Color.Red
        Me.butt_CKSLH.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_CKSLH.drawColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_CKSLH.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_CKSLH.ForeColor = System.Drawing.Color.White
        Me.butt_CKSLH.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_CKSLH.isChecked = False
        Me.butt_CKSLH.Location = New System.Drawing.Point(474, 76)
        Me.butt_CKSLH.Name = "butt_CKSLH"
        Me.butt_CKSLH.ObjMe = Nothing
        Me.butt_CKSLH.opacity = 255
        Me.butt_CKSLH.radius = 12
        Me.butt_CKSLH.showtext = "流水号查询"
        Me.butt_CKSLH.Size = New System.Drawing.Size(151, 59)
        Me.butt_CKSLH.SK = ""
        Me.butt_CKSLH.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_CKSLH.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_CKSLH.TabIndex = 99
        Me.butt_CKSLH.touchSendText = False
        '
        'butt_XSTH
        '
        Me.butt_XSTH.BackColor = System.Drawing.Color.Transparent
        Me.butt_XSTH.checkedColor = System.Drawing.Color.Red
        Me.butt_XSTH.clickColor = System.Drawing.Color.Red
        Me.butt_XSTH.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_XSTH.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_XSTH.Font = New System.Drawing.Font("微软雅黑", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_XSTH.ForeColor = System.Drawing.Color.White
        Me.butt_XSTH.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_XSTH.isChecked = False
        Me.butt_XSTH.Location = New System.Drawing.Point(474, 142)
        Me.butt_XSTH.Name = "butt_XSTH"
        Me.butt_XSTH.ObjMe = Nothing
        Me.butt_XSTH.opacity = 255
        Me.butt_XSTH.radius = 12
        Me.butt_XSTH.showtext = "退货"
        Me.butt_XSTH.Size = New System.Drawing.Size(151, 59)
        Me.butt_XSTH.SK = ""
        Me.butt_XSTH.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_XSTH.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_XSTH.TabIndex = 98
        Me.butt_XSTH.touchSendText = False
        '
        'butt_QT_Openbox
        '
        Me.butt_QT_Openbox.BackColor = System.Drawing.Color.Transparent
        Me.butt_QT_Openbox.checkedColor = System.Drawing.Color.Red
        Me.butt_QT_Openbox.clickColor = System.Drawing.Color.Red
        Me.butt_QT_Openbox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_QT_Openbox.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_QT_Openbox.Font = New System.Drawing.Font("微软雅黑", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_QT_Openbox.ForeColor = System.Drawing.Color.White
        Me.butt_QT_Openbox.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_QT_Openbox.isChecked = False
        Me.butt_QT_Openbox.Location = New System.Drawing.Point(317, 142)
        Me.butt_QT_Openbox.Name = "butt_QT_Openbox"
        Me.butt_QT_Openbox.ObjMe = Nothing
        Me.butt_QT_Openbox.opacity = 255
        Me.butt_QT_Openbox.radius = 12
        Me.butt_QT_Openbox.showtext = "开钱箱"
        Me.butt_QT_Openbox.Size = New System.Drawing.Size(151, 59)
        Me.butt_QT_Openbox.SK = ""
        Me.butt_QT_Openbox.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_QT_Openbox.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_QT_Openbox.TabIndex = 97
        Me.butt_QT_Openbox.touchSendText = False
        '
        'butt_Kq
        '
        Me.butt_Kq.BackColor = System.Drawing.Color.Transparent
        Me.butt_Kq.checkedColor = System.Drawing.Color.Red
        Me.butt_Kq.clickColor = System.Drawing.Color.Red
        Me.butt_Kq.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Kq.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_Kq.Font = New System.Drawing.Font("微软雅黑", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Kq.ForeColor = System.Drawing.Color.White
        Me.butt_Kq.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_Kq.isChecked = False
        Me.butt_Kq.Location = New System.Drawing.Point(160, 142)
        Me.butt_Kq.Name = "butt_Kq"
        Me.butt_Kq.ObjMe = Nothing
        Me.butt_Kq.opacity = 255
        Me.butt_Kq.radius = 12
        Me.butt_Kq.showtext = "考勤打卡"
        Me.butt_Kq.Size = New System.Drawing.Size(151, 59)
        Me.butt_Kq.SK = ""
        Me.butt_Kq.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_Kq.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_Kq.TabIndex = 96
        Me.butt_Kq.touchSendText = False
        '
        'butt_DoReport
        '
        Me.butt_DoReport.BackColor = System.Drawing.Color.Transparent
        Me.butt_DoReport.checkedColor = System.Drawing.Color.Red
        Me.butt_DoReport.clickColor = System.Drawing.Color.Red
        Me.butt_DoReport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_DoReport.drawColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_DoReport.Font = New System.Drawing.Font("微软雅黑", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_DoReport.ForeColor = System.Drawing.Color.White
        Me.butt_DoReport.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_DoReport.isChecked = False
        Me.butt_DoReport.Location = New System.Drawing.Point(3, 10)
        Me.butt_DoReport.Name = "butt_DoReport"
        Me.butt_DoReport.ObjMe = Nothing
        Me.butt_DoReport.opacity = 255
        Me.butt_DoReport.radius = 12
        Me.butt_DoReport.showtext = "高级功能"
        Me.butt_DoReport.Size = New System.Drawing.Size(151, 59)
        Me.butt_DoReport.SK = ""
        Me.butt_DoReport.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_DoReport.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_DoReport.TabIndex = 92
        Me.butt_DoReport.touchSendText = False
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
        Me.p_SpList.Controls.Add(Me.NC)
        Me.p_SpList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.p_SpList.Location = New System.Drawing.Point(0, 0)
        Me.p_SpList.Name = "p_SpList"
        Me.p_SpList.Size = New System.Drawing.Size(401, 403)
        Me.p_SpList.TabIndex = 15
        '
        'NC
        '
        Me.NC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NC.BackColor = System.Drawing.Color.Black
        Me.NC.isSendToTextBox = False
        Me.NC.Location = New System.Drawing.Point(20, -2)
        Me.NC.Name = "NC"
        Me.NC.numValue = ""
        Me.NC.Padding = New System.Windows.Forms.Padding(3)
        Me.NC.Size = New System.Drawing.Size(352, 406)
        Me.NC.TabIndex = 125
        '
        'Gn_List
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Black
        Me.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Controls.Add(Me.p_SpList)
        Me.Controls.Add(Me.p_TouchGroup)
        Me.Controls.Add(Me.p_SpPage)
        Me.Name = "Gn_List"
        Me.Size = New System.Drawing.Size(628, 678)
        Me.p_TouchGroup.ResumeLayout(False)
        CType(Me.pShu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p_SpPage.ResumeLayout(False)
        CType(Me.Pb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p_SpList.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents p_TouchGroup As System.Windows.Forms.Panel
    Friend WithEvents p_SpPage As System.Windows.Forms.Panel
    Friend WithEvents pShu As System.Windows.Forms.PictureBox
    Friend WithEvents Pb As System.Windows.Forms.PictureBox
    Friend WithEvents butt_Kq As Sp_Touch_Item
    Friend WithEvents butt_DoReport As Sp_Touch_Item
    Friend WithEvents butt_Gz1 As Sp_Touch_Item
    Friend WithEvents butt_Gz5 As Sp_Touch_Item
    Friend WithEvents butt_Gz4 As Sp_Touch_Item
    Friend WithEvents butt_Gz3 As Sp_Touch_Item
    Friend WithEvents butt_Gz2 As Sp_Touch_Item
    Friend WithEvents p_SpList As System.Windows.Forms.Panel
    Friend WithEvents lab_Title As System.Windows.Forms.Label
    Friend WithEvents NC As Seascape.Num_Control
    Friend WithEvents butt_XSTH As Sp_Touch_Item
    Friend WithEvents butt_CKSLH As Sp_Touch_Item
    Friend WithEvents butt_CopyXp As Sp_Touch_Item
    Friend WithEvents butt_BmFw As Sp_Touch_Item
    Friend WithEvents butt_GetAll As Sp_Touch_Item
    Friend WithEvents butt_GetToday As Sp_Touch_Item
    Friend WithEvents butt_Gz6 As Sp_Touch_Item
    Friend WithEvents butt_ICjfdh As Sp_Touch_Item
    Friend WithEvents butt_VipJfdh As Sp_Touch_Item
    Friend WithEvents butt_ClosePrint As Sp_Touch_Item
    Friend WithEvents butt_CloseOpenBox As Sp_Touch_Item
    Friend WithEvents butt_CloseDisplay As Sp_Touch_Item
    Friend WithEvents butt_SeekQuick As Sp_Touch_Item
    Friend WithEvents butt_PrintHelp As Sp_Touch_Item
    Friend WithEvents butt_QT_Openbox As Sp_Touch_Item
End Class
