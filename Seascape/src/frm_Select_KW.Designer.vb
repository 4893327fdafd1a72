<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Select_KW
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
        Dim DataFilterClass1 As GroupPageBrower.DataFilterClass = New GroupPageBrower.DataFilterClass()
        Dim DataFilterClass2 As GroupPageBrower.DataFilterClass
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Select_KW))
        DataFilterClass2 = New GroupPageBrower.DataFilterClass()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.QL_MX = New Seascape.QuickList()
        Me.M1 = New Seascape.Kw_SelectItem()
        Me.PCMX = New GroupPageBrower.PageController()
        Me.M2 = New Seascape.Kw_SelectItem()
        Me.M3 = New Seascape.Kw_SelectItem()
        Me.M4 = New Seascape.Kw_SelectItem()
        Me.M5 = New Seascape.Kw_SelectItem()
        Me.M6 = New Seascape.Kw_SelectItem()
        Me.M7 = New Seascape.Kw_SelectItem()
        Me.M8 = New Seascape.Kw_SelectItem()
        Me.M9 = New Seascape.Kw_SelectItem()
        Me.M10 = New Seascape.Kw_SelectItem()
        Me.M11 = New Seascape.Kw_SelectItem()
        Me.M12 = New Seascape.Kw_SelectItem()
        Me.M13 = New Seascape.Kw_SelectItem()
        Me.M14 = New Seascape.Kw_SelectItem()
        Me.M15 = New Seascape.Kw_SelectItem()
        Me.M16 = New Seascape.Kw_SelectItem()
        Me.M17 = New Seascape.Kw_SelectItem()
        Me.M18 = New Seascape.Kw_SelectItem()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Ql = New Seascape.QuickList()
        Me.D1 = New Seascape.Kw_SelectItem()
        Me.PC = New GroupPageBrower.PageController()
        Me.D2 = New Seascape.Kw_SelectItem()
        Me.D3 = New Seascape.Kw_SelectItem()
        Me.D4 = New Seascape.Kw_SelectItem()
        Me.D5 = New Seascape.Kw_SelectItem()
        Me.D6 = New Seascape.Kw_SelectItem()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.pShu = New System.Windows.Forms.PictureBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.butt_Sale = New TouchPro.MicroLabel(Me.components)
        Me.butt_Quit = New TouchPro.MicroLabel(Me.components)
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.QL_MX.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.Ql.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pShu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Controls.Add(Me.QL_MX)
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(777, 544)
        Me.Panel1.TabIndex = 0
        '
        'QL_MX
        '
        Me.QL_MX.Controls.Add(Me.M1)
        Me.QL_MX.Controls.Add(Me.M2)
        Me.QL_MX.Controls.Add(Me.M3)
        Me.QL_MX.Controls.Add(Me.M4)
        Me.QL_MX.Controls.Add(Me.M5)
        Me.QL_MX.Controls.Add(Me.M6)
        Me.QL_MX.Controls.Add(Me.M7)
        Me.QL_MX.Controls.Add(Me.M8)
        Me.QL_MX.Controls.Add(Me.M9)
        Me.QL_MX.Controls.Add(Me.M10)
        Me.QL_MX.Controls.Add(Me.M11)
        Me.QL_MX.Controls.Add(Me.M12)
        Me.QL_MX.Controls.Add(Me.M13)
        Me.QL_MX.Controls.Add(Me.M14)
        Me.QL_MX.Controls.Add(Me.M15)
        Me.QL_MX.Controls.Add(Me.M16)
        Me.QL_MX.Controls.Add(Me.M17)
        Me.QL_MX.Controls.Add(Me.M18)
        Me.QL_MX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.QL_MX.Location = New System.Drawing.Point(198, 0)
        Me.QL_MX.Name = "QL_MX"
        Me.QL_MX.Size = New System.Drawing.Size(579, 424)
        Me.QL_MX.TabIndex = 6
        '
        'M1
        '
        Me.M1.BackColor = System.Drawing.Color.Black
        Me.M1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.M1.clickColor = System.Drawing.Color.Red
        Me.M1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.M1.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.M1.ForeColor = System.Drawing.Color.White
        Me.M1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.M1.isCheck = False
        Me.M1.Location = New System.Drawing.Point(3, 4)
        Me.M1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.M1.Name = "M1"
        Me.M1.ObjMe = Nothing
        Me.M1.oldColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.M1.Parent_GmList = Me.PCMX
        Me.M1.RowIndex = 0
        Me.M1.rowInTableIndex = 0
        Me.M1.showBottomLine = True
        Me.M1.Size = New System.Drawing.Size(186, 64)
        Me.M1.TabIndex = 0
        '
        'PCMX
        '
        Me.PCMX.AllCount = 0
        Me.PCMX.BackColor = System.Drawing.Color.Transparent
        Me.PCMX.DataSource = Nothing
        Me.PCMX.DefaultBackGroundColor = System.Drawing.Color.Black
        Me.PCMX.DefaultForeGroundColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PCMX.Dock = System.Windows.Forms.DockStyle.Fill
        DataFilterClass1.dT = Nothing
        DataFilterClass1.FilterFields = ""
        DataFilterClass1.FilterString = ""
        Me.PCMX.Filter = DataFilterClass1
        Me.PCMX.FilterDataSource = Nothing
        Me.PCMX.FilterString = ""
        Me.PCMX.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.PCMX.ForeColor = System.Drawing.Color.White
        Me.PCMX.HoverSelect = False
        Me.PCMX.ItemNameBz = "M"
        Me.PCMX.Location = New System.Drawing.Point(0, 5)
        Me.PCMX.Margin = New System.Windows.Forms.Padding(5)
        Me.PCMX.MsFormat = "@NOWPAGE@/@ALLPAGE@"
        Me.PCMX.Name = "PCMX"
        Me.PCMX.OnePageCount = 15
        Me.PCMX.SelectBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PCMX.SelectForeColor = System.Drawing.Color.White
        Me.PCMX.Size = New System.Drawing.Size(579, 51)
        Me.PCMX.TabIndex = 42
        Me.PCMX.TouchListControl = Me.QL_MX
        '
        'M2
        '
        Me.M2.BackColor = System.Drawing.Color.Black
        Me.M2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.M2.clickColor = System.Drawing.Color.Red
        Me.M2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.M2.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.M2.ForeColor = System.Drawing.Color.White
        Me.M2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.M2.isCheck = False
        Me.M2.Location = New System.Drawing.Point(195, 4)
        Me.M2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.M2.Name = "M2"
        Me.M2.ObjMe = Nothing
        Me.M2.oldColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.M2.Parent_GmList = Me.PCMX
        Me.M2.RowIndex = 0
        Me.M2.rowInTableIndex = 0
        Me.M2.showBottomLine = True
        Me.M2.Size = New System.Drawing.Size(186, 64)
        Me.M2.TabIndex = 1
        '
        'M3
        '
        Me.M3.BackColor = System.Drawing.Color.Black
        Me.M3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.M3.clickColor = System.Drawing.Color.Red
        Me.M3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.M3.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.M3.ForeColor = System.Drawing.Color.White
        Me.M3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.M3.isCheck = False
        Me.M3.Location = New System.Drawing.Point(387, 4)
        Me.M3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.M3.Name = "M3"
        Me.M3.ObjMe = Nothing
        Me.M3.oldColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.M3.Parent_GmList = Me.PCMX
        Me.M3.RowIndex = 0
        Me.M3.rowInTableIndex = 0
        Me.M3.showBottomLine = True
        Me.M3.Size = New System.Drawing.Size(186, 64)
        Me.M3.TabIndex = 12
        '
        'M4
        '
        Me.M4.BackColor = System.Drawing.Color.Black
        Me.M4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.M4.clickColor = System.Drawing.Color.Red
        Me.M4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.M4.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.M4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.M4.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.M4.isCheck = False
        Me.M4.Location = New System.Drawing.Point(3, 76)
        Me.M4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.M4.Name = "M4"
        Me.M4.ObjMe = Nothing
        Me.M4.oldColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.M4.Parent_GmList = Me.PCMX
        Me.M4.RowIndex = 0
        Me.M4.rowInTableIndex = 0
        Me.M4.showBottomLine = True
        Me.M4.Size = New System.Drawing.Size(186, 64)
        Me.M4.TabIndex = 2
        '
        'M5
        '
        Me.M5.BackColor = System.Drawing.Color.Black
        Me.M5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.M5.clickColor = System.Drawing.Color.Red
        Me.M5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.M5.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.M5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.M5.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.M5.isCheck = False
        Me.M5.Location = New System.Drawing.Point(195, 76)
        Me.M5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.M5.Name = "M5"
        Me.M5.ObjMe = Nothing
        Me.M5.oldColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.M5.Parent_GmList = Me.PCMX
        Me.M5.RowIndex = 0
        Me.M5.rowInTableIndex = 0
        Me.M5.showBottomLine = True
        Me.M5.Size = New System.Drawing.Size(186, 64)
        Me.M5.TabIndex = 3
        '
        'M6
        '
        Me.M6.BackColor = System.Drawing.Color.Black
        Me.M6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.M6.clickColor = System.Drawing.Color.Red
        Me.M6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.M6.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.M6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.M6.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.M6.isCheck = False
        Me.M6.Location = New System.Drawing.Point(387, 76)
        Me.M6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.M6.Name = "M6"
        Me.M6.ObjMe = Nothing
        Me.M6.oldColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.M6.Parent_GmList = Me.PCMX
        Me.M6.RowIndex = 0
        Me.M6.rowInTableIndex = 0
        Me.M6.showBottomLine = True
        Me.M6.Size = New System.Drawing.Size(186, 64)
        Me.M6.TabIndex = 4
        '
        'M7
        '
        Me.M7.BackColor = System.Drawing.Color.Black
        Me.M7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.M7.clickColor = System.Drawing.Color.Red
        Me.M7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.M7.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.M7.ForeColor = System.Drawing.Color.White
        Me.M7.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.M7.isCheck = False
        Me.M7.Location = New System.Drawing.Point(3, 148)
        Me.M7.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.M7.Name = "M7"
        Me.M7.ObjMe = Nothing
        Me.M7.oldColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.M7.Parent_GmList = Me.PCMX
        Me.M7.RowIndex = 0
        Me.M7.rowInTableIndex = 0
        Me.M7.showBottomLine = True
        Me.M7.Size = New System.Drawing.Size(186, 64)
        Me.M7.TabIndex = 5
        '
        'M8
        '
        Me.M8.BackColor = System.Drawing.Color.Black
        Me.M8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.M8.clickColor = System.Drawing.Color.Red
        Me.M8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.M8.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.M8.ForeColor = System.Drawing.Color.White
        Me.M8.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.M8.isCheck = False
        Me.M8.Location = New System.Drawing.Point(195, 148)
        Me.M8.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.M8.Name = "M8"
        Me.M8.ObjMe = Nothing
        Me.M8.oldColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.M8.Parent_GmList = Me.PCMX
        Me.M8.RowIndex = 0
        Me.M8.rowInTableIndex = 0
        Me.M8.showBottomLine = True
        Me.M8.Size = New System.Drawing.Size(186, 64)
        Me.M8.TabIndex = 6
        '
        'M9
        '
        Me.M9.BackColor = System.Drawing.Color.Black
        Me.M9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.M9.clickColor = System.Drawing.Color.Red
        Me.M9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.M9.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.M9.ForeColor = System.Drawing.Color.White
        Me.M9.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.M9.isCheck = False
        Me.M9.Location = New System.Drawing.Point(387, 148)
        Me.M9.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.M9.Name = "M9"
        Me.M9.ObjMe = Nothing
        Me.M9.oldColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.M9.Parent_GmList = Me.PCMX
        Me.M9.RowIndex = 0
        Me.M9.rowInTableIndex = 0
        Me.M9.showBottomLine = True
        Me.M9.Size = New System.Drawing.Size(186, 64)
        Me.M9.TabIndex = 7
        '
        'M10
        '
        Me.M10.BackColor = System.Drawing.Color.Black
        Me.M10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.M10.clickColor = System.Drawing.Color.Red
        Me.M10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.M10.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.M10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.M10.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.M10.isCheck = False
        Me.M10.Location = New System.Drawing.Point(3, 220)
        Me.M10.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.M10.Name = "M10"
        Me.M10.ObjMe = Nothing
        Me.M10.oldColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.M10.Parent_GmList = Me.PCMX
        Me.M10.RowIndex = 0
        Me.M10.rowInTableIndex = 0
        Me.M10.showBottomLine = True
        Me.M10.Size = New System.Drawing.Size(186, 64)
        Me.M10.TabIndex = 8
        '
        'M11
        '
        Me.M11.BackColor = System.Drawing.Color.Black
        Me.M11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.M11.clickColor = System.Drawing.Color.Red
        Me.M11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.M11.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.M11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.M11.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.M11.isCheck = False
        Me.M11.Location = New System.Drawing.Point(195, 220)
        Me.M11.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.M11.Name = "M11"
        Me.M11.ObjMe = Nothing
        Me.M11.oldColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.M11.Parent_GmList = Me.PCMX
        Me.M11.RowIndex = 0
        Me.M11.rowInTableIndex = 0
        Me.M11.showBottomLine = True
        Me.M11.Size = New System.Drawing.Size(186, 64)
        Me.M11.TabIndex = 9
        '
        'M12
        '
        Me.M12.BackColor = System.Drawing.Color.Black
        Me.M12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.M12.clickColor = System.Drawing.Color.Red
        Me.M12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.M12.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.M12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.M12.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.M12.isCheck = False
        Me.M12.Location = New System.Drawing.Point(387, 220)
        Me.M12.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.M12.Name = "M12"
        Me.M12.ObjMe = Nothing
        Me.M12.oldColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.M12.Parent_GmList = Me.PCMX
        Me.M12.RowIndex = 0
        Me.M12.rowInTableIndex = 0
        Me.M12.showBottomLine = True
        Me.M12.Size = New System.Drawing.Size(186, 64)
        Me.M12.TabIndex = 10
        '
        'M13
        '
        Me.M13.BackColor = System.Drawing.Color.Black
        Me.M13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.M13.clickColor = System.Drawing.Color.Red
        Me.M13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.M13.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.M13.ForeColor = System.Drawing.Color.White
        Me.M13.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.M13.isCheck = False
        Me.M13.Location = New System.Drawing.Point(3, 292)
        Me.M13.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.M13.Name = "M13"
        Me.M13.ObjMe = Nothing
        Me.M13.oldColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.M13.Parent_GmList = Me.PCMX
        Me.M13.RowIndex = 0
        Me.M13.rowInTableIndex = 0
        Me.M13.showBottomLine = True
        Me.M13.Size = New System.Drawing.Size(186, 64)
        Me.M13.TabIndex = 11
        '
        'M14
        '
        Me.M14.BackColor = System.Drawing.Color.Black
        Me.M14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.M14.clickColor = System.Drawing.Color.Red
        Me.M14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.M14.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.M14.ForeColor = System.Drawing.Color.White
        Me.M14.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.M14.isCheck = False
        Me.M14.Location = New System.Drawing.Point(195, 292)
        Me.M14.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.M14.Name = "M14"
        Me.M14.ObjMe = Nothing
        Me.M14.oldColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.M14.Parent_GmList = Me.PCMX
        Me.M14.RowIndex = 0
        Me.M14.rowInTableIndex = 0
        Me.M14.showBottomLine = True
        Me.M14.Size = New System.Drawing.Size(186, 64)
        Me.M14.TabIndex = 13
        '
        'M15
        '
        Me.M15.BackColor = System.Drawing.Color.Black
        Me.M15.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.M15.clickColor = System.Drawing.Color.Red
        Me.M15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.M15.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.M15.ForeColor = System.Drawing.Color.White
        Me.M15.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.M15.isCheck = False
        Me.M15.Location = New System.Drawing.Point(387, 292)
        Me.M15.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.M15.Name = "M15"
        Me.M15.ObjMe = Nothing
        Me.M15.oldColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.M15.Parent_GmList = Me.PCMX
        Me.M15.RowIndex = 0
        Me.M15.rowInTableIndex = 0
        Me.M15.showBottomLine = True
        Me.M15.Size = New System.Drawing.Size(186, 64)
        Me.M15.TabIndex = 14
        '
        'M16
        '
        Me.M16.BackColor = System.Drawing.Color.Black
        Me.M16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.M16.clickColor = System.Drawing.Color.Red
        Me.M16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.M16.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.M16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.M16.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.M16.isCheck = False
        Me.M16.Location = New System.Drawing.Point(3, 364)
        Me.M16.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.M16.Name = "M16"
        Me.M16.ObjMe = Nothing
        Me.M16.oldColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.M16.Parent_GmList = Me.PCMX
        Me.M16.RowIndex = 0
        Me.M16.rowInTableIndex = 0
        Me.M16.showBottomLine = True
        Me.M16.Size = New System.Drawing.Size(186, 64)
        Me.M16.TabIndex = 15
        '
        'M17
        '
        Me.M17.BackColor = System.Drawing.Color.Black
        Me.M17.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.M17.clickColor = System.Drawing.Color.Red
        Me.M17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.M17.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.M17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.M17.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.M17.isCheck = False
        Me.M17.Location = New System.Drawing.Point(195, 364)
        Me.M17.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.M17.Name = "M17"
        Me.M17.ObjMe = Nothing
        Me.M17.oldColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.M17.Parent_GmList = Me.PCMX
        Me.M17.RowIndex = 0
        Me.M17.rowInTableIndex = 0
        Me.M17.showBottomLine = True
        Me.M17.Size = New System.Drawing.Size(186, 64)
        Me.M17.TabIndex = 16
        '
        'M18
        '
        Me.M18.BackColor = System.Drawing.Color.Black
        Me.M18.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.M18.clickColor = System.Drawing.Color.Red
        Me.M18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.M18.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.M18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.M18.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.M18.isCheck = False
        Me.M18.Location = New System.Drawing.Point(387, 364)
        Me.M18.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.M18.Name = "M18"
        Me.M18.ObjMe = Nothing
        Me.M18.oldColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.M18.Parent_GmList = Me.PCMX
        Me.M18.RowIndex = 0
        Me.M18.rowInTableIndex = 0
        Me.M18.showBottomLine = True
        Me.M18.Size = New System.Drawing.Size(186, 64)
        Me.M18.TabIndex = 17
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.PCMX)
        Me.Panel6.Controls.Add(Me.PictureBox1)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(198, 424)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(579, 56)
        Me.Panel6.TabIndex = 5
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(579, 5)
        Me.PictureBox1.TabIndex = 41
        Me.PictureBox1.TabStop = False
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Ql)
        Me.Panel5.Controls.Add(Me.Panel4)
        Me.Panel5.Controls.Add(Me.pShu)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(198, 480)
        Me.Panel5.TabIndex = 4
        '
        'Ql
        '
        Me.Ql.Controls.Add(Me.D1)
        Me.Ql.Controls.Add(Me.D2)
        Me.Ql.Controls.Add(Me.D3)
        Me.Ql.Controls.Add(Me.D4)
        Me.Ql.Controls.Add(Me.D5)
        Me.Ql.Controls.Add(Me.D6)
        Me.Ql.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Ql.Location = New System.Drawing.Point(0, 0)
        Me.Ql.Name = "Ql"
        Me.Ql.Size = New System.Drawing.Size(197, 424)
        Me.Ql.TabIndex = 71
        '
        'D1
        '
        Me.D1.BackColor = System.Drawing.Color.Black
        Me.D1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.D1.clickColor = System.Drawing.Color.Red
        Me.D1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.D1.Font = New System.Drawing.Font("微软雅黑", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.D1.ForeColor = System.Drawing.Color.Yellow
        Me.D1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.D1.isCheck = False
        Me.D1.Location = New System.Drawing.Point(3, 4)
        Me.D1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.D1.Name = "D1"
        Me.D1.ObjMe = Nothing
        Me.D1.oldColor = System.Drawing.Color.Purple
        Me.D1.Parent_GmList = Me.PC
        Me.D1.RowIndex = 0
        Me.D1.rowInTableIndex = 0
        Me.D1.showBottomLine = True
        Me.D1.Size = New System.Drawing.Size(194, 64)
        Me.D1.TabIndex = 0
        '
        'PC
        '
        Me.PC.AllCount = 0
        Me.PC.BackColor = System.Drawing.Color.Transparent
        Me.PC.DataSource = Nothing
        Me.PC.DefaultBackGroundColor = System.Drawing.Color.Black
        Me.PC.DefaultForeGroundColor = System.Drawing.Color.White
        Me.PC.Dock = System.Windows.Forms.DockStyle.Fill
        DataFilterClass2.dT = Nothing
        DataFilterClass2.FilterFields = ""
        DataFilterClass2.FilterString = ""
        Me.PC.Filter = DataFilterClass2
        Me.PC.FilterDataSource = Nothing
        Me.PC.FilterString = ""
        Me.PC.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.PC.ForeColor = System.Drawing.Color.White
        Me.PC.HoverSelect = False
        Me.PC.ItemNameBz = "D"
        Me.PC.Location = New System.Drawing.Point(0, 5)
        Me.PC.Margin = New System.Windows.Forms.Padding(5)
        Me.PC.MsFormat = "@NOWPAGE@/@ALLPAGE@"
        Me.PC.Name = "PC"
        Me.PC.OnePageCount = 15
        Me.PC.SelectBackColor = System.Drawing.Color.Purple
        Me.PC.SelectForeColor = System.Drawing.Color.White
        Me.PC.Size = New System.Drawing.Size(197, 51)
        Me.PC.TabIndex = 42
        Me.PC.TouchListControl = Me.Ql
        '
        'D2
        '
        Me.D2.BackColor = System.Drawing.Color.Black
        Me.D2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.D2.clickColor = System.Drawing.Color.Red
        Me.D2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.D2.Font = New System.Drawing.Font("微软雅黑", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.D2.ForeColor = System.Drawing.Color.Yellow
        Me.D2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.D2.isCheck = False
        Me.D2.Location = New System.Drawing.Point(3, 76)
        Me.D2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.D2.Name = "D2"
        Me.D2.ObjMe = Nothing
        Me.D2.oldColor = System.Drawing.Color.Purple
        Me.D2.Parent_GmList = Me.PC
        Me.D2.RowIndex = 0
        Me.D2.rowInTableIndex = 0
        Me.D2.showBottomLine = True
        Me.D2.Size = New System.Drawing.Size(194, 64)
        Me.D2.TabIndex = 1
        '
        'D3
        '
        Me.D3.BackColor = System.Drawing.Color.Black
        Me.D3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.D3.clickColor = System.Drawing.Color.Red
        Me.D3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.D3.Font = New System.Drawing.Font("微软雅黑", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.D3.ForeColor = System.Drawing.Color.Yellow
        Me.D3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.D3.isCheck = False
        Me.D3.Location = New System.Drawing.Point(3, 148)
        Me.D3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.D3.Name = "D3"
        Me.D3.ObjMe = Nothing
        Me.D3.oldColor = System.Drawing.Color.Purple
        Me.D3.Parent_GmList = Me.PC
        Me.D3.RowIndex = 0
        Me.D3.rowInTableIndex = 0
        Me.D3.showBottomLine = True
        Me.D3.Size = New System.Drawing.Size(194, 64)
        Me.D3.TabIndex = 2
        '
        'D4
        '
        Me.D4.BackColor = System.Drawing.Color.Black
        Me.D4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.D4.clickColor = System.Drawing.Color.Red
        Me.D4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.D4.Font = New System.Drawing.Font("微软雅黑", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.D4.ForeColor = System.Drawing.Color.Yellow
        Me.D4.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.D4.isCheck = False
        Me.D4.Location = New System.Drawing.Point(3, 220)
        Me.D4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.D4.Name = "D4"
        Me.D4.ObjMe = Nothing
        Me.D4.oldColor = System.Drawing.Color.Purple
        Me.D4.Parent_GmList = Me.PC
        Me.D4.RowIndex = 0
        Me.D4.rowInTableIndex = 0
        Me.D4.showBottomLine = True
        Me.D4.Size = New System.Drawing.Size(194, 64)
        Me.D4.TabIndex = 3
        '
        'D5
        '
        Me.D5.BackColor = System.Drawing.Color.Black
        Me.D5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.D5.clickColor = System.Drawing.Color.Red
        Me.D5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.D5.Font = New System.Drawing.Font("微软雅黑", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.D5.ForeColor = System.Drawing.Color.Yellow
        Me.D5.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.D5.isCheck = False
        Me.D5.Location = New System.Drawing.Point(3, 292)
        Me.D5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.D5.Name = "D5"
        Me.D5.ObjMe = Nothing
        Me.D5.oldColor = System.Drawing.Color.Purple
        Me.D5.Parent_GmList = Me.PC
        Me.D5.RowIndex = 0
        Me.D5.rowInTableIndex = 0
        Me.D5.showBottomLine = True
        Me.D5.Size = New System.Drawing.Size(194, 64)
        Me.D5.TabIndex = 4
        '
        'D6
        '
        Me.D6.BackColor = System.Drawing.Color.Black
        Me.D6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.D6.clickColor = System.Drawing.Color.Red
        Me.D6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.D6.Font = New System.Drawing.Font("微软雅黑", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.D6.ForeColor = System.Drawing.Color.Yellow
        Me.D6.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.D6.isCheck = False
        Me.D6.Location = New System.Drawing.Point(3, 364)
        Me.D6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.D6.Name = "D6"
        Me.D6.ObjMe = Nothing
        Me.D6.oldColor = System.Drawing.Color.Purple
        Me.D6.Parent_GmList = Me.PC
        Me.D6.RowIndex = 0
        Me.D6.rowInTableIndex = 0
        Me.D6.showBottomLine = True
        Me.D6.Size = New System.Drawing.Size(194, 64)
        Me.D6.TabIndex = 5
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.PC)
        Me.Panel4.Controls.Add(Me.PictureBox3)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 424)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(197, 56)
        Me.Panel4.TabIndex = 3
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.BackgroundImage = CType(resources.GetObject("PictureBox3.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(197, 5)
        Me.PictureBox3.TabIndex = 41
        Me.PictureBox3.TabStop = False
        '
        'pShu
        '
        Me.pShu.Dock = System.Windows.Forms.DockStyle.Right
        Me.pShu.Image = CType(resources.GetObject("pShu.Image"), System.Drawing.Image)
        Me.pShu.Location = New System.Drawing.Point(197, 0)
        Me.pShu.Name = "pShu"
        Me.pShu.Size = New System.Drawing.Size(1, 480)
        Me.pShu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pShu.TabIndex = 70
        Me.pShu.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.butt_Sale)
        Me.Panel3.Controls.Add(Me.butt_Quit)
        Me.Panel3.Controls.Add(Me.PictureBox2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 480)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(777, 64)
        Me.Panel3.TabIndex = 2
        '
        'butt_Sale
        '
        Me.butt_Sale.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butt_Sale.BackColor = System.Drawing.Color.Green
        Me.butt_Sale.clickColor = System.Drawing.Color.Red
        Me.butt_Sale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Sale.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Sale.ForeColor = System.Drawing.Color.White
        Me.butt_Sale.Image = CType(resources.GetObject("butt_Sale.Image"), System.Drawing.Image)
        Me.butt_Sale.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_Sale.Location = New System.Drawing.Point(416, 15)
        Me.butt_Sale.Name = "butt_Sale"
        Me.butt_Sale.ObjMe = Nothing
        Me.butt_Sale.oldColor = System.Drawing.Color.Green
        Me.butt_Sale.Size = New System.Drawing.Size(167, 45)
        Me.butt_Sale.TabIndex = 43
        Me.butt_Sale.Text = "确认"
        Me.butt_Sale.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butt_Sale.touchSendText = False
        '
        'butt_Quit
        '
        Me.butt_Quit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butt_Quit.BackColor = System.Drawing.Color.Green
        Me.butt_Quit.clickColor = System.Drawing.Color.Red
        Me.butt_Quit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Quit.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Quit.ForeColor = System.Drawing.Color.White
        Me.butt_Quit.Image = CType(resources.GetObject("butt_Quit.Image"), System.Drawing.Image)
        Me.butt_Quit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_Quit.Location = New System.Drawing.Point(602, 15)
        Me.butt_Quit.Name = "butt_Quit"
        Me.butt_Quit.ObjMe = Nothing
        Me.butt_Quit.oldColor = System.Drawing.Color.Green
        Me.butt_Quit.Size = New System.Drawing.Size(167, 45)
        Me.butt_Quit.TabIndex = 42
        Me.butt_Quit.Text = "退出"
        Me.butt_Quit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butt_Quit.touchSendText = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BackgroundImage = CType(resources.GetObject("PictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(777, 10)
        Me.PictureBox2.TabIndex = 41
        Me.PictureBox2.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(56, 32)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(187, 397)
        Me.Panel2.TabIndex = 0
        '
        'frm_Select_KW
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Lime
        Me.ClientSize = New System.Drawing.Size(783, 550)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frm_Select_KW"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmQuickSale"
        Me.Panel1.ResumeLayout(False)
        Me.QL_MX.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Ql.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pShu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents butt_Quit As TouchPro.MicroLabel
    Friend WithEvents butt_Sale As TouchPro.MicroLabel
    Friend WithEvents PC As GroupPageBrower.PageController
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents pShu As System.Windows.Forms.PictureBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents PCMX As GroupPageBrower.PageController
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Ql As Seascape.QuickList
    Friend WithEvents D1 As Seascape.Kw_SelectItem
    Friend WithEvents D2 As Seascape.Kw_SelectItem
    Friend WithEvents D3 As Seascape.Kw_SelectItem
    Friend WithEvents D4 As Seascape.Kw_SelectItem
    Friend WithEvents D5 As Seascape.Kw_SelectItem
    Friend WithEvents D6 As Seascape.Kw_SelectItem
    Friend WithEvents QL_MX As Seascape.QuickList
    Friend WithEvents M1 As Seascape.Kw_SelectItem
    Friend WithEvents M2 As Seascape.Kw_SelectItem
    Friend WithEvents M4 As Seascape.Kw_SelectItem
    Friend WithEvents M5 As Seascape.Kw_SelectItem
    Friend WithEvents M6 As Seascape.Kw_SelectItem
    Friend WithEvents M7 As Seascape.Kw_SelectItem
    Friend WithEvents M8 As Seascape.Kw_SelectItem
    Friend WithEvents M9 As Seascape.Kw_SelectItem
    Friend WithEvents M10 As Seascape.Kw_SelectItem
    Friend WithEvents M11 As Seascape.Kw_SelectItem
    Friend WithEvents M12 As Seascape.Kw_SelectItem
    Friend WithEvents M13 As Seascape.Kw_SelectItem
    Friend WithEvents M3 As Seascape.Kw_SelectItem
    Friend WithEvents M14 As Seascape.Kw_SelectItem
    Friend WithEvents M15 As Seascape.Kw_SelectItem
    Friend WithEvents M16 As Seascape.Kw_SelectItem
    Friend WithEvents M17 As Seascape.Kw_SelectItem
    Friend WithEvents M18 As Seascape.Kw_SelectItem
End Class
