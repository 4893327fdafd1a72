<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class quickSaleItem
    Inherits GroupPageBrower.GmItem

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(quickSaleItem))
        Me.lab_Spno = New System.Windows.Forms.Label
        Me.lab_Spgg = New System.Windows.Forms.Label
        Me.pic_Top = New System.Windows.Forms.PictureBox
        Me.lab_longmc = New System.Windows.Forms.Label
        Me.lab_Lsj = New System.Windows.Forms.Label
        Me.pic_Bottom = New System.Windows.Forms.PictureBox
        Me.butt_PC_Sale = New Sp_Touch_Item
        CType(Me.pic_Top, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Bottom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lab_Spno
        '
        Me.lab_Spno.BackColor = System.Drawing.Color.Transparent
        Me.lab_Spno.Dock = System.Windows.Forms.DockStyle.Top
        Me.lab_Spno.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_Spno.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lab_Spno.Location = New System.Drawing.Point(0, 0)
        Me.lab_Spno.Name = "lab_Spno"
        Me.lab_Spno.Size = New System.Drawing.Size(241, 16)
        Me.lab_Spno.TabIndex = 0
        Me.lab_Spno.Text = "00000001[6901028149211]"
        '
        'lab_Spgg
        '
        Me.lab_Spgg.BackColor = System.Drawing.Color.Transparent
        Me.lab_Spgg.Dock = System.Windows.Forms.DockStyle.Top
        Me.lab_Spgg.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_Spgg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lab_Spgg.Location = New System.Drawing.Point(0, 16)
        Me.lab_Spgg.Name = "lab_Spgg"
        Me.lab_Spgg.Size = New System.Drawing.Size(241, 17)
        Me.lab_Spgg.TabIndex = 1
        Me.lab_Spgg.Text = "商品规格"
        '
        'pic_Top
        '
        Me.pic_Top.BackColor = System.Drawing.Color.Transparent
        Me.pic_Top.BackgroundImage = CType(resources.GetObject("pic_Top.BackgroundImage"), System.Drawing.Image)
        Me.pic_Top.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pic_Top.Dock = System.Windows.Forms.DockStyle.Top
        Me.pic_Top.Location = New System.Drawing.Point(0, 33)
        Me.pic_Top.Name = "pic_Top"
        Me.pic_Top.Size = New System.Drawing.Size(241, 5)
        Me.pic_Top.TabIndex = 41
        Me.pic_Top.TabStop = False
        '
        'lab_longmc
        '
        Me.lab_longmc.BackColor = System.Drawing.Color.Transparent
        Me.lab_longmc.Dock = System.Windows.Forms.DockStyle.Top
        Me.lab_longmc.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_longmc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lab_longmc.Location = New System.Drawing.Point(0, 38)
        Me.lab_longmc.Name = "lab_longmc"
        Me.lab_longmc.Size = New System.Drawing.Size(241, 32)
        Me.lab_longmc.TabIndex = 42
        Me.lab_longmc.Text = "(商品名称)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(商品名称)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.lab_longmc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lab_Lsj
        '
        Me.lab_Lsj.BackColor = System.Drawing.Color.Transparent
        Me.lab_Lsj.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lab_Lsj.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_Lsj.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lab_Lsj.Location = New System.Drawing.Point(0, 70)
        Me.lab_Lsj.Name = "lab_Lsj"
        Me.lab_Lsj.Size = New System.Drawing.Size(241, 30)
        Me.lab_Lsj.TabIndex = 43
        Me.lab_Lsj.Text = "零售价:0.00"
        Me.lab_Lsj.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pic_Bottom
        '
        Me.pic_Bottom.BackColor = System.Drawing.Color.Transparent
        Me.pic_Bottom.BackgroundImage = CType(resources.GetObject("pic_Bottom.BackgroundImage"), System.Drawing.Image)
        Me.pic_Bottom.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pic_Bottom.Dock = System.Windows.Forms.DockStyle.Top
        Me.pic_Bottom.Location = New System.Drawing.Point(0, 70)
        Me.pic_Bottom.Name = "pic_Bottom"
        Me.pic_Bottom.Size = New System.Drawing.Size(241, 5)
        Me.pic_Bottom.TabIndex = 44
        Me.pic_Bottom.TabStop = False
        '
        'butt_PC_Sale
        '
        Me.butt_PC_Sale.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butt_PC_Sale.BackColor = System.Drawing.Color.Transparent
        Me.butt_PC_Sale.checkedColor = System.Drawing.Color.Red
        Me.butt_PC_Sale.clickColor = System.Drawing.Color.Red
        Me.butt_PC_Sale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_PC_Sale.drawColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_PC_Sale.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_PC_Sale.ForeColor = System.Drawing.Color.White
        Me.butt_PC_Sale.isChecked = False
        Me.butt_PC_Sale.Location = New System.Drawing.Point(169, 0)
        Me.butt_PC_Sale.Name = "butt_PC_Sale"
        Me.butt_PC_Sale.ObjMe = Nothing
        Me.butt_PC_Sale.opacity = CType(255, Byte)
        Me.butt_PC_Sale.parentid = ""
        Me.butt_PC_Sale.radius = 10
        Me.butt_PC_Sale.showtext = "称重"
        Me.butt_PC_Sale.Size = New System.Drawing.Size(71, 33)
        Me.butt_PC_Sale.SK = ""
        Me.butt_PC_Sale.TabIndex = 127
        Me.butt_PC_Sale.Tag = "称重"
        Me.butt_PC_Sale.touchSendText = False
        '
        'quickSaleItem
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Controls.Add(Me.butt_PC_Sale)
        Me.Controls.Add(Me.pic_Bottom)
        Me.Controls.Add(Me.lab_Lsj)
        Me.Controls.Add(Me.lab_longmc)
        Me.Controls.Add(Me.pic_Top)
        Me.Controls.Add(Me.lab_Spgg)
        Me.Controls.Add(Me.lab_Spno)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("微软雅黑", 9.0!)
        Me.ForeColor = System.Drawing.Color.White
        Me.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "quickSaleItem"
        Me.Size = New System.Drawing.Size(241, 100)
        CType(Me.pic_Top, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Bottom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lab_Spno As System.Windows.Forms.Label
    Friend WithEvents lab_Spgg As System.Windows.Forms.Label
    Friend WithEvents pic_Top As System.Windows.Forms.PictureBox
    Friend WithEvents lab_longmc As System.Windows.Forms.Label
    Friend WithEvents lab_Lsj As System.Windows.Forms.Label
    Friend WithEvents pic_Bottom As System.Windows.Forms.PictureBox
    Friend WithEvents butt_PC_Sale As Seascape.Sp_Touch_Item
End Class
