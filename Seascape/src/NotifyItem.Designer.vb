<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NotifyItem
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
        Me.pic_Top = New System.Windows.Forms.PictureBox()
        Me.lab_Title = New System.Windows.Forms.Label()
        Me.pic_Bottom = New System.Windows.Forms.PictureBox()
        Me.butt_Del = New System.Windows.Forms.Button()
        Me.butt_Show = New System.Windows.Forms.Button()
        CType(Me.pic_Top, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Bottom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pic_Top
        '
        Me.pic_Top.BackColor = System.Drawing.Color.Transparent
        Me.pic_Top.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pic_Top.Dock = System.Windows.Forms.DockStyle.Top
        Me.pic_Top.Location = New System.Drawing.Point(0, 0)
        Me.pic_Top.Name = "pic_Top"
        Me.pic_Top.Size = New System.Drawing.Size(532, 5)
        Me.pic_Top.TabIndex = 41
        Me.pic_Top.TabStop = False
        '
        'lab_Title
        '
        Me.lab_Title.BackColor = System.Drawing.Color.Transparent
        Me.lab_Title.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lab_Title.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lab_Title.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lab_Title.Location = New System.Drawing.Point(75, 5)
        Me.lab_Title.Name = "lab_Title"
        Me.lab_Title.Size = New System.Drawing.Size(382, 61)
        Me.lab_Title.TabIndex = 42
        Me.lab_Title.Text = "有个客户下发了订单,到你门店提货请准备好货、务必4点前完成"
        Me.lab_Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pic_Bottom
        '
        Me.pic_Bottom.BackColor = System.Drawing.Color.Transparent
        Me.pic_Bottom.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pic_Bottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pic_Bottom.Location = New System.Drawing.Point(0, 66)
        Me.pic_Bottom.Name = "pic_Bottom"
        Me.pic_Bottom.Size = New System.Drawing.Size(532, 5)
        Me.pic_Bottom.TabIndex = 44
        Me.pic_Bottom.TabStop = False
        '
        'butt_Del
        '
        Me.butt_Del.Dock = System.Windows.Forms.DockStyle.Right
        Me.butt_Del.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butt_Del.Font = New System.Drawing.Font("微软雅黑", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Del.ForeColor = System.Drawing.Color.Red
        Me.butt_Del.Location = New System.Drawing.Point(457, 5)
        Me.butt_Del.Name = "butt_Del"
        Me.butt_Del.Size = New System.Drawing.Size(75, 61)
        Me.butt_Del.TabIndex = 46
        Me.butt_Del.Text = "看过"
        Me.butt_Del.UseVisualStyleBackColor = True
        '
        'butt_Show
        '
        Me.butt_Show.Dock = System.Windows.Forms.DockStyle.Left
        Me.butt_Show.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butt_Show.Font = New System.Drawing.Font("微软雅黑", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Show.ForeColor = System.Drawing.Color.Yellow
        Me.butt_Show.Location = New System.Drawing.Point(0, 5)
        Me.butt_Show.Name = "butt_Show"
        Me.butt_Show.Size = New System.Drawing.Size(75, 61)
        Me.butt_Show.TabIndex = 47
        Me.butt_Show.Text = "详细"
        Me.butt_Show.UseVisualStyleBackColor = True
        '
        'NotifyItem
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Controls.Add(Me.lab_Title)
        Me.Controls.Add(Me.butt_Show)
        Me.Controls.Add(Me.butt_Del)
        Me.Controls.Add(Me.pic_Bottom)
        Me.Controls.Add(Me.pic_Top)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("微软雅黑", 9.0!)
        Me.ForeColor = System.Drawing.Color.White
        Me.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "NotifyItem"
        Me.Size = New System.Drawing.Size(532, 71)
        CType(Me.pic_Top, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Bottom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pic_Top As System.Windows.Forms.PictureBox
    Friend WithEvents lab_Title As System.Windows.Forms.Label
    Friend WithEvents pic_Bottom As System.Windows.Forms.PictureBox
    Friend WithEvents butt_Del As System.Windows.Forms.Button
    Friend WithEvents butt_Show As System.Windows.Forms.Button
End Class
