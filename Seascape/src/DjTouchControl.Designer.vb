<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DjTouchControl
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
        Me.sP = New System.Windows.Forms.SplitContainer()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.butt_SaveExcel = New System.Windows.Forms.Button()
        Me.butt_SaveJPG = New System.Windows.Forms.Button()
        Me.butt_Print = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DjSpItem29 = New Seascape.DjSpItem()
        Me.DjSpItem30 = New Seascape.DjSpItem()
        Me.DjSpItem31 = New Seascape.DjSpItem()
        Me.DjSpItem32 = New Seascape.DjSpItem()
        Me.DjSpItem33 = New Seascape.DjSpItem()
        Me.DjSpItem34 = New Seascape.DjSpItem()
        Me.DjSpItem35 = New Seascape.DjSpItem()
        Me.DjSpItem22 = New Seascape.DjSpItem()
        Me.DjSpItem23 = New Seascape.DjSpItem()
        Me.DjSpItem24 = New Seascape.DjSpItem()
        Me.DjSpItem25 = New Seascape.DjSpItem()
        Me.DjSpItem26 = New Seascape.DjSpItem()
        Me.DjSpItem27 = New Seascape.DjSpItem()
        Me.DjSpItem28 = New Seascape.DjSpItem()
        Me.DjSpItem15 = New Seascape.DjSpItem()
        Me.DjSpItem16 = New Seascape.DjSpItem()
        Me.DjSpItem17 = New Seascape.DjSpItem()
        Me.DjSpItem18 = New Seascape.DjSpItem()
        Me.DjSpItem19 = New Seascape.DjSpItem()
        Me.DjSpItem20 = New Seascape.DjSpItem()
        Me.DjSpItem21 = New Seascape.DjSpItem()
        Me.DjSpItem8 = New Seascape.DjSpItem()
        Me.DjSpItem9 = New Seascape.DjSpItem()
        Me.DjSpItem10 = New Seascape.DjSpItem()
        Me.DjSpItem11 = New Seascape.DjSpItem()
        Me.DjSpItem12 = New Seascape.DjSpItem()
        Me.DjSpItem13 = New Seascape.DjSpItem()
        Me.DjSpItem14 = New Seascape.DjSpItem()
        Me.DjSpItem7 = New Seascape.DjSpItem()
        Me.DjSpItem6 = New Seascape.DjSpItem()
        Me.DjSpItem5 = New Seascape.DjSpItem()
        Me.DjSpItem4 = New Seascape.DjSpItem()
        Me.DjSpItem3 = New Seascape.DjSpItem()
        Me.DjSpItem2 = New Seascape.DjSpItem()
        Me.DjSpItem1 = New Seascape.DjSpItem()
        Me.DjSpItem36 = New Seascape.DjSpItem()
        Me.DjSpItem37 = New Seascape.DjSpItem()
        Me.DjSpItem38 = New Seascape.DjSpItem()
        Me.DjSpItem39 = New Seascape.DjSpItem()
        Me.DjSpItem40 = New Seascape.DjSpItem()
        Me.DjSpItem41 = New Seascape.DjSpItem()
        Me.DjSpItem42 = New Seascape.DjSpItem()
        Me.DjSpItem43 = New Seascape.DjSpItem()
        Me.DjSpItem44 = New Seascape.DjSpItem()
        Me.DjSpItem45 = New Seascape.DjSpItem()
        Me.DjSpItem46 = New Seascape.DjSpItem()
        Me.DjSpItem47 = New Seascape.DjSpItem()
        Me.DjSpItem48 = New Seascape.DjSpItem()
        Me.DjSpItem49 = New Seascape.DjSpItem()
        Me.DjSpItem50 = New Seascape.DjSpItem()
        Me.DjSpItem51 = New Seascape.DjSpItem()
        Me.DjSpItem52 = New Seascape.DjSpItem()
        Me.DjSpItem53 = New Seascape.DjSpItem()
        Me.DjSpItem54 = New Seascape.DjSpItem()
        Me.DjSpItem55 = New Seascape.DjSpItem()
        Me.DjSpItem56 = New Seascape.DjSpItem()
        Me.DjSpItem57 = New Seascape.DjSpItem()
        Me.DjSpItem58 = New Seascape.DjSpItem()
        Me.DjSpItem59 = New Seascape.DjSpItem()
        Me.DjSpItem60 = New Seascape.DjSpItem()
        Me.DjSpItem61 = New Seascape.DjSpItem()
        Me.DjSpItem62 = New Seascape.DjSpItem()
        Me.DjSpItem63 = New Seascape.DjSpItem()
        Me.DjSpItem64 = New Seascape.DjSpItem()
        Me.DjSpItem65 = New Seascape.DjSpItem()
        Me.DjSpItem66 = New Seascape.DjSpItem()
        Me.DjSpItem67 = New Seascape.DjSpItem()
        Me.DjSpItem68 = New Seascape.DjSpItem()
        Me.DjSpItem69 = New Seascape.DjSpItem()
        Me.DjSpItem70 = New Seascape.DjSpItem()
        Me.butt_Refresh = New System.Windows.Forms.Button()
        Me.sP.Panel1.SuspendLayout()
        Me.sP.Panel2.SuspendLayout()
        Me.sP.SuspendLayout()
        Me.SuspendLayout()
        '
        'sP
        '
        Me.sP.BackColor = System.Drawing.Color.Gray
        Me.sP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sP.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.sP.Location = New System.Drawing.Point(0, 0)
        Me.sP.Name = "sP"
        Me.sP.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'sP.Panel1
        '
        Me.sP.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sP.Panel1.Controls.Add(Me.DjSpItem29)
        Me.sP.Panel1.Controls.Add(Me.DjSpItem30)
        Me.sP.Panel1.Controls.Add(Me.DjSpItem31)
        Me.sP.Panel1.Controls.Add(Me.DjSpItem32)
        Me.sP.Panel1.Controls.Add(Me.DjSpItem33)
        Me.sP.Panel1.Controls.Add(Me.DjSpItem34)
        Me.sP.Panel1.Controls.Add(Me.DjSpItem35)
        Me.sP.Panel1.Controls.Add(Me.DjSpItem22)
        Me.sP.Panel1.Controls.Add(Me.DjSpItem23)
        Me.sP.Panel1.Controls.Add(Me.DjSpItem24)
        Me.sP.Panel1.Controls.Add(Me.DjSpItem25)
        Me.sP.Panel1.Controls.Add(Me.DjSpItem26)
        Me.sP.Panel1.Controls.Add(Me.DjSpItem27)
        Me.sP.Panel1.Controls.Add(Me.DjSpItem28)
        Me.sP.Panel1.Controls.Add(Me.DjSpItem15)
        Me.sP.Panel1.Controls.Add(Me.DjSpItem16)
        Me.sP.Panel1.Controls.Add(Me.DjSpItem17)
        Me.sP.Panel1.Controls.Add(Me.DjSpItem18)
        Me.sP.Panel1.Controls.Add(Me.DjSpItem19)
        Me.sP.Panel1.Controls.Add(Me.DjSpItem20)
        Me.sP.Panel1.Controls.Add(Me.DjSpItem21)
        Me.sP.Panel1.Controls.Add(Me.DjSpItem8)
        Me.sP.Panel1.Controls.Add(Me.DjSpItem9)
        Me.sP.Panel1.Controls.Add(Me.DjSpItem10)
        Me.sP.Panel1.Controls.Add(Me.DjSpItem11)
        Me.sP.Panel1.Controls.Add(Me.DjSpItem12)
        Me.sP.Panel1.Controls.Add(Me.DjSpItem13)
        Me.sP.Panel1.Controls.Add(Me.DjSpItem14)
        Me.sP.Panel1.Controls.Add(Me.DjSpItem7)
        Me.sP.Panel1.Controls.Add(Me.DjSpItem6)
        Me.sP.Panel1.Controls.Add(Me.DjSpItem5)
        Me.sP.Panel1.Controls.Add(Me.DjSpItem4)
        Me.sP.Panel1.Controls.Add(Me.DjSpItem3)
        Me.sP.Panel1.Controls.Add(Me.DjSpItem2)
        Me.sP.Panel1.Controls.Add(Me.DjSpItem1)
        Me.sP.Panel1.Controls.Add(Me.Label1)
        '
        'sP.Panel2
        '
        Me.sP.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sP.Panel2.Controls.Add(Me.butt_Refresh)
        Me.sP.Panel2.Controls.Add(Me.butt_SaveExcel)
        Me.sP.Panel2.Controls.Add(Me.butt_SaveJPG)
        Me.sP.Panel2.Controls.Add(Me.butt_Print)
        Me.sP.Panel2.Controls.Add(Me.DjSpItem36)
        Me.sP.Panel2.Controls.Add(Me.DjSpItem37)
        Me.sP.Panel2.Controls.Add(Me.DjSpItem38)
        Me.sP.Panel2.Controls.Add(Me.DjSpItem39)
        Me.sP.Panel2.Controls.Add(Me.DjSpItem40)
        Me.sP.Panel2.Controls.Add(Me.DjSpItem41)
        Me.sP.Panel2.Controls.Add(Me.DjSpItem42)
        Me.sP.Panel2.Controls.Add(Me.DjSpItem43)
        Me.sP.Panel2.Controls.Add(Me.DjSpItem44)
        Me.sP.Panel2.Controls.Add(Me.DjSpItem45)
        Me.sP.Panel2.Controls.Add(Me.DjSpItem46)
        Me.sP.Panel2.Controls.Add(Me.DjSpItem47)
        Me.sP.Panel2.Controls.Add(Me.DjSpItem48)
        Me.sP.Panel2.Controls.Add(Me.DjSpItem49)
        Me.sP.Panel2.Controls.Add(Me.DjSpItem50)
        Me.sP.Panel2.Controls.Add(Me.DjSpItem51)
        Me.sP.Panel2.Controls.Add(Me.DjSpItem52)
        Me.sP.Panel2.Controls.Add(Me.DjSpItem53)
        Me.sP.Panel2.Controls.Add(Me.DjSpItem54)
        Me.sP.Panel2.Controls.Add(Me.DjSpItem55)
        Me.sP.Panel2.Controls.Add(Me.DjSpItem56)
        Me.sP.Panel2.Controls.Add(Me.DjSpItem57)
        Me.sP.Panel2.Controls.Add(Me.DjSpItem58)
        Me.sP.Panel2.Controls.Add(Me.DjSpItem59)
        Me.sP.Panel2.Controls.Add(Me.DjSpItem60)
        Me.sP.Panel2.Controls.Add(Me.DjSpItem61)
        Me.sP.Panel2.Controls.Add(Me.DjSpItem62)
        Me.sP.Panel2.Controls.Add(Me.DjSpItem63)
        Me.sP.Panel2.Controls.Add(Me.DjSpItem64)
        Me.sP.Panel2.Controls.Add(Me.DjSpItem65)
        Me.sP.Panel2.Controls.Add(Me.DjSpItem66)
        Me.sP.Panel2.Controls.Add(Me.DjSpItem67)
        Me.sP.Panel2.Controls.Add(Me.DjSpItem68)
        Me.sP.Panel2.Controls.Add(Me.DjSpItem69)
        Me.sP.Panel2.Controls.Add(Me.DjSpItem70)
        Me.sP.Panel2.Controls.Add(Me.Label2)
        Me.sP.Size = New System.Drawing.Size(834, 676)
        Me.sP.SplitterDistance = 293
        Me.sP.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 293)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "同键位按一下时的商品对应表"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'butt_SaveExcel
        '
        Me.butt_SaveExcel.Location = New System.Drawing.Point(406, 288)
        Me.butt_SaveExcel.Name = "butt_SaveExcel"
        Me.butt_SaveExcel.Size = New System.Drawing.Size(143, 34)
        Me.butt_SaveExcel.TabIndex = 73
        Me.butt_SaveExcel.Text = "制作Excel版按键纸"
        Me.butt_SaveExcel.UseVisualStyleBackColor = True
        '
        'butt_SaveJPG
        '
        Me.butt_SaveJPG.Location = New System.Drawing.Point(258, 288)
        Me.butt_SaveJPG.Name = "butt_SaveJPG"
        Me.butt_SaveJPG.Size = New System.Drawing.Size(142, 34)
        Me.butt_SaveJPG.TabIndex = 72
        Me.butt_SaveJPG.Text = "制作图片版按键纸"
        Me.butt_SaveJPG.UseVisualStyleBackColor = True
        '
        'butt_Print
        '
        Me.butt_Print.Location = New System.Drawing.Point(142, 288)
        Me.butt_Print.Name = "butt_Print"
        Me.butt_Print.Size = New System.Drawing.Size(110, 34)
        Me.butt_Print.TabIndex = 71
        Me.butt_Print.Text = "打印按键纸"
        Me.butt_Print.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label2.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 379)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "同键位按两下时的商品对应表"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'DjSpItem29
        '
        Me.DjSpItem29.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem29.isSelect = False
        Me.DjSpItem29.Location = New System.Drawing.Point(714, 234)
        Me.DjSpItem29.longmc = ""
        Me.DjSpItem29.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem29.Name = "DjSpItem29"
        Me.DjSpItem29.nIndex = "01"
        Me.DjSpItem29.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem29.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem29.spno = ""
        Me.DjSpItem29.TabIndex = 35
        '
        'DjSpItem30
        '
        Me.DjSpItem30.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem30.isSelect = False
        Me.DjSpItem30.Location = New System.Drawing.Point(600, 234)
        Me.DjSpItem30.longmc = ""
        Me.DjSpItem30.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem30.Name = "DjSpItem30"
        Me.DjSpItem30.nIndex = "01"
        Me.DjSpItem30.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem30.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem30.spno = ""
        Me.DjSpItem30.TabIndex = 34
        '
        'DjSpItem31
        '
        Me.DjSpItem31.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem31.isSelect = False
        Me.DjSpItem31.Location = New System.Drawing.Point(486, 234)
        Me.DjSpItem31.longmc = ""
        Me.DjSpItem31.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem31.Name = "DjSpItem31"
        Me.DjSpItem31.nIndex = "01"
        Me.DjSpItem31.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem31.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem31.spno = ""
        Me.DjSpItem31.TabIndex = 33
        '
        'DjSpItem32
        '
        Me.DjSpItem32.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem32.isSelect = False
        Me.DjSpItem32.Location = New System.Drawing.Point(372, 234)
        Me.DjSpItem32.longmc = ""
        Me.DjSpItem32.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem32.Name = "DjSpItem32"
        Me.DjSpItem32.nIndex = "01"
        Me.DjSpItem32.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem32.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem32.spno = ""
        Me.DjSpItem32.TabIndex = 32
        '
        'DjSpItem33
        '
        Me.DjSpItem33.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem33.isSelect = False
        Me.DjSpItem33.Location = New System.Drawing.Point(258, 234)
        Me.DjSpItem33.longmc = ""
        Me.DjSpItem33.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem33.Name = "DjSpItem33"
        Me.DjSpItem33.nIndex = "01"
        Me.DjSpItem33.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem33.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem33.spno = ""
        Me.DjSpItem33.TabIndex = 31
        '
        'DjSpItem34
        '
        Me.DjSpItem34.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem34.isSelect = False
        Me.DjSpItem34.Location = New System.Drawing.Point(144, 234)
        Me.DjSpItem34.longmc = ""
        Me.DjSpItem34.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem34.Name = "DjSpItem34"
        Me.DjSpItem34.nIndex = "01"
        Me.DjSpItem34.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem34.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem34.spno = ""
        Me.DjSpItem34.TabIndex = 30
        '
        'DjSpItem35
        '
        Me.DjSpItem35.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem35.isSelect = False
        Me.DjSpItem35.Location = New System.Drawing.Point(30, 234)
        Me.DjSpItem35.longmc = ""
        Me.DjSpItem35.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem35.Name = "DjSpItem35"
        Me.DjSpItem35.nIndex = "01"
        Me.DjSpItem35.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem35.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem35.spno = ""
        Me.DjSpItem35.TabIndex = 29
        '
        'DjSpItem22
        '
        Me.DjSpItem22.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem22.isSelect = False
        Me.DjSpItem22.Location = New System.Drawing.Point(714, 177)
        Me.DjSpItem22.longmc = ""
        Me.DjSpItem22.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem22.Name = "DjSpItem22"
        Me.DjSpItem22.nIndex = "01"
        Me.DjSpItem22.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem22.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem22.spno = ""
        Me.DjSpItem22.TabIndex = 28
        '
        'DjSpItem23
        '
        Me.DjSpItem23.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem23.isSelect = False
        Me.DjSpItem23.Location = New System.Drawing.Point(600, 177)
        Me.DjSpItem23.longmc = ""
        Me.DjSpItem23.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem23.Name = "DjSpItem23"
        Me.DjSpItem23.nIndex = "01"
        Me.DjSpItem23.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem23.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem23.spno = ""
        Me.DjSpItem23.TabIndex = 27
        '
        'DjSpItem24
        '
        Me.DjSpItem24.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem24.isSelect = False
        Me.DjSpItem24.Location = New System.Drawing.Point(486, 177)
        Me.DjSpItem24.longmc = ""
        Me.DjSpItem24.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem24.Name = "DjSpItem24"
        Me.DjSpItem24.nIndex = "01"
        Me.DjSpItem24.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem24.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem24.spno = ""
        Me.DjSpItem24.TabIndex = 26
        '
        'DjSpItem25
        '
        Me.DjSpItem25.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem25.isSelect = False
        Me.DjSpItem25.Location = New System.Drawing.Point(372, 177)
        Me.DjSpItem25.longmc = ""
        Me.DjSpItem25.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem25.Name = "DjSpItem25"
        Me.DjSpItem25.nIndex = "01"
        Me.DjSpItem25.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem25.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem25.spno = ""
        Me.DjSpItem25.TabIndex = 25
        '
        'DjSpItem26
        '
        Me.DjSpItem26.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem26.isSelect = False
        Me.DjSpItem26.Location = New System.Drawing.Point(258, 177)
        Me.DjSpItem26.longmc = ""
        Me.DjSpItem26.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem26.Name = "DjSpItem26"
        Me.DjSpItem26.nIndex = "01"
        Me.DjSpItem26.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem26.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem26.spno = ""
        Me.DjSpItem26.TabIndex = 24
        '
        'DjSpItem27
        '
        Me.DjSpItem27.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem27.isSelect = False
        Me.DjSpItem27.Location = New System.Drawing.Point(144, 177)
        Me.DjSpItem27.longmc = ""
        Me.DjSpItem27.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem27.Name = "DjSpItem27"
        Me.DjSpItem27.nIndex = "01"
        Me.DjSpItem27.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem27.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem27.spno = ""
        Me.DjSpItem27.TabIndex = 23
        '
        'DjSpItem28
        '
        Me.DjSpItem28.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem28.isSelect = False
        Me.DjSpItem28.Location = New System.Drawing.Point(30, 177)
        Me.DjSpItem28.longmc = ""
        Me.DjSpItem28.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem28.Name = "DjSpItem28"
        Me.DjSpItem28.nIndex = "01"
        Me.DjSpItem28.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem28.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem28.spno = ""
        Me.DjSpItem28.TabIndex = 22
        '
        'DjSpItem15
        '
        Me.DjSpItem15.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem15.isSelect = False
        Me.DjSpItem15.Location = New System.Drawing.Point(714, 120)
        Me.DjSpItem15.longmc = ""
        Me.DjSpItem15.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem15.Name = "DjSpItem15"
        Me.DjSpItem15.nIndex = "01"
        Me.DjSpItem15.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem15.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem15.spno = ""
        Me.DjSpItem15.TabIndex = 21
        '
        'DjSpItem16
        '
        Me.DjSpItem16.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem16.isSelect = False
        Me.DjSpItem16.Location = New System.Drawing.Point(600, 120)
        Me.DjSpItem16.longmc = ""
        Me.DjSpItem16.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem16.Name = "DjSpItem16"
        Me.DjSpItem16.nIndex = "01"
        Me.DjSpItem16.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem16.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem16.spno = ""
        Me.DjSpItem16.TabIndex = 20
        '
        'DjSpItem17
        '
        Me.DjSpItem17.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem17.isSelect = False
        Me.DjSpItem17.Location = New System.Drawing.Point(486, 120)
        Me.DjSpItem17.longmc = ""
        Me.DjSpItem17.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem17.Name = "DjSpItem17"
        Me.DjSpItem17.nIndex = "01"
        Me.DjSpItem17.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem17.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem17.spno = ""
        Me.DjSpItem17.TabIndex = 19
        '
        'DjSpItem18
        '
        Me.DjSpItem18.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem18.isSelect = False
        Me.DjSpItem18.Location = New System.Drawing.Point(372, 120)
        Me.DjSpItem18.longmc = ""
        Me.DjSpItem18.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem18.Name = "DjSpItem18"
        Me.DjSpItem18.nIndex = "01"
        Me.DjSpItem18.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem18.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem18.spno = ""
        Me.DjSpItem18.TabIndex = 18
        '
        'DjSpItem19
        '
        Me.DjSpItem19.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem19.isSelect = False
        Me.DjSpItem19.Location = New System.Drawing.Point(258, 120)
        Me.DjSpItem19.longmc = ""
        Me.DjSpItem19.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem19.Name = "DjSpItem19"
        Me.DjSpItem19.nIndex = "01"
        Me.DjSpItem19.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem19.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem19.spno = ""
        Me.DjSpItem19.TabIndex = 17
        '
        'DjSpItem20
        '
        Me.DjSpItem20.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem20.isSelect = False
        Me.DjSpItem20.Location = New System.Drawing.Point(144, 120)
        Me.DjSpItem20.longmc = ""
        Me.DjSpItem20.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem20.Name = "DjSpItem20"
        Me.DjSpItem20.nIndex = "01"
        Me.DjSpItem20.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem20.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem20.spno = ""
        Me.DjSpItem20.TabIndex = 16
        '
        'DjSpItem21
        '
        Me.DjSpItem21.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem21.isSelect = False
        Me.DjSpItem21.Location = New System.Drawing.Point(30, 120)
        Me.DjSpItem21.longmc = ""
        Me.DjSpItem21.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem21.Name = "DjSpItem21"
        Me.DjSpItem21.nIndex = "01"
        Me.DjSpItem21.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem21.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem21.spno = ""
        Me.DjSpItem21.TabIndex = 15
        '
        'DjSpItem8
        '
        Me.DjSpItem8.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem8.isSelect = False
        Me.DjSpItem8.Location = New System.Drawing.Point(714, 63)
        Me.DjSpItem8.longmc = ""
        Me.DjSpItem8.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem8.Name = "DjSpItem8"
        Me.DjSpItem8.nIndex = "01"
        Me.DjSpItem8.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem8.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem8.spno = ""
        Me.DjSpItem8.TabIndex = 14
        '
        'DjSpItem9
        '
        Me.DjSpItem9.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem9.isSelect = False
        Me.DjSpItem9.Location = New System.Drawing.Point(600, 63)
        Me.DjSpItem9.longmc = ""
        Me.DjSpItem9.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem9.Name = "DjSpItem9"
        Me.DjSpItem9.nIndex = "01"
        Me.DjSpItem9.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem9.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem9.spno = ""
        Me.DjSpItem9.TabIndex = 13
        '
        'DjSpItem10
        '
        Me.DjSpItem10.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem10.isSelect = False
        Me.DjSpItem10.Location = New System.Drawing.Point(486, 63)
        Me.DjSpItem10.longmc = ""
        Me.DjSpItem10.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem10.Name = "DjSpItem10"
        Me.DjSpItem10.nIndex = "01"
        Me.DjSpItem10.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem10.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem10.spno = ""
        Me.DjSpItem10.TabIndex = 12
        '
        'DjSpItem11
        '
        Me.DjSpItem11.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem11.isSelect = False
        Me.DjSpItem11.Location = New System.Drawing.Point(372, 63)
        Me.DjSpItem11.longmc = ""
        Me.DjSpItem11.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem11.Name = "DjSpItem11"
        Me.DjSpItem11.nIndex = "01"
        Me.DjSpItem11.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem11.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem11.spno = ""
        Me.DjSpItem11.TabIndex = 11
        '
        'DjSpItem12
        '
        Me.DjSpItem12.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem12.isSelect = False
        Me.DjSpItem12.Location = New System.Drawing.Point(258, 63)
        Me.DjSpItem12.longmc = ""
        Me.DjSpItem12.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem12.Name = "DjSpItem12"
        Me.DjSpItem12.nIndex = "01"
        Me.DjSpItem12.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem12.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem12.spno = ""
        Me.DjSpItem12.TabIndex = 10
        '
        'DjSpItem13
        '
        Me.DjSpItem13.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem13.isSelect = False
        Me.DjSpItem13.Location = New System.Drawing.Point(144, 63)
        Me.DjSpItem13.longmc = ""
        Me.DjSpItem13.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem13.Name = "DjSpItem13"
        Me.DjSpItem13.nIndex = "01"
        Me.DjSpItem13.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem13.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem13.spno = ""
        Me.DjSpItem13.TabIndex = 9
        '
        'DjSpItem14
        '
        Me.DjSpItem14.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem14.isSelect = False
        Me.DjSpItem14.Location = New System.Drawing.Point(30, 63)
        Me.DjSpItem14.longmc = ""
        Me.DjSpItem14.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem14.Name = "DjSpItem14"
        Me.DjSpItem14.nIndex = "01"
        Me.DjSpItem14.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem14.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem14.spno = ""
        Me.DjSpItem14.TabIndex = 8
        '
        'DjSpItem7
        '
        Me.DjSpItem7.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem7.isSelect = False
        Me.DjSpItem7.Location = New System.Drawing.Point(714, 6)
        Me.DjSpItem7.longmc = ""
        Me.DjSpItem7.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem7.Name = "DjSpItem7"
        Me.DjSpItem7.nIndex = "01"
        Me.DjSpItem7.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem7.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem7.spno = ""
        Me.DjSpItem7.TabIndex = 7
        '
        'DjSpItem6
        '
        Me.DjSpItem6.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem6.isSelect = False
        Me.DjSpItem6.Location = New System.Drawing.Point(600, 6)
        Me.DjSpItem6.longmc = ""
        Me.DjSpItem6.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem6.Name = "DjSpItem6"
        Me.DjSpItem6.nIndex = "01"
        Me.DjSpItem6.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem6.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem6.spno = ""
        Me.DjSpItem6.TabIndex = 6
        '
        'DjSpItem5
        '
        Me.DjSpItem5.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem5.isSelect = False
        Me.DjSpItem5.Location = New System.Drawing.Point(486, 6)
        Me.DjSpItem5.longmc = ""
        Me.DjSpItem5.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem5.Name = "DjSpItem5"
        Me.DjSpItem5.nIndex = "01"
        Me.DjSpItem5.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem5.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem5.spno = ""
        Me.DjSpItem5.TabIndex = 5
        '
        'DjSpItem4
        '
        Me.DjSpItem4.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem4.isSelect = False
        Me.DjSpItem4.Location = New System.Drawing.Point(372, 6)
        Me.DjSpItem4.longmc = ""
        Me.DjSpItem4.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem4.Name = "DjSpItem4"
        Me.DjSpItem4.nIndex = "01"
        Me.DjSpItem4.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem4.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem4.spno = ""
        Me.DjSpItem4.TabIndex = 4
        '
        'DjSpItem3
        '
        Me.DjSpItem3.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem3.isSelect = False
        Me.DjSpItem3.Location = New System.Drawing.Point(258, 6)
        Me.DjSpItem3.longmc = ""
        Me.DjSpItem3.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem3.Name = "DjSpItem3"
        Me.DjSpItem3.nIndex = "01"
        Me.DjSpItem3.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem3.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem3.spno = ""
        Me.DjSpItem3.TabIndex = 3
        '
        'DjSpItem2
        '
        Me.DjSpItem2.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem2.isSelect = False
        Me.DjSpItem2.Location = New System.Drawing.Point(144, 6)
        Me.DjSpItem2.longmc = ""
        Me.DjSpItem2.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem2.Name = "DjSpItem2"
        Me.DjSpItem2.nIndex = "01"
        Me.DjSpItem2.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem2.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem2.spno = ""
        Me.DjSpItem2.TabIndex = 2
        '
        'DjSpItem1
        '
        Me.DjSpItem1.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem1.isSelect = False
        Me.DjSpItem1.Location = New System.Drawing.Point(30, 6)
        Me.DjSpItem1.longmc = ""
        Me.DjSpItem1.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem1.Name = "DjSpItem1"
        Me.DjSpItem1.nIndex = "01"
        Me.DjSpItem1.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem1.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem1.spno = ""
        Me.DjSpItem1.TabIndex = 1
        '
        'DjSpItem36
        '
        Me.DjSpItem36.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem36.isSelect = False
        Me.DjSpItem36.Location = New System.Drawing.Point(714, 231)
        Me.DjSpItem36.longmc = ""
        Me.DjSpItem36.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem36.Name = "DjSpItem36"
        Me.DjSpItem36.nIndex = "01"
        Me.DjSpItem36.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem36.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem36.spno = ""
        Me.DjSpItem36.TabIndex = 70
        '
        'DjSpItem37
        '
        Me.DjSpItem37.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem37.isSelect = False
        Me.DjSpItem37.Location = New System.Drawing.Point(600, 231)
        Me.DjSpItem37.longmc = ""
        Me.DjSpItem37.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem37.Name = "DjSpItem37"
        Me.DjSpItem37.nIndex = "01"
        Me.DjSpItem37.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem37.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem37.spno = ""
        Me.DjSpItem37.TabIndex = 69
        '
        'DjSpItem38
        '
        Me.DjSpItem38.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem38.isSelect = False
        Me.DjSpItem38.Location = New System.Drawing.Point(486, 231)
        Me.DjSpItem38.longmc = ""
        Me.DjSpItem38.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem38.Name = "DjSpItem38"
        Me.DjSpItem38.nIndex = "01"
        Me.DjSpItem38.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem38.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem38.spno = ""
        Me.DjSpItem38.TabIndex = 68
        '
        'DjSpItem39
        '
        Me.DjSpItem39.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem39.isSelect = False
        Me.DjSpItem39.Location = New System.Drawing.Point(372, 231)
        Me.DjSpItem39.longmc = ""
        Me.DjSpItem39.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem39.Name = "DjSpItem39"
        Me.DjSpItem39.nIndex = "01"
        Me.DjSpItem39.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem39.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem39.spno = ""
        Me.DjSpItem39.TabIndex = 67
        '
        'DjSpItem40
        '
        Me.DjSpItem40.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem40.isSelect = False
        Me.DjSpItem40.Location = New System.Drawing.Point(258, 231)
        Me.DjSpItem40.longmc = ""
        Me.DjSpItem40.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem40.Name = "DjSpItem40"
        Me.DjSpItem40.nIndex = "01"
        Me.DjSpItem40.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem40.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem40.spno = ""
        Me.DjSpItem40.TabIndex = 66
        '
        'DjSpItem41
        '
        Me.DjSpItem41.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem41.isSelect = False
        Me.DjSpItem41.Location = New System.Drawing.Point(144, 231)
        Me.DjSpItem41.longmc = ""
        Me.DjSpItem41.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem41.Name = "DjSpItem41"
        Me.DjSpItem41.nIndex = "01"
        Me.DjSpItem41.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem41.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem41.spno = ""
        Me.DjSpItem41.TabIndex = 65
        '
        'DjSpItem42
        '
        Me.DjSpItem42.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem42.isSelect = False
        Me.DjSpItem42.Location = New System.Drawing.Point(30, 231)
        Me.DjSpItem42.longmc = ""
        Me.DjSpItem42.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem42.Name = "DjSpItem42"
        Me.DjSpItem42.nIndex = "01"
        Me.DjSpItem42.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem42.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem42.spno = ""
        Me.DjSpItem42.TabIndex = 64
        '
        'DjSpItem43
        '
        Me.DjSpItem43.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem43.isSelect = False
        Me.DjSpItem43.Location = New System.Drawing.Point(714, 174)
        Me.DjSpItem43.longmc = ""
        Me.DjSpItem43.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem43.Name = "DjSpItem43"
        Me.DjSpItem43.nIndex = "01"
        Me.DjSpItem43.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem43.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem43.spno = ""
        Me.DjSpItem43.TabIndex = 63
        '
        'DjSpItem44
        '
        Me.DjSpItem44.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem44.isSelect = False
        Me.DjSpItem44.Location = New System.Drawing.Point(600, 174)
        Me.DjSpItem44.longmc = ""
        Me.DjSpItem44.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem44.Name = "DjSpItem44"
        Me.DjSpItem44.nIndex = "01"
        Me.DjSpItem44.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem44.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem44.spno = ""
        Me.DjSpItem44.TabIndex = 62
        '
        'DjSpItem45
        '
        Me.DjSpItem45.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem45.isSelect = False
        Me.DjSpItem45.Location = New System.Drawing.Point(486, 174)
        Me.DjSpItem45.longmc = ""
        Me.DjSpItem45.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem45.Name = "DjSpItem45"
        Me.DjSpItem45.nIndex = "01"
        Me.DjSpItem45.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem45.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem45.spno = ""
        Me.DjSpItem45.TabIndex = 61
        '
        'DjSpItem46
        '
        Me.DjSpItem46.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem46.isSelect = False
        Me.DjSpItem46.Location = New System.Drawing.Point(372, 174)
        Me.DjSpItem46.longmc = ""
        Me.DjSpItem46.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem46.Name = "DjSpItem46"
        Me.DjSpItem46.nIndex = "01"
        Me.DjSpItem46.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem46.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem46.spno = ""
        Me.DjSpItem46.TabIndex = 60
        '
        'DjSpItem47
        '
        Me.DjSpItem47.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem47.isSelect = False
        Me.DjSpItem47.Location = New System.Drawing.Point(258, 174)
        Me.DjSpItem47.longmc = ""
        Me.DjSpItem47.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem47.Name = "DjSpItem47"
        Me.DjSpItem47.nIndex = "01"
        Me.DjSpItem47.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem47.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem47.spno = ""
        Me.DjSpItem47.TabIndex = 59
        '
        'DjSpItem48
        '
        Me.DjSpItem48.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem48.isSelect = False
        Me.DjSpItem48.Location = New System.Drawing.Point(144, 174)
        Me.DjSpItem48.longmc = ""
        Me.DjSpItem48.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem48.Name = "DjSpItem48"
        Me.DjSpItem48.nIndex = "01"
        Me.DjSpItem48.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem48.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem48.spno = ""
        Me.DjSpItem48.TabIndex = 58
        '
        'DjSpItem49
        '
        Me.DjSpItem49.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem49.isSelect = False
        Me.DjSpItem49.Location = New System.Drawing.Point(30, 174)
        Me.DjSpItem49.longmc = ""
        Me.DjSpItem49.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem49.Name = "DjSpItem49"
        Me.DjSpItem49.nIndex = "01"
        Me.DjSpItem49.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem49.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem49.spno = ""
        Me.DjSpItem49.TabIndex = 57
        '
        'DjSpItem50
        '
        Me.DjSpItem50.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem50.isSelect = False
        Me.DjSpItem50.Location = New System.Drawing.Point(714, 117)
        Me.DjSpItem50.longmc = ""
        Me.DjSpItem50.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem50.Name = "DjSpItem50"
        Me.DjSpItem50.nIndex = "01"
        Me.DjSpItem50.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem50.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem50.spno = ""
        Me.DjSpItem50.TabIndex = 56
        '
        'DjSpItem51
        '
        Me.DjSpItem51.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem51.isSelect = False
        Me.DjSpItem51.Location = New System.Drawing.Point(600, 117)
        Me.DjSpItem51.longmc = ""
        Me.DjSpItem51.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem51.Name = "DjSpItem51"
        Me.DjSpItem51.nIndex = "01"
        Me.DjSpItem51.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem51.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem51.spno = ""
        Me.DjSpItem51.TabIndex = 55
        '
        'DjSpItem52
        '
        Me.DjSpItem52.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem52.isSelect = False
        Me.DjSpItem52.Location = New System.Drawing.Point(486, 117)
        Me.DjSpItem52.longmc = ""
        Me.DjSpItem52.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem52.Name = "DjSpItem52"
        Me.DjSpItem52.nIndex = "01"
        Me.DjSpItem52.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem52.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem52.spno = ""
        Me.DjSpItem52.TabIndex = 54
        '
        'DjSpItem53
        '
        Me.DjSpItem53.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem53.isSelect = False
        Me.DjSpItem53.Location = New System.Drawing.Point(372, 117)
        Me.DjSpItem53.longmc = ""
        Me.DjSpItem53.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem53.Name = "DjSpItem53"
        Me.DjSpItem53.nIndex = "01"
        Me.DjSpItem53.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem53.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem53.spno = ""
        Me.DjSpItem53.TabIndex = 53
        '
        'DjSpItem54
        '
        Me.DjSpItem54.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem54.isSelect = False
        Me.DjSpItem54.Location = New System.Drawing.Point(258, 117)
        Me.DjSpItem54.longmc = ""
        Me.DjSpItem54.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem54.Name = "DjSpItem54"
        Me.DjSpItem54.nIndex = "01"
        Me.DjSpItem54.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem54.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem54.spno = ""
        Me.DjSpItem54.TabIndex = 52
        '
        'DjSpItem55
        '
        Me.DjSpItem55.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem55.isSelect = False
        Me.DjSpItem55.Location = New System.Drawing.Point(144, 117)
        Me.DjSpItem55.longmc = ""
        Me.DjSpItem55.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem55.Name = "DjSpItem55"
        Me.DjSpItem55.nIndex = "01"
        Me.DjSpItem55.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem55.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem55.spno = ""
        Me.DjSpItem55.TabIndex = 51
        '
        'DjSpItem56
        '
        Me.DjSpItem56.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem56.isSelect = False
        Me.DjSpItem56.Location = New System.Drawing.Point(30, 117)
        Me.DjSpItem56.longmc = ""
        Me.DjSpItem56.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem56.Name = "DjSpItem56"
        Me.DjSpItem56.nIndex = "01"
        Me.DjSpItem56.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem56.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem56.spno = ""
        Me.DjSpItem56.TabIndex = 50
        '
        'DjSpItem57
        '
        Me.DjSpItem57.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem57.isSelect = False
        Me.DjSpItem57.Location = New System.Drawing.Point(714, 60)
        Me.DjSpItem57.longmc = ""
        Me.DjSpItem57.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem57.Name = "DjSpItem57"
        Me.DjSpItem57.nIndex = "01"
        Me.DjSpItem57.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem57.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem57.spno = ""
        Me.DjSpItem57.TabIndex = 49
        '
        'DjSpItem58
        '
        Me.DjSpItem58.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem58.isSelect = False
        Me.DjSpItem58.Location = New System.Drawing.Point(600, 60)
        Me.DjSpItem58.longmc = ""
        Me.DjSpItem58.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem58.Name = "DjSpItem58"
        Me.DjSpItem58.nIndex = "01"
        Me.DjSpItem58.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem58.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem58.spno = ""
        Me.DjSpItem58.TabIndex = 48
        '
        'DjSpItem59
        '
        Me.DjSpItem59.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem59.isSelect = False
        Me.DjSpItem59.Location = New System.Drawing.Point(486, 60)
        Me.DjSpItem59.longmc = ""
        Me.DjSpItem59.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem59.Name = "DjSpItem59"
        Me.DjSpItem59.nIndex = "01"
        Me.DjSpItem59.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem59.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem59.spno = ""
        Me.DjSpItem59.TabIndex = 47
        '
        'DjSpItem60
        '
        Me.DjSpItem60.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem60.isSelect = False
        Me.DjSpItem60.Location = New System.Drawing.Point(372, 60)
        Me.DjSpItem60.longmc = ""
        Me.DjSpItem60.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem60.Name = "DjSpItem60"
        Me.DjSpItem60.nIndex = "01"
        Me.DjSpItem60.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem60.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem60.spno = ""
        Me.DjSpItem60.TabIndex = 46
        '
        'DjSpItem61
        '
        Me.DjSpItem61.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem61.isSelect = False
        Me.DjSpItem61.Location = New System.Drawing.Point(258, 60)
        Me.DjSpItem61.longmc = ""
        Me.DjSpItem61.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem61.Name = "DjSpItem61"
        Me.DjSpItem61.nIndex = "01"
        Me.DjSpItem61.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem61.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem61.spno = ""
        Me.DjSpItem61.TabIndex = 45
        '
        'DjSpItem62
        '
        Me.DjSpItem62.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem62.isSelect = False
        Me.DjSpItem62.Location = New System.Drawing.Point(144, 60)
        Me.DjSpItem62.longmc = ""
        Me.DjSpItem62.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem62.Name = "DjSpItem62"
        Me.DjSpItem62.nIndex = "01"
        Me.DjSpItem62.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem62.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem62.spno = ""
        Me.DjSpItem62.TabIndex = 44
        '
        'DjSpItem63
        '
        Me.DjSpItem63.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem63.isSelect = False
        Me.DjSpItem63.Location = New System.Drawing.Point(30, 60)
        Me.DjSpItem63.longmc = ""
        Me.DjSpItem63.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem63.Name = "DjSpItem63"
        Me.DjSpItem63.nIndex = "01"
        Me.DjSpItem63.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem63.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem63.spno = ""
        Me.DjSpItem63.TabIndex = 43
        '
        'DjSpItem64
        '
        Me.DjSpItem64.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem64.isSelect = False
        Me.DjSpItem64.Location = New System.Drawing.Point(714, 3)
        Me.DjSpItem64.longmc = ""
        Me.DjSpItem64.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem64.Name = "DjSpItem64"
        Me.DjSpItem64.nIndex = "01"
        Me.DjSpItem64.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem64.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem64.spno = ""
        Me.DjSpItem64.TabIndex = 42
        '
        'DjSpItem65
        '
        Me.DjSpItem65.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem65.isSelect = False
        Me.DjSpItem65.Location = New System.Drawing.Point(600, 3)
        Me.DjSpItem65.longmc = ""
        Me.DjSpItem65.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem65.Name = "DjSpItem65"
        Me.DjSpItem65.nIndex = "01"
        Me.DjSpItem65.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem65.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem65.spno = ""
        Me.DjSpItem65.TabIndex = 41
        '
        'DjSpItem66
        '
        Me.DjSpItem66.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem66.isSelect = False
        Me.DjSpItem66.Location = New System.Drawing.Point(486, 3)
        Me.DjSpItem66.longmc = ""
        Me.DjSpItem66.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem66.Name = "DjSpItem66"
        Me.DjSpItem66.nIndex = "01"
        Me.DjSpItem66.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem66.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem66.spno = ""
        Me.DjSpItem66.TabIndex = 40
        '
        'DjSpItem67
        '
        Me.DjSpItem67.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem67.isSelect = False
        Me.DjSpItem67.Location = New System.Drawing.Point(372, 3)
        Me.DjSpItem67.longmc = ""
        Me.DjSpItem67.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem67.Name = "DjSpItem67"
        Me.DjSpItem67.nIndex = "01"
        Me.DjSpItem67.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem67.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem67.spno = ""
        Me.DjSpItem67.TabIndex = 39
        '
        'DjSpItem68
        '
        Me.DjSpItem68.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem68.isSelect = False
        Me.DjSpItem68.Location = New System.Drawing.Point(258, 3)
        Me.DjSpItem68.longmc = ""
        Me.DjSpItem68.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem68.Name = "DjSpItem68"
        Me.DjSpItem68.nIndex = "01"
        Me.DjSpItem68.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem68.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem68.spno = ""
        Me.DjSpItem68.TabIndex = 38
        '
        'DjSpItem69
        '
        Me.DjSpItem69.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem69.isSelect = False
        Me.DjSpItem69.Location = New System.Drawing.Point(144, 3)
        Me.DjSpItem69.longmc = ""
        Me.DjSpItem69.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem69.Name = "DjSpItem69"
        Me.DjSpItem69.nIndex = "01"
        Me.DjSpItem69.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem69.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem69.spno = ""
        Me.DjSpItem69.TabIndex = 37
        '
        'DjSpItem70
        '
        Me.DjSpItem70.BackColor = System.Drawing.Color.Transparent
        Me.DjSpItem70.isSelect = False
        Me.DjSpItem70.Location = New System.Drawing.Point(30, 3)
        Me.DjSpItem70.longmc = ""
        Me.DjSpItem70.Lsj = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DjSpItem70.Name = "DjSpItem70"
        Me.DjSpItem70.nIndex = "01"
        Me.DjSpItem70.Padding = New System.Windows.Forms.Padding(2)
        Me.DjSpItem70.Size = New System.Drawing.Size(108, 51)
        Me.DjSpItem70.spno = ""
        Me.DjSpItem70.TabIndex = 36
        '
        'butt_Refresh
        '
        Me.butt_Refresh.Location = New System.Drawing.Point(26, 288)
        Me.butt_Refresh.Name = "butt_Refresh"
        Me.butt_Refresh.Size = New System.Drawing.Size(110, 34)
        Me.butt_Refresh.TabIndex = 74
        Me.butt_Refresh.Text = "刷新数据"
        Me.butt_Refresh.UseVisualStyleBackColor = True
        '
        'DjTouchControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.sP)
        Me.Name = "DjTouchControl"
        Me.Size = New System.Drawing.Size(834, 676)
        Me.sP.Panel1.ResumeLayout(False)
        Me.sP.Panel2.ResumeLayout(False)
        Me.sP.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sP As System.Windows.Forms.SplitContainer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DjSpItem29 As Seascape.DjSpItem
    Friend WithEvents DjSpItem30 As Seascape.DjSpItem
    Friend WithEvents DjSpItem31 As Seascape.DjSpItem
    Friend WithEvents DjSpItem32 As Seascape.DjSpItem
    Friend WithEvents DjSpItem33 As Seascape.DjSpItem
    Friend WithEvents DjSpItem34 As Seascape.DjSpItem
    Friend WithEvents DjSpItem35 As Seascape.DjSpItem
    Friend WithEvents DjSpItem22 As Seascape.DjSpItem
    Friend WithEvents DjSpItem23 As Seascape.DjSpItem
    Friend WithEvents DjSpItem24 As Seascape.DjSpItem
    Friend WithEvents DjSpItem25 As Seascape.DjSpItem
    Friend WithEvents DjSpItem26 As Seascape.DjSpItem
    Friend WithEvents DjSpItem27 As Seascape.DjSpItem
    Friend WithEvents DjSpItem28 As Seascape.DjSpItem
    Friend WithEvents DjSpItem15 As Seascape.DjSpItem
    Friend WithEvents DjSpItem16 As Seascape.DjSpItem
    Friend WithEvents DjSpItem17 As Seascape.DjSpItem
    Friend WithEvents DjSpItem18 As Seascape.DjSpItem
    Friend WithEvents DjSpItem19 As Seascape.DjSpItem
    Friend WithEvents DjSpItem20 As Seascape.DjSpItem
    Friend WithEvents DjSpItem21 As Seascape.DjSpItem
    Friend WithEvents DjSpItem8 As Seascape.DjSpItem
    Friend WithEvents DjSpItem9 As Seascape.DjSpItem
    Friend WithEvents DjSpItem10 As Seascape.DjSpItem
    Friend WithEvents DjSpItem11 As Seascape.DjSpItem
    Friend WithEvents DjSpItem12 As Seascape.DjSpItem
    Friend WithEvents DjSpItem13 As Seascape.DjSpItem
    Friend WithEvents DjSpItem14 As Seascape.DjSpItem
    Friend WithEvents DjSpItem7 As Seascape.DjSpItem
    Friend WithEvents DjSpItem6 As Seascape.DjSpItem
    Friend WithEvents DjSpItem5 As Seascape.DjSpItem
    Friend WithEvents DjSpItem4 As Seascape.DjSpItem
    Friend WithEvents DjSpItem3 As Seascape.DjSpItem
    Friend WithEvents DjSpItem2 As Seascape.DjSpItem
    Friend WithEvents DjSpItem1 As Seascape.DjSpItem
    Friend WithEvents DjSpItem36 As Seascape.DjSpItem
    Friend WithEvents DjSpItem37 As Seascape.DjSpItem
    Friend WithEvents DjSpItem38 As Seascape.DjSpItem
    Friend WithEvents DjSpItem39 As Seascape.DjSpItem
    Friend WithEvents DjSpItem40 As Seascape.DjSpItem
    Friend WithEvents DjSpItem41 As Seascape.DjSpItem
    Friend WithEvents DjSpItem42 As Seascape.DjSpItem
    Friend WithEvents DjSpItem43 As Seascape.DjSpItem
    Friend WithEvents DjSpItem44 As Seascape.DjSpItem
    Friend WithEvents DjSpItem45 As Seascape.DjSpItem
    Friend WithEvents DjSpItem46 As Seascape.DjSpItem
    Friend WithEvents DjSpItem47 As Seascape.DjSpItem
    Friend WithEvents DjSpItem48 As Seascape.DjSpItem
    Friend WithEvents DjSpItem49 As Seascape.DjSpItem
    Friend WithEvents DjSpItem50 As Seascape.DjSpItem
    Friend WithEvents DjSpItem51 As Seascape.DjSpItem
    Friend WithEvents DjSpItem52 As Seascape.DjSpItem
    Friend WithEvents DjSpItem53 As Seascape.DjSpItem
    Friend WithEvents DjSpItem54 As Seascape.DjSpItem
    Friend WithEvents DjSpItem55 As Seascape.DjSpItem
    Friend WithEvents DjSpItem56 As Seascape.DjSpItem
    Friend WithEvents DjSpItem57 As Seascape.DjSpItem
    Friend WithEvents DjSpItem58 As Seascape.DjSpItem
    Friend WithEvents DjSpItem59 As Seascape.DjSpItem
    Friend WithEvents DjSpItem60 As Seascape.DjSpItem
    Friend WithEvents DjSpItem61 As Seascape.DjSpItem
    Friend WithEvents DjSpItem62 As Seascape.DjSpItem
    Friend WithEvents DjSpItem63 As Seascape.DjSpItem
    Friend WithEvents DjSpItem64 As Seascape.DjSpItem
    Friend WithEvents DjSpItem65 As Seascape.DjSpItem
    Friend WithEvents DjSpItem66 As Seascape.DjSpItem
    Friend WithEvents DjSpItem67 As Seascape.DjSpItem
    Friend WithEvents DjSpItem68 As Seascape.DjSpItem
    Friend WithEvents DjSpItem69 As Seascape.DjSpItem
    Friend WithEvents DjSpItem70 As Seascape.DjSpItem
    Friend WithEvents butt_SaveJPG As System.Windows.Forms.Button
    Friend WithEvents butt_Print As System.Windows.Forms.Button
    Friend WithEvents butt_SaveExcel As System.Windows.Forms.Button
    Friend WithEvents butt_Refresh As System.Windows.Forms.Button
End Class
