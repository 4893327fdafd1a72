<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Kw_SelectItem
    Inherits GroupPageBrower.GmItem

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Kw_SelectItem))
        Me.pic_Top = New System.Windows.Forms.PictureBox
        Me.lab_Show = New System.Windows.Forms.Label
        Me.pic_Bottom = New System.Windows.Forms.PictureBox
        CType(Me.pic_Top, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Bottom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pic_Top
        '
        Me.pic_Top.BackColor = System.Drawing.Color.Transparent
        Me.pic_Top.BackgroundImage = CType(resources.GetObject("pic_Top.BackgroundImage"), System.Drawing.Image)
        Me.pic_Top.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pic_Top.Dock = System.Windows.Forms.DockStyle.Top
        Me.pic_Top.Location = New System.Drawing.Point(0, 0)
        Me.pic_Top.Name = "pic_Top"
        Me.pic_Top.Size = New System.Drawing.Size(189, 5)
        Me.pic_Top.TabIndex = 41
        Me.pic_Top.TabStop = False
        Me.pic_Top.Visible = False
        '
        'lab_Show
        '
        Me.lab_Show.BackColor = System.Drawing.Color.Transparent
        Me.lab_Show.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lab_Show.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_Show.ForeColor = System.Drawing.Color.Yellow
        Me.lab_Show.Location = New System.Drawing.Point(0, 5)
        Me.lab_Show.Name = "lab_Show"
        Me.lab_Show.Size = New System.Drawing.Size(189, 68)
        Me.lab_Show.TabIndex = 43
        Me.lab_Show.Text = "显示客户需求" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "可以多行显示"
        Me.lab_Show.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pic_Bottom
        '
        Me.pic_Bottom.BackColor = System.Drawing.Color.Transparent
        Me.pic_Bottom.BackgroundImage = CType(resources.GetObject("pic_Bottom.BackgroundImage"), System.Drawing.Image)
        Me.pic_Bottom.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pic_Bottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pic_Bottom.Location = New System.Drawing.Point(0, 73)
        Me.pic_Bottom.Name = "pic_Bottom"
        Me.pic_Bottom.Size = New System.Drawing.Size(189, 5)
        Me.pic_Bottom.TabIndex = 44
        Me.pic_Bottom.TabStop = False
        '
        'Kw_SelectItem
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Controls.Add(Me.lab_Show)
        Me.Controls.Add(Me.pic_Bottom)
        Me.Controls.Add(Me.pic_Top)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("微软雅黑", 9.0!)
        Me.ForeColor = System.Drawing.Color.White
        Me.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "Kw_SelectItem"
        Me.Size = New System.Drawing.Size(189, 78)
        CType(Me.pic_Top, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Bottom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pic_Top As System.Windows.Forms.PictureBox
    Friend WithEvents lab_Show As System.Windows.Forms.Label
    Friend WithEvents pic_Bottom As System.Windows.Forms.PictureBox

End Class
