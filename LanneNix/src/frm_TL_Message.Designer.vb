<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_TL_Message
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_TL_Message))
        Me.p_All = New System.Windows.Forms.Panel()
        Me.lab_Show = New System.Windows.Forms.Label()
        Me.p_Bottom = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.butt_Yes = New System.Windows.Forms.Button()
        Me.p_Title = New System.Windows.Forms.Panel()
        Me.lab_Title = New System.Windows.Forms.Label()
        Me.pic_Logo = New System.Windows.Forms.PictureBox()
        Me.p_All.SuspendLayout()
        Me.p_Bottom.SuspendLayout()
        Me.p_Title.SuspendLayout()
        CType(Me.pic_Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'p_All
        '
        Me.p_All.BackColor = System.Drawing.Color.White
        Me.p_All.Controls.Add(Me.lab_Show)
        Me.p_All.Controls.Add(Me.p_Bottom)
        Me.p_All.Dock = System.Windows.Forms.DockStyle.Fill
        Me.p_All.Location = New System.Drawing.Point(2, 152)
        Me.p_All.Name = "p_All"
        Me.p_All.Size = New System.Drawing.Size(594, 324)
        Me.p_All.TabIndex = 0
        '
        'lab_Show
        '
        Me.lab_Show.BackColor = System.Drawing.Color.SteelBlue
        Me.lab_Show.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lab_Show.Font = New System.Drawing.Font("微软雅黑", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_Show.ForeColor = System.Drawing.Color.White
        Me.lab_Show.Location = New System.Drawing.Point(0, 0)
        Me.lab_Show.Name = "lab_Show"
        Me.lab_Show.Size = New System.Drawing.Size(594, 255)
        Me.lab_Show.TabIndex = 2
        Me.lab_Show.Text = "信息提示"
        Me.lab_Show.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'p_Bottom
        '
        Me.p_Bottom.BackColor = System.Drawing.Color.CornflowerBlue
        Me.p_Bottom.Controls.Add(Me.Label1)
        Me.p_Bottom.Controls.Add(Me.butt_Yes)
        Me.p_Bottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.p_Bottom.Location = New System.Drawing.Point(0, 255)
        Me.p_Bottom.Name = "p_Bottom"
        Me.p_Bottom.Size = New System.Drawing.Size(594, 69)
        Me.p_Bottom.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Font = New System.Drawing.Font("微软雅黑", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(470, 69)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "(按ESC/回车键取消)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'butt_Yes
        '
        Me.butt_Yes.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butt_Yes.BackColor = System.Drawing.Color.SteelBlue
        Me.butt_Yes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Yes.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.butt_Yes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butt_Yes.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Yes.ForeColor = System.Drawing.Color.White
        Me.butt_Yes.Location = New System.Drawing.Point(476, 6)
        Me.butt_Yes.Name = "butt_Yes"
        Me.butt_Yes.Size = New System.Drawing.Size(113, 57)
        Me.butt_Yes.TabIndex = 2
        Me.butt_Yes.TabStop = False
        Me.butt_Yes.Text = "确认"
        Me.butt_Yes.UseVisualStyleBackColor = False
        '
        'p_Title
        '
        Me.p_Title.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.p_Title.Controls.Add(Me.lab_Title)
        Me.p_Title.Controls.Add(Me.pic_Logo)
        Me.p_Title.Dock = System.Windows.Forms.DockStyle.Top
        Me.p_Title.Location = New System.Drawing.Point(2, 2)
        Me.p_Title.Name = "p_Title"
        Me.p_Title.Size = New System.Drawing.Size(594, 150)
        Me.p_Title.TabIndex = 0
        '
        'lab_Title
        '
        Me.lab_Title.BackColor = System.Drawing.Color.CornflowerBlue
        Me.lab_Title.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lab_Title.Font = New System.Drawing.Font("微软雅黑", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_Title.ForeColor = System.Drawing.Color.White
        Me.lab_Title.Location = New System.Drawing.Point(145, 0)
        Me.lab_Title.Name = "lab_Title"
        Me.lab_Title.Size = New System.Drawing.Size(449, 150)
        Me.lab_Title.TabIndex = 3
        Me.lab_Title.Text = "系统提示"
        Me.lab_Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pic_Logo
        '
        Me.pic_Logo.BackColor = System.Drawing.Color.CornflowerBlue
        Me.pic_Logo.Dock = System.Windows.Forms.DockStyle.Left
        Me.pic_Logo.Image = CType(resources.GetObject("pic_Logo.Image"), System.Drawing.Image)
        Me.pic_Logo.Location = New System.Drawing.Point(0, 0)
        Me.pic_Logo.Name = "pic_Logo"
        Me.pic_Logo.Size = New System.Drawing.Size(145, 150)
        Me.pic_Logo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Logo.TabIndex = 2
        Me.pic_Logo.TabStop = False
        '
        'frm_TL_Message
        '
        Me.AcceptButton = Me.butt_Yes
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.CancelButton = Me.butt_Yes
        Me.ClientSize = New System.Drawing.Size(598, 478)
        Me.ControlBox = False
        Me.Controls.Add(Me.p_All)
        Me.Controls.Add(Me.p_Title)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_TL_Message"
        Me.Padding = New System.Windows.Forms.Padding(2)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.p_All.ResumeLayout(False)
        Me.p_Bottom.ResumeLayout(False)
        Me.p_Title.ResumeLayout(False)
        CType(Me.pic_Logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents p_All As System.Windows.Forms.Panel
    Friend WithEvents p_Title As System.Windows.Forms.Panel
    Friend WithEvents pic_Logo As System.Windows.Forms.PictureBox
    Friend WithEvents lab_Title As System.Windows.Forms.Label
    Friend WithEvents p_Bottom As System.Windows.Forms.Panel
    Friend WithEvents lab_Show As System.Windows.Forms.Label
    Friend WithEvents butt_Yes As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
