<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ShowTouchGroup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ShowTouchGroup))
        Me.p_Top = New System.Windows.Forms.Panel()
        Me.p_Bottom = New System.Windows.Forms.Panel()
        Me.p_Left = New System.Windows.Forms.Panel()
        Me.IG = New GroupTools.IGroupI()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.butt_MoveDown = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.butt_PageMoveUp = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.butt_DelPage = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.butt_AddPage = New System.Windows.Forms.PictureBox()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.p_Page = New System.Windows.Forms.Panel()
        Me.TouchPage = New Seascape.TouchOnePage()
        Me.p_Left.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.butt_MoveDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butt_PageMoveUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butt_DelPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butt_AddPage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.p_Page.SuspendLayout()
        Me.SuspendLayout()
        '
        'p_Top
        '
        Me.p_Top.Dock = System.Windows.Forms.DockStyle.Top
        Me.p_Top.Location = New System.Drawing.Point(0, 0)
        Me.p_Top.Name = "p_Top"
        Me.p_Top.Size = New System.Drawing.Size(833, 57)
        Me.p_Top.TabIndex = 0
        Me.p_Top.Visible = False
        '
        'p_Bottom
        '
        Me.p_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.p_Bottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.p_Bottom.Location = New System.Drawing.Point(273, 709)
        Me.p_Bottom.Name = "p_Bottom"
        Me.p_Bottom.Size = New System.Drawing.Size(560, 79)
        Me.p_Bottom.TabIndex = 1
        Me.p_Bottom.Visible = False
        '
        'p_Left
        '
        Me.p_Left.Controls.Add(Me.IG)
        Me.p_Left.Controls.Add(Me.Panel2)
        Me.p_Left.Dock = System.Windows.Forms.DockStyle.Left
        Me.p_Left.Location = New System.Drawing.Point(0, 57)
        Me.p_Left.Name = "p_Left"
        Me.p_Left.Size = New System.Drawing.Size(268, 731)
        Me.p_Left.TabIndex = 2
        '
        'IG
        '
        Me.IG.AllowPaging = False
        Me.IG.AllowSelected = True
        Me.IG.AutoHeight = False
        Me.IG.AutoScroll = True
        Me.IG.BackColor = System.Drawing.Color.White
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
        Me.IG.SelectColor = System.Drawing.Color.Red
        Me.IG.SelectImage = Nothing
        Me.IG.SelectImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.IG.SelectIndex = CType(-1, Short)
        Me.IG.SelectItem = Nothing
        Me.IG.SelectMode = GroupTools.IGroupI.SelectStyle.OneClickCancel
        Me.IG.SelectShowBorderStyle = False
        Me.IG.SetLayOut = GroupTools.IGroupI.LayoutStyle.Stretch
        Me.IG.SetRowType = GroupTools.IGroupI.RowType.OneRow
        Me.IG.ShowScrollbar = True
        Me.IG.Size = New System.Drawing.Size(268, 652)
        Me.IG.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.butt_MoveDown)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.butt_PageMoveUp)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.butt_DelPage)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.butt_AddPage)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Panel2.Location = New System.Drawing.Point(0, 652)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(268, 79)
        Me.Panel2.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(131, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 17)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "向下移动"
        Me.Label4.Visible = False
        '
        'butt_MoveDown
        '
        Me.butt_MoveDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butt_MoveDown.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_MoveDown.Image = CType(resources.GetObject("butt_MoveDown.Image"), System.Drawing.Image)
        Me.butt_MoveDown.Location = New System.Drawing.Point(144, 11)
        Me.butt_MoveDown.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.butt_MoveDown.Name = "butt_MoveDown"
        Me.butt_MoveDown.Size = New System.Drawing.Size(32, 32)
        Me.butt_MoveDown.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.butt_MoveDown.TabIndex = 7
        Me.butt_MoveDown.TabStop = False
        Me.butt_MoveDown.Visible = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(64, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 17)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "向上移动"
        Me.Label3.Visible = False
        '
        'butt_PageMoveUp
        '
        Me.butt_PageMoveUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butt_PageMoveUp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_PageMoveUp.Image = CType(resources.GetObject("butt_PageMoveUp.Image"), System.Drawing.Image)
        Me.butt_PageMoveUp.Location = New System.Drawing.Point(76, 11)
        Me.butt_PageMoveUp.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.butt_PageMoveUp.Name = "butt_PageMoveUp"
        Me.butt_PageMoveUp.Size = New System.Drawing.Size(32, 32)
        Me.butt_PageMoveUp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.butt_PageMoveUp.TabIndex = 5
        Me.butt_PageMoveUp.TabStop = False
        Me.butt_PageMoveUp.Visible = False
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(195, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 17)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "删除选中页"
        Me.Label2.Visible = False
        '
        'butt_DelPage
        '
        Me.butt_DelPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butt_DelPage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_DelPage.Image = CType(resources.GetObject("butt_DelPage.Image"), System.Drawing.Image)
        Me.butt_DelPage.Location = New System.Drawing.Point(214, 12)
        Me.butt_DelPage.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.butt_DelPage.Name = "butt_DelPage"
        Me.butt_DelPage.Size = New System.Drawing.Size(32, 32)
        Me.butt_DelPage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.butt_DelPage.TabIndex = 3
        Me.butt_DelPage.TabStop = False
        Me.butt_DelPage.Visible = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 17)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "添加一页"
        '
        'butt_AddPage
        '
        Me.butt_AddPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butt_AddPage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_AddPage.Image = CType(resources.GetObject("butt_AddPage.Image"), System.Drawing.Image)
        Me.butt_AddPage.Location = New System.Drawing.Point(17, 12)
        Me.butt_AddPage.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.butt_AddPage.Name = "butt_AddPage"
        Me.butt_AddPage.Size = New System.Drawing.Size(32, 32)
        Me.butt_AddPage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.butt_AddPage.TabIndex = 1
        Me.butt_AddPage.TabStop = False
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Splitter1.Location = New System.Drawing.Point(268, 57)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(5, 731)
        Me.Splitter1.TabIndex = 3
        Me.Splitter1.TabStop = False
        '
        'p_Page
        '
        Me.p_Page.AutoScroll = True
        Me.p_Page.BackColor = System.Drawing.Color.Gray
        Me.p_Page.Controls.Add(Me.TouchPage)
        Me.p_Page.Dock = System.Windows.Forms.DockStyle.Fill
        Me.p_Page.Location = New System.Drawing.Point(273, 57)
        Me.p_Page.Name = "p_Page"
        Me.p_Page.Size = New System.Drawing.Size(560, 652)
        Me.p_Page.TabIndex = 6
        '
        'TouchPage
        '
        Me.TouchPage.BackColor = System.Drawing.Color.DimGray
        Me.TouchPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TouchPage.ForeColor = System.Drawing.Color.Black
        Me.TouchPage.Location = New System.Drawing.Point(105, 27)
        Me.TouchPage.Name = "TouchPage"
        Me.TouchPage.Size = New System.Drawing.Size(342, 603)
        Me.TouchPage.TabIndex = 0
        Me.TouchPage.Visible = False
        '
        'ShowTouchGroup
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.p_Page)
        Me.Controls.Add(Me.p_Bottom)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.p_Left)
        Me.Controls.Add(Me.p_Top)
        Me.Name = "ShowTouchGroup"
        Me.Size = New System.Drawing.Size(833, 788)
        Me.p_Left.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.butt_MoveDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butt_PageMoveUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butt_DelPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butt_AddPage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p_Page.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents p_Top As System.Windows.Forms.Panel
    Friend WithEvents p_Bottom As System.Windows.Forms.Panel
    Friend WithEvents p_Left As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents IG As GroupTools.IGroupI
    Friend WithEvents p_Page As System.Windows.Forms.Panel
    Friend WithEvents TouchPage As Seascape.TouchOnePage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents butt_AddPage As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents butt_MoveDown As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents butt_PageMoveUp As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents butt_DelPage As System.Windows.Forms.PictureBox

End Class
