<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGetPdSpxx
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGetPdSpxx))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.labwsh = New System.Windows.Forms.Label()
        Me.lablsj = New System.Windows.Forms.Label()
        Me.labjhj = New System.Windows.Forms.Label()
        Me.labdw = New System.Windows.Forms.Label()
        Me.labspgg = New System.Windows.Forms.Label()
        Me.labmc = New System.Windows.Forms.Label()
        Me.labtm = New System.Windows.Forms.Label()
        Me.pBottom = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Pb = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.labdssl = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.pBottom.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Controls.Add(Me.labwsh)
        Me.Panel1.Controls.Add(Me.lablsj)
        Me.Panel1.Controls.Add(Me.labjhj)
        Me.Panel1.Controls.Add(Me.labdw)
        Me.Panel1.Controls.Add(Me.labspgg)
        Me.Panel1.Controls.Add(Me.labmc)
        Me.Panel1.Controls.Add(Me.labtm)
        Me.Panel1.Controls.Add(Me.pBottom)
        Me.Panel1.Controls.Add(Me.Pb)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(570, 373)
        Me.Panel1.TabIndex = 0
        '
        'labwsh
        '
        Me.labwsh.BackColor = System.Drawing.Color.Black
        Me.labwsh.Font = New System.Drawing.Font("黑体", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labwsh.ForeColor = System.Drawing.Color.Red
        Me.labwsh.Location = New System.Drawing.Point(8, 168)
        Me.labwsh.Name = "labwsh"
        Me.labwsh.Size = New System.Drawing.Size(544, 58)
        Me.labwsh.TabIndex = 25
        Me.labwsh.Text = "此商品存在未审核数据:12.00"
        Me.labwsh.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labwsh.Visible = False
        '
        'lablsj
        '
        Me.lablsj.BackColor = System.Drawing.Color.Black
        Me.lablsj.Font = New System.Drawing.Font("黑体", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lablsj.ForeColor = System.Drawing.Color.White
        Me.lablsj.Location = New System.Drawing.Point(247, 133)
        Me.lablsj.Name = "lablsj"
        Me.lablsj.Size = New System.Drawing.Size(197, 23)
        Me.lablsj.TabIndex = 23
        Me.lablsj.Text = "售价:25.86"
        Me.lablsj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labjhj
        '
        Me.labjhj.BackColor = System.Drawing.Color.Black
        Me.labjhj.Font = New System.Drawing.Font("黑体", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labjhj.ForeColor = System.Drawing.Color.White
        Me.labjhj.Location = New System.Drawing.Point(10, 133)
        Me.labjhj.Name = "labjhj"
        Me.labjhj.Size = New System.Drawing.Size(197, 23)
        Me.labjhj.TabIndex = 22
        Me.labjhj.Text = "进价:22.58"
        Me.labjhj.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labdw
        '
        Me.labdw.BackColor = System.Drawing.Color.Black
        Me.labdw.Font = New System.Drawing.Font("黑体", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labdw.ForeColor = System.Drawing.Color.White
        Me.labdw.Location = New System.Drawing.Point(10, 96)
        Me.labdw.Name = "labdw"
        Me.labdw.Size = New System.Drawing.Size(130, 23)
        Me.labdw.TabIndex = 21
        Me.labdw.Text = "单位:瓶"
        Me.labdw.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labspgg
        '
        Me.labspgg.BackColor = System.Drawing.Color.Black
        Me.labspgg.Font = New System.Drawing.Font("黑体", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labspgg.ForeColor = System.Drawing.Color.White
        Me.labspgg.Location = New System.Drawing.Point(247, 63)
        Me.labspgg.Name = "labspgg"
        Me.labspgg.Size = New System.Drawing.Size(197, 23)
        Me.labspgg.TabIndex = 20
        Me.labspgg.Text = "规格:256*12"
        Me.labspgg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labmc
        '
        Me.labmc.BackColor = System.Drawing.Color.Black
        Me.labmc.Font = New System.Drawing.Font("黑体", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labmc.ForeColor = System.Drawing.Color.White
        Me.labmc.Location = New System.Drawing.Point(8, 35)
        Me.labmc.Name = "labmc"
        Me.labmc.Size = New System.Drawing.Size(544, 23)
        Me.labmc.TabIndex = 19
        Me.labmc.Text = "名称:【12345678】测试商品名称可能很长带上规格和单位"
        Me.labmc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labtm
        '
        Me.labtm.BackColor = System.Drawing.Color.Black
        Me.labtm.Font = New System.Drawing.Font("黑体", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labtm.ForeColor = System.Drawing.Color.White
        Me.labtm.Location = New System.Drawing.Point(8, 63)
        Me.labtm.Name = "labtm"
        Me.labtm.Size = New System.Drawing.Size(233, 23)
        Me.labtm.TabIndex = 18
        Me.labtm.Text = "条码:1234567890123"
        Me.labtm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pBottom
        '
        Me.pBottom.BackColor = System.Drawing.Color.Black
        Me.pBottom.Controls.Add(Me.labdssl)
        Me.pBottom.Controls.Add(Me.PictureBox2)
        Me.pBottom.Controls.Add(Me.Label2)
        Me.pBottom.Controls.Add(Me.PictureBox1)
        Me.pBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pBottom.Location = New System.Drawing.Point(0, 243)
        Me.pBottom.Name = "pBottom"
        Me.pBottom.Size = New System.Drawing.Size(570, 130)
        Me.pBottom.TabIndex = 16
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BackgroundImage = CType(resources.GetObject("PictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox2.Location = New System.Drawing.Point(0, 104)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(570, 3)
        Me.PictureBox2.TabIndex = 19
        Me.PictureBox2.TabStop = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Black
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Font = New System.Drawing.Font("黑体", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Silver
        Me.Label2.Location = New System.Drawing.Point(0, 107)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(570, 23)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "(输入盘点数量,按【回车】确认【取消】返回)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(570, 3)
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'Pb
        '
        Me.Pb.BackColor = System.Drawing.Color.Transparent
        Me.Pb.BackgroundImage = CType(resources.GetObject("Pb.BackgroundImage"), System.Drawing.Image)
        Me.Pb.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Pb.Dock = System.Windows.Forms.DockStyle.Top
        Me.Pb.Location = New System.Drawing.Point(0, 23)
        Me.Pb.Name = "Pb"
        Me.Pb.Size = New System.Drawing.Size(570, 3)
        Me.Pb.TabIndex = 15
        Me.Pb.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("黑体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Silver
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(570, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "商品基本信息"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labdssl
        '
        Me.labdssl.BackColor = System.Drawing.Color.Black
        Me.labdssl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labdssl.Font = New System.Drawing.Font("黑体", 42.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labdssl.ForeColor = System.Drawing.Color.White
        Me.labdssl.Location = New System.Drawing.Point(0, 3)
        Me.labdssl.Name = "labdssl"
        Me.labdssl.Size = New System.Drawing.Size(570, 101)
        Me.labdssl.TabIndex = 25
        Me.labdssl.Text = "存货数:5.00"
        Me.labdssl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmGetPdSpxx
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmGetPdSpxx"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Size = New System.Drawing.Size(576, 379)
        Me.Panel1.ResumeLayout(False)
        Me.pBottom.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Pb As System.Windows.Forms.PictureBox
    Friend WithEvents pBottom As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents labtm As System.Windows.Forms.Label
    Friend WithEvents labmc As System.Windows.Forms.Label
    Friend WithEvents labspgg As System.Windows.Forms.Label
    Friend WithEvents labdw As System.Windows.Forms.Label
    Friend WithEvents lablsj As System.Windows.Forms.Label
    Friend WithEvents labjhj As System.Windows.Forms.Label
    Friend WithEvents labwsh As System.Windows.Forms.Label
    Friend WithEvents labdssl As System.Windows.Forms.Label

End Class
