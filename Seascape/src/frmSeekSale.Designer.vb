<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSeekSale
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
        Dim DataFilterClass1 As GroupPageBrower.DataFilterClass = New GroupPageBrower.DataFilterClass
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSeekSale))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.QL = New Seascape.SeekList
        Me.D1 = New Seascape.SeekSaleItem
        Me.PC = New GroupPageBrower.PageController
        Me.D2 = New Seascape.SeekSaleItem
        Me.D3 = New Seascape.SeekSaleItem
        Me.D4 = New Seascape.SeekSaleItem
        Me.D5 = New Seascape.SeekSaleItem
        Me.D6 = New Seascape.SeekSaleItem
        Me.D7 = New Seascape.SeekSaleItem
        Me.D8 = New Seascape.SeekSaleItem
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lab_Total = New System.Windows.Forms.Label
        Me.butt_Sale = New TouchPro.MicroLabel(Me.components)
        Me.butt_Quit = New TouchPro.MicroLabel(Me.components)
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.CB = New TouchPro.ControlKeyBoard
        Me.text_Sr = New System.Windows.Forms.TextBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.d_Ny = New System.Windows.Forms.Label
        Me.butt_Seek = New TouchPro.MicroLabel(Me.components)
        Me.MicroLabel1 = New TouchPro.MicroLabel(Me.components)
        Me.MicroLabel2 = New TouchPro.MicroLabel(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.labDel = New TouchPro.MicroLabel(Me.components)
        Me.labAdd = New TouchPro.MicroLabel(Me.components)
        Me.Label2 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lab_Text = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.QL.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Controls.Add(Me.QL)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(957, 674)
        Me.Panel1.TabIndex = 0
        '
        'QL
        '
        Me.QL.Controls.Add(Me.D1)
        Me.QL.Controls.Add(Me.D2)
        Me.QL.Controls.Add(Me.D3)
        Me.QL.Controls.Add(Me.D4)
        Me.QL.Controls.Add(Me.D5)
        Me.QL.Controls.Add(Me.D6)
        Me.QL.Controls.Add(Me.D7)
        Me.QL.Controls.Add(Me.D8)
        Me.QL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.QL.Location = New System.Drawing.Point(0, 247)
        Me.QL.Name = "QL"
        Me.QL.Size = New System.Drawing.Size(957, 314)
        Me.QL.TabIndex = 4
        '
        'D1
        '
        Me.D1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.D1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.D1.clickColor = System.Drawing.Color.Red
        Me.D1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.D1.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.D1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.D1.isCheck = False
        Me.D1.Location = New System.Drawing.Point(3, 4)
        Me.D1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.D1.Name = "D1"
        Me.D1.ObjMe = Nothing
        Me.D1.oldColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.D1.Parent_GmList = Me.PC
        Me.D1.RowIndex = 0
        Me.D1.rowInTableIndex = 0
        Me.D1.Size = New System.Drawing.Size(233, 149)
        Me.D1.TabIndex = 0
        '
        'PC
        '
        Me.PC.AllCount = 0
        Me.PC.BackColor = System.Drawing.Color.Transparent
        Me.PC.DataSource = Nothing
        Me.PC.DefaultBackGroundColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PC.DefaultForeGroundColor = System.Drawing.Color.White
        Me.PC.Dock = System.Windows.Forms.DockStyle.Fill
        DataFilterClass1.dT = Nothing
        DataFilterClass1.FilterFields = ""
        DataFilterClass1.FilterString = ""
        Me.PC.Filter = DataFilterClass1
        Me.PC.FilterDataSource = Nothing
        Me.PC.FilterString = ""
        Me.PC.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.PC.ForeColor = System.Drawing.Color.White
        Me.PC.Location = New System.Drawing.Point(0, 5)
        Me.PC.Margin = New System.Windows.Forms.Padding(6)
        Me.PC.MsFormat = "(第@NOWROW@个 / 共@ALLROW@个)  [第@NOWPAGE@页 / 共@ALLPAGE@页]"
        Me.PC.Name = "PC"
        Me.PC.OnePageCount = 8
        Me.PC.SelectBackColor = System.Drawing.Color.Green
        Me.PC.SelectForeColor = System.Drawing.Color.White
        Me.PC.Size = New System.Drawing.Size(957, 37)
        Me.PC.TabIndex = 42
        Me.PC.TouchListControl = Me.QL
        '
        'D2
        '
        Me.D2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.D2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.D2.clickColor = System.Drawing.Color.Red
        Me.D2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.D2.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.D2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.D2.isCheck = False
        Me.D2.Location = New System.Drawing.Point(242, 4)
        Me.D2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.D2.Name = "D2"
        Me.D2.ObjMe = Nothing
        Me.D2.oldColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.D2.Parent_GmList = Me.PC
        Me.D2.RowIndex = 0
        Me.D2.rowInTableIndex = 0
        Me.D2.Size = New System.Drawing.Size(233, 149)
        Me.D2.TabIndex = 1
        '
        'D3
        '
        Me.D3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.D3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.D3.clickColor = System.Drawing.Color.Red
        Me.D3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.D3.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.D3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.D3.isCheck = False
        Me.D3.Location = New System.Drawing.Point(481, 4)
        Me.D3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.D3.Name = "D3"
        Me.D3.ObjMe = Nothing
        Me.D3.oldColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.D3.Parent_GmList = Me.PC
        Me.D3.RowIndex = 0
        Me.D3.rowInTableIndex = 0
        Me.D3.Size = New System.Drawing.Size(233, 149)
        Me.D3.TabIndex = 2
        '
        'D4
        '
        Me.D4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.D4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.D4.clickColor = System.Drawing.Color.Red
        Me.D4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.D4.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.D4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D4.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.D4.isCheck = False
        Me.D4.Location = New System.Drawing.Point(720, 4)
        Me.D4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.D4.Name = "D4"
        Me.D4.ObjMe = Nothing
        Me.D4.oldColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.D4.Parent_GmList = Me.PC
        Me.D4.RowIndex = 0
        Me.D4.rowInTableIndex = 0
        Me.D4.Size = New System.Drawing.Size(233, 149)
        Me.D4.TabIndex = 3
        '
        'D5
        '
        Me.D5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.D5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.D5.clickColor = System.Drawing.Color.Red
        Me.D5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.D5.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.D5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D5.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.D5.isCheck = False
        Me.D5.Location = New System.Drawing.Point(3, 161)
        Me.D5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.D5.Name = "D5"
        Me.D5.ObjMe = Nothing
        Me.D5.oldColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.D5.Parent_GmList = Me.PC
        Me.D5.RowIndex = 0
        Me.D5.rowInTableIndex = 0
        Me.D5.Size = New System.Drawing.Size(233, 149)
        Me.D5.TabIndex = 4
        '
        'D6
        '
        Me.D6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.D6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.D6.clickColor = System.Drawing.Color.Red
        Me.D6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.D6.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.D6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D6.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.D6.isCheck = False
        Me.D6.Location = New System.Drawing.Point(242, 161)
        Me.D6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.D6.Name = "D6"
        Me.D6.ObjMe = Nothing
        Me.D6.oldColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.D6.Parent_GmList = Me.PC
        Me.D6.RowIndex = 0
        Me.D6.rowInTableIndex = 0
        Me.D6.Size = New System.Drawing.Size(233, 149)
        Me.D6.TabIndex = 5
        '
        'D7
        '
        Me.D7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.D7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.D7.clickColor = System.Drawing.Color.Red
        Me.D7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.D7.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.D7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D7.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.D7.isCheck = False
        Me.D7.Location = New System.Drawing.Point(481, 161)
        Me.D7.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.D7.Name = "D7"
        Me.D7.ObjMe = Nothing
        Me.D7.oldColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.D7.Parent_GmList = Me.PC
        Me.D7.RowIndex = 0
        Me.D7.rowInTableIndex = 0
        Me.D7.Size = New System.Drawing.Size(233, 149)
        Me.D7.TabIndex = 6
        '
        'D8
        '
        Me.D8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.D8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.D8.clickColor = System.Drawing.Color.Red
        Me.D8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.D8.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.D8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.D8.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.D8.isCheck = False
        Me.D8.Location = New System.Drawing.Point(720, 161)
        Me.D8.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.D8.Name = "D8"
        Me.D8.ObjMe = Nothing
        Me.D8.oldColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.D8.Parent_GmList = Me.PC
        Me.D8.RowIndex = 0
        Me.D8.rowInTableIndex = 0
        Me.D8.Size = New System.Drawing.Size(233, 149)
        Me.D8.TabIndex = 7
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.PC)
        Me.Panel4.Controls.Add(Me.PictureBox3)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 561)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(957, 42)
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
        Me.PictureBox3.Size = New System.Drawing.Size(957, 5)
        Me.PictureBox3.TabIndex = 41
        Me.PictureBox3.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lab_Total)
        Me.Panel3.Controls.Add(Me.butt_Sale)
        Me.Panel3.Controls.Add(Me.butt_Quit)
        Me.Panel3.Controls.Add(Me.PictureBox2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 603)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(957, 71)
        Me.Panel3.TabIndex = 2
        '
        'lab_Total
        '
        Me.lab_Total.AutoSize = True
        Me.lab_Total.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_Total.ForeColor = System.Drawing.Color.White
        Me.lab_Total.Location = New System.Drawing.Point(3, 24)
        Me.lab_Total.Name = "lab_Total"
        Me.lab_Total.Size = New System.Drawing.Size(98, 27)
        Me.lab_Total.TabIndex = 44
        Me.lab_Total.Text = "销售总计:"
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
        Me.butt_Sale.Location = New System.Drawing.Point(582, 6)
        Me.butt_Sale.Name = "butt_Sale"
        Me.butt_Sale.ObjMe = Nothing
        Me.butt_Sale.oldColor = System.Drawing.Color.Green
        Me.butt_Sale.Size = New System.Drawing.Size(167, 63)
        Me.butt_Sale.TabIndex = 43
        Me.butt_Sale.Text = "打印"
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
        Me.butt_Quit.Location = New System.Drawing.Point(785, 6)
        Me.butt_Quit.Name = "butt_Quit"
        Me.butt_Quit.ObjMe = Nothing
        Me.butt_Quit.oldColor = System.Drawing.Color.Green
        Me.butt_Quit.Size = New System.Drawing.Size(167, 63)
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
        Me.PictureBox2.Size = New System.Drawing.Size(957, 5)
        Me.PictureBox2.TabIndex = 41
        Me.PictureBox2.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.CB)
        Me.Panel2.Controls.Add(Me.text_Sr)
        Me.Panel2.Controls.Add(Me.Panel5)
        Me.Panel2.Controls.Add(Me.labDel)
        Me.Panel2.Controls.Add(Me.labAdd)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Controls.Add(Me.lab_Text)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(957, 247)
        Me.Panel2.TabIndex = 1
        '
        'CB
        '
        Me.CB.BackColor = System.Drawing.Color.Black
        Me.CB.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CB.Location = New System.Drawing.Point(40, 77)
        Me.CB.Name = "CB"
        Me.CB.ObjMe = Me.text_Sr
        Me.CB.Padding = New System.Windows.Forms.Padding(1)
        Me.CB.Size = New System.Drawing.Size(869, 163)
        Me.CB.TabIndex = 43
        '
        'text_Sr
        '
        Me.text_Sr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.text_Sr.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.text_Sr.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.text_Sr.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.text_Sr.ForeColor = System.Drawing.Color.Red
        Me.text_Sr.Location = New System.Drawing.Point(687, 19)
        Me.text_Sr.Name = "text_Sr"
        Me.text_Sr.Size = New System.Drawing.Size(222, 27)
        Me.text_Sr.TabIndex = 41
        Me.text_Sr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.d_Ny)
        Me.Panel5.Controls.Add(Me.butt_Seek)
        Me.Panel5.Controls.Add(Me.MicroLabel1)
        Me.Panel5.Controls.Add(Me.MicroLabel2)
        Me.Panel5.Controls.Add(Me.Label1)
        Me.Panel5.Controls.Add(Me.PictureBox4)
        Me.Panel5.Controls.Add(Me.Label3)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(957, 247)
        Me.Panel5.TabIndex = 62
        '
        'd_Ny
        '
        Me.d_Ny.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.d_Ny.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.d_Ny.ForeColor = System.Drawing.Color.Red
        Me.d_Ny.Location = New System.Drawing.Point(72, 15)
        Me.d_Ny.Name = "d_Ny"
        Me.d_Ny.Size = New System.Drawing.Size(199, 37)
        Me.d_Ny.TabIndex = 63
        Me.d_Ny.Text = "2011-08-01"
        Me.d_Ny.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butt_Seek
        '
        Me.butt_Seek.BackColor = System.Drawing.Color.Green
        Me.butt_Seek.clickColor = System.Drawing.Color.Blue
        Me.butt_Seek.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Seek.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butt_Seek.Font = New System.Drawing.Font("宋体", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Seek.ForeColor = System.Drawing.Color.White
        Me.butt_Seek.Location = New System.Drawing.Point(453, 6)
        Me.butt_Seek.Name = "butt_Seek"
        Me.butt_Seek.ObjMe = Nothing
        Me.butt_Seek.oldColor = System.Drawing.Color.Green
        Me.butt_Seek.Size = New System.Drawing.Size(114, 55)
        Me.butt_Seek.TabIndex = 62
        Me.butt_Seek.Text = "查询"
        Me.butt_Seek.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butt_Seek.touchSendText = False
        '
        'MicroLabel1
        '
        Me.MicroLabel1.BackColor = System.Drawing.Color.Green
        Me.MicroLabel1.clickColor = System.Drawing.Color.Blue
        Me.MicroLabel1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MicroLabel1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MicroLabel1.Font = New System.Drawing.Font("宋体", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.MicroLabel1.ForeColor = System.Drawing.Color.White
        Me.MicroLabel1.Location = New System.Drawing.Point(344, 6)
        Me.MicroLabel1.Name = "MicroLabel1"
        Me.MicroLabel1.ObjMe = Nothing
        Me.MicroLabel1.oldColor = System.Drawing.Color.Green
        Me.MicroLabel1.Size = New System.Drawing.Size(64, 55)
        Me.MicroLabel1.TabIndex = 61
        Me.MicroLabel1.Text = "-"
        Me.MicroLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MicroLabel1.touchSendText = False
        '
        'MicroLabel2
        '
        Me.MicroLabel2.BackColor = System.Drawing.Color.Green
        Me.MicroLabel2.clickColor = System.Drawing.Color.Red
        Me.MicroLabel2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MicroLabel2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MicroLabel2.Font = New System.Drawing.Font("宋体", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.MicroLabel2.ForeColor = System.Drawing.Color.White
        Me.MicroLabel2.Location = New System.Drawing.Point(277, 6)
        Me.MicroLabel2.Name = "MicroLabel2"
        Me.MicroLabel2.ObjMe = Nothing
        Me.MicroLabel2.oldColor = System.Drawing.Color.Green
        Me.MicroLabel2.Size = New System.Drawing.Size(64, 55)
        Me.MicroLabel2.TabIndex = 60
        Me.MicroLabel2.Text = "+"
        Me.MicroLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MicroLabel2.touchSendText = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(19, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 27)
        Me.Label1.TabIndex = 44
        Me.Label1.Text = "日期:"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.BackgroundImage = CType(resources.GetObject("PictureBox4.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox4.Location = New System.Drawing.Point(0, 242)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(957, 5)
        Me.PictureBox4.TabIndex = 40
        Me.PictureBox4.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(573, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(98, 27)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "模糊查询:"
        '
        'labDel
        '
        Me.labDel.BackColor = System.Drawing.Color.Green
        Me.labDel.clickColor = System.Drawing.Color.Blue
        Me.labDel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labDel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.labDel.Font = New System.Drawing.Font("宋体", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labDel.ForeColor = System.Drawing.Color.White
        Me.labDel.Location = New System.Drawing.Point(344, 6)
        Me.labDel.Name = "labDel"
        Me.labDel.ObjMe = Nothing
        Me.labDel.oldColor = System.Drawing.Color.Green
        Me.labDel.Size = New System.Drawing.Size(64, 55)
        Me.labDel.TabIndex = 61
        Me.labDel.Text = "-"
        Me.labDel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labDel.touchSendText = False
        '
        'labAdd
        '
        Me.labAdd.BackColor = System.Drawing.Color.Green
        Me.labAdd.clickColor = System.Drawing.Color.Red
        Me.labAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.labAdd.Font = New System.Drawing.Font("宋体", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labAdd.ForeColor = System.Drawing.Color.White
        Me.labAdd.Location = New System.Drawing.Point(277, 6)
        Me.labAdd.Name = "labAdd"
        Me.labAdd.ObjMe = Nothing
        Me.labAdd.oldColor = System.Drawing.Color.Green
        Me.labAdd.Size = New System.Drawing.Size(64, 55)
        Me.labAdd.TabIndex = 60
        Me.labAdd.Text = "+"
        Me.labAdd.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labAdd.touchSendText = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(19, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 27)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "日期:"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox1.Location = New System.Drawing.Point(0, 242)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(957, 5)
        Me.PictureBox1.TabIndex = 40
        Me.PictureBox1.TabStop = False
        '
        'lab_Text
        '
        Me.lab_Text.AutoSize = True
        Me.lab_Text.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_Text.ForeColor = System.Drawing.Color.White
        Me.lab_Text.Location = New System.Drawing.Point(573, 20)
        Me.lab_Text.Name = "lab_Text"
        Me.lab_Text.Size = New System.Drawing.Size(98, 27)
        Me.lab_Text.TabIndex = 0
        Me.lab_Text.Text = "模糊查询:"
        '
        'frmSeekSale
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(963, 680)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frmSeekSale"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmQuickSale"
        Me.Panel1.ResumeLayout(False)
        Me.QL.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lab_Text As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents text_Sr As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents butt_Quit As TouchPro.MicroLabel
    Friend WithEvents PC As GroupPageBrower.PageController
    Friend WithEvents CB As TouchPro.ControlKeyBoard
    Friend WithEvents QL As Seascape.SeekList
    Friend WithEvents D1 As Seascape.SeekSaleItem
    Friend WithEvents D2 As Seascape.SeekSaleItem
    Friend WithEvents D3 As Seascape.SeekSaleItem
    Friend WithEvents D4 As Seascape.SeekSaleItem
    Friend WithEvents D5 As Seascape.SeekSaleItem
    Friend WithEvents D6 As Seascape.SeekSaleItem
    Friend WithEvents D7 As Seascape.SeekSaleItem
    Friend WithEvents D8 As Seascape.SeekSaleItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents labDel As TouchPro.MicroLabel
    Friend WithEvents labAdd As TouchPro.MicroLabel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents butt_Seek As TouchPro.MicroLabel
    Friend WithEvents MicroLabel1 As TouchPro.MicroLabel
    Friend WithEvents MicroLabel2 As TouchPro.MicroLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents butt_Sale As TouchPro.MicroLabel
    Friend WithEvents lab_Total As System.Windows.Forms.Label
    Friend WithEvents d_Ny As System.Windows.Forms.Label
End Class
