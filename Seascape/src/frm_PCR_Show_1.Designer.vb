<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_PCR_Show_1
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_PCR_Show_1))
        Dim DataFilterClass1 As GroupPageBrower.DataFilterClass = New GroupPageBrower.DataFilterClass()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.butt_refresh = New TouchPro.MicroLabel(Me.components)
        Me.butt_Delete_One = New TouchPro.MicroLabel(Me.components)
        Me.butt_Quit = New TouchPro.MicroLabel(Me.components)
        Me.butt_canc_order = New TouchPro.MicroLabel(Me.components)
        Me.butt_New_Mx = New TouchPro.MicroLabel(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.P_TA_LIST = New System.Windows.Forms.Panel()
        Me.TC = New GroupPageBrower.TouchList()
        Me.Control_PCR_SP_Info1 = New Seascape.Control_PCR_SP_Info()
        Me.PC = New GroupPageBrower.PageController()
        Me.Control_PCR_SP_Info2 = New Seascape.Control_PCR_SP_Info()
        Me.Control_PCR_SP_Info3 = New Seascape.Control_PCR_SP_Info()
        Me.Control_PCR_SP_Info4 = New Seascape.Control_PCR_SP_Info()
        Me.Control_PCR_SP_Info5 = New Seascape.Control_PCR_SP_Info()
        Me.Control_PCR_SP_Info6 = New Seascape.Control_PCR_SP_Info()
        Me.Control_PCR_SP_Info7 = New Seascape.Control_PCR_SP_Info()
        Me.Control_PCR_SP_Info8 = New Seascape.Control_PCR_SP_Info()
        Me.p_Title = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.lab_Theme = New System.Windows.Forms.Label()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.P_TA_LIST.SuspendLayout()
        Me.TC.SuspendLayout()
        Me.p_Title.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.butt_refresh)
        Me.Panel2.Controls.Add(Me.butt_Delete_One)
        Me.Panel2.Controls.Add(Me.butt_Quit)
        Me.Panel2.Controls.Add(Me.butt_canc_order)
        Me.Panel2.Controls.Add(Me.butt_New_Mx)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 564)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(570, 50)
        Me.Panel2.TabIndex = 1
        '
        'butt_refresh
        '
        Me.butt_refresh.BackColor = System.Drawing.Color.Navy
        Me.butt_refresh.clickColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.butt_refresh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_refresh.Dock = System.Windows.Forms.DockStyle.Right
        Me.butt_refresh.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_refresh.ForeColor = System.Drawing.Color.White
        Me.butt_refresh.Image = CType(resources.GetObject("butt_refresh.Image"), System.Drawing.Image)
        Me.butt_refresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_refresh.Location = New System.Drawing.Point(294, 5)
        Me.butt_refresh.Name = "butt_refresh"
        Me.butt_refresh.ObjMe = Nothing
        Me.butt_refresh.oldColor = System.Drawing.Color.Navy
        Me.butt_refresh.Size = New System.Drawing.Size(86, 45)
        Me.butt_refresh.TabIndex = 48
        Me.butt_refresh.Text = "刷新"
        Me.butt_refresh.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butt_refresh.touchSendText = False
        '
        'butt_Delete_One
        '
        Me.butt_Delete_One.BackColor = System.Drawing.Color.Red
        Me.butt_Delete_One.clickColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_Delete_One.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Delete_One.Dock = System.Windows.Forms.DockStyle.Right
        Me.butt_Delete_One.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Delete_One.ForeColor = System.Drawing.Color.White
        Me.butt_Delete_One.Image = CType(resources.GetObject("butt_Delete_One.Image"), System.Drawing.Image)
        Me.butt_Delete_One.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_Delete_One.Location = New System.Drawing.Point(380, 5)
        Me.butt_Delete_One.Name = "butt_Delete_One"
        Me.butt_Delete_One.ObjMe = Nothing
        Me.butt_Delete_One.oldColor = System.Drawing.Color.Red
        Me.butt_Delete_One.Size = New System.Drawing.Size(93, 45)
        Me.butt_Delete_One.TabIndex = 49
        Me.butt_Delete_One.Text = "删除(&-)"
        Me.butt_Delete_One.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butt_Delete_One.touchSendText = False
        Me.butt_Delete_One.Visible = False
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
        Me.butt_Quit.Location = New System.Drawing.Point(473, 5)
        Me.butt_Quit.Name = "butt_Quit"
        Me.butt_Quit.ObjMe = Nothing
        Me.butt_Quit.oldColor = System.Drawing.Color.Green
        Me.butt_Quit.Size = New System.Drawing.Size(97, 45)
        Me.butt_Quit.TabIndex = 43
        Me.butt_Quit.Text = "退出"
        Me.butt_Quit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butt_Quit.touchSendText = False
        '
        'butt_canc_order
        '
        Me.butt_canc_order.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_canc_order.clickColor = System.Drawing.Color.Red
        Me.butt_canc_order.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_canc_order.Dock = System.Windows.Forms.DockStyle.Left
        Me.butt_canc_order.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_canc_order.ForeColor = System.Drawing.Color.White
        Me.butt_canc_order.Image = CType(resources.GetObject("butt_canc_order.Image"), System.Drawing.Image)
        Me.butt_canc_order.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_canc_order.Location = New System.Drawing.Point(135, 5)
        Me.butt_canc_order.Name = "butt_canc_order"
        Me.butt_canc_order.ObjMe = Nothing
        Me.butt_canc_order.oldColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_canc_order.Size = New System.Drawing.Size(140, 45)
        Me.butt_canc_order.TabIndex = 45
        Me.butt_canc_order.Text = "修改内容(&*)"
        Me.butt_canc_order.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butt_canc_order.touchSendText = False
        Me.butt_canc_order.Visible = False
        '
        'butt_New_Mx
        '
        Me.butt_New_Mx.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_New_Mx.clickColor = System.Drawing.Color.Red
        Me.butt_New_Mx.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_New_Mx.Dock = System.Windows.Forms.DockStyle.Left
        Me.butt_New_Mx.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_New_Mx.ForeColor = System.Drawing.Color.White
        Me.butt_New_Mx.Image = CType(resources.GetObject("butt_New_Mx.Image"), System.Drawing.Image)
        Me.butt_New_Mx.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_New_Mx.Location = New System.Drawing.Point(0, 5)
        Me.butt_New_Mx.Name = "butt_New_Mx"
        Me.butt_New_Mx.ObjMe = Nothing
        Me.butt_New_Mx.oldColor = System.Drawing.Color.Green
        Me.butt_New_Mx.Size = New System.Drawing.Size(135, 45)
        Me.butt_New_Mx.TabIndex = 44
        Me.butt_New_Mx.Text = "添加明细(&+)"
        Me.butt_New_Mx.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butt_New_Mx.touchSendText = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(570, 5)
        Me.PictureBox1.TabIndex = 39
        Me.PictureBox1.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.BackgroundImage = CType(resources.GetObject("PictureBox4.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox4.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(570, 5)
        Me.PictureBox4.TabIndex = 38
        Me.PictureBox4.TabStop = False
        '
        'P_TA_LIST
        '
        Me.P_TA_LIST.BackColor = System.Drawing.Color.Black
        Me.P_TA_LIST.Controls.Add(Me.TC)
        Me.P_TA_LIST.Controls.Add(Me.p_Title)
        Me.P_TA_LIST.Controls.Add(Me.PC)
        Me.P_TA_LIST.Controls.Add(Me.PictureBox4)
        Me.P_TA_LIST.Controls.Add(Me.Panel2)
        Me.P_TA_LIST.Dock = System.Windows.Forms.DockStyle.Fill
        Me.P_TA_LIST.Location = New System.Drawing.Point(5, 5)
        Me.P_TA_LIST.Name = "P_TA_LIST"
        Me.P_TA_LIST.Size = New System.Drawing.Size(570, 614)
        Me.P_TA_LIST.TabIndex = 0
        '
        'TC
        '
        Me.TC.BackColor = System.Drawing.Color.Black
        Me.TC.Controls.Add(Me.Control_PCR_SP_Info1)
        Me.TC.Controls.Add(Me.Control_PCR_SP_Info2)
        Me.TC.Controls.Add(Me.Control_PCR_SP_Info3)
        Me.TC.Controls.Add(Me.Control_PCR_SP_Info4)
        Me.TC.Controls.Add(Me.Control_PCR_SP_Info5)
        Me.TC.Controls.Add(Me.Control_PCR_SP_Info6)
        Me.TC.Controls.Add(Me.Control_PCR_SP_Info7)
        Me.TC.Controls.Add(Me.Control_PCR_SP_Info8)
        Me.TC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TC.Location = New System.Drawing.Point(0, 51)
        Me.TC.Name = "TC"
        Me.TC.Size = New System.Drawing.Size(570, 460)
        Me.TC.TabIndex = 41
        '
        'Control_PCR_SP_Info1
        '
        Me.Control_PCR_SP_Info1.BackColor = System.Drawing.Color.Black
        Me.Control_PCR_SP_Info1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Control_PCR_SP_Info1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Control_PCR_SP_Info1.ForeColor = System.Drawing.Color.White
        Me.Control_PCR_SP_Info1.isCheck = False
        Me.Control_PCR_SP_Info1.Location = New System.Drawing.Point(3, 3)
        Me.Control_PCR_SP_Info1.Name = "Control_PCR_SP_Info1"
        Me.Control_PCR_SP_Info1.Parent_GmList = Me.PC
        Me.Control_PCR_SP_Info1.RowIndex = 0
        Me.Control_PCR_SP_Info1.rowInTableIndex = 0
        Me.Control_PCR_SP_Info1.Size = New System.Drawing.Size(564, 51)
        Me.Control_PCR_SP_Info1.TabIndex = 0
        '
        'PC
        '
        Me.PC.AllCount = 0
        Me.PC.BackColor = System.Drawing.Color.Transparent
        Me.PC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PC.DataSource = Nothing
        Me.PC.DefaultBackGroundColor = System.Drawing.Color.Transparent
        Me.PC.DefaultForeGroundColor = System.Drawing.Color.White
        Me.PC.Dock = System.Windows.Forms.DockStyle.Bottom
        DataFilterClass1.dT = Nothing
        DataFilterClass1.FilterFields = "*"
        DataFilterClass1.FilterFields2 = ""
        DataFilterClass1.FilterString = ""
        DataFilterClass1.FilterString2 = ""
        Me.PC.Filter = DataFilterClass1
        Me.PC.FilterDataSource = Nothing
        Me.PC.FilterString = ""
        Me.PC.FilterString2 = ""
        Me.PC.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.PC.ForeColor = System.Drawing.Color.White
        Me.PC.HoverSelect = False
        Me.PC.ItemNameBz = "D"
        Me.PC.Location = New System.Drawing.Point(0, 511)
        Me.PC.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PC.MsFormat = "(第@NOWROW@行 / 共@ALLROW@行)  [第@NOWPAGE@页 / 共@ALLPAGE@页]"
        Me.PC.Name = "PC"
        Me.PC.OnePageCount = 8
        Me.PC.SelectBackColor = System.Drawing.Color.DarkOliveGreen
        Me.PC.SelectForeColor = System.Drawing.Color.White
        Me.PC.Size = New System.Drawing.Size(570, 53)
        Me.PC.TabIndex = 42
        Me.PC.TouchListControl = Me.TC
        '
        'Control_PCR_SP_Info2
        '
        Me.Control_PCR_SP_Info2.BackColor = System.Drawing.Color.Black
        Me.Control_PCR_SP_Info2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Control_PCR_SP_Info2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Control_PCR_SP_Info2.ForeColor = System.Drawing.Color.White
        Me.Control_PCR_SP_Info2.isCheck = False
        Me.Control_PCR_SP_Info2.Location = New System.Drawing.Point(3, 60)
        Me.Control_PCR_SP_Info2.Name = "Control_PCR_SP_Info2"
        Me.Control_PCR_SP_Info2.Parent_GmList = Me.PC
        Me.Control_PCR_SP_Info2.RowIndex = 0
        Me.Control_PCR_SP_Info2.rowInTableIndex = 0
        Me.Control_PCR_SP_Info2.Size = New System.Drawing.Size(564, 51)
        Me.Control_PCR_SP_Info2.TabIndex = 1
        '
        'Control_PCR_SP_Info3
        '
        Me.Control_PCR_SP_Info3.BackColor = System.Drawing.Color.Black
        Me.Control_PCR_SP_Info3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Control_PCR_SP_Info3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Control_PCR_SP_Info3.ForeColor = System.Drawing.Color.White
        Me.Control_PCR_SP_Info3.isCheck = False
        Me.Control_PCR_SP_Info3.Location = New System.Drawing.Point(3, 117)
        Me.Control_PCR_SP_Info3.Name = "Control_PCR_SP_Info3"
        Me.Control_PCR_SP_Info3.Parent_GmList = Me.PC
        Me.Control_PCR_SP_Info3.RowIndex = 0
        Me.Control_PCR_SP_Info3.rowInTableIndex = 0
        Me.Control_PCR_SP_Info3.Size = New System.Drawing.Size(564, 51)
        Me.Control_PCR_SP_Info3.TabIndex = 2
        '
        'Control_PCR_SP_Info4
        '
        Me.Control_PCR_SP_Info4.BackColor = System.Drawing.Color.Black
        Me.Control_PCR_SP_Info4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Control_PCR_SP_Info4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Control_PCR_SP_Info4.ForeColor = System.Drawing.Color.White
        Me.Control_PCR_SP_Info4.isCheck = False
        Me.Control_PCR_SP_Info4.Location = New System.Drawing.Point(3, 174)
        Me.Control_PCR_SP_Info4.Name = "Control_PCR_SP_Info4"
        Me.Control_PCR_SP_Info4.Parent_GmList = Me.PC
        Me.Control_PCR_SP_Info4.RowIndex = 0
        Me.Control_PCR_SP_Info4.rowInTableIndex = 0
        Me.Control_PCR_SP_Info4.Size = New System.Drawing.Size(564, 51)
        Me.Control_PCR_SP_Info4.TabIndex = 3
        '
        'Control_PCR_SP_Info5
        '
        Me.Control_PCR_SP_Info5.BackColor = System.Drawing.Color.Black
        Me.Control_PCR_SP_Info5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Control_PCR_SP_Info5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Control_PCR_SP_Info5.ForeColor = System.Drawing.Color.White
        Me.Control_PCR_SP_Info5.isCheck = False
        Me.Control_PCR_SP_Info5.Location = New System.Drawing.Point(3, 231)
        Me.Control_PCR_SP_Info5.Name = "Control_PCR_SP_Info5"
        Me.Control_PCR_SP_Info5.Parent_GmList = Me.PC
        Me.Control_PCR_SP_Info5.RowIndex = 0
        Me.Control_PCR_SP_Info5.rowInTableIndex = 0
        Me.Control_PCR_SP_Info5.Size = New System.Drawing.Size(564, 51)
        Me.Control_PCR_SP_Info5.TabIndex = 4
        '
        'Control_PCR_SP_Info6
        '
        Me.Control_PCR_SP_Info6.BackColor = System.Drawing.Color.Black
        Me.Control_PCR_SP_Info6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Control_PCR_SP_Info6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Control_PCR_SP_Info6.ForeColor = System.Drawing.Color.White
        Me.Control_PCR_SP_Info6.isCheck = False
        Me.Control_PCR_SP_Info6.Location = New System.Drawing.Point(3, 288)
        Me.Control_PCR_SP_Info6.Name = "Control_PCR_SP_Info6"
        Me.Control_PCR_SP_Info6.Parent_GmList = Me.PC
        Me.Control_PCR_SP_Info6.RowIndex = 0
        Me.Control_PCR_SP_Info6.rowInTableIndex = 0
        Me.Control_PCR_SP_Info6.Size = New System.Drawing.Size(564, 51)
        Me.Control_PCR_SP_Info6.TabIndex = 5
        '
        'Control_PCR_SP_Info7
        '
        Me.Control_PCR_SP_Info7.BackColor = System.Drawing.Color.Black
        Me.Control_PCR_SP_Info7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Control_PCR_SP_Info7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Control_PCR_SP_Info7.ForeColor = System.Drawing.Color.White
        Me.Control_PCR_SP_Info7.isCheck = False
        Me.Control_PCR_SP_Info7.Location = New System.Drawing.Point(3, 345)
        Me.Control_PCR_SP_Info7.Name = "Control_PCR_SP_Info7"
        Me.Control_PCR_SP_Info7.Parent_GmList = Me.PC
        Me.Control_PCR_SP_Info7.RowIndex = 0
        Me.Control_PCR_SP_Info7.rowInTableIndex = 0
        Me.Control_PCR_SP_Info7.Size = New System.Drawing.Size(564, 51)
        Me.Control_PCR_SP_Info7.TabIndex = 6
        '
        'Control_PCR_SP_Info8
        '
        Me.Control_PCR_SP_Info8.BackColor = System.Drawing.Color.Black
        Me.Control_PCR_SP_Info8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Control_PCR_SP_Info8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Control_PCR_SP_Info8.ForeColor = System.Drawing.Color.White
        Me.Control_PCR_SP_Info8.isCheck = False
        Me.Control_PCR_SP_Info8.Location = New System.Drawing.Point(3, 402)
        Me.Control_PCR_SP_Info8.Name = "Control_PCR_SP_Info8"
        Me.Control_PCR_SP_Info8.Parent_GmList = Me.PC
        Me.Control_PCR_SP_Info8.RowIndex = 0
        Me.Control_PCR_SP_Info8.rowInTableIndex = 0
        Me.Control_PCR_SP_Info8.Size = New System.Drawing.Size(564, 51)
        Me.Control_PCR_SP_Info8.TabIndex = 7
        '
        'p_Title
        '
        Me.p_Title.Controls.Add(Me.PictureBox2)
        Me.p_Title.Controls.Add(Me.lab_Theme)
        Me.p_Title.Dock = System.Windows.Forms.DockStyle.Top
        Me.p_Title.Location = New System.Drawing.Point(0, 5)
        Me.p_Title.Name = "p_Title"
        Me.p_Title.Size = New System.Drawing.Size(570, 46)
        Me.p_Title.TabIndex = 43
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BackgroundImage = CType(resources.GetObject("PictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox2.Location = New System.Drawing.Point(0, 41)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(570, 5)
        Me.PictureBox2.TabIndex = 40
        Me.PictureBox2.TabStop = False
        '
        'lab_Theme
        '
        Me.lab_Theme.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lab_Theme.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_Theme.ForeColor = System.Drawing.Color.White
        Me.lab_Theme.Location = New System.Drawing.Point(0, 0)
        Me.lab_Theme.Name = "lab_Theme"
        Me.lab_Theme.Size = New System.Drawing.Size(570, 46)
        Me.lab_Theme.TabIndex = 0
        Me.lab_Theme.Text = "主题"
        Me.lab_Theme.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm_PCR_Show_1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Yellow
        Me.ClientSize = New System.Drawing.Size(580, 624)
        Me.ControlBox = False
        Me.Controls.Add(Me.P_TA_LIST)
        Me.ForeColor = System.Drawing.Color.Yellow
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_PCR_Show_1"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Panel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.P_TA_LIST.ResumeLayout(False)
        Me.TC.ResumeLayout(False)
        Me.p_Title.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents P_TA_LIST As System.Windows.Forms.Panel
    Friend WithEvents PC As GroupPageBrower.PageController
    Friend WithEvents TC As GroupPageBrower.TouchList
    Friend WithEvents butt_Quit As TouchPro.MicroLabel
    Friend WithEvents butt_New_Mx As TouchPro.MicroLabel
    Friend WithEvents butt_canc_order As TouchPro.MicroLabel
    Friend WithEvents butt_refresh As TouchPro.MicroLabel
    Friend WithEvents butt_Delete_One As TouchPro.MicroLabel
    Friend WithEvents p_Title As System.Windows.Forms.Panel
    Friend WithEvents lab_Theme As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Control_PCR_SP_Info1 As Control_PCR_SP_Info
    Friend WithEvents Control_PCR_SP_Info2 As Control_PCR_SP_Info
    Friend WithEvents Control_PCR_SP_Info3 As Control_PCR_SP_Info
    Friend WithEvents Control_PCR_SP_Info4 As Control_PCR_SP_Info
    Friend WithEvents Control_PCR_SP_Info5 As Control_PCR_SP_Info
    Friend WithEvents Control_PCR_SP_Info6 As Control_PCR_SP_Info
    Friend WithEvents Control_PCR_SP_Info7 As Control_PCR_SP_Info
    Friend WithEvents Control_PCR_SP_Info8 As Control_PCR_SP_Info
End Class
