<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuItem
    Inherits GroupTools.iGroupItem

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MenuItem))
        Me.labSm = New System.Windows.Forms.Label()
        Me.PicShow = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.PicShow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'labSm
        '
        Me.labSm.BackColor = System.Drawing.Color.Transparent
        Me.labSm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labSm.Font = New System.Drawing.Font("黑体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labSm.Location = New System.Drawing.Point(56, 0)
        Me.labSm.Name = "labSm"
        Me.labSm.Size = New System.Drawing.Size(305, 55)
        Me.labSm.TabIndex = 0
        Me.labSm.Text = "主程序的一个界面"
        Me.labSm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PicShow
        '
        Me.PicShow.Dock = System.Windows.Forms.DockStyle.Left
        Me.PicShow.Image = CType(resources.GetObject("PicShow.Image"), System.Drawing.Image)
        Me.PicShow.Location = New System.Drawing.Point(0, 0)
        Me.PicShow.Name = "PicShow"
        Me.PicShow.Size = New System.Drawing.Size(56, 55)
        Me.PicShow.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicShow.TabIndex = 1
        Me.PicShow.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 55)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(361, 5)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'MenuItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.labSm)
        Me.Controls.Add(Me.PicShow)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "MenuItem"
        Me.Size = New System.Drawing.Size(361, 60)
        CType(Me.PicShow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents labSm As System.Windows.Forms.Label
    Friend WithEvents PicShow As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

End Class
