<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Yh_List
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Yh_List))
        Me.p_TouchGroup = New System.Windows.Forms.Panel()
        Me.butt_40 = New Seascape.Sp_Touch_Item()
        Me.butt_45 = New Seascape.Sp_Touch_Item()
        Me.butt_IsAll = New Seascape.Sp_Touch_Item()
        Me.butt_IsOne = New Seascape.Sp_Touch_Item()
        Me.butt_ZKQT_ZS = New Seascape.Sp_Touch_Item()
        Me.butt_50 = New Seascape.Sp_Touch_Item()
        Me.butt_60 = New Seascape.Sp_Touch_Item()
        Me.butt_70 = New Seascape.Sp_Touch_Item()
        Me.butt_80 = New Seascape.Sp_Touch_Item()
        Me.butt_90 = New Seascape.Sp_Touch_Item()
        Me.lab_Title = New System.Windows.Forms.Label()
        Me.butt_55 = New Seascape.Sp_Touch_Item()
        Me.butt_65 = New Seascape.Sp_Touch_Item()
        Me.butt_75 = New Seascape.Sp_Touch_Item()
        Me.butt_85 = New Seascape.Sp_Touch_Item()
        Me.butt_95 = New Seascape.Sp_Touch_Item()
        Me.pShu = New System.Windows.Forms.PictureBox()
        Me.p_GnList = New System.Windows.Forms.Panel()
        Me.butt_ZKXJ_CANCXj = New Seascape.Sp_Touch_Item()
        Me.butt_ZKXJ_XJ0 = New Seascape.Sp_Touch_Item()
        Me.butt_ZKXJ_XJJE = New Seascape.Sp_Touch_Item()
        Me.butt_ZKXJ_XJBFB = New Seascape.Sp_Touch_Item()
        Me.butt_ZKDP_DPPFJ = New Seascape.Sp_Touch_Item()
        Me.butt_ZKDP_DP0 = New Seascape.Sp_Touch_Item()
        Me.ZKDP_ZDJESL = New Seascape.Sp_Touch_Item()
        Me.butt_ZKDP_ZDJE = New Seascape.Sp_Touch_Item()
        Me.butt_ZKDP_ZDJG = New Seascape.Sp_Touch_Item()
        Me.butt_ZKDP_DJE = New Seascape.Sp_Touch_Item()
        Me.butt_ZKDP_DBFB = New Seascape.Sp_Touch_Item()
        Me.Pb = New System.Windows.Forms.PictureBox()
        Me.p_SpList = New System.Windows.Forms.Panel()
        Me.che_AutoReturn = New Seascape.Sp_Touch_Item()
        Me.NC = New Seascape.Num_Control()
        Me.p_TouchGroup.SuspendLayout()
        CType(Me.pShu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.p_GnList.SuspendLayout()
        CType(Me.Pb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.p_SpList.SuspendLayout()
        Me.SuspendLayout()
        '
        'p_TouchGroup
        '
        Me.p_TouchGroup.Controls.Add(Me.butt_40)
        Me.p_TouchGroup.Controls.Add(Me.butt_45)
        Me.p_TouchGroup.Controls.Add(Me.butt_IsAll)
        Me.p_TouchGroup.Controls.Add(Me.butt_IsOne)
        Me.p_TouchGroup.Controls.Add(Me.butt_ZKQT_ZS)
        Me.p_TouchGroup.Controls.Add(Me.butt_50)
        Me.p_TouchGroup.Controls.Add(Me.butt_60)
        Me.p_TouchGroup.Controls.Add(Me.butt_70)
        Me.p_TouchGroup.Controls.Add(Me.butt_80)
        Me.p_TouchGroup.Controls.Add(Me.butt_90)
        Me.p_TouchGroup.Controls.Add(Me.lab_Title)
        Me.p_TouchGroup.Controls.Add(Me.butt_55)
        Me.p_TouchGroup.Controls.Add(Me.butt_65)
        Me.p_TouchGroup.Controls.Add(Me.butt_75)
        Me.p_TouchGroup.Controls.Add(Me.butt_85)
        Me.p_TouchGroup.Controls.Add(Me.butt_95)
        Me.p_TouchGroup.Controls.Add(Me.pShu)
        Me.p_TouchGroup.Dock = System.Windows.Forms.DockStyle.Right
        Me.p_TouchGroup.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.p_TouchGroup.Location = New System.Drawing.Point(476, 0)
        Me.p_TouchGroup.Name = "p_TouchGroup"
        Me.p_TouchGroup.Size = New System.Drawing.Size(152, 531)
        Me.p_TouchGroup.TabIndex = 13
        '
        'butt_40
        '
        Me.butt_40.BackColor = System.Drawing.Color.Transparent
        Me.butt_40.clickColor = System.Drawing.Color.Red
        Me.butt_40.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_40.drawColor = System.Drawing.Color.Green
        Me.butt_40.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_40.ForeColor = System.Drawing.Color.White
        Me.butt_40.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_40.isChecked = False
        Me.butt_40.Location = New System.Drawing.Point(78, 391)
        Me.butt_40.Name = "butt_40"
        Me.butt_40.ObjMe = Nothing
        Me.butt_40.opacity = CType(255, Byte)
        Me.butt_40.radius = 2
        Me.butt_40.showtext = "40"
        Me.butt_40.Size = New System.Drawing.Size(70, 53)
        Me.butt_40.SK = ""
        Me.butt_40.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_40.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_40.TabIndex = 130
        Me.butt_40.touchSendText = False
        '
        'butt_45
        '
        Me.butt_45.BackColor = System.Drawing.Color.Transparent
        Me.butt_45.clickColor = System.Drawing.Color.Red
        Me.butt_45.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_45.drawColor = System.Drawing.Color.Green
        Me.butt_45.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_45.ForeColor = System.Drawing.Color.White
        Me.butt_45.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_45.isChecked = False
        Me.butt_45.Location = New System.Drawing.Point(3, 391)
        Me.butt_45.Name = "butt_45"
        Me.butt_45.ObjMe = Nothing
        Me.butt_45.opacity = CType(255, Byte)
        Me.butt_45.radius = 2
        Me.butt_45.showtext = "45"
        Me.butt_45.Size = New System.Drawing.Size(70, 53)
        Me.butt_45.SK = ""
        Me.butt_45.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_45.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_45.TabIndex = 129
        Me.butt_45.touchSendText = False
        '
        'butt_IsAll
        '
        Me.butt_IsAll.BackColor = System.Drawing.Color.Transparent
        Me.butt_IsAll.clickColor = System.Drawing.Color.Red
        Me.butt_IsAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_IsAll.drawColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_IsAll.Font = New System.Drawing.Font("微软雅黑", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_IsAll.ForeColor = System.Drawing.Color.White
        Me.butt_IsAll.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_IsAll.isChecked = False
        Me.butt_IsAll.Location = New System.Drawing.Point(78, 31)
        Me.butt_IsAll.Name = "butt_IsAll"
        Me.butt_IsAll.ObjMe = Nothing
        Me.butt_IsAll.opacity = CType(255, Byte)
        Me.butt_IsAll.radius = 2
        Me.butt_IsAll.showtext = "全部"
        Me.butt_IsAll.Size = New System.Drawing.Size(70, 57)
        Me.butt_IsAll.SK = ""
        Me.butt_IsAll.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_IsAll.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_IsAll.TabIndex = 128
        Me.butt_IsAll.touchSendText = False
        '
        'butt_IsOne
        '
        Me.butt_IsOne.BackColor = System.Drawing.Color.Transparent
        Me.butt_IsOne.clickColor = System.Drawing.Color.Red
        Me.butt_IsOne.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_IsOne.drawColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_IsOne.Font = New System.Drawing.Font("微软雅黑", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_IsOne.ForeColor = System.Drawing.Color.White
        Me.butt_IsOne.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_IsOne.isChecked = True
        Me.butt_IsOne.Location = New System.Drawing.Point(3, 31)
        Me.butt_IsOne.Name = "butt_IsOne"
        Me.butt_IsOne.ObjMe = Nothing
        Me.butt_IsOne.opacity = CType(255, Byte)
        Me.butt_IsOne.radius = 2
        Me.butt_IsOne.showtext = "单品"
        Me.butt_IsOne.Size = New System.Drawing.Size(70, 57)
        Me.butt_IsOne.SK = ""
        Me.butt_IsOne.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_IsOne.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_IsOne.TabIndex = 127
        Me.butt_IsOne.touchSendText = False
        '
        'butt_ZKQT_ZS
        '
        Me.butt_ZKQT_ZS.BackColor = System.Drawing.Color.Transparent
        Me.butt_ZKQT_ZS.clickColor = System.Drawing.Color.Red
        Me.butt_ZKQT_ZS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_ZKQT_ZS.drawColor = System.Drawing.Color.Red
        Me.butt_ZKQT_ZS.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_ZKQT_ZS.ForeColor = System.Drawing.Color.White
        Me.butt_ZKQT_ZS.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_ZKQT_ZS.isChecked = False
        Me.butt_ZKQT_ZS.Location = New System.Drawing.Point(3, 453)
        Me.butt_ZKQT_ZS.Name = "butt_ZKQT_ZS"
        Me.butt_ZKQT_ZS.ObjMe = Nothing
        Me.butt_ZKQT_ZS.opacity = CType(255, Byte)
        Me.butt_ZKQT_ZS.radius = 2
        Me.butt_ZKQT_ZS.showtext = "赠送"
        Me.butt_ZKQT_ZS.Size = New System.Drawing.Size(146, 72)
        Me.butt_ZKQT_ZS.SK = ""
        Me.butt_ZKQT_ZS.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_ZKQT_ZS.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_ZKQT_ZS.TabIndex = 126
        Me.butt_ZKQT_ZS.touchSendText = False
        '
        'butt_50
        '
        Me.butt_50.BackColor = System.Drawing.Color.Transparent
        Me.butt_50.clickColor = System.Drawing.Color.Red
        Me.butt_50.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_50.drawColor = System.Drawing.Color.Green
        Me.butt_50.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_50.ForeColor = System.Drawing.Color.White
        Me.butt_50.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_50.isChecked = False
        Me.butt_50.Location = New System.Drawing.Point(79, 332)
        Me.butt_50.Name = "butt_50"
        Me.butt_50.ObjMe = Nothing
        Me.butt_50.opacity = CType(255, Byte)
        Me.butt_50.radius = 2
        Me.butt_50.showtext = "50"
        Me.butt_50.Size = New System.Drawing.Size(70, 53)
        Me.butt_50.SK = ""
        Me.butt_50.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_50.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_50.TabIndex = 122
        Me.butt_50.touchSendText = False
        '
        'butt_60
        '
        Me.butt_60.BackColor = System.Drawing.Color.Transparent
        Me.butt_60.clickColor = System.Drawing.Color.Red
        Me.butt_60.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_60.drawColor = System.Drawing.Color.Green
        Me.butt_60.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_60.ForeColor = System.Drawing.Color.White
        Me.butt_60.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_60.isChecked = False
        Me.butt_60.Location = New System.Drawing.Point(79, 272)
        Me.butt_60.Name = "butt_60"
        Me.butt_60.ObjMe = Nothing
        Me.butt_60.opacity = CType(255, Byte)
        Me.butt_60.radius = 2
        Me.butt_60.showtext = "60"
        Me.butt_60.Size = New System.Drawing.Size(70, 53)
        Me.butt_60.SK = ""
        Me.butt_60.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_60.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_60.TabIndex = 121
        Me.butt_60.touchSendText = False
        '
        'butt_70
        '
        Me.butt_70.BackColor = System.Drawing.Color.Transparent
        Me.butt_70.clickColor = System.Drawing.Color.Red
        Me.butt_70.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_70.drawColor = System.Drawing.Color.Green
        Me.butt_70.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_70.ForeColor = System.Drawing.Color.White
        Me.butt_70.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_70.isChecked = False
        Me.butt_70.Location = New System.Drawing.Point(79, 213)
        Me.butt_70.Name = "butt_70"
        Me.butt_70.ObjMe = Nothing
        Me.butt_70.opacity = CType(255, Byte)
        Me.butt_70.radius = 2
        Me.butt_70.showtext = "70"
        Me.butt_70.Size = New System.Drawing.Size(70, 53)
        Me.butt_70.SK = ""
        Me.butt_70.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_70.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_70.TabIndex = 120
        Me.butt_70.touchSendText = False
        '
        'butt_80
        '
        Me.butt_80.BackColor = System.Drawing.Color.Transparent
        Me.butt_80.clickColor = System.Drawing.Color.Red
        Me.butt_80.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_80.drawColor = System.Drawing.Color.Green
        Me.butt_80.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_80.ForeColor = System.Drawing.Color.White
        Me.butt_80.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_80.isChecked = False
        Me.butt_80.Location = New System.Drawing.Point(79, 154)
        Me.butt_80.Name = "butt_80"
        Me.butt_80.ObjMe = Nothing
        Me.butt_80.opacity = CType(255, Byte)
        Me.butt_80.radius = 2
        Me.butt_80.showtext = "80"
        Me.butt_80.Size = New System.Drawing.Size(70, 53)
        Me.butt_80.SK = ""
        Me.butt_80.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_80.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_80.TabIndex = 119
        Me.butt_80.touchSendText = False
        '
        'butt_90
        '
        Me.butt_90.BackColor = System.Drawing.Color.Transparent
        Me.butt_90.clickColor = System.Drawing.Color.Red
        Me.butt_90.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_90.drawColor = System.Drawing.Color.Green
        Me.butt_90.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_90.ForeColor = System.Drawing.Color.White
        Me.butt_90.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_90.isChecked = False
        Me.butt_90.Location = New System.Drawing.Point(79, 95)
        Me.butt_90.Name = "butt_90"
        Me.butt_90.ObjMe = Nothing
        Me.butt_90.opacity = CType(255, Byte)
        Me.butt_90.radius = 2
        Me.butt_90.showtext = "90"
        Me.butt_90.Size = New System.Drawing.Size(70, 53)
        Me.butt_90.SK = ""
        Me.butt_90.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_90.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_90.TabIndex = 118
        Me.butt_90.touchSendText = False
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
        Me.lab_Title.Text = "快捷折扣"
        Me.lab_Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butt_55
        '
        Me.butt_55.BackColor = System.Drawing.Color.Transparent
        Me.butt_55.clickColor = System.Drawing.Color.Red
        Me.butt_55.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_55.drawColor = System.Drawing.Color.Green
        Me.butt_55.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_55.ForeColor = System.Drawing.Color.White
        Me.butt_55.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_55.isChecked = False
        Me.butt_55.Location = New System.Drawing.Point(4, 332)
        Me.butt_55.Name = "butt_55"
        Me.butt_55.ObjMe = Nothing
        Me.butt_55.opacity = CType(255, Byte)
        Me.butt_55.radius = 2
        Me.butt_55.showtext = "55"
        Me.butt_55.Size = New System.Drawing.Size(70, 53)
        Me.butt_55.SK = ""
        Me.butt_55.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_55.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_55.TabIndex = 112
        Me.butt_55.touchSendText = False
        '
        'butt_65
        '
        Me.butt_65.BackColor = System.Drawing.Color.Transparent
        Me.butt_65.clickColor = System.Drawing.Color.Red
        Me.butt_65.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_65.drawColor = System.Drawing.Color.Green
        Me.butt_65.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_65.ForeColor = System.Drawing.Color.White
        Me.butt_65.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_65.isChecked = False
        Me.butt_65.Location = New System.Drawing.Point(4, 272)
        Me.butt_65.Name = "butt_65"
        Me.butt_65.ObjMe = Nothing
        Me.butt_65.opacity = CType(255, Byte)
        Me.butt_65.radius = 2
        Me.butt_65.showtext = "65"
        Me.butt_65.Size = New System.Drawing.Size(70, 53)
        Me.butt_65.SK = ""
        Me.butt_65.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_65.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_65.TabIndex = 111
        Me.butt_65.touchSendText = False
        '
        'butt_75
        '
        Me.butt_75.BackColor = System.Drawing.Color.Transparent
        Me.butt_75.clickColor = System.Drawing.Color.Red
        Me.butt_75.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_75.drawColor = System.Drawing.Color.Green
        Me.butt_75.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_75.ForeColor = System.Drawing.Color.White
        Me.butt_75.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_75.isChecked = False
        Me.butt_75.Location = New System.Drawing.Point(4, 213)
        Me.butt_75.Name = "butt_75"
        Me.butt_75.ObjMe = Nothing
        Me.butt_75.opacity = CType(255, Byte)
        Me.butt_75.radius = 2
        Me.butt_75.showtext = "75"
        Me.butt_75.Size = New System.Drawing.Size(70, 53)
        Me.butt_75.SK = ""
        Me.butt_75.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_75.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_75.TabIndex = 110
        Me.butt_75.touchSendText = False
        '
        'butt_85
        '
        Me.butt_85.BackColor = System.Drawing.Color.Transparent
        Me.butt_85.clickColor = System.Drawing.Color.Red
        Me.butt_85.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_85.drawColor = System.Drawing.Color.Green
        Me.butt_85.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_85.ForeColor = System.Drawing.Color.White
        Me.butt_85.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_85.isChecked = False
        Me.butt_85.Location = New System.Drawing.Point(4, 154)
        Me.butt_85.Name = "butt_85"
        Me.butt_85.ObjMe = Nothing
        Me.butt_85.opacity = CType(255, Byte)
        Me.butt_85.radius = 2
        Me.butt_85.showtext = "85"
        Me.butt_85.Size = New System.Drawing.Size(70, 53)
        Me.butt_85.SK = ""
        Me.butt_85.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_85.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_85.TabIndex = 109
        Me.butt_85.touchSendText = False
        '
        'butt_95
        '
        Me.butt_95.BackColor = System.Drawing.Color.Transparent
        Me.butt_95.clickColor = System.Drawing.Color.Red
        Me.butt_95.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_95.drawColor = System.Drawing.Color.Green
        Me.butt_95.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_95.ForeColor = System.Drawing.Color.White
        Me.butt_95.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_95.isChecked = False
        Me.butt_95.Location = New System.Drawing.Point(4, 95)
        Me.butt_95.Name = "butt_95"
        Me.butt_95.ObjMe = Nothing
        Me.butt_95.opacity = CType(255, Byte)
        Me.butt_95.radius = 2
        Me.butt_95.showtext = "95"
        Me.butt_95.Size = New System.Drawing.Size(70, 53)
        Me.butt_95.SK = ""
        Me.butt_95.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_95.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_95.TabIndex = 108
        Me.butt_95.touchSendText = False
        '
        'pShu
        '
        Me.pShu.Dock = System.Windows.Forms.DockStyle.Left
        Me.pShu.Image = CType(resources.GetObject("pShu.Image"), System.Drawing.Image)
        Me.pShu.Location = New System.Drawing.Point(0, 0)
        Me.pShu.Name = "pShu"
        Me.pShu.Size = New System.Drawing.Size(1, 531)
        Me.pShu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pShu.TabIndex = 69
        Me.pShu.TabStop = False
        '
        'p_GnList
        '
        Me.p_GnList.Controls.Add(Me.butt_ZKXJ_CANCXj)
        Me.p_GnList.Controls.Add(Me.butt_ZKXJ_XJ0)
        Me.p_GnList.Controls.Add(Me.butt_ZKXJ_XJJE)
        Me.p_GnList.Controls.Add(Me.butt_ZKXJ_XJBFB)
        Me.p_GnList.Controls.Add(Me.butt_ZKDP_DPPFJ)
        Me.p_GnList.Controls.Add(Me.butt_ZKDP_DP0)
        Me.p_GnList.Controls.Add(Me.ZKDP_ZDJESL)
        Me.p_GnList.Controls.Add(Me.butt_ZKDP_ZDJE)
        Me.p_GnList.Controls.Add(Me.butt_ZKDP_ZDJG)
        Me.p_GnList.Controls.Add(Me.butt_ZKDP_DJE)
        Me.p_GnList.Controls.Add(Me.butt_ZKDP_DBFB)
        Me.p_GnList.Controls.Add(Me.Pb)
        Me.p_GnList.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.p_GnList.Location = New System.Drawing.Point(0, 531)
        Me.p_GnList.Name = "p_GnList"
        Me.p_GnList.Size = New System.Drawing.Size(628, 147)
        Me.p_GnList.TabIndex = 14
        '
        'butt_ZKXJ_CANCXj
        '
        Me.butt_ZKXJ_CANCXj.BackColor = System.Drawing.Color.Transparent
        Me.butt_ZKXJ_CANCXj.clickColor = System.Drawing.Color.Red
        Me.butt_ZKXJ_CANCXj.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_ZKXJ_CANCXj.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_ZKXJ_CANCXj.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_ZKXJ_CANCXj.ForeColor = System.Drawing.Color.White
        Me.butt_ZKXJ_CANCXj.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_ZKXJ_CANCXj.isChecked = False
        Me.butt_ZKXJ_CANCXj.Location = New System.Drawing.Point(272, 74)
        Me.butt_ZKXJ_CANCXj.Name = "butt_ZKXJ_CANCXj"
        Me.butt_ZKXJ_CANCXj.ObjMe = Nothing
        Me.butt_ZKXJ_CANCXj.opacity = CType(255, Byte)
        Me.butt_ZKXJ_CANCXj.radius = 12
        Me.butt_ZKXJ_CANCXj.showtext = "取消" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "小计优惠"
        Me.butt_ZKXJ_CANCXj.Size = New System.Drawing.Size(82, 62)
        Me.butt_ZKXJ_CANCXj.SK = ""
        Me.butt_ZKXJ_CANCXj.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_ZKXJ_CANCXj.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_ZKXJ_CANCXj.TabIndex = 109
        Me.butt_ZKXJ_CANCXj.touchSendText = False
        '
        'butt_ZKXJ_XJ0
        '
        Me.butt_ZKXJ_XJ0.BackColor = System.Drawing.Color.Transparent
        Me.butt_ZKXJ_XJ0.clickColor = System.Drawing.Color.Red
        Me.butt_ZKXJ_XJ0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_ZKXJ_XJ0.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_ZKXJ_XJ0.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_ZKXJ_XJ0.ForeColor = System.Drawing.Color.White
        Me.butt_ZKXJ_XJ0.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_ZKXJ_XJ0.isChecked = False
        Me.butt_ZKXJ_XJ0.Location = New System.Drawing.Point(182, 75)
        Me.butt_ZKXJ_XJ0.Name = "butt_ZKXJ_XJ0"
        Me.butt_ZKXJ_XJ0.ObjMe = Nothing
        Me.butt_ZKXJ_XJ0.opacity = CType(255, Byte)
        Me.butt_ZKXJ_XJ0.radius = 12
        Me.butt_ZKXJ_XJ0.showtext = "小计去零"
        Me.butt_ZKXJ_XJ0.Size = New System.Drawing.Size(82, 62)
        Me.butt_ZKXJ_XJ0.SK = ""
        Me.butt_ZKXJ_XJ0.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_ZKXJ_XJ0.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_ZKXJ_XJ0.TabIndex = 108
        Me.butt_ZKXJ_XJ0.touchSendText = False
        '
        'butt_ZKXJ_XJJE
        '
        Me.butt_ZKXJ_XJJE.BackColor = System.Drawing.Color.Transparent
        Me.butt_ZKXJ_XJJE.clickColor = System.Drawing.Color.Red
        Me.butt_ZKXJ_XJJE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_ZKXJ_XJJE.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_ZKXJ_XJJE.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_ZKXJ_XJJE.ForeColor = System.Drawing.Color.White
        Me.butt_ZKXJ_XJJE.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_ZKXJ_XJJE.isChecked = False
        Me.butt_ZKXJ_XJJE.Location = New System.Drawing.Point(94, 75)
        Me.butt_ZKXJ_XJJE.Name = "butt_ZKXJ_XJJE"
        Me.butt_ZKXJ_XJJE.ObjMe = Nothing
        Me.butt_ZKXJ_XJJE.opacity = CType(255, Byte)
        Me.butt_ZKXJ_XJJE.radius = 12
        Me.butt_ZKXJ_XJJE.showtext = "全部" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "金额优惠"
        Me.butt_ZKXJ_XJJE.Size = New System.Drawing.Size(82, 62)
        Me.butt_ZKXJ_XJJE.SK = ""
        Me.butt_ZKXJ_XJJE.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_ZKXJ_XJJE.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_ZKXJ_XJJE.TabIndex = 107
        Me.butt_ZKXJ_XJJE.touchSendText = False
        '
        'butt_ZKXJ_XJBFB
        '
        Me.butt_ZKXJ_XJBFB.BackColor = System.Drawing.Color.Transparent
        Me.butt_ZKXJ_XJBFB.clickColor = System.Drawing.Color.Red
        Me.butt_ZKXJ_XJBFB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_ZKXJ_XJBFB.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_ZKXJ_XJBFB.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_ZKXJ_XJBFB.ForeColor = System.Drawing.Color.White
        Me.butt_ZKXJ_XJBFB.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_ZKXJ_XJBFB.isChecked = False
        Me.butt_ZKXJ_XJBFB.Location = New System.Drawing.Point(5, 75)
        Me.butt_ZKXJ_XJBFB.Name = "butt_ZKXJ_XJBFB"
        Me.butt_ZKXJ_XJBFB.ObjMe = Nothing
        Me.butt_ZKXJ_XJBFB.opacity = CType(255, Byte)
        Me.butt_ZKXJ_XJBFB.radius = 12
        Me.butt_ZKXJ_XJBFB.showtext = "全部%折"
        Me.butt_ZKXJ_XJBFB.Size = New System.Drawing.Size(82, 62)
        Me.butt_ZKXJ_XJBFB.SK = ""
        Me.butt_ZKXJ_XJBFB.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_ZKXJ_XJBFB.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_ZKXJ_XJBFB.TabIndex = 105
        Me.butt_ZKXJ_XJBFB.touchSendText = False
        '
        'butt_ZKDP_DPPFJ
        '
        Me.butt_ZKDP_DPPFJ.BackColor = System.Drawing.Color.Transparent
        Me.butt_ZKDP_DPPFJ.clickColor = System.Drawing.Color.Red
        Me.butt_ZKDP_DPPFJ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_ZKDP_DPPFJ.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_ZKDP_DPPFJ.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_ZKDP_DPPFJ.ForeColor = System.Drawing.Color.White
        Me.butt_ZKDP_DPPFJ.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_ZKDP_DPPFJ.isChecked = False
        Me.butt_ZKDP_DPPFJ.Location = New System.Drawing.Point(540, 7)
        Me.butt_ZKDP_DPPFJ.Name = "butt_ZKDP_DPPFJ"
        Me.butt_ZKDP_DPPFJ.ObjMe = Nothing
        Me.butt_ZKDP_DPPFJ.opacity = CType(255, Byte)
        Me.butt_ZKDP_DPPFJ.radius = 12
        Me.butt_ZKDP_DPPFJ.showtext = "单品" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "批发价"
        Me.butt_ZKDP_DPPFJ.Size = New System.Drawing.Size(82, 62)
        Me.butt_ZKDP_DPPFJ.SK = ""
        Me.butt_ZKDP_DPPFJ.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_ZKDP_DPPFJ.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_ZKDP_DPPFJ.TabIndex = 104
        Me.butt_ZKDP_DPPFJ.touchSendText = False
        '
        'butt_ZKDP_DP0
        '
        Me.butt_ZKDP_DP0.BackColor = System.Drawing.Color.Transparent
        Me.butt_ZKDP_DP0.clickColor = System.Drawing.Color.Red
        Me.butt_ZKDP_DP0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_ZKDP_DP0.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_ZKDP_DP0.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_ZKDP_DP0.ForeColor = System.Drawing.Color.White
        Me.butt_ZKDP_DP0.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_ZKDP_DP0.isChecked = False
        Me.butt_ZKDP_DP0.Location = New System.Drawing.Point(451, 7)
        Me.butt_ZKDP_DP0.Name = "butt_ZKDP_DP0"
        Me.butt_ZKDP_DP0.ObjMe = Nothing
        Me.butt_ZKDP_DP0.opacity = CType(255, Byte)
        Me.butt_ZKDP_DP0.radius = 12
        Me.butt_ZKDP_DP0.showtext = "单品去零"
        Me.butt_ZKDP_DP0.Size = New System.Drawing.Size(82, 62)
        Me.butt_ZKDP_DP0.SK = ""
        Me.butt_ZKDP_DP0.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_ZKDP_DP0.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_ZKDP_DP0.TabIndex = 103
        Me.butt_ZKDP_DP0.touchSendText = False
        '
        'ZKDP_ZDJESL
        '
        Me.ZKDP_ZDJESL.BackColor = System.Drawing.Color.Transparent
        Me.ZKDP_ZDJESL.clickColor = System.Drawing.Color.Red
        Me.ZKDP_ZDJESL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ZKDP_ZDJESL.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ZKDP_ZDJESL.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ZKDP_ZDJESL.ForeColor = System.Drawing.Color.White
        Me.ZKDP_ZDJESL.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.ZKDP_ZDJESL.isChecked = False
        Me.ZKDP_ZDJESL.Location = New System.Drawing.Point(362, 7)
        Me.ZKDP_ZDJESL.Name = "ZKDP_ZDJESL"
        Me.ZKDP_ZDJESL.ObjMe = Nothing
        Me.ZKDP_ZDJESL.opacity = CType(255, Byte)
        Me.ZKDP_ZDJESL.radius = 12
        Me.ZKDP_ZDJESL.showtext = "指定金额" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "变数量"
        Me.ZKDP_ZDJESL.Size = New System.Drawing.Size(82, 62)
        Me.ZKDP_ZDJESL.SK = ""
        Me.ZKDP_ZDJESL.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.ZKDP_ZDJESL.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.ZKDP_ZDJESL.TabIndex = 97
        Me.ZKDP_ZDJESL.touchSendText = False
        '
        'butt_ZKDP_ZDJE
        '
        Me.butt_ZKDP_ZDJE.BackColor = System.Drawing.Color.Transparent
        Me.butt_ZKDP_ZDJE.clickColor = System.Drawing.Color.Red
        Me.butt_ZKDP_ZDJE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_ZKDP_ZDJE.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_ZKDP_ZDJE.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_ZKDP_ZDJE.ForeColor = System.Drawing.Color.White
        Me.butt_ZKDP_ZDJE.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_ZKDP_ZDJE.isChecked = False
        Me.butt_ZKDP_ZDJE.Location = New System.Drawing.Point(272, 7)
        Me.butt_ZKDP_ZDJE.Name = "butt_ZKDP_ZDJE"
        Me.butt_ZKDP_ZDJE.ObjMe = Nothing
        Me.butt_ZKDP_ZDJE.opacity = CType(255, Byte)
        Me.butt_ZKDP_ZDJE.radius = 12
        Me.butt_ZKDP_ZDJE.showtext = "指定金额" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "不变数量"
        Me.butt_ZKDP_ZDJE.Size = New System.Drawing.Size(82, 62)
        Me.butt_ZKDP_ZDJE.SK = ""
        Me.butt_ZKDP_ZDJE.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_ZKDP_ZDJE.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_ZKDP_ZDJE.TabIndex = 96
        Me.butt_ZKDP_ZDJE.touchSendText = False
        '
        'butt_ZKDP_ZDJG
        '
        Me.butt_ZKDP_ZDJG.BackColor = System.Drawing.Color.Transparent
        Me.butt_ZKDP_ZDJG.clickColor = System.Drawing.Color.Red
        Me.butt_ZKDP_ZDJG.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_ZKDP_ZDJG.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_ZKDP_ZDJG.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_ZKDP_ZDJG.ForeColor = System.Drawing.Color.White
        Me.butt_ZKDP_ZDJG.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_ZKDP_ZDJG.isChecked = False
        Me.butt_ZKDP_ZDJG.Location = New System.Drawing.Point(182, 7)
        Me.butt_ZKDP_ZDJG.Name = "butt_ZKDP_ZDJG"
        Me.butt_ZKDP_ZDJG.ObjMe = Nothing
        Me.butt_ZKDP_ZDJG.opacity = CType(255, Byte)
        Me.butt_ZKDP_ZDJG.radius = 12
        Me.butt_ZKDP_ZDJG.showtext = "单品指定" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "价格"
        Me.butt_ZKDP_ZDJG.Size = New System.Drawing.Size(82, 62)
        Me.butt_ZKDP_ZDJG.SK = ""
        Me.butt_ZKDP_ZDJG.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_ZKDP_ZDJG.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_ZKDP_ZDJG.TabIndex = 95
        Me.butt_ZKDP_ZDJG.touchSendText = False
        '
        'butt_ZKDP_DJE
        '
        Me.butt_ZKDP_DJE.BackColor = System.Drawing.Color.Transparent
        Me.butt_ZKDP_DJE.clickColor = System.Drawing.Color.Red
        Me.butt_ZKDP_DJE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_ZKDP_DJE.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_ZKDP_DJE.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_ZKDP_DJE.ForeColor = System.Drawing.Color.White
        Me.butt_ZKDP_DJE.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_ZKDP_DJE.isChecked = False
        Me.butt_ZKDP_DJE.Location = New System.Drawing.Point(94, 7)
        Me.butt_ZKDP_DJE.Name = "butt_ZKDP_DJE"
        Me.butt_ZKDP_DJE.ObjMe = Nothing
        Me.butt_ZKDP_DJE.opacity = CType(255, Byte)
        Me.butt_ZKDP_DJE.radius = 12
        Me.butt_ZKDP_DJE.showtext = "单品" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "金额优惠"
        Me.butt_ZKDP_DJE.Size = New System.Drawing.Size(82, 62)
        Me.butt_ZKDP_DJE.SK = ""
        Me.butt_ZKDP_DJE.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_ZKDP_DJE.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_ZKDP_DJE.TabIndex = 94
        Me.butt_ZKDP_DJE.touchSendText = False
        '
        'butt_ZKDP_DBFB
        '
        Me.butt_ZKDP_DBFB.BackColor = System.Drawing.Color.Transparent
        Me.butt_ZKDP_DBFB.clickColor = System.Drawing.Color.Red
        Me.butt_ZKDP_DBFB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_ZKDP_DBFB.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_ZKDP_DBFB.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_ZKDP_DBFB.ForeColor = System.Drawing.Color.White
        Me.butt_ZKDP_DBFB.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_ZKDP_DBFB.isChecked = False
        Me.butt_ZKDP_DBFB.Location = New System.Drawing.Point(5, 7)
        Me.butt_ZKDP_DBFB.Name = "butt_ZKDP_DBFB"
        Me.butt_ZKDP_DBFB.ObjMe = Nothing
        Me.butt_ZKDP_DBFB.opacity = CType(255, Byte)
        Me.butt_ZKDP_DBFB.radius = 12
        Me.butt_ZKDP_DBFB.showtext = "单品%折"
        Me.butt_ZKDP_DBFB.Size = New System.Drawing.Size(82, 62)
        Me.butt_ZKDP_DBFB.SK = ""
        Me.butt_ZKDP_DBFB.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_ZKDP_DBFB.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_ZKDP_DBFB.TabIndex = 93
        Me.butt_ZKDP_DBFB.touchSendText = False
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
        Me.p_SpList.Controls.Add(Me.che_AutoReturn)
        Me.p_SpList.Controls.Add(Me.NC)
        Me.p_SpList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.p_SpList.Location = New System.Drawing.Point(0, 0)
        Me.p_SpList.Name = "p_SpList"
        Me.p_SpList.Size = New System.Drawing.Size(476, 531)
        Me.p_SpList.TabIndex = 15
        '
        'che_AutoReturn
        '
        Me.che_AutoReturn.BackColor = System.Drawing.Color.Transparent
        Me.che_AutoReturn.clickColor = System.Drawing.Color.Red
        Me.che_AutoReturn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.che_AutoReturn.drawColor = System.Drawing.Color.Black
        Me.che_AutoReturn.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.che_AutoReturn.ForeColor = System.Drawing.Color.White
        Me.che_AutoReturn.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.che_AutoReturn.isChecked = True
        Me.che_AutoReturn.Location = New System.Drawing.Point(150, 461)
        Me.che_AutoReturn.Name = "che_AutoReturn"
        Me.che_AutoReturn.ObjMe = Nothing
        Me.che_AutoReturn.opacity = CType(255, Byte)
        Me.che_AutoReturn.radius = 12
        Me.che_AutoReturn.showtext = "自动返回"
        Me.che_AutoReturn.Size = New System.Drawing.Size(177, 49)
        Me.che_AutoReturn.SK = ""
        Me.che_AutoReturn.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.che_AutoReturn.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.che_AutoReturn.TabIndex = 126
        Me.che_AutoReturn.touchSendText = False
        '
        'NC
        '
        Me.NC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NC.BackColor = System.Drawing.Color.Black
        Me.NC.Location = New System.Drawing.Point(65, 29)
        Me.NC.Name = "NC"
        Me.NC.numValue = ""
        Me.NC.Size = New System.Drawing.Size(349, 407)
        Me.NC.TabIndex = 125
        '
        'Yh_List
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Black
        Me.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Controls.Add(Me.p_SpList)
        Me.Controls.Add(Me.p_TouchGroup)
        Me.Controls.Add(Me.p_GnList)
        Me.Name = "Yh_List"
        Me.Size = New System.Drawing.Size(628, 678)
        Me.p_TouchGroup.ResumeLayout(False)
        CType(Me.pShu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p_GnList.ResumeLayout(False)
        CType(Me.Pb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p_SpList.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents p_TouchGroup As System.Windows.Forms.Panel
    Friend WithEvents p_GnList As System.Windows.Forms.Panel
    Friend WithEvents pShu As System.Windows.Forms.PictureBox
    Friend WithEvents Pb As System.Windows.Forms.PictureBox
    Friend WithEvents butt_95 As Seascape.Sp_Touch_Item
    Friend WithEvents butt_55 As Seascape.Sp_Touch_Item
    Friend WithEvents butt_65 As Seascape.Sp_Touch_Item
    Friend WithEvents butt_75 As Seascape.Sp_Touch_Item
    Friend WithEvents butt_85 As Seascape.Sp_Touch_Item
    Friend WithEvents p_SpList As System.Windows.Forms.Panel
    Friend WithEvents lab_Title As System.Windows.Forms.Label
    Friend WithEvents NC As Seascape.Num_Control
    Friend WithEvents butt_ZKQT_ZS As Seascape.Sp_Touch_Item
    Friend WithEvents butt_50 As Seascape.Sp_Touch_Item
    Friend WithEvents butt_60 As Seascape.Sp_Touch_Item
    Friend WithEvents butt_70 As Seascape.Sp_Touch_Item
    Friend WithEvents butt_80 As Seascape.Sp_Touch_Item
    Friend WithEvents butt_90 As Seascape.Sp_Touch_Item
    Friend WithEvents butt_IsAll As Seascape.Sp_Touch_Item
    Friend WithEvents butt_IsOne As Seascape.Sp_Touch_Item
    Friend WithEvents butt_ZKDP_DBFB As Seascape.Sp_Touch_Item
    Friend WithEvents butt_ZKDP_DJE As Seascape.Sp_Touch_Item
    Friend WithEvents butt_ZKDP_ZDJG As Seascape.Sp_Touch_Item
    Friend WithEvents butt_ZKDP_ZDJE As Seascape.Sp_Touch_Item
    Friend WithEvents ZKDP_ZDJESL As Seascape.Sp_Touch_Item
    Friend WithEvents butt_ZKXJ_XJBFB As Seascape.Sp_Touch_Item
    Friend WithEvents butt_ZKDP_DPPFJ As Seascape.Sp_Touch_Item
    Friend WithEvents butt_ZKDP_DP0 As Seascape.Sp_Touch_Item
    Friend WithEvents butt_ZKXJ_XJJE As Seascape.Sp_Touch_Item
    Friend WithEvents butt_ZKXJ_XJ0 As Seascape.Sp_Touch_Item
    Friend WithEvents butt_ZKXJ_CANCXj As Seascape.Sp_Touch_Item
    Friend WithEvents butt_40 As Seascape.Sp_Touch_Item
    Friend WithEvents butt_45 As Seascape.Sp_Touch_Item
    Friend WithEvents che_AutoReturn As Seascape.Sp_Touch_Item

End Class
