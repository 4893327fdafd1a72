<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetFirstXsNy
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetFirstXsNy))
        Me.p_Top = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.p_Bottom = New System.Windows.Forms.Panel()
        Me.butt_JzOk = New System.Windows.Forms.Label()
        Me.butt_Quit = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pic_Info = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.monNy = New System.Windows.Forms.MonthCalendar()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.p_Top.SuspendLayout()
        Me.p_Bottom.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.pic_Info, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'p_Top
        '
        Me.p_Top.Controls.Add(Me.Label1)
        Me.p_Top.Dock = System.Windows.Forms.DockStyle.Top
        Me.p_Top.Location = New System.Drawing.Point(0, 0)
        Me.p_Top.Name = "p_Top"
        Me.p_Top.Size = New System.Drawing.Size(570, 64)
        Me.p_Top.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label1.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(60, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(426, 41)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "第一次使用销售系统，请设置系统销售日期"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'p_Bottom
        '
        Me.p_Bottom.Controls.Add(Me.butt_JzOk)
        Me.p_Bottom.Controls.Add(Me.butt_Quit)
        Me.p_Bottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.p_Bottom.Location = New System.Drawing.Point(0, 476)
        Me.p_Bottom.Name = "p_Bottom"
        Me.p_Bottom.Size = New System.Drawing.Size(570, 69)
        Me.p_Bottom.TabIndex = 1
        '
        'butt_JzOk
        '
        Me.butt_JzOk.BackColor = System.Drawing.Color.Green
        Me.butt_JzOk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_JzOk.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_JzOk.ForeColor = System.Drawing.Color.Yellow
        Me.butt_JzOk.Location = New System.Drawing.Point(3, 4)
        Me.butt_JzOk.Name = "butt_JzOk"
        Me.butt_JzOk.Size = New System.Drawing.Size(155, 60)
        Me.butt_JzOk.TabIndex = 9
        Me.butt_JzOk.Text = "确认调整"
        Me.butt_JzOk.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butt_Quit
        '
        Me.butt_Quit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butt_Quit.BackColor = System.Drawing.Color.Green
        Me.butt_Quit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Quit.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Quit.ForeColor = System.Drawing.Color.Yellow
        Me.butt_Quit.Location = New System.Drawing.Point(411, 4)
        Me.butt_Quit.Name = "butt_Quit"
        Me.butt_Quit.Size = New System.Drawing.Size(155, 60)
        Me.butt_Quit.TabIndex = 8
        Me.butt_Quit.Text = "退出"
        Me.butt_Quit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(16, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(554, 112)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "系统销售日期与自然日期是有区别的,不一定一致，而是一个财务的结算日也是销售数据的标记日期." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "例如:" &
        "店铺在晚上8点进行交款工作，收款人员要将将钱箱中所有的输入上交，并可以将系统销售日期调整为第二天，那么再发生的销售数据就会被记录到第二天的销售数据库中便于财务核对"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.pic_Info)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 64)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(570, 169)
        Me.Panel1.TabIndex = 11
        '
        'pic_Info
        '
        Me.pic_Info.Dock = System.Windows.Forms.DockStyle.Left
        Me.pic_Info.Image = CType(resources.GetObject("pic_Info.Image"), System.Drawing.Image)
        Me.pic_Info.Location = New System.Drawing.Point(0, 0)
        Me.pic_Info.Name = "pic_Info"
        Me.pic_Info.Size = New System.Drawing.Size(16, 112)
        Me.pic_Info.TabIndex = 0
        Me.pic_Info.TabStop = False
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label3.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(0, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(570, 57)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "因为您是第一次使用此销售系统,所以请调整这个系统销售日期,一般可以将此日期调整成为您正常开业或销售的那一天" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(如果对此不太理解请致电我们进行咨询）"
        '
        'monNy
        '
        Me.monNy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.monNy.Location = New System.Drawing.Point(165, 245)
        Me.monNy.MaxSelectionCount = 1
        Me.monNy.Name = "monNy"
        Me.monNy.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label5.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(0, 424)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(570, 52)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "注意:当已经确认了系统销售日期的调整,如想再次调整那么只能使用日结功能进行此日期的调整了"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmSetFirstXsNy
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(570, 545)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.monNy)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.p_Bottom)
        Me.Controls.Add(Me.p_Top)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSetFirstXsNy"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "第一次使用请设置日期"
        Me.p_Top.ResumeLayout(False)
        Me.p_Bottom.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.pic_Info, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents p_Top As System.Windows.Forms.Panel
    Friend WithEvents p_Bottom As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents butt_Quit As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pic_Info As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents monNy As System.Windows.Forms.MonthCalendar
    Friend WithEvents butt_JzOk As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
