<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class meCheckBox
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(meCheckBox))
        Me.pic = New System.Windows.Forms.PictureBox()
        Me.labShow = New System.Windows.Forms.Label()
        CType(Me.pic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pic
        '
        Me.pic.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pic.Dock = System.Windows.Forms.DockStyle.Left
        Me.pic.Image = CType(resources.GetObject("pic.Image"), System.Drawing.Image)
        Me.pic.Location = New System.Drawing.Point(3, 3)
        Me.pic.Name = "pic"
        Me.pic.Size = New System.Drawing.Size(61, 58)
        Me.pic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic.TabIndex = 0
        Me.pic.TabStop = False
        '
        'labShow
        '
        Me.labShow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labShow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labShow.Location = New System.Drawing.Point(64, 3)
        Me.labShow.Name = "labShow"
        Me.labShow.Size = New System.Drawing.Size(176, 58)
        Me.labShow.TabIndex = 1
        Me.labShow.Text = "CheckBox"
        Me.labShow.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'meCheckBox
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Black
        Me.Controls.Add(Me.labShow)
        Me.Controls.Add(Me.pic)
        Me.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.Name = "meCheckBox"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Size = New System.Drawing.Size(243, 64)
        CType(Me.pic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pic As System.Windows.Forms.PictureBox
    Friend WithEvents labShow As System.Windows.Forms.Label

End Class
