<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuickSale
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQuickSale))
    Dim DataFilterClass1 As GroupPageBrower.DataFilterClass = New GroupPageBrower.DataFilterClass
    Me.Panel1 = New System.Windows.Forms.Panel
    Me.Panel4 = New System.Windows.Forms.Panel
    Me.PictureBox3 = New System.Windows.Forms.PictureBox
    Me.Panel2 = New System.Windows.Forms.Panel
    Me.butt_Clear = New TouchPro.MicroLabel(Me.components)
    Me.butt_Add_2 = New TouchPro.MicroLabel(Me.components)
    Me.butt_del_2 = New TouchPro.MicroLabel(Me.components)
    Me.text_Lsj = New System.Windows.Forms.TextBox
    Me.Label3 = New System.Windows.Forms.Label
    Me.Label2 = New System.Windows.Forms.Label
    Me.CB = New TouchPro.ControlKeyBoard
    Me.text_Sr = New System.Windows.Forms.TextBox
    Me.Label1 = New System.Windows.Forms.Label
    Me.PictureBox1 = New System.Windows.Forms.PictureBox
    Me.lab_Text = New System.Windows.Forms.Label
    Me.Panel3 = New System.Windows.Forms.Panel
    Me.che_Lx = New System.Windows.Forms.CheckBox
    Me.butt_Sale = New TouchPro.MicroLabel(Me.components)
    Me.butt_Quit = New TouchPro.MicroLabel(Me.components)
    Me.PictureBox2 = New System.Windows.Forms.PictureBox
    Me.QL = New Seascape.QuickList
    Me.D1 = New Seascape.quickSaleItem
    Me.PC = New GroupPageBrower.PageController
    Me.D2 = New Seascape.quickSaleItem
    Me.D3 = New Seascape.quickSaleItem
    Me.D4 = New Seascape.quickSaleItem
    Me.D5 = New Seascape.quickSaleItem
    Me.D6 = New Seascape.quickSaleItem
    Me.D7 = New Seascape.quickSaleItem
    Me.D8 = New Seascape.quickSaleItem
    Me.D9 = New Seascape.quickSaleItem
    Me.D10 = New Seascape.quickSaleItem
    Me.D11 = New Seascape.quickSaleItem
    Me.D12 = New Seascape.quickSaleItem
    Me.D13 = New Seascape.quickSaleItem
    Me.D14 = New Seascape.quickSaleItem
    Me.D15 = New Seascape.quickSaleItem
    Me.Panel1.SuspendLayout()
    Me.Panel4.SuspendLayout()
    CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel2.SuspendLayout()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel3.SuspendLayout()
    CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.QL.SuspendLayout()
    Me.SuspendLayout()
    '
    'Panel1
    '
    Me.Panel1.BackColor = System.Drawing.Color.Black
    Me.Panel1.Controls.Add(Me.QL)
    Me.Panel1.Controls.Add(Me.Panel4)
    Me.Panel1.Controls.Add(Me.Panel2)
    Me.Panel1.Controls.Add(Me.Panel3)
    Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel1.Location = New System.Drawing.Point(3, 3)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(883, 622)
    Me.Panel1.TabIndex = 0
    '
    'Panel4
    '
    Me.Panel4.Controls.Add(Me.PC)
    Me.Panel4.Controls.Add(Me.PictureBox3)
    Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.Panel4.Location = New System.Drawing.Point(0, 329)
    Me.Panel4.Name = "Panel4"
    Me.Panel4.Size = New System.Drawing.Size(883, 32)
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
    Me.PictureBox3.Size = New System.Drawing.Size(883, 5)
    Me.PictureBox3.TabIndex = 41
    Me.PictureBox3.TabStop = False
    '
    'Panel2
    '
    Me.Panel2.Controls.Add(Me.butt_Clear)
    Me.Panel2.Controls.Add(Me.butt_Add_2)
    Me.Panel2.Controls.Add(Me.butt_del_2)
    Me.Panel2.Controls.Add(Me.text_Lsj)
    Me.Panel2.Controls.Add(Me.Label3)
    Me.Panel2.Controls.Add(Me.Label2)
    Me.Panel2.Controls.Add(Me.CB)
    Me.Panel2.Controls.Add(Me.Label1)
    Me.Panel2.Controls.Add(Me.text_Sr)
    Me.Panel2.Controls.Add(Me.PictureBox1)
    Me.Panel2.Controls.Add(Me.lab_Text)
    Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.Panel2.Location = New System.Drawing.Point(0, 361)
    Me.Panel2.Name = "Panel2"
    Me.Panel2.Size = New System.Drawing.Size(883, 212)
    Me.Panel2.TabIndex = 1
    '
    'butt_Clear
    '
    Me.butt_Clear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.butt_Clear.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.butt_Clear.clickColor = System.Drawing.Color.Green
    Me.butt_Clear.Cursor = System.Windows.Forms.Cursors.Hand
    Me.butt_Clear.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.butt_Clear.ForeColor = System.Drawing.Color.White
    Me.butt_Clear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.butt_Clear.Location = New System.Drawing.Point(632, 9)
    Me.butt_Clear.Name = "butt_Clear"
    Me.butt_Clear.ObjMe = Nothing
    Me.butt_Clear.oldColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.butt_Clear.Size = New System.Drawing.Size(74, 33)
    Me.butt_Clear.TabIndex = 49
    Me.butt_Clear.Text = "重输"
    Me.butt_Clear.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.butt_Clear.touchSendText = False
    '
    'butt_Add_2
    '
    Me.butt_Add_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.butt_Add_2.BackColor = System.Drawing.Color.Green
    Me.butt_Add_2.clickColor = System.Drawing.Color.Red
    Me.butt_Add_2.Cursor = System.Windows.Forms.Cursors.Hand
    Me.butt_Add_2.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.butt_Add_2.ForeColor = System.Drawing.Color.White
    Me.butt_Add_2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.butt_Add_2.Location = New System.Drawing.Point(553, 9)
    Me.butt_Add_2.Name = "butt_Add_2"
    Me.butt_Add_2.ObjMe = Nothing
    Me.butt_Add_2.oldColor = System.Drawing.Color.Green
    Me.butt_Add_2.Size = New System.Drawing.Size(74, 33)
    Me.butt_Add_2.TabIndex = 48
    Me.butt_Add_2.Text = "×2"
    Me.butt_Add_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.butt_Add_2.touchSendText = False
    '
    'butt_del_2
    '
    Me.butt_del_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.butt_del_2.BackColor = System.Drawing.Color.Green
    Me.butt_del_2.clickColor = System.Drawing.Color.Red
    Me.butt_del_2.Cursor = System.Windows.Forms.Cursors.Hand
    Me.butt_del_2.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.butt_del_2.ForeColor = System.Drawing.Color.White
    Me.butt_del_2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.butt_del_2.Location = New System.Drawing.Point(475, 9)
    Me.butt_del_2.Name = "butt_del_2"
    Me.butt_del_2.ObjMe = Nothing
    Me.butt_del_2.oldColor = System.Drawing.Color.Green
    Me.butt_del_2.Size = New System.Drawing.Size(74, 33)
    Me.butt_del_2.TabIndex = 47
    Me.butt_del_2.Text = "÷2"
    Me.butt_del_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.butt_del_2.touchSendText = False
    '
    'text_Lsj
    '
    Me.text_Lsj.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.text_Lsj.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.text_Lsj.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.text_Lsj.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.text_Lsj.ForeColor = System.Drawing.Color.White
    Me.text_Lsj.Location = New System.Drawing.Point(351, 11)
    Me.text_Lsj.Name = "text_Lsj"
    Me.text_Lsj.Size = New System.Drawing.Size(119, 27)
    Me.text_Lsj.TabIndex = 1
    Me.text_Lsj.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.Label3.ForeColor = System.Drawing.Color.White
    Me.Label3.Location = New System.Drawing.Point(252, 11)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(98, 27)
    Me.Label3.TabIndex = 45
    Me.Label3.Text = "售价查询:"
    '
    'Label2
    '
    Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label2.AutoSize = True
    Me.Label2.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.Label2.ForeColor = System.Drawing.Color.Lime
    Me.Label2.Location = New System.Drawing.Point(710, 14)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(175, 22)
    Me.Label2.TabIndex = 44
    Me.Label2.Text = "上下键选择,按加号销售"
    '
    'CB
    '
    Me.CB.BackColor = System.Drawing.Color.Black
    Me.CB.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.CB.Location = New System.Drawing.Point(6, 45)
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
    Me.text_Sr.ForeColor = System.Drawing.Color.White
    Me.text_Sr.Location = New System.Drawing.Point(110, 11)
    Me.text_Sr.Name = "text_Sr"
    Me.text_Sr.Size = New System.Drawing.Size(137, 27)
    Me.text_Sr.TabIndex = 0
    Me.text_Sr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'Label1
    '
    Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label1.AutoSize = True
    Me.Label1.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
    Me.Label1.Location = New System.Drawing.Point(642, 11)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(0, 22)
    Me.Label1.TabIndex = 42
    '
    'PictureBox1
    '
    Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
    Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
    Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
    Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
    Me.PictureBox1.Name = "PictureBox1"
    Me.PictureBox1.Size = New System.Drawing.Size(883, 5)
    Me.PictureBox1.TabIndex = 40
    Me.PictureBox1.TabStop = False
    '
    'lab_Text
    '
    Me.lab_Text.AutoSize = True
    Me.lab_Text.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.lab_Text.ForeColor = System.Drawing.Color.White
    Me.lab_Text.Location = New System.Drawing.Point(6, 10)
    Me.lab_Text.Name = "lab_Text"
    Me.lab_Text.Size = New System.Drawing.Size(98, 27)
    Me.lab_Text.TabIndex = 0
    Me.lab_Text.Text = "模糊查询:"
    '
    'Panel3
    '
    Me.Panel3.Controls.Add(Me.che_Lx)
    Me.Panel3.Controls.Add(Me.butt_Sale)
    Me.Panel3.Controls.Add(Me.butt_Quit)
    Me.Panel3.Controls.Add(Me.PictureBox2)
    Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.Panel3.Location = New System.Drawing.Point(0, 573)
    Me.Panel3.Name = "Panel3"
    Me.Panel3.Size = New System.Drawing.Size(883, 49)
    Me.Panel3.TabIndex = 2
    '
    'che_Lx
    '
    Me.che_Lx.AutoSize = True
    Me.che_Lx.Checked = True
    Me.che_Lx.CheckState = System.Windows.Forms.CheckState.Checked
    Me.che_Lx.Font = New System.Drawing.Font("微软雅黑", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.che_Lx.ForeColor = System.Drawing.Color.Yellow
    Me.che_Lx.Location = New System.Drawing.Point(23, 13)
    Me.che_Lx.Name = "che_Lx"
    Me.che_Lx.Size = New System.Drawing.Size(177, 35)
    Me.che_Lx.TabIndex = 44
    Me.che_Lx.TabStop = False
    Me.che_Lx.Text = "连续选择商品"
    Me.che_Lx.UseVisualStyleBackColor = True
    Me.che_Lx.Visible = False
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
    Me.butt_Sale.Location = New System.Drawing.Point(505, 9)
    Me.butt_Sale.Name = "butt_Sale"
    Me.butt_Sale.ObjMe = Nothing
    Me.butt_Sale.oldColor = System.Drawing.Color.Green
    Me.butt_Sale.Size = New System.Drawing.Size(167, 40)
    Me.butt_Sale.TabIndex = 43
    Me.butt_Sale.Text = "销售"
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
    Me.butt_Quit.Location = New System.Drawing.Point(708, 9)
    Me.butt_Quit.Name = "butt_Quit"
    Me.butt_Quit.ObjMe = Nothing
    Me.butt_Quit.oldColor = System.Drawing.Color.Green
    Me.butt_Quit.Size = New System.Drawing.Size(167, 40)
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
    Me.PictureBox2.Size = New System.Drawing.Size(883, 10)
    Me.PictureBox2.TabIndex = 41
    Me.PictureBox2.TabStop = False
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
    Me.QL.Controls.Add(Me.D9)
    Me.QL.Controls.Add(Me.D10)
    Me.QL.Controls.Add(Me.D11)
    Me.QL.Controls.Add(Me.D12)
    Me.QL.Controls.Add(Me.D13)
    Me.QL.Controls.Add(Me.D14)
    Me.QL.Controls.Add(Me.D15)
    Me.QL.Dock = System.Windows.Forms.DockStyle.Fill
    Me.QL.Location = New System.Drawing.Point(0, 0)
    Me.QL.Name = "QL"
    Me.QL.Size = New System.Drawing.Size(883, 329)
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
    Me.D1.Size = New System.Drawing.Size(170, 96)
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
    DataFilterClass1.FilterFields2 = ""
    DataFilterClass1.FilterString = ""
    DataFilterClass1.FilterString2 = ""
    Me.PC.Filter = DataFilterClass1
    Me.PC.FilterDataSource = Nothing
    Me.PC.FilterString = ""
    Me.PC.FilterString2 = ""
    Me.PC.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.PC.ForeColor = System.Drawing.Color.White
    Me.PC.HoverSelect = False
    Me.PC.ItemNameBz = "D"
    Me.PC.Location = New System.Drawing.Point(0, 5)
    Me.PC.Margin = New System.Windows.Forms.Padding(6)
    Me.PC.MsFormat = "(第@NOWROW@个 / 共@ALLROW@个)  [第@NOWPAGE@页 / 共@ALLPAGE@页]"
    Me.PC.Name = "PC"
    Me.PC.OnePageCount = 15
    Me.PC.SelectBackColor = System.Drawing.Color.Green
    Me.PC.SelectForeColor = System.Drawing.Color.White
    Me.PC.Size = New System.Drawing.Size(883, 27)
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
    Me.D2.Location = New System.Drawing.Point(179, 4)
    Me.D2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.D2.Name = "D2"
    Me.D2.ObjMe = Nothing
    Me.D2.oldColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.D2.Parent_GmList = Me.PC
    Me.D2.RowIndex = 0
    Me.D2.rowInTableIndex = 0
    Me.D2.Size = New System.Drawing.Size(170, 96)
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
    Me.D3.Location = New System.Drawing.Point(355, 4)
    Me.D3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.D3.Name = "D3"
    Me.D3.ObjMe = Nothing
    Me.D3.oldColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.D3.Parent_GmList = Me.PC
    Me.D3.RowIndex = 0
    Me.D3.rowInTableIndex = 0
    Me.D3.Size = New System.Drawing.Size(170, 96)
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
    Me.D4.Location = New System.Drawing.Point(531, 4)
    Me.D4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.D4.Name = "D4"
    Me.D4.ObjMe = Nothing
    Me.D4.oldColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.D4.Parent_GmList = Me.PC
    Me.D4.RowIndex = 0
    Me.D4.rowInTableIndex = 0
    Me.D4.Size = New System.Drawing.Size(170, 96)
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
    Me.D5.Location = New System.Drawing.Point(707, 4)
    Me.D5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.D5.Name = "D5"
    Me.D5.ObjMe = Nothing
    Me.D5.oldColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.D5.Parent_GmList = Me.PC
    Me.D5.RowIndex = 0
    Me.D5.rowInTableIndex = 0
    Me.D5.Size = New System.Drawing.Size(170, 96)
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
    Me.D6.Location = New System.Drawing.Point(3, 108)
    Me.D6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.D6.Name = "D6"
    Me.D6.ObjMe = Nothing
    Me.D6.oldColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.D6.Parent_GmList = Me.PC
    Me.D6.RowIndex = 0
    Me.D6.rowInTableIndex = 0
    Me.D6.Size = New System.Drawing.Size(170, 96)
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
    Me.D7.Location = New System.Drawing.Point(179, 108)
    Me.D7.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.D7.Name = "D7"
    Me.D7.ObjMe = Nothing
    Me.D7.oldColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.D7.Parent_GmList = Me.PC
    Me.D7.RowIndex = 0
    Me.D7.rowInTableIndex = 0
    Me.D7.Size = New System.Drawing.Size(170, 96)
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
    Me.D8.Location = New System.Drawing.Point(355, 108)
    Me.D8.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.D8.Name = "D8"
    Me.D8.ObjMe = Nothing
    Me.D8.oldColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.D8.Parent_GmList = Me.PC
    Me.D8.RowIndex = 0
    Me.D8.rowInTableIndex = 0
    Me.D8.Size = New System.Drawing.Size(170, 96)
    Me.D8.TabIndex = 7
    '
    'D9
    '
    Me.D9.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.D9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
    Me.D9.clickColor = System.Drawing.Color.Red
    Me.D9.Cursor = System.Windows.Forms.Cursors.Hand
    Me.D9.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.D9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    Me.D9.ImeMode = System.Windows.Forms.ImeMode.Off
    Me.D9.isCheck = False
    Me.D9.Location = New System.Drawing.Point(531, 108)
    Me.D9.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.D9.Name = "D9"
    Me.D9.ObjMe = Nothing
    Me.D9.oldColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.D9.Parent_GmList = Me.PC
    Me.D9.RowIndex = 0
    Me.D9.rowInTableIndex = 0
    Me.D9.Size = New System.Drawing.Size(170, 96)
    Me.D9.TabIndex = 8
    '
    'D10
    '
    Me.D10.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.D10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
    Me.D10.clickColor = System.Drawing.Color.Red
    Me.D10.Cursor = System.Windows.Forms.Cursors.Hand
    Me.D10.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.D10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    Me.D10.ImeMode = System.Windows.Forms.ImeMode.Off
    Me.D10.isCheck = False
    Me.D10.Location = New System.Drawing.Point(707, 108)
    Me.D10.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.D10.Name = "D10"
    Me.D10.ObjMe = Nothing
    Me.D10.oldColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.D10.Parent_GmList = Me.PC
    Me.D10.RowIndex = 0
    Me.D10.rowInTableIndex = 0
    Me.D10.Size = New System.Drawing.Size(170, 96)
    Me.D10.TabIndex = 9
    '
    'D11
    '
    Me.D11.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.D11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
    Me.D11.clickColor = System.Drawing.Color.Red
    Me.D11.Cursor = System.Windows.Forms.Cursors.Hand
    Me.D11.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.D11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    Me.D11.ImeMode = System.Windows.Forms.ImeMode.Off
    Me.D11.isCheck = False
    Me.D11.Location = New System.Drawing.Point(3, 212)
    Me.D11.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.D11.Name = "D11"
    Me.D11.ObjMe = Nothing
    Me.D11.oldColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.D11.Parent_GmList = Me.PC
    Me.D11.RowIndex = 0
    Me.D11.rowInTableIndex = 0
    Me.D11.Size = New System.Drawing.Size(170, 96)
    Me.D11.TabIndex = 10
    '
    'D12
    '
    Me.D12.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.D12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
    Me.D12.clickColor = System.Drawing.Color.Red
    Me.D12.Cursor = System.Windows.Forms.Cursors.Hand
    Me.D12.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.D12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    Me.D12.ImeMode = System.Windows.Forms.ImeMode.Off
    Me.D12.isCheck = False
    Me.D12.Location = New System.Drawing.Point(179, 212)
    Me.D12.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.D12.Name = "D12"
    Me.D12.ObjMe = Nothing
    Me.D12.oldColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.D12.Parent_GmList = Me.PC
    Me.D12.RowIndex = 0
    Me.D12.rowInTableIndex = 0
    Me.D12.Size = New System.Drawing.Size(170, 96)
    Me.D12.TabIndex = 11
    '
    'D13
    '
    Me.D13.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.D13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
    Me.D13.clickColor = System.Drawing.Color.Red
    Me.D13.Cursor = System.Windows.Forms.Cursors.Hand
    Me.D13.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.D13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    Me.D13.ImeMode = System.Windows.Forms.ImeMode.Off
    Me.D13.isCheck = False
    Me.D13.Location = New System.Drawing.Point(355, 212)
    Me.D13.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.D13.Name = "D13"
    Me.D13.ObjMe = Nothing
    Me.D13.oldColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.D13.Parent_GmList = Me.PC
    Me.D13.RowIndex = 0
    Me.D13.rowInTableIndex = 0
    Me.D13.Size = New System.Drawing.Size(170, 96)
    Me.D13.TabIndex = 12
    '
    'D14
    '
    Me.D14.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.D14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
    Me.D14.clickColor = System.Drawing.Color.Red
    Me.D14.Cursor = System.Windows.Forms.Cursors.Hand
    Me.D14.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.D14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    Me.D14.ImeMode = System.Windows.Forms.ImeMode.Off
    Me.D14.isCheck = False
    Me.D14.Location = New System.Drawing.Point(531, 212)
    Me.D14.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.D14.Name = "D14"
    Me.D14.ObjMe = Nothing
    Me.D14.oldColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.D14.Parent_GmList = Me.PC
    Me.D14.RowIndex = 0
    Me.D14.rowInTableIndex = 0
    Me.D14.Size = New System.Drawing.Size(170, 96)
    Me.D14.TabIndex = 13
    '
    'D15
    '
    Me.D15.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.D15.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
    Me.D15.clickColor = System.Drawing.Color.Red
    Me.D15.Cursor = System.Windows.Forms.Cursors.Hand
    Me.D15.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.D15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    Me.D15.ImeMode = System.Windows.Forms.ImeMode.Off
    Me.D15.isCheck = False
    Me.D15.Location = New System.Drawing.Point(707, 212)
    Me.D15.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
    Me.D15.Name = "D15"
    Me.D15.ObjMe = Nothing
    Me.D15.oldColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.D15.Parent_GmList = Me.PC
    Me.D15.RowIndex = 0
    Me.D15.rowInTableIndex = 0
    Me.D15.Size = New System.Drawing.Size(170, 96)
    Me.D15.TabIndex = 14
    '
    'frmQuickSale
    '
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
    Me.BackColor = System.Drawing.Color.Red
    Me.ClientSize = New System.Drawing.Size(889, 628)
    Me.Controls.Add(Me.Panel1)
    Me.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
    Me.KeyPreview = True
    Me.Name = "frmQuickSale"
    Me.Padding = New System.Windows.Forms.Padding(3)
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "frmQuickSale"
    Me.Panel1.ResumeLayout(False)
    Me.Panel4.ResumeLayout(False)
    CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel2.ResumeLayout(False)
    Me.Panel2.PerformLayout()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel3.ResumeLayout(False)
    Me.Panel3.PerformLayout()
    CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
    Me.QL.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents Panel1 As System.Windows.Forms.Panel
  Friend WithEvents lab_Text As System.Windows.Forms.Label
  Friend WithEvents Panel2 As System.Windows.Forms.Panel
  Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
  Friend WithEvents text_Sr As System.Windows.Forms.TextBox
  Friend WithEvents Panel3 As System.Windows.Forms.Panel
  Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents Panel4 As System.Windows.Forms.Panel
  Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
  Friend WithEvents butt_Quit As TouchPro.MicroLabel
  Friend WithEvents butt_Sale As TouchPro.MicroLabel
  Friend WithEvents PC As GroupPageBrower.PageController
  Friend WithEvents CB As TouchPro.ControlKeyBoard
  Friend WithEvents QL As QuickList
  Friend WithEvents D1 As quickSaleItem
  Friend WithEvents D2 As quickSaleItem
  Friend WithEvents D3 As quickSaleItem
  Friend WithEvents D4 As quickSaleItem
  Friend WithEvents D5 As quickSaleItem
  Friend WithEvents D6 As quickSaleItem
  Friend WithEvents D7 As quickSaleItem
  Friend WithEvents D8 As quickSaleItem
  Friend WithEvents che_Lx As System.Windows.Forms.CheckBox
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents D9 As quickSaleItem
  Friend WithEvents D10 As quickSaleItem
  Friend WithEvents D11 As quickSaleItem
  Friend WithEvents D12 As quickSaleItem
  Friend WithEvents D13 As quickSaleItem
  Friend WithEvents D14 As quickSaleItem
  Friend WithEvents D15 As quickSaleItem
  Friend WithEvents text_Lsj As System.Windows.Forms.TextBox
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents butt_Add_2 As TouchPro.MicroLabel
  Friend WithEvents butt_del_2 As TouchPro.MicroLabel
  Friend WithEvents butt_Clear As TouchPro.MicroLabel
End Class
