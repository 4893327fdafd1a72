<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SpUserDefined
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SpUserDefined))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.butt_quit = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Tv = New System.Windows.Forms.TreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.PMain = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel1.Controls.Add(Me.butt_quit)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 577)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1028, 46)
        Me.Panel1.TabIndex = 0
        '
        'butt_quit
        '
        Me.butt_quit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butt_quit.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_quit.Image = CType(resources.GetObject("butt_quit.Image"), System.Drawing.Image)
        Me.butt_quit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_quit.Location = New System.Drawing.Point(882, 3)
        Me.butt_quit.Name = "butt_quit"
        Me.butt_quit.Size = New System.Drawing.Size(143, 38)
        Me.butt_quit.TabIndex = 0
        Me.butt_quit.Text = "退出(&Q)"
        Me.butt_quit.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1028, 42)
        Me.Panel2.TabIndex = 1
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(5, 2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(46, 38)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("黑体", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(61, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(279, 33)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "商品自定义触摸屏"
        '
        'Tv
        '
        Me.Tv.BackColor = System.Drawing.Color.White
        Me.Tv.Dock = System.Windows.Forms.DockStyle.Left
        Me.Tv.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tv.HideSelection = False
        Me.Tv.ImageIndex = 0
        Me.Tv.ImageList = Me.ImageList1
        Me.Tv.Location = New System.Drawing.Point(0, 42)
        Me.Tv.Name = "Tv"
        Me.Tv.SelectedImageIndex = 0
        Me.Tv.Size = New System.Drawing.Size(271, 535)
        Me.Tv.StateImageList = Me.ImageList1
        Me.Tv.TabIndex = 2
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Group.ico")
        Me.ImageList1.Images.SetKeyName(1, "ASPxScheduler.ico")
        Me.ImageList1.Images.SetKeyName(2, "ASPxSpellChecker.ico")
        Me.ImageList1.Images.SetKeyName(3, "XtraCharts-web.ico")
        Me.ImageList1.Images.SetKeyName(4, "Demo_Dashboard.png")
        Me.ImageList1.Images.SetKeyName(5, "Demo_KeyProperty_Guid.png")
        Me.ImageList1.Images.SetKeyName(6, "bullets-16x16.png")
        Me.ImageList1.Images.SetKeyName(7, "Calculator.png")
        Me.ImageList1.Images.SetKeyName(8, "Object_Task.png")
        Me.ImageList1.Images.SetKeyName(9, "Demo_Localization_de_de.png")
        Me.ImageList1.Images.SetKeyName(10, "Demo_Dashboard_SwitchViaViewVariants.png")
        Me.ImageList1.Images.SetKeyName(11, "Demo_Dashboard_AdvancedDashboard.png")
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(271, 42)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(5, 535)
        Me.Splitter1.TabIndex = 3
        Me.Splitter1.TabStop = False
        '
        'PMain
        '
        Me.PMain.BackColor = System.Drawing.Color.White
        Me.PMain.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PMain.Location = New System.Drawing.Point(276, 42)
        Me.PMain.Name = "PMain"
        Me.PMain.Size = New System.Drawing.Size(752, 535)
        Me.PMain.TabIndex = 4
        '
        'SpUserDefined
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1028, 623)
        Me.Controls.Add(Me.PMain)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.Tv)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "SpUserDefined"
        Me.Text = "触摸商品销售设置"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Tv As System.Windows.Forms.TreeView
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents PMain As System.Windows.Forms.Panel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents butt_quit As System.Windows.Forms.Button
End Class
