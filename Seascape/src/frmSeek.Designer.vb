<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSeek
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSeek))
        Me.pTitle = New System.Windows.Forms.Panel()
        Me.labT = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.pGn = New System.Windows.Forms.Panel()
        Me.IG = New GroupTools.IGroupI()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.pPrint = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pSeek = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pDown = New System.Windows.Forms.PictureBox()
        Me.pUp = New System.Windows.Forms.PictureBox()
        Me.pShu = New System.Windows.Forms.PictureBox()
        Me.pShowTop = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.labshowTitle = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.labShow = New System.Windows.Forms.TextBox()
        Me.pTitle.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pGn.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pSeek, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pShu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pShowTop.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'pTitle
        '
        Me.pTitle.Controls.Add(Me.labT)
        Me.pTitle.Controls.Add(Me.Label1)
        Me.pTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTitle.Location = New System.Drawing.Point(0, 0)
        Me.pTitle.Name = "pTitle"
        Me.pTitle.Size = New System.Drawing.Size(800, 52)
        Me.pTitle.TabIndex = 0
        '
        'labT
        '
        Me.labT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labT.BackColor = System.Drawing.Color.Black
        Me.labT.Font = New System.Drawing.Font("微软雅黑", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labT.ForeColor = System.Drawing.Color.Red
        Me.labT.Location = New System.Drawing.Point(175, 19)
        Me.labT.Name = "labT"
        Me.labT.Size = New System.Drawing.Size(622, 31)
        Me.labT.TabIndex = 1
        Me.labT.Text = "报表日期:2011-09-06 收款员:0002 四字名称"
        Me.labT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.Label1.Font = New System.Drawing.Font("微软雅黑", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(159, 52)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "报表查询"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.BackgroundImage = CType(resources.GetObject("PictureBox4.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox4.Location = New System.Drawing.Point(0, 52)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(800, 5)
        Me.PictureBox4.TabIndex = 38
        Me.PictureBox4.TabStop = False
        '
        'pGn
        '
        Me.pGn.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pGn.Controls.Add(Me.IG)
        Me.pGn.Dock = System.Windows.Forms.DockStyle.Left
        Me.pGn.Location = New System.Drawing.Point(0, 57)
        Me.pGn.Name = "pGn"
        Me.pGn.Size = New System.Drawing.Size(426, 444)
        Me.pGn.TabIndex = 39
        '
        'IG
        '
        Me.IG.AllowPaging = False
        Me.IG.AllowSelected = True
        Me.IG.AutoHeight = False
        Me.IG.BackColor = System.Drawing.Color.Black
        Me.IG.Dock = System.Windows.Forms.DockStyle.Fill
        Me.IG.Location = New System.Drawing.Point(0, 0)
        Me.IG.Mig = 1
        Me.IG.Name = "IG"
        Me.IG.NoSelectColor = System.Drawing.Color.White
        Me.IG.OpaCity = CType(100, Short)
        Me.IG.Page = 1
        Me.IG.SelectBorderColor = System.Drawing.Color.Blue
        Me.IG.SelectBorderstyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.IG.SelectBorderWidth = CType(3, Short)
        Me.IG.SelectColor = System.Drawing.Color.Teal
        Me.IG.SelectImage = Nothing
        Me.IG.SelectImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.IG.SelectIndex = CType(-1, Short)
        Me.IG.SelectItem = Nothing
        Me.IG.SelectMode = GroupTools.IGroupI.SelectStyle.Line
        Me.IG.SelectShowBorderStyle = False
        Me.IG.SetLayOut = GroupTools.IGroupI.LayoutStyle.Flow
        Me.IG.SetRowType = GroupTools.IGroupI.RowType.Fixed
        Me.IG.ShowScrollbar = True
        Me.IG.Size = New System.Drawing.Size(426, 444)
        Me.IG.TabIndex = 5
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.pPrint)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.pSeek)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.pDown)
        Me.Panel1.Controls.Add(Me.pUp)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 501)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(800, 99)
        Me.Panel1.TabIndex = 40
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(427, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(252, 27)
        Me.Label7.TabIndex = 46
        Me.Label7.Text = "请先查询出内容再【打印】"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.Location = New System.Drawing.Point(661, 67)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(158, 23)
        Me.Label6.TabIndex = 45
        Me.Label6.Text = "(退出ESC)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(706, 9)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(54, 55)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 44
        Me.PictureBox3.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.Location = New System.Drawing.Point(307, 67)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 22)
        Me.Label5.TabIndex = 43
        Me.Label5.Text = "(打印F8)"
        '
        'pPrint
        '
        Me.pPrint.BackColor = System.Drawing.Color.Transparent
        Me.pPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pPrint.Image = CType(resources.GetObject("pPrint.Image"), System.Drawing.Image)
        Me.pPrint.Location = New System.Drawing.Point(315, 9)
        Me.pPrint.Name = "pPrint"
        Me.pPrint.Size = New System.Drawing.Size(54, 55)
        Me.pPrint.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pPrint.TabIndex = 42
        Me.pPrint.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.Location = New System.Drawing.Point(192, 67)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 22)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "(查询F12)"
        '
        'pSeek
        '
        Me.pSeek.BackColor = System.Drawing.Color.Transparent
        Me.pSeek.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pSeek.Image = CType(resources.GetObject("pSeek.Image"), System.Drawing.Image)
        Me.pSeek.Location = New System.Drawing.Point(208, 9)
        Me.pSeek.Name = "pSeek"
        Me.pSeek.Size = New System.Drawing.Size(54, 55)
        Me.pSeek.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pSeek.TabIndex = 40
        Me.pSeek.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.Location = New System.Drawing.Point(102, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 22)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = "(下箭头)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 22)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "(上箭头)"
        '
        'pDown
        '
        Me.pDown.BackColor = System.Drawing.Color.Transparent
        Me.pDown.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pDown.Image = CType(resources.GetObject("pDown.Image"), System.Drawing.Image)
        Me.pDown.Location = New System.Drawing.Point(106, 9)
        Me.pDown.Name = "pDown"
        Me.pDown.Size = New System.Drawing.Size(58, 55)
        Me.pDown.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pDown.TabIndex = 37
        Me.pDown.TabStop = False
        '
        'pUp
        '
        Me.pUp.BackColor = System.Drawing.Color.Transparent
        Me.pUp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pUp.Image = CType(resources.GetObject("pUp.Image"), System.Drawing.Image)
        Me.pUp.Location = New System.Drawing.Point(16, 9)
        Me.pUp.Name = "pUp"
        Me.pUp.Size = New System.Drawing.Size(58, 55)
        Me.pUp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pUp.TabIndex = 36
        Me.pUp.TabStop = False
        '
        'pShu
        '
        Me.pShu.Dock = System.Windows.Forms.DockStyle.Left
        Me.pShu.Image = CType(resources.GetObject("pShu.Image"), System.Drawing.Image)
        Me.pShu.Location = New System.Drawing.Point(426, 57)
        Me.pShu.Name = "pShu"
        Me.pShu.Size = New System.Drawing.Size(1, 444)
        Me.pShu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pShu.TabIndex = 41
        Me.pShu.TabStop = False
        '
        'pShowTop
        '
        Me.pShowTop.Controls.Add(Me.PictureBox1)
        Me.pShowTop.Controls.Add(Me.labshowTitle)
        Me.pShowTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pShowTop.Location = New System.Drawing.Point(427, 57)
        Me.pShowTop.Name = "pShowTop"
        Me.pShowTop.Size = New System.Drawing.Size(373, 77)
        Me.pShowTop.TabIndex = 42
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox1.Location = New System.Drawing.Point(0, 72)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(373, 5)
        Me.PictureBox1.TabIndex = 39
        Me.PictureBox1.TabStop = False
        '
        'labshowTitle
        '
        Me.labshowTitle.BackColor = System.Drawing.Color.Black
        Me.labshowTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labshowTitle.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labshowTitle.ForeColor = System.Drawing.Color.White
        Me.labshowTitle.Location = New System.Drawing.Point(0, 0)
        Me.labshowTitle.Name = "labshowTitle"
        Me.labshowTitle.Size = New System.Drawing.Size(373, 77)
        Me.labshowTitle.TabIndex = 2
        Me.labshowTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.labShow)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(427, 134)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(373, 367)
        Me.Panel2.TabIndex = 43
        '
        'labShow
        '
        Me.labShow.BackColor = System.Drawing.Color.Black
        Me.labShow.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.labShow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labShow.Font = New System.Drawing.Font("宋体", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labShow.ForeColor = System.Drawing.Color.White
        Me.labShow.Location = New System.Drawing.Point(0, 0)
        Me.labShow.Multiline = True
        Me.labShow.Name = "labShow"
        Me.labShow.ReadOnly = True
        Me.labShow.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.labShow.Size = New System.Drawing.Size(369, 363)
        Me.labShow.TabIndex = 0
        '
        'frmSeek
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.pShowTop)
        Me.Controls.Add(Me.pShu)
        Me.Controls.Add(Me.pGn)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.pTitle)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSeek"
        Me.Text = "frmSeek"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pTitle.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pGn.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pSeek, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pShu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pShowTop.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pTitle As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents pGn As System.Windows.Forms.Panel
    Friend WithEvents IG As GroupTools.IGroupI
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pDown As System.Windows.Forms.PictureBox
    Friend WithEvents pUp As System.Windows.Forms.PictureBox
    Friend WithEvents pShu As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents pPrint As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents pSeek As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents labT As System.Windows.Forms.Label
    Friend WithEvents pShowTop As System.Windows.Forms.Panel
    Friend WithEvents labshowTitle As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents labShow As System.Windows.Forms.TextBox
End Class
