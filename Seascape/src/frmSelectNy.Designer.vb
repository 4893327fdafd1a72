<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectNy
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelectNy))
        Me.p_ALL = New System.Windows.Forms.Panel()
        Me.butt_Yes = New TouchPro.MicroLabel(Me.components)
        Me.butt_Quit = New TouchPro.MicroLabel(Me.components)
        Me.d_Ny = New System.Windows.Forms.Label()
        Me.MicroLabel1 = New TouchPro.MicroLabel(Me.components)
        Me.MicroLabel2 = New TouchPro.MicroLabel(Me.components)
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.lab_Title = New System.Windows.Forms.Label()
        Me.p_ALL.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'p_ALL
        '
        Me.p_ALL.BackColor = System.Drawing.Color.Black
        Me.p_ALL.Controls.Add(Me.butt_Yes)
        Me.p_ALL.Controls.Add(Me.butt_Quit)
        Me.p_ALL.Controls.Add(Me.d_Ny)
        Me.p_ALL.Controls.Add(Me.MicroLabel1)
        Me.p_ALL.Controls.Add(Me.MicroLabel2)
        Me.p_ALL.Controls.Add(Me.PictureBox4)
        Me.p_ALL.Controls.Add(Me.lab_Title)
        Me.p_ALL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.p_ALL.Location = New System.Drawing.Point(3, 3)
        Me.p_ALL.Name = "p_ALL"
        Me.p_ALL.Size = New System.Drawing.Size(506, 293)
        Me.p_ALL.TabIndex = 0
        '
        'butt_Yes
        '
        Me.butt_Yes.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butt_Yes.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_Yes.clickColor = System.Drawing.Color.Red
        Me.butt_Yes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Yes.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Yes.ForeColor = System.Drawing.Color.White
        Me.butt_Yes.Image = CType(resources.GetObject("butt_Yes.Image"), System.Drawing.Image)
        Me.butt_Yes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_Yes.Location = New System.Drawing.Point(41, 211)
        Me.butt_Yes.Name = "butt_Yes"
        Me.butt_Yes.ObjMe = Nothing
        Me.butt_Yes.oldColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_Yes.Size = New System.Drawing.Size(198, 63)
        Me.butt_Yes.TabIndex = 68
        Me.butt_Yes.Text = "确认(Enter)"
        Me.butt_Yes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butt_Yes.touchSendText = False
        '
        'butt_Quit
        '
        Me.butt_Quit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butt_Quit.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_Quit.clickColor = System.Drawing.Color.Red
        Me.butt_Quit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Quit.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Quit.ForeColor = System.Drawing.Color.White
        Me.butt_Quit.Image = CType(resources.GetObject("butt_Quit.Image"), System.Drawing.Image)
        Me.butt_Quit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_Quit.Location = New System.Drawing.Point(283, 211)
        Me.butt_Quit.Name = "butt_Quit"
        Me.butt_Quit.ObjMe = Nothing
        Me.butt_Quit.oldColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_Quit.Size = New System.Drawing.Size(198, 63)
        Me.butt_Quit.TabIndex = 67
        Me.butt_Quit.Text = "取消(ESC)"
        Me.butt_Quit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butt_Quit.touchSendText = False
        '
        'd_Ny
        '
        Me.d_Ny.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.d_Ny.Font = New System.Drawing.Font("微软雅黑", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.d_Ny.ForeColor = System.Drawing.Color.Red
        Me.d_Ny.Location = New System.Drawing.Point(53, 74)
        Me.d_Ny.Name = "d_Ny"
        Me.d_Ny.Size = New System.Drawing.Size(239, 58)
        Me.d_Ny.TabIndex = 66
        Me.d_Ny.Text = "2011-08-01"
        Me.d_Ny.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MicroLabel1
        '
        Me.MicroLabel1.BackColor = System.Drawing.Color.Green
        Me.MicroLabel1.clickColor = System.Drawing.Color.Blue
        Me.MicroLabel1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MicroLabel1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MicroLabel1.Font = New System.Drawing.Font("宋体", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.MicroLabel1.ForeColor = System.Drawing.Color.White
        Me.MicroLabel1.Location = New System.Drawing.Point(405, 74)
        Me.MicroLabel1.Name = "MicroLabel1"
        Me.MicroLabel1.ObjMe = Nothing
        Me.MicroLabel1.oldColor = System.Drawing.Color.Green
        Me.MicroLabel1.Size = New System.Drawing.Size(64, 55)
        Me.MicroLabel1.TabIndex = 65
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
        Me.MicroLabel2.Location = New System.Drawing.Point(316, 74)
        Me.MicroLabel2.Name = "MicroLabel2"
        Me.MicroLabel2.ObjMe = Nothing
        Me.MicroLabel2.oldColor = System.Drawing.Color.Green
        Me.MicroLabel2.Size = New System.Drawing.Size(64, 55)
        Me.MicroLabel2.TabIndex = 64
        Me.MicroLabel2.Text = "+"
        Me.MicroLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MicroLabel2.touchSendText = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.BackgroundImage = CType(resources.GetObject("PictureBox4.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox4.Location = New System.Drawing.Point(0, 52)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(506, 5)
        Me.PictureBox4.TabIndex = 40
        Me.PictureBox4.TabStop = False
        '
        'lab_Title
        '
        Me.lab_Title.BackColor = System.Drawing.Color.Black
        Me.lab_Title.Dock = System.Windows.Forms.DockStyle.Top
        Me.lab_Title.Font = New System.Drawing.Font("微软雅黑", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_Title.ForeColor = System.Drawing.Color.White
        Me.lab_Title.Location = New System.Drawing.Point(0, 0)
        Me.lab_Title.Name = "lab_Title"
        Me.lab_Title.Size = New System.Drawing.Size(506, 52)
        Me.lab_Title.TabIndex = 39
        Me.lab_Title.Text = "请调整日期"
        Me.lab_Title.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmSelectNy
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(512, 299)
        Me.Controls.Add(Me.p_ALL)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frmSelectNy"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmSelectNy"
        Me.p_ALL.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents p_ALL As System.Windows.Forms.Panel
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents lab_Title As System.Windows.Forms.Label
    Friend WithEvents d_Ny As System.Windows.Forms.Label
    Friend WithEvents MicroLabel1 As TouchPro.MicroLabel
    Friend WithEvents MicroLabel2 As TouchPro.MicroLabel
    Friend WithEvents butt_Yes As TouchPro.MicroLabel
    Friend WithEvents butt_Quit As TouchPro.MicroLabel
End Class
