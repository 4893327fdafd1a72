Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Chg_Add_Sky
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Chg_Add_Sky))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.text_newPassword = New System.Windows.Forms.TextBox()
        Me.lab_newPassword = New System.Windows.Forms.Label()
        Me.text_OldPassword = New System.Windows.Forms.TextBox()
        Me.lab_OldPassword = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.text_mc = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PicSky = New System.Windows.Forms.PictureBox()
        Me.text_Bh = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rab_Gm = New System.Windows.Forms.RadioButton()
        Me.rab_Sk = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.butt_Quit = New TouchPro.MicroLabel(Me.components)
        Me.butt_Save = New TouchPro.MicroLabel(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSky, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.butt_Quit)
        Me.Panel1.Controls.Add(Me.butt_Save)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.text_newPassword)
        Me.Panel1.Controls.Add(Me.lab_newPassword)
        Me.Panel1.Controls.Add(Me.text_OldPassword)
        Me.Panel1.Controls.Add(Me.lab_OldPassword)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.text_mc)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.PicSky)
        Me.Panel1.Controls.Add(Me.text_Bh)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(426, 307)
        Me.Panel1.TabIndex = 1
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(167, 220)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(255, 3)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 36
        Me.PictureBox1.TabStop = False
        '
        'text_newPassword
        '
        Me.text_newPassword.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.text_newPassword.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.text_newPassword.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.text_newPassword.ForeColor = System.Drawing.Color.White
        Me.text_newPassword.Location = New System.Drawing.Point(264, 185)
        Me.text_newPassword.Name = "text_newPassword"
        Me.text_newPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(45)
        Me.text_newPassword.Size = New System.Drawing.Size(151, 27)
        Me.text_newPassword.TabIndex = 5
        Me.text_newPassword.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lab_newPassword
        '
        Me.lab_newPassword.Location = New System.Drawing.Point(178, 187)
        Me.lab_newPassword.Name = "lab_newPassword"
        Me.lab_newPassword.Size = New System.Drawing.Size(81, 22)
        Me.lab_newPassword.TabIndex = 34
        Me.lab_newPassword.Text = "新密码:"
        Me.lab_newPassword.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'text_OldPassword
        '
        Me.text_OldPassword.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.text_OldPassword.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.text_OldPassword.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.text_OldPassword.ForeColor = System.Drawing.Color.White
        Me.text_OldPassword.Location = New System.Drawing.Point(264, 148)
        Me.text_OldPassword.Name = "text_OldPassword"
        Me.text_OldPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(45)
        Me.text_OldPassword.Size = New System.Drawing.Size(151, 27)
        Me.text_OldPassword.TabIndex = 4
        Me.text_OldPassword.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lab_OldPassword
        '
        Me.lab_OldPassword.AutoSize = True
        Me.lab_OldPassword.Location = New System.Drawing.Point(197, 150)
        Me.lab_OldPassword.Name = "lab_OldPassword"
        Me.lab_OldPassword.Size = New System.Drawing.Size(63, 22)
        Me.lab_OldPassword.TabIndex = 32
        Me.lab_OldPassword.Text = "原密码:"
        '
        'PictureBox2
        '
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(167, 53)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(255, 3)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 31
        Me.PictureBox2.TabStop = False
        '
        'text_mc
        '
        Me.text_mc.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.text_mc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.text_mc.ForeColor = System.Drawing.Color.White
        Me.text_mc.Location = New System.Drawing.Point(264, 67)
        Me.text_mc.Name = "text_mc"
        Me.text_mc.Size = New System.Drawing.Size(151, 22)
        Me.text_mc.TabIndex = 1
        Me.text_mc.Text = "收款员A"
        Me.text_mc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(166, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 22)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "收款员名称:"
        '
        'PicSky
        '
        Me.PicSky.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicSky.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicSky.Image = CType(resources.GetObject("PicSky.Image"), System.Drawing.Image)
        Me.PicSky.Location = New System.Drawing.Point(3, 43)
        Me.PicSky.Name = "PicSky"
        Me.PicSky.Size = New System.Drawing.Size(158, 190)
        Me.PicSky.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicSky.TabIndex = 2
        Me.PicSky.TabStop = False
        '
        'text_Bh
        '
        Me.text_Bh.BackColor = System.Drawing.Color.Black
        Me.text_Bh.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.text_Bh.ForeColor = System.Drawing.Color.White
        Me.text_Bh.Location = New System.Drawing.Point(264, 25)
        Me.text_Bh.MaxLength = 4
        Me.text_Bh.Name = "text_Bh"
        Me.text_Bh.Size = New System.Drawing.Size(151, 22)
        Me.text_Bh.TabIndex = 0
        Me.text_Bh.Text = "0001"
        Me.text_Bh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(168, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 22)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "收款员编号:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rab_Gm)
        Me.GroupBox1.Controls.Add(Me.rab_Sk)
        Me.GroupBox1.Location = New System.Drawing.Point(261, 87)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(160, 53)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'rab_Gm
        '
        Me.rab_Gm.AutoSize = True
        Me.rab_Gm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rab_Gm.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.rab_Gm.Location = New System.Drawing.Point(87, 17)
        Me.rab_Gm.Name = "rab_Gm"
        Me.rab_Gm.Size = New System.Drawing.Size(69, 31)
        Me.rab_Gm.TabIndex = 3
        Me.rab_Gm.TabStop = True
        Me.rab_Gm.Text = "管理"
        Me.rab_Gm.UseVisualStyleBackColor = True
        '
        'rab_Sk
        '
        Me.rab_Sk.AutoSize = True
        Me.rab_Sk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rab_Sk.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.rab_Sk.Location = New System.Drawing.Point(10, 17)
        Me.rab_Sk.Name = "rab_Sk"
        Me.rab_Sk.Size = New System.Drawing.Size(69, 31)
        Me.rab_Sk.TabIndex = 2
        Me.rab_Sk.TabStop = True
        Me.rab_Sk.Text = "收款"
        Me.rab_Sk.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(213, 108)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 22)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "权限:"
        '
        'butt_Quit
        '
        Me.butt_Quit.BackColor = System.Drawing.Color.Green
        Me.butt_Quit.clickColor = System.Drawing.Color.Red
        Me.butt_Quit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Quit.Image = CType(resources.GetObject("butt_Quit.Image"), System.Drawing.Image)
        Me.butt_Quit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_Quit.Location = New System.Drawing.Point(307, 238)
        Me.butt_Quit.Name = "butt_Quit"
        Me.butt_Quit.ObjMe = Nothing
        Me.butt_Quit.oldColor = System.Drawing.Color.Green
        Me.butt_Quit.Size = New System.Drawing.Size(98, 53)
        Me.butt_Quit.TabIndex = 38
        Me.butt_Quit.Text = "退出"
        Me.butt_Quit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.butt_Quit.touchSendText = False
        '
        'butt_Save
        '
        Me.butt_Save.BackColor = System.Drawing.Color.Green
        Me.butt_Save.clickColor = System.Drawing.Color.Red
        Me.butt_Save.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Save.Image = CType(resources.GetObject("butt_Save.Image"), System.Drawing.Image)
        Me.butt_Save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_Save.Location = New System.Drawing.Point(178, 238)
        Me.butt_Save.Name = "butt_Save"
        Me.butt_Save.ObjMe = Nothing
        Me.butt_Save.oldColor = System.Drawing.Color.Green
        Me.butt_Save.Size = New System.Drawing.Size(98, 53)
        Me.butt_Save.TabIndex = 3
        Me.butt_Save.Text = "保存"
        Me.butt_Save.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.butt_Save.touchSendText = False
        '
        'frm_Chg_Add_Sky
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Green
        Me.ClientSize = New System.Drawing.Size(432, 313)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frm_Chg_Add_Sky"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Chg_Add_Sky"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSky, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents butt_Quit As TouchPro.MicroLabel
    Friend WithEvents butt_Save As TouchPro.MicroLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents text_newPassword As System.Windows.Forms.TextBox
    Friend WithEvents lab_newPassword As System.Windows.Forms.Label
    Friend WithEvents text_OldPassword As System.Windows.Forms.TextBox
    Friend WithEvents lab_OldPassword As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents text_mc As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PicSky As System.Windows.Forms.PictureBox
    Friend WithEvents text_Bh As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rab_Gm As System.Windows.Forms.RadioButton
    Friend WithEvents rab_Sk As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
