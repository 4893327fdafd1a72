<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KeyBoard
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KeyBoard))
        Me.p_TouchGroup = New System.Windows.Forms.Panel()
        Me.pShu = New System.Windows.Forms.PictureBox()
        Me.p_SpPage = New System.Windows.Forms.Panel()
        Me.Pb = New System.Windows.Forms.PictureBox()
        Me.p_SpList = New System.Windows.Forms.Panel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.NC = New Seascape.Num_Control()
        Me.butt_Z = New Seascape.Sp_Touch_Item()
        Me.butt_Y = New Seascape.Sp_Touch_Item()
        Me.butt_X = New Seascape.Sp_Touch_Item()
        Me.butt_W = New Seascape.Sp_Touch_Item()
        Me.butt_V = New Seascape.Sp_Touch_Item()
        Me.butt_U = New Seascape.Sp_Touch_Item()
        Me.butt_T = New Seascape.Sp_Touch_Item()
        Me.butt_S = New Seascape.Sp_Touch_Item()
        Me.butt_R = New Seascape.Sp_Touch_Item()
        Me.butt_Q = New Seascape.Sp_Touch_Item()
        Me.butt_P = New Seascape.Sp_Touch_Item()
        Me.butt_O = New Seascape.Sp_Touch_Item()
        Me.butt_N = New Seascape.Sp_Touch_Item()
        Me.butt_M = New Seascape.Sp_Touch_Item()
        Me.butt_L = New Seascape.Sp_Touch_Item()
        Me.butt_K = New Seascape.Sp_Touch_Item()
        Me.butt_J = New Seascape.Sp_Touch_Item()
        Me.butt_I = New Seascape.Sp_Touch_Item()
        Me.butt_H = New Seascape.Sp_Touch_Item()
        Me.butt_G = New Seascape.Sp_Touch_Item()
        Me.butt_F = New Seascape.Sp_Touch_Item()
        Me.butt_E = New Seascape.Sp_Touch_Item()
        Me.butt_D = New Seascape.Sp_Touch_Item()
        Me.butt_C = New Seascape.Sp_Touch_Item()
        Me.butt_B = New Seascape.Sp_Touch_Item()
        Me.butt_A = New Seascape.Sp_Touch_Item()
        Me.butt_F12 = New Seascape.Sp_Touch_Item()
        Me.butt_F11 = New Seascape.Sp_Touch_Item()
        Me.butt_F10 = New Seascape.Sp_Touch_Item()
        Me.butt_F9 = New Seascape.Sp_Touch_Item()
        Me.butt_F8 = New Seascape.Sp_Touch_Item()
        Me.butt_F7 = New Seascape.Sp_Touch_Item()
        Me.butt_F6 = New Seascape.Sp_Touch_Item()
        Me.butt_F5 = New Seascape.Sp_Touch_Item()
        Me.butt_F4 = New Seascape.Sp_Touch_Item()
        Me.butt_F3 = New Seascape.Sp_Touch_Item()
        Me.butt_F2 = New Seascape.Sp_Touch_Item()
        Me.butt_F1 = New Seascape.Sp_Touch_Item()
        Me.butt_Other = New Seascape.Sp_Touch_Item()
        Me.butt_Caps = New Seascape.Sp_Touch_Item()
        Me.butt_NumLk = New Seascape.Sp_Touch_Item()
        Me.butt_Vip = New Seascape.Sp_Touch_Item()
        Me.butt_xyk = New Seascape.Sp_Touch_Item()
        Me.butt_Esc = New Seascape.Sp_Touch_Item()
        Me.p_TouchGroup.SuspendLayout()
        CType(Me.pShu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.p_SpPage.SuspendLayout()
        CType(Me.Pb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.p_SpList.SuspendLayout()
        Me.SuspendLayout()
        '
        'p_TouchGroup
        '
        Me.p_TouchGroup.Controls.Add(Me.butt_F12)
        Me.p_TouchGroup.Controls.Add(Me.butt_F11)
        Me.p_TouchGroup.Controls.Add(Me.butt_F10)
        Me.p_TouchGroup.Controls.Add(Me.butt_F9)
        Me.p_TouchGroup.Controls.Add(Me.butt_F8)
        Me.p_TouchGroup.Controls.Add(Me.butt_F7)
        Me.p_TouchGroup.Controls.Add(Me.butt_F6)
        Me.p_TouchGroup.Controls.Add(Me.butt_F5)
        Me.p_TouchGroup.Controls.Add(Me.butt_F4)
        Me.p_TouchGroup.Controls.Add(Me.butt_F3)
        Me.p_TouchGroup.Controls.Add(Me.butt_F2)
        Me.p_TouchGroup.Controls.Add(Me.butt_F1)
        Me.p_TouchGroup.Controls.Add(Me.pShu)
        Me.p_TouchGroup.Dock = System.Windows.Forms.DockStyle.Right
        Me.p_TouchGroup.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.p_TouchGroup.Location = New System.Drawing.Point(542, 0)
        Me.p_TouchGroup.Name = "p_TouchGroup"
        Me.p_TouchGroup.Size = New System.Drawing.Size(86, 600)
        Me.p_TouchGroup.TabIndex = 13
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
        Me.p_SpPage.Controls.Add(Me.butt_Other)
        Me.p_SpPage.Controls.Add(Me.butt_Caps)
        Me.p_SpPage.Controls.Add(Me.butt_NumLk)
        Me.p_SpPage.Controls.Add(Me.butt_Vip)
        Me.p_SpPage.Controls.Add(Me.butt_xyk)
        Me.p_SpPage.Controls.Add(Me.butt_Esc)
        Me.p_SpPage.Controls.Add(Me.Pb)
        Me.p_SpPage.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.p_SpPage.Location = New System.Drawing.Point(0, 600)
        Me.p_SpPage.Name = "p_SpPage"
        Me.p_SpPage.Size = New System.Drawing.Size(628, 78)
        Me.p_SpPage.TabIndex = 14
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
        Me.p_SpList.Controls.Add(Me.NC)
        Me.p_SpList.Controls.Add(Me.butt_Z)
        Me.p_SpList.Controls.Add(Me.butt_Y)
        Me.p_SpList.Controls.Add(Me.butt_X)
        Me.p_SpList.Controls.Add(Me.butt_W)
        Me.p_SpList.Controls.Add(Me.butt_V)
        Me.p_SpList.Controls.Add(Me.butt_U)
        Me.p_SpList.Controls.Add(Me.butt_T)
        Me.p_SpList.Controls.Add(Me.butt_S)
        Me.p_SpList.Controls.Add(Me.butt_R)
        Me.p_SpList.Controls.Add(Me.butt_Q)
        Me.p_SpList.Controls.Add(Me.butt_P)
        Me.p_SpList.Controls.Add(Me.butt_O)
        Me.p_SpList.Controls.Add(Me.butt_N)
        Me.p_SpList.Controls.Add(Me.butt_M)
        Me.p_SpList.Controls.Add(Me.butt_L)
        Me.p_SpList.Controls.Add(Me.butt_K)
        Me.p_SpList.Controls.Add(Me.butt_J)
        Me.p_SpList.Controls.Add(Me.butt_I)
        Me.p_SpList.Controls.Add(Me.butt_H)
        Me.p_SpList.Controls.Add(Me.butt_G)
        Me.p_SpList.Controls.Add(Me.butt_F)
        Me.p_SpList.Controls.Add(Me.butt_E)
        Me.p_SpList.Controls.Add(Me.butt_D)
        Me.p_SpList.Controls.Add(Me.butt_C)
        Me.p_SpList.Controls.Add(Me.butt_B)
        Me.p_SpList.Controls.Add(Me.butt_A)
        Me.p_SpList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.p_SpList.Location = New System.Drawing.Point(0, 0)
        Me.p_SpList.Name = "p_SpList"
        Me.p_SpList.Size = New System.Drawing.Size(542, 600)
        Me.p_SpList.TabIndex = 15
        '
        'NC
        '
        Me.NC.BackColor = System.Drawing.Color.Black
        Me.NC.isSendToTextBox = True
        Me.NC.Location = New System.Drawing.Point(184, 252)
        Me.NC.Name = "NC"
        Me.NC.numValue = "123"
        Me.NC.Padding = New System.Windows.Forms.Padding(3)
        Me.NC.Size = New System.Drawing.Size(348, 326)
        Me.NC.TabIndex = 154
        '
        'butt_Z
        '
        Me.butt_Z.BackColor = System.Drawing.Color.Transparent
        Me.butt_Z.checkedColor = System.Drawing.Color.Red
        Me.butt_Z.clickColor = System.Drawing.Color.Red
        Me.butt_Z.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Z.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_Z.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Z.ForeColor = System.Drawing.Color.White
        Me.butt_Z.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_Z.isChecked = False
        Me.butt_Z.Location = New System.Drawing.Point(468, 180)
        Me.butt_Z.Name = "butt_Z"
        Me.butt_Z.ObjMe = Nothing
        Me.butt_Z.opacity = 255
        Me.butt_Z.radius = 2
        Me.butt_Z.showtext = "Z"
        Me.butt_Z.Size = New System.Drawing.Size(64, 46)
        Me.butt_Z.SK = ""
        Me.butt_Z.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_Z.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_Z.TabIndex = 153
        Me.butt_Z.touchSendText = False
        '
        'butt_Y
        '
        Me.butt_Y.BackColor = System.Drawing.Color.Transparent
        Me.butt_Y.checkedColor = System.Drawing.Color.Red
        Me.butt_Y.clickColor = System.Drawing.Color.Red
        Me.butt_Y.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Y.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_Y.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Y.ForeColor = System.Drawing.Color.White
        Me.butt_Y.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_Y.isChecked = False
        Me.butt_Y.Location = New System.Drawing.Point(397, 180)
        Me.butt_Y.Name = "butt_Y"
        Me.butt_Y.ObjMe = Nothing
        Me.butt_Y.opacity = 255
        Me.butt_Y.radius = 2
        Me.butt_Y.showtext = "Y"
        Me.butt_Y.Size = New System.Drawing.Size(64, 46)
        Me.butt_Y.SK = ""
        Me.butt_Y.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_Y.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_Y.TabIndex = 152
        Me.butt_Y.touchSendText = False
        '
        'butt_X
        '
        Me.butt_X.BackColor = System.Drawing.Color.Transparent
        Me.butt_X.checkedColor = System.Drawing.Color.Red
        Me.butt_X.clickColor = System.Drawing.Color.Red
        Me.butt_X.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_X.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_X.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_X.ForeColor = System.Drawing.Color.White
        Me.butt_X.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_X.isChecked = False
        Me.butt_X.Location = New System.Drawing.Point(327, 180)
        Me.butt_X.Name = "butt_X"
        Me.butt_X.ObjMe = Nothing
        Me.butt_X.opacity = 255
        Me.butt_X.radius = 2
        Me.butt_X.showtext = "X"
        Me.butt_X.Size = New System.Drawing.Size(64, 46)
        Me.butt_X.SK = ""
        Me.butt_X.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_X.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_X.TabIndex = 151
        Me.butt_X.touchSendText = False
        '
        'butt_W
        '
        Me.butt_W.BackColor = System.Drawing.Color.Transparent
        Me.butt_W.checkedColor = System.Drawing.Color.Red
        Me.butt_W.clickColor = System.Drawing.Color.Red
        Me.butt_W.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_W.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_W.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_W.ForeColor = System.Drawing.Color.White
        Me.butt_W.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_W.isChecked = False
        Me.butt_W.Location = New System.Drawing.Point(220, 180)
        Me.butt_W.Name = "butt_W"
        Me.butt_W.ObjMe = Nothing
        Me.butt_W.opacity = 255
        Me.butt_W.radius = 2
        Me.butt_W.showtext = "W"
        Me.butt_W.Size = New System.Drawing.Size(64, 46)
        Me.butt_W.SK = ""
        Me.butt_W.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_W.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_W.TabIndex = 150
        Me.butt_W.touchSendText = False
        '
        'butt_V
        '
        Me.butt_V.BackColor = System.Drawing.Color.Transparent
        Me.butt_V.checkedColor = System.Drawing.Color.Red
        Me.butt_V.clickColor = System.Drawing.Color.Red
        Me.butt_V.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_V.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_V.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_V.ForeColor = System.Drawing.Color.White
        Me.butt_V.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_V.isChecked = False
        Me.butt_V.Location = New System.Drawing.Point(149, 180)
        Me.butt_V.Name = "butt_V"
        Me.butt_V.ObjMe = Nothing
        Me.butt_V.opacity = 255
        Me.butt_V.radius = 2
        Me.butt_V.showtext = "V"
        Me.butt_V.Size = New System.Drawing.Size(64, 46)
        Me.butt_V.SK = ""
        Me.butt_V.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_V.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_V.TabIndex = 149
        Me.butt_V.touchSendText = False
        '
        'butt_U
        '
        Me.butt_U.BackColor = System.Drawing.Color.Transparent
        Me.butt_U.checkedColor = System.Drawing.Color.Red
        Me.butt_U.clickColor = System.Drawing.Color.Red
        Me.butt_U.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_U.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_U.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_U.ForeColor = System.Drawing.Color.White
        Me.butt_U.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_U.isChecked = False
        Me.butt_U.Location = New System.Drawing.Point(79, 180)
        Me.butt_U.Name = "butt_U"
        Me.butt_U.ObjMe = Nothing
        Me.butt_U.opacity = 255
        Me.butt_U.radius = 2
        Me.butt_U.showtext = "U"
        Me.butt_U.Size = New System.Drawing.Size(64, 46)
        Me.butt_U.SK = ""
        Me.butt_U.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_U.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_U.TabIndex = 148
        Me.butt_U.touchSendText = False
        '
        'butt_T
        '
        Me.butt_T.BackColor = System.Drawing.Color.Transparent
        Me.butt_T.checkedColor = System.Drawing.Color.Red
        Me.butt_T.clickColor = System.Drawing.Color.Red
        Me.butt_T.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_T.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_T.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_T.ForeColor = System.Drawing.Color.White
        Me.butt_T.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_T.isChecked = False
        Me.butt_T.Location = New System.Drawing.Point(468, 124)
        Me.butt_T.Name = "butt_T"
        Me.butt_T.ObjMe = Nothing
        Me.butt_T.opacity = 255
        Me.butt_T.radius = 2
        Me.butt_T.showtext = "T"
        Me.butt_T.Size = New System.Drawing.Size(64, 46)
        Me.butt_T.SK = ""
        Me.butt_T.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_T.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_T.TabIndex = 147
        Me.butt_T.touchSendText = False
        '
        'butt_S
        '
        Me.butt_S.BackColor = System.Drawing.Color.Transparent
        Me.butt_S.checkedColor = System.Drawing.Color.Red
        Me.butt_S.clickColor = System.Drawing.Color.Red
        Me.butt_S.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_S.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_S.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_S.ForeColor = System.Drawing.Color.White
        Me.butt_S.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_S.isChecked = False
        Me.butt_S.Location = New System.Drawing.Point(397, 124)
        Me.butt_S.Name = "butt_S"
        Me.butt_S.ObjMe = Nothing
        Me.butt_S.opacity = 255
        Me.butt_S.radius = 2
        Me.butt_S.showtext = "S"
        Me.butt_S.Size = New System.Drawing.Size(64, 46)
        Me.butt_S.SK = ""
        Me.butt_S.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_S.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_S.TabIndex = 146
        Me.butt_S.touchSendText = False
        '
        'butt_R
        '
        Me.butt_R.BackColor = System.Drawing.Color.Transparent
        Me.butt_R.checkedColor = System.Drawing.Color.Red
        Me.butt_R.clickColor = System.Drawing.Color.Red
        Me.butt_R.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_R.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_R.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_R.ForeColor = System.Drawing.Color.White
        Me.butt_R.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_R.isChecked = False
        Me.butt_R.Location = New System.Drawing.Point(327, 124)
        Me.butt_R.Name = "butt_R"
        Me.butt_R.ObjMe = Nothing
        Me.butt_R.opacity = 255
        Me.butt_R.radius = 2
        Me.butt_R.showtext = "R"
        Me.butt_R.Size = New System.Drawing.Size(64, 46)
        Me.butt_R.SK = ""
        Me.butt_R.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_R.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_R.TabIndex = 145
        Me.butt_R.touchSendText = False
        '
        'butt_Q
        '
        Me.butt_Q.BackColor = System.Drawing.Color.Transparent
        Me.butt_Q.checkedColor = System.Drawing.Color.Red
        Me.butt_Q.clickColor = System.Drawing.Color.Red
        Me.butt_Q.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Q.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_Q.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Q.ForeColor = System.Drawing.Color.White
        Me.butt_Q.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_Q.isChecked = False
        Me.butt_Q.Location = New System.Drawing.Point(220, 124)
        Me.butt_Q.Name = "butt_Q"
        Me.butt_Q.ObjMe = Nothing
        Me.butt_Q.opacity = 255
        Me.butt_Q.radius = 2
        Me.butt_Q.showtext = "Q"
        Me.butt_Q.Size = New System.Drawing.Size(64, 46)
        Me.butt_Q.SK = ""
        Me.butt_Q.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_Q.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_Q.TabIndex = 144
        Me.butt_Q.touchSendText = False
        '
        'butt_P
        '
        Me.butt_P.BackColor = System.Drawing.Color.Transparent
        Me.butt_P.checkedColor = System.Drawing.Color.Red
        Me.butt_P.clickColor = System.Drawing.Color.Red
        Me.butt_P.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_P.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_P.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_P.ForeColor = System.Drawing.Color.White
        Me.butt_P.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_P.isChecked = False
        Me.butt_P.Location = New System.Drawing.Point(149, 124)
        Me.butt_P.Name = "butt_P"
        Me.butt_P.ObjMe = Nothing
        Me.butt_P.opacity = 255
        Me.butt_P.radius = 2
        Me.butt_P.showtext = "P"
        Me.butt_P.Size = New System.Drawing.Size(64, 46)
        Me.butt_P.SK = ""
        Me.butt_P.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_P.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_P.TabIndex = 143
        Me.butt_P.touchSendText = False
        '
        'butt_O
        '
        Me.butt_O.BackColor = System.Drawing.Color.Transparent
        Me.butt_O.checkedColor = System.Drawing.Color.Red
        Me.butt_O.clickColor = System.Drawing.Color.Red
        Me.butt_O.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_O.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_O.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_O.ForeColor = System.Drawing.Color.White
        Me.butt_O.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_O.isChecked = False
        Me.butt_O.Location = New System.Drawing.Point(79, 124)
        Me.butt_O.Name = "butt_O"
        Me.butt_O.ObjMe = Nothing
        Me.butt_O.opacity = 255
        Me.butt_O.radius = 2
        Me.butt_O.showtext = "O"
        Me.butt_O.Size = New System.Drawing.Size(64, 46)
        Me.butt_O.SK = ""
        Me.butt_O.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_O.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_O.TabIndex = 142
        Me.butt_O.touchSendText = False
        '
        'butt_N
        '
        Me.butt_N.BackColor = System.Drawing.Color.Transparent
        Me.butt_N.checkedColor = System.Drawing.Color.Red
        Me.butt_N.clickColor = System.Drawing.Color.Red
        Me.butt_N.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_N.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_N.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_N.ForeColor = System.Drawing.Color.White
        Me.butt_N.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_N.isChecked = False
        Me.butt_N.Location = New System.Drawing.Point(468, 66)
        Me.butt_N.Name = "butt_N"
        Me.butt_N.ObjMe = Nothing
        Me.butt_N.opacity = 255
        Me.butt_N.radius = 2
        Me.butt_N.showtext = "N"
        Me.butt_N.Size = New System.Drawing.Size(64, 46)
        Me.butt_N.SK = ""
        Me.butt_N.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_N.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_N.TabIndex = 141
        Me.butt_N.touchSendText = False
        '
        'butt_M
        '
        Me.butt_M.BackColor = System.Drawing.Color.Transparent
        Me.butt_M.checkedColor = System.Drawing.Color.Red
        Me.butt_M.clickColor = System.Drawing.Color.Red
        Me.butt_M.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_M.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_M.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_M.ForeColor = System.Drawing.Color.White
        Me.butt_M.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_M.isChecked = False
        Me.butt_M.Location = New System.Drawing.Point(397, 66)
        Me.butt_M.Name = "butt_M"
        Me.butt_M.ObjMe = Nothing
        Me.butt_M.opacity = 255
        Me.butt_M.radius = 2
        Me.butt_M.showtext = "M"
        Me.butt_M.Size = New System.Drawing.Size(64, 46)
        Me.butt_M.SK = ""
        Me.butt_M.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_M.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_M.TabIndex = 140
        Me.butt_M.touchSendText = False
        '
        'butt_L
        '
        Me.butt_L.BackColor = System.Drawing.Color.Transparent
        Me.butt_L.checkedColor = System.Drawing.Color.Red
        Me.butt_L.clickColor = System.Drawing.Color.Red
        Me.butt_L.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_L.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_L.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_L.ForeColor = System.Drawing.Color.White
        Me.butt_L.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_L.isChecked = False
        Me.butt_L.Location = New System.Drawing.Point(327, 66)
        Me.butt_L.Name = "butt_L"
        Me.butt_L.ObjMe = Nothing
        Me.butt_L.opacity = 255
        Me.butt_L.radius = 2
        Me.butt_L.showtext = "L"
        Me.butt_L.Size = New System.Drawing.Size(64, 46)
        Me.butt_L.SK = ""
        Me.butt_L.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_L.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_L.TabIndex = 139
        Me.butt_L.touchSendText = False
        '
        'butt_K
        '
        Me.butt_K.BackColor = System.Drawing.Color.Transparent
        Me.butt_K.checkedColor = System.Drawing.Color.Red
        Me.butt_K.clickColor = System.Drawing.Color.Red
        Me.butt_K.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_K.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_K.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_K.ForeColor = System.Drawing.Color.White
        Me.butt_K.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_K.isChecked = False
        Me.butt_K.Location = New System.Drawing.Point(220, 66)
        Me.butt_K.Name = "butt_K"
        Me.butt_K.ObjMe = Nothing
        Me.butt_K.opacity = 255
        Me.butt_K.radius = 2
        Me.butt_K.showtext = "K"
        Me.butt_K.Size = New System.Drawing.Size(64, 46)
        Me.butt_K.SK = ""
        Me.butt_K.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_K.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_K.TabIndex = 138
        Me.butt_K.touchSendText = False
        '
        'butt_J
        '
        Me.butt_J.BackColor = System.Drawing.Color.Transparent
        Me.butt_J.checkedColor = System.Drawing.Color.Red
        Me.butt_J.clickColor = System.Drawing.Color.Red
        Me.butt_J.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_J.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_J.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_J.ForeColor = System.Drawing.Color.White
        Me.butt_J.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_J.isChecked = False
        Me.butt_J.Location = New System.Drawing.Point(150, 66)
        Me.butt_J.Name = "butt_J"
        Me.butt_J.ObjMe = Nothing
        Me.butt_J.opacity = 255
        Me.butt_J.radius = 2
        Me.butt_J.showtext = "J"
        Me.butt_J.Size = New System.Drawing.Size(64, 46)
        Me.butt_J.SK = ""
        Me.butt_J.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_J.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_J.TabIndex = 137
        Me.butt_J.touchSendText = False
        '
        'butt_I
        '
        Me.butt_I.BackColor = System.Drawing.Color.Transparent
        Me.butt_I.checkedColor = System.Drawing.Color.Red
        Me.butt_I.clickColor = System.Drawing.Color.Red
        Me.butt_I.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_I.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_I.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_I.ForeColor = System.Drawing.Color.White
        Me.butt_I.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_I.isChecked = False
        Me.butt_I.Location = New System.Drawing.Point(79, 66)
        Me.butt_I.Name = "butt_I"
        Me.butt_I.ObjMe = Nothing
        Me.butt_I.opacity = 255
        Me.butt_I.radius = 2
        Me.butt_I.showtext = "I"
        Me.butt_I.Size = New System.Drawing.Size(64, 46)
        Me.butt_I.SK = ""
        Me.butt_I.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_I.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_I.TabIndex = 136
        Me.butt_I.touchSendText = False
        '
        'butt_H
        '
        Me.butt_H.BackColor = System.Drawing.Color.Transparent
        Me.butt_H.checkedColor = System.Drawing.Color.Red
        Me.butt_H.clickColor = System.Drawing.Color.Red
        Me.butt_H.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_H.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_H.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_H.ForeColor = System.Drawing.Color.White
        Me.butt_H.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_H.isChecked = False
        Me.butt_H.Location = New System.Drawing.Point(9, 66)
        Me.butt_H.Name = "butt_H"
        Me.butt_H.ObjMe = Nothing
        Me.butt_H.opacity = 255
        Me.butt_H.radius = 2
        Me.butt_H.showtext = "H"
        Me.butt_H.Size = New System.Drawing.Size(64, 46)
        Me.butt_H.SK = ""
        Me.butt_H.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_H.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_H.TabIndex = 135
        Me.butt_H.touchSendText = False
        '
        'butt_G
        '
        Me.butt_G.BackColor = System.Drawing.Color.Transparent
        Me.butt_G.checkedColor = System.Drawing.Color.Red
        Me.butt_G.clickColor = System.Drawing.Color.Red
        Me.butt_G.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_G.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_G.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_G.ForeColor = System.Drawing.Color.White
        Me.butt_G.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_G.isChecked = False
        Me.butt_G.Location = New System.Drawing.Point(468, 7)
        Me.butt_G.Name = "butt_G"
        Me.butt_G.ObjMe = Nothing
        Me.butt_G.opacity = 255
        Me.butt_G.radius = 2
        Me.butt_G.showtext = "G"
        Me.butt_G.Size = New System.Drawing.Size(64, 46)
        Me.butt_G.SK = ""
        Me.butt_G.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_G.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_G.TabIndex = 134
        Me.butt_G.touchSendText = False
        '
        'butt_F
        '
        Me.butt_F.BackColor = System.Drawing.Color.Transparent
        Me.butt_F.checkedColor = System.Drawing.Color.Red
        Me.butt_F.clickColor = System.Drawing.Color.Red
        Me.butt_F.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_F.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_F.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_F.ForeColor = System.Drawing.Color.White
        Me.butt_F.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_F.isChecked = False
        Me.butt_F.Location = New System.Drawing.Point(397, 7)
        Me.butt_F.Name = "butt_F"
        Me.butt_F.ObjMe = Nothing
        Me.butt_F.opacity = 255
        Me.butt_F.radius = 2
        Me.butt_F.showtext = "F"
        Me.butt_F.Size = New System.Drawing.Size(64, 46)
        Me.butt_F.SK = ""
        Me.butt_F.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_F.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_F.TabIndex = 133
        Me.butt_F.touchSendText = False
        '
        'butt_E
        '
        Me.butt_E.BackColor = System.Drawing.Color.Transparent
        Me.butt_E.checkedColor = System.Drawing.Color.Red
        Me.butt_E.clickColor = System.Drawing.Color.Red
        Me.butt_E.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_E.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_E.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_E.ForeColor = System.Drawing.Color.White
        Me.butt_E.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_E.isChecked = False
        Me.butt_E.Location = New System.Drawing.Point(327, 7)
        Me.butt_E.Name = "butt_E"
        Me.butt_E.ObjMe = Nothing
        Me.butt_E.opacity = 255
        Me.butt_E.radius = 2
        Me.butt_E.showtext = "E"
        Me.butt_E.Size = New System.Drawing.Size(64, 46)
        Me.butt_E.SK = ""
        Me.butt_E.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_E.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_E.TabIndex = 132
        Me.butt_E.touchSendText = False
        '
        'butt_D
        '
        Me.butt_D.BackColor = System.Drawing.Color.Transparent
        Me.butt_D.checkedColor = System.Drawing.Color.Red
        Me.butt_D.clickColor = System.Drawing.Color.Red
        Me.butt_D.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_D.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_D.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_D.ForeColor = System.Drawing.Color.White
        Me.butt_D.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_D.isChecked = False
        Me.butt_D.Location = New System.Drawing.Point(220, 7)
        Me.butt_D.Name = "butt_D"
        Me.butt_D.ObjMe = Nothing
        Me.butt_D.opacity = 255
        Me.butt_D.radius = 2
        Me.butt_D.showtext = "D"
        Me.butt_D.Size = New System.Drawing.Size(64, 46)
        Me.butt_D.SK = ""
        Me.butt_D.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_D.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_D.TabIndex = 131
        Me.butt_D.touchSendText = False
        '
        'butt_C
        '
        Me.butt_C.BackColor = System.Drawing.Color.Transparent
        Me.butt_C.checkedColor = System.Drawing.Color.Red
        Me.butt_C.clickColor = System.Drawing.Color.Red
        Me.butt_C.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_C.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_C.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_C.ForeColor = System.Drawing.Color.White
        Me.butt_C.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_C.isChecked = False
        Me.butt_C.Location = New System.Drawing.Point(150, 7)
        Me.butt_C.Name = "butt_C"
        Me.butt_C.ObjMe = Nothing
        Me.butt_C.opacity = 255
        Me.butt_C.radius = 2
        Me.butt_C.showtext = "C"
        Me.butt_C.Size = New System.Drawing.Size(64, 46)
        Me.butt_C.SK = ""
        Me.butt_C.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_C.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_C.TabIndex = 130
        Me.butt_C.touchSendText = False
        '
        'butt_B
        '
        Me.butt_B.BackColor = System.Drawing.Color.Transparent
        Me.butt_B.checkedColor = System.Drawing.Color.Red
        Me.butt_B.clickColor = System.Drawing.Color.Red
        Me.butt_B.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_B.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_B.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_B.ForeColor = System.Drawing.Color.White
        Me.butt_B.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_B.isChecked = False
        Me.butt_B.Location = New System.Drawing.Point(79, 7)
        Me.butt_B.Name = "butt_B"
        Me.butt_B.ObjMe = Nothing
        Me.butt_B.opacity = 255
        Me.butt_B.radius = 2
        Me.butt_B.showtext = "B"
        Me.butt_B.Size = New System.Drawing.Size(64, 46)
        Me.butt_B.SK = ""
        Me.butt_B.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_B.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_B.TabIndex = 129
        Me.butt_B.touchSendText = False
        '
        'butt_A
        '
        Me.butt_A.BackColor = System.Drawing.Color.Transparent
        Me.butt_A.checkedColor = System.Drawing.Color.Red
        Me.butt_A.clickColor = System.Drawing.Color.Red
        Me.butt_A.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_A.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_A.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_A.ForeColor = System.Drawing.Color.White
        Me.butt_A.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_A.isChecked = False
        Me.butt_A.Location = New System.Drawing.Point(9, 7)
        Me.butt_A.Name = "butt_A"
        Me.butt_A.ObjMe = Nothing
        Me.butt_A.opacity = 255
        Me.butt_A.radius = 2
        Me.butt_A.showtext = "A"
        Me.butt_A.Size = New System.Drawing.Size(64, 46)
        Me.butt_A.SK = ""
        Me.butt_A.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_A.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_A.TabIndex = 128
        Me.butt_A.touchSendText = False
        '
        'butt_F12
        '
        Me.butt_F12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butt_F12.BackColor = System.Drawing.Color.Transparent
        Me.butt_F12.checkedColor = System.Drawing.Color.Red
        Me.butt_F12.clickColor = System.Drawing.Color.Red
        Me.butt_F12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_F12.drawColor = System.Drawing.Color.Green
        Me.butt_F12.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_F12.ForeColor = System.Drawing.Color.White
        Me.butt_F12.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.Center
        Me.butt_F12.isChecked = False
        Me.butt_F12.Location = New System.Drawing.Point(5, 552)
        Me.butt_F12.Name = "butt_F12"
        Me.butt_F12.ObjMe = Nothing
        Me.butt_F12.opacity = 255
        Me.butt_F12.radius = 2
        Me.butt_F12.showtext = "F12"
        Me.butt_F12.Size = New System.Drawing.Size(77, 44)
        Me.butt_F12.SK = ""
        Me.butt_F12.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_F12.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_F12.TabIndex = 119
        Me.butt_F12.touchSendText = False
        '
        'butt_F11
        '
        Me.butt_F11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butt_F11.BackColor = System.Drawing.Color.Transparent
        Me.butt_F11.checkedColor = System.Drawing.Color.Red
        Me.butt_F11.clickColor = System.Drawing.Color.Red
        Me.butt_F11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_F11.drawColor = System.Drawing.Color.Green
        Me.butt_F11.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_F11.ForeColor = System.Drawing.Color.White
        Me.butt_F11.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.Center
        Me.butt_F11.isChecked = False
        Me.butt_F11.Location = New System.Drawing.Point(5, 503)
        Me.butt_F11.Name = "butt_F11"
        Me.butt_F11.ObjMe = Nothing
        Me.butt_F11.opacity = 255
        Me.butt_F11.radius = 2
        Me.butt_F11.showtext = "F11"
        Me.butt_F11.Size = New System.Drawing.Size(77, 44)
        Me.butt_F11.SK = ""
        Me.butt_F11.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_F11.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_F11.TabIndex = 118
        Me.butt_F11.touchSendText = False
        '
        'butt_F10
        '
        Me.butt_F10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butt_F10.BackColor = System.Drawing.Color.Transparent
        Me.butt_F10.checkedColor = System.Drawing.Color.Red
        Me.butt_F10.clickColor = System.Drawing.Color.Red
        Me.butt_F10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_F10.drawColor = System.Drawing.Color.Green
        Me.butt_F10.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_F10.ForeColor = System.Drawing.Color.White
        Me.butt_F10.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.Center
        Me.butt_F10.isChecked = False
        Me.butt_F10.Location = New System.Drawing.Point(5, 453)
        Me.butt_F10.Name = "butt_F10"
        Me.butt_F10.ObjMe = Nothing
        Me.butt_F10.opacity = 255
        Me.butt_F10.radius = 2
        Me.butt_F10.showtext = "F10"
        Me.butt_F10.Size = New System.Drawing.Size(77, 44)
        Me.butt_F10.SK = ""
        Me.butt_F10.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_F10.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_F10.TabIndex = 117
        Me.butt_F10.touchSendText = False
        '
        'butt_F9
        '
        Me.butt_F9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butt_F9.BackColor = System.Drawing.Color.Transparent
        Me.butt_F9.checkedColor = System.Drawing.Color.Red
        Me.butt_F9.clickColor = System.Drawing.Color.Red
        Me.butt_F9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_F9.drawColor = System.Drawing.Color.Green
        Me.butt_F9.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_F9.ForeColor = System.Drawing.Color.White
        Me.butt_F9.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.Center
        Me.butt_F9.isChecked = False
        Me.butt_F9.Location = New System.Drawing.Point(5, 403)
        Me.butt_F9.Name = "butt_F9"
        Me.butt_F9.ObjMe = Nothing
        Me.butt_F9.opacity = 255
        Me.butt_F9.radius = 2
        Me.butt_F9.showtext = "F9"
        Me.butt_F9.Size = New System.Drawing.Size(77, 44)
        Me.butt_F9.SK = ""
        Me.butt_F9.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_F9.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_F9.TabIndex = 116
        Me.butt_F9.touchSendText = False
        '
        'butt_F8
        '
        Me.butt_F8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butt_F8.BackColor = System.Drawing.Color.Transparent
        Me.butt_F8.checkedColor = System.Drawing.Color.Red
        Me.butt_F8.clickColor = System.Drawing.Color.Red
        Me.butt_F8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_F8.drawColor = System.Drawing.Color.Green
        Me.butt_F8.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_F8.ForeColor = System.Drawing.Color.White
        Me.butt_F8.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_F8.isChecked = False
        Me.butt_F8.Location = New System.Drawing.Point(5, 352)
        Me.butt_F8.Name = "butt_F8"
        Me.butt_F8.ObjMe = Nothing
        Me.butt_F8.opacity = 255
        Me.butt_F8.radius = 2
        Me.butt_F8.showtext = "F8"
        Me.butt_F8.Size = New System.Drawing.Size(77, 44)
        Me.butt_F8.SK = ""
        Me.butt_F8.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_F8.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_F8.TabIndex = 115
        Me.butt_F8.touchSendText = False
        '
        'butt_F7
        '
        Me.butt_F7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butt_F7.BackColor = System.Drawing.Color.Transparent
        Me.butt_F7.checkedColor = System.Drawing.Color.Red
        Me.butt_F7.clickColor = System.Drawing.Color.Red
        Me.butt_F7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_F7.drawColor = System.Drawing.Color.Green
        Me.butt_F7.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_F7.ForeColor = System.Drawing.Color.White
        Me.butt_F7.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_F7.isChecked = False
        Me.butt_F7.Location = New System.Drawing.Point(5, 301)
        Me.butt_F7.Name = "butt_F7"
        Me.butt_F7.ObjMe = Nothing
        Me.butt_F7.opacity = 255
        Me.butt_F7.radius = 2
        Me.butt_F7.showtext = "F7"
        Me.butt_F7.Size = New System.Drawing.Size(77, 44)
        Me.butt_F7.SK = ""
        Me.butt_F7.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_F7.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_F7.TabIndex = 114
        Me.butt_F7.touchSendText = False
        '
        'butt_F6
        '
        Me.butt_F6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butt_F6.BackColor = System.Drawing.Color.Transparent
        Me.butt_F6.checkedColor = System.Drawing.Color.Red
        Me.butt_F6.clickColor = System.Drawing.Color.Red
        Me.butt_F6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_F6.drawColor = System.Drawing.Color.Green
        Me.butt_F6.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_F6.ForeColor = System.Drawing.Color.White
        Me.butt_F6.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_F6.isChecked = False
        Me.butt_F6.Location = New System.Drawing.Point(5, 252)
        Me.butt_F6.Name = "butt_F6"
        Me.butt_F6.ObjMe = Nothing
        Me.butt_F6.opacity = 255
        Me.butt_F6.radius = 2
        Me.butt_F6.showtext = "F6"
        Me.butt_F6.Size = New System.Drawing.Size(77, 44)
        Me.butt_F6.SK = ""
        Me.butt_F6.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_F6.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_F6.TabIndex = 113
        Me.butt_F6.touchSendText = False
        '
        'butt_F5
        '
        Me.butt_F5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butt_F5.BackColor = System.Drawing.Color.Transparent
        Me.butt_F5.checkedColor = System.Drawing.Color.Red
        Me.butt_F5.clickColor = System.Drawing.Color.Red
        Me.butt_F5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_F5.drawColor = System.Drawing.Color.Green
        Me.butt_F5.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_F5.ForeColor = System.Drawing.Color.White
        Me.butt_F5.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_F5.isChecked = False
        Me.butt_F5.Location = New System.Drawing.Point(5, 202)
        Me.butt_F5.Name = "butt_F5"
        Me.butt_F5.ObjMe = Nothing
        Me.butt_F5.opacity = 255
        Me.butt_F5.radius = 2
        Me.butt_F5.showtext = "F5"
        Me.butt_F5.Size = New System.Drawing.Size(77, 44)
        Me.butt_F5.SK = ""
        Me.butt_F5.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_F5.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_F5.TabIndex = 112
        Me.butt_F5.touchSendText = False
        '
        'butt_F4
        '
        Me.butt_F4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butt_F4.BackColor = System.Drawing.Color.Transparent
        Me.butt_F4.checkedColor = System.Drawing.Color.Red
        Me.butt_F4.clickColor = System.Drawing.Color.Red
        Me.butt_F4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_F4.drawColor = System.Drawing.Color.Green
        Me.butt_F4.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_F4.ForeColor = System.Drawing.Color.White
        Me.butt_F4.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_F4.isChecked = False
        Me.butt_F4.Location = New System.Drawing.Point(5, 152)
        Me.butt_F4.Name = "butt_F4"
        Me.butt_F4.ObjMe = Nothing
        Me.butt_F4.opacity = 255
        Me.butt_F4.radius = 2
        Me.butt_F4.showtext = "F4"
        Me.butt_F4.Size = New System.Drawing.Size(77, 44)
        Me.butt_F4.SK = ""
        Me.butt_F4.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_F4.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_F4.TabIndex = 111
        Me.butt_F4.touchSendText = False
        '
        'butt_F3
        '
        Me.butt_F3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butt_F3.BackColor = System.Drawing.Color.Transparent
        Me.butt_F3.checkedColor = System.Drawing.Color.Red
        Me.butt_F3.clickColor = System.Drawing.Color.Red
        Me.butt_F3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_F3.drawColor = System.Drawing.Color.Green
        Me.butt_F3.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_F3.ForeColor = System.Drawing.Color.White
        Me.butt_F3.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_F3.isChecked = False
        Me.butt_F3.Location = New System.Drawing.Point(5, 102)
        Me.butt_F3.Name = "butt_F3"
        Me.butt_F3.ObjMe = Nothing
        Me.butt_F3.opacity = 255
        Me.butt_F3.radius = 2
        Me.butt_F3.showtext = "F3"
        Me.butt_F3.Size = New System.Drawing.Size(77, 44)
        Me.butt_F3.SK = ""
        Me.butt_F3.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_F3.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_F3.TabIndex = 110
        Me.butt_F3.touchSendText = False
        '
        'butt_F2
        '
        Me.butt_F2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butt_F2.BackColor = System.Drawing.Color.Transparent
        Me.butt_F2.checkedColor = System.Drawing.Color.Red
        Me.butt_F2.clickColor = System.Drawing.Color.Red
        Me.butt_F2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_F2.drawColor = System.Drawing.Color.Green
        Me.butt_F2.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_F2.ForeColor = System.Drawing.Color.White
        Me.butt_F2.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_F2.isChecked = False
        Me.butt_F2.Location = New System.Drawing.Point(5, 53)
        Me.butt_F2.Name = "butt_F2"
        Me.butt_F2.ObjMe = Nothing
        Me.butt_F2.opacity = 255
        Me.butt_F2.radius = 2
        Me.butt_F2.showtext = "F2"
        Me.butt_F2.Size = New System.Drawing.Size(77, 44)
        Me.butt_F2.SK = ""
        Me.butt_F2.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_F2.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_F2.TabIndex = 109
        Me.butt_F2.touchSendText = False
        '
        'butt_F1
        '
        Me.butt_F1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butt_F1.BackColor = System.Drawing.Color.Transparent
        Me.butt_F1.checkedColor = System.Drawing.Color.Red
        Me.butt_F1.clickColor = System.Drawing.Color.Red
        Me.butt_F1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_F1.drawColor = System.Drawing.Color.Green
        Me.butt_F1.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_F1.ForeColor = System.Drawing.Color.White
        Me.butt_F1.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_F1.isChecked = False
        Me.butt_F1.Location = New System.Drawing.Point(5, 4)
        Me.butt_F1.Name = "butt_F1"
        Me.butt_F1.ObjMe = Nothing
        Me.butt_F1.opacity = 255
        Me.butt_F1.radius = 2
        Me.butt_F1.showtext = "F1"
        Me.butt_F1.Size = New System.Drawing.Size(77, 43)
        Me.butt_F1.SK = ""
        Me.butt_F1.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_F1.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_F1.TabIndex = 108
        Me.butt_F1.touchSendText = False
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
        Me.butt_Other.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_Other.isChecked = False
        Me.butt_Other.Location = New System.Drawing.Point(523, 9)
        Me.butt_Other.Name = "butt_Other"
        Me.butt_Other.ObjMe = Nothing
        Me.butt_Other.opacity = 255
        Me.butt_Other.radius = 12
        Me.butt_Other.showtext = "Ins"
        Me.butt_Other.Size = New System.Drawing.Size(101, 62)
        Me.butt_Other.SK = ""
        Me.butt_Other.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_Other.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_Other.TabIndex = 97
        Me.butt_Other.touchSendText = False
        '
        'butt_Caps
        '
        Me.butt_Caps.BackColor = System.Drawing.Color.Transparent
        Me.butt_Caps.checkedColor = System.Drawing.Color.Lime
        Me.butt_Caps.clickColor = System.Drawing.Color.Red
        Me.butt_Caps.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Caps.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_Caps.Font = New System.Drawing.Font("微软雅黑", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Caps.ForeColor = System.Drawing.Color.Black
        Me.butt_Caps.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_Caps.isChecked = False
        Me.butt_Caps.Location = New System.Drawing.Point(419, 9)
        Me.butt_Caps.Name = "butt_Caps"
        Me.butt_Caps.ObjMe = Nothing
        Me.butt_Caps.opacity = 255
        Me.butt_Caps.radius = 12
        Me.butt_Caps.showtext = "Caps"
        Me.butt_Caps.Size = New System.Drawing.Size(101, 62)
        Me.butt_Caps.SK = ""
        Me.butt_Caps.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_Caps.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_Caps.TabIndex = 96
        Me.butt_Caps.touchSendText = False
        '
        'butt_NumLk
        '
        Me.butt_NumLk.BackColor = System.Drawing.Color.Transparent
        Me.butt_NumLk.checkedColor = System.Drawing.Color.Lime
        Me.butt_NumLk.clickColor = System.Drawing.Color.Red
        Me.butt_NumLk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_NumLk.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_NumLk.Font = New System.Drawing.Font("微软雅黑", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_NumLk.ForeColor = System.Drawing.Color.Lime
        Me.butt_NumLk.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_NumLk.isChecked = True
        Me.butt_NumLk.Location = New System.Drawing.Point(315, 9)
        Me.butt_NumLk.Name = "butt_NumLk"
        Me.butt_NumLk.ObjMe = Nothing
        Me.butt_NumLk.opacity = 255
        Me.butt_NumLk.radius = 12
        Me.butt_NumLk.showtext = "NumLk"
        Me.butt_NumLk.Size = New System.Drawing.Size(101, 62)
        Me.butt_NumLk.SK = ""
        Me.butt_NumLk.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_NumLk.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_NumLk.TabIndex = 95
        Me.butt_NumLk.touchSendText = False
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
        Me.butt_Vip.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_Vip.isChecked = False
        Me.butt_Vip.Location = New System.Drawing.Point(211, 9)
        Me.butt_Vip.Name = "butt_Vip"
        Me.butt_Vip.ObjMe = Nothing
        Me.butt_Vip.opacity = 255
        Me.butt_Vip.radius = 12
        Me.butt_Vip.showtext = "-"
        Me.butt_Vip.Size = New System.Drawing.Size(101, 62)
        Me.butt_Vip.SK = ""
        Me.butt_Vip.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_Vip.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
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
        Me.butt_xyk.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_xyk.isChecked = False
        Me.butt_xyk.Location = New System.Drawing.Point(107, 9)
        Me.butt_xyk.Name = "butt_xyk"
        Me.butt_xyk.ObjMe = Nothing
        Me.butt_xyk.opacity = 255
        Me.butt_xyk.radius = 12
        Me.butt_xyk.showtext = "+"
        Me.butt_xyk.Size = New System.Drawing.Size(101, 62)
        Me.butt_xyk.SK = ""
        Me.butt_xyk.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_xyk.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_xyk.TabIndex = 93
        Me.butt_xyk.touchSendText = False
        '
        'butt_Esc
        '
        Me.butt_Esc.BackColor = System.Drawing.Color.Transparent
        Me.butt_Esc.checkedColor = System.Drawing.Color.Red
        Me.butt_Esc.clickColor = System.Drawing.Color.Red
        Me.butt_Esc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Esc.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_Esc.Font = New System.Drawing.Font("微软雅黑", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Esc.ForeColor = System.Drawing.Color.White
        Me.butt_Esc.GroupPosition = Seascape.Sp_Touch_Item.MB_GroupPos.None
        Me.butt_Esc.isChecked = False
        Me.butt_Esc.Location = New System.Drawing.Point(3, 9)
        Me.butt_Esc.Name = "butt_Esc"
        Me.butt_Esc.ObjMe = Nothing
        Me.butt_Esc.opacity = 255
        Me.butt_Esc.radius = 12
        Me.butt_Esc.showtext = "ESC"
        Me.butt_Esc.Size = New System.Drawing.Size(101, 62)
        Me.butt_Esc.SK = ""
        Me.butt_Esc.SplitButton = Seascape.Sp_Touch_Item.MB_SplitButton.No
        Me.butt_Esc.SplitLocation = Seascape.Sp_Touch_Item.MB_SplitLocation.Bottom
        Me.butt_Esc.TabIndex = 92
        Me.butt_Esc.touchSendText = False
        '
        'KeyBoard
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Black
        Me.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Controls.Add(Me.p_SpList)
        Me.Controls.Add(Me.p_TouchGroup)
        Me.Controls.Add(Me.p_SpPage)
        Me.Name = "KeyBoard"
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

    Friend WithEvents butt_Caps As Seascape.Sp_Touch_Item

    Friend WithEvents butt_NumLk As Seascape.Sp_Touch_Item
    Friend WithEvents butt_Vip As Seascape.Sp_Touch_Item
    Friend WithEvents butt_xyk As Seascape.Sp_Touch_Item
    Friend WithEvents butt_Esc As Seascape.Sp_Touch_Item
    Friend WithEvents butt_F1 As Seascape.Sp_Touch_Item
    Friend WithEvents butt_F8 As Seascape.Sp_Touch_Item
    Friend WithEvents butt_F7 As Seascape.Sp_Touch_Item
    Friend WithEvents butt_F6 As Seascape.Sp_Touch_Item
    Friend WithEvents butt_F5 As Seascape.Sp_Touch_Item
    Friend WithEvents butt_F4 As Seascape.Sp_Touch_Item
    Friend WithEvents butt_F3 As Seascape.Sp_Touch_Item
    Friend WithEvents butt_F2 As Seascape.Sp_Touch_Item
    Friend WithEvents p_SpList As System.Windows.Forms.Panel
    Friend WithEvents butt_F9 As Seascape.Sp_Touch_Item
    Friend WithEvents butt_Other As Seascape.Sp_Touch_Item
    Friend WithEvents butt_F10 As Seascape.Sp_Touch_Item
    Friend WithEvents butt_F12 As Seascape.Sp_Touch_Item
    Friend WithEvents butt_F11 As Seascape.Sp_Touch_Item
    Friend WithEvents butt_D As Seascape.Sp_Touch_Item
    Friend WithEvents butt_C As Seascape.Sp_Touch_Item
    Friend WithEvents butt_B As Seascape.Sp_Touch_Item
    Friend WithEvents butt_A As Seascape.Sp_Touch_Item
    Friend WithEvents butt_G As Seascape.Sp_Touch_Item
    Friend WithEvents butt_F As Seascape.Sp_Touch_Item
    Friend WithEvents butt_E As Seascape.Sp_Touch_Item
    Friend WithEvents butt_K As Seascape.Sp_Touch_Item
    Friend WithEvents butt_J As Seascape.Sp_Touch_Item
    Friend WithEvents butt_I As Seascape.Sp_Touch_Item
    Friend WithEvents butt_H As Seascape.Sp_Touch_Item
    Friend WithEvents butt_W As Seascape.Sp_Touch_Item
    Friend WithEvents butt_V As Seascape.Sp_Touch_Item
    Friend WithEvents butt_U As Seascape.Sp_Touch_Item
    Friend WithEvents butt_T As Seascape.Sp_Touch_Item
    Friend WithEvents butt_S As Seascape.Sp_Touch_Item
    Friend WithEvents butt_R As Seascape.Sp_Touch_Item
    Friend WithEvents butt_Q As Seascape.Sp_Touch_Item
    Friend WithEvents butt_P As Seascape.Sp_Touch_Item
    Friend WithEvents butt_O As Seascape.Sp_Touch_Item
    Friend WithEvents butt_N As Seascape.Sp_Touch_Item
    Friend WithEvents butt_M As Seascape.Sp_Touch_Item
    Friend WithEvents butt_L As Seascape.Sp_Touch_Item
    Friend WithEvents butt_Z As Seascape.Sp_Touch_Item
    Friend WithEvents butt_Y As Seascape.Sp_Touch_Item
    Friend WithEvents butt_X As Seascape.Sp_Touch_Item
    Friend WithEvents NC As Seascape.Num_Control
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

End Class
