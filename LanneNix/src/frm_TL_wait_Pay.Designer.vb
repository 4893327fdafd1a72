<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_TL_wait_Pay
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_TL_wait_Pay))
        Me.p_Title = New System.Windows.Forms.Panel
        Me.lab_Title = New System.Windows.Forms.Label
        Me.lab_Timer = New System.Windows.Forms.Label
        Me.pic_Logo = New System.Windows.Forms.PictureBox
        Me.text_OD = New System.Windows.Forms.Label
        Me.text_TD = New System.Windows.Forms.Label
        Me.text_TS = New System.Windows.Forms.Label
        Me.p_Bottom = New System.Windows.Forms.Panel
        Me.lab_Bottom = New System.Windows.Forms.Label
        Me.text_UD = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.text_Je = New System.Windows.Forms.Label
        Me.p_All = New System.Windows.Forms.Panel
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.p_Title.SuspendLayout()
        CType(Me.pic_Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.p_Bottom.SuspendLayout()
        Me.p_All.SuspendLayout()
        Me.SuspendLayout()
        '
        'p_Title
        '
        Me.p_Title.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.p_Title.Controls.Add(Me.lab_Title)
        Me.p_Title.Controls.Add(Me.lab_Timer)
        Me.p_Title.Controls.Add(Me.pic_Logo)
        Me.p_Title.Dock = System.Windows.Forms.DockStyle.Top
        Me.p_Title.Location = New System.Drawing.Point(0, 0)
        Me.p_Title.Name = "p_Title"
        Me.p_Title.Size = New System.Drawing.Size(596, 119)
        Me.p_Title.TabIndex = 1
        '
        'lab_Title
        '
        Me.lab_Title.BackColor = System.Drawing.Color.DodgerBlue
        Me.lab_Title.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lab_Title.Font = New System.Drawing.Font("微软雅黑", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_Title.ForeColor = System.Drawing.Color.White
        Me.lab_Title.Location = New System.Drawing.Point(115, 0)
        Me.lab_Title.Name = "lab_Title"
        Me.lab_Title.Size = New System.Drawing.Size(481, 85)
        Me.lab_Title.TabIndex = 1
        Me.lab_Title.Text = "等待【买家】确认付款..."
        Me.lab_Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lab_Timer
        '
        Me.lab_Timer.BackColor = System.Drawing.Color.CornflowerBlue
        Me.lab_Timer.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lab_Timer.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_Timer.ForeColor = System.Drawing.Color.Yellow
        Me.lab_Timer.Location = New System.Drawing.Point(115, 85)
        Me.lab_Timer.Name = "lab_Timer"
        Me.lab_Timer.Size = New System.Drawing.Size(481, 34)
        Me.lab_Timer.TabIndex = 3
        Me.lab_Timer.Text = "(当前时间)"
        Me.lab_Timer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pic_Logo
        '
        Me.pic_Logo.BackColor = System.Drawing.Color.DodgerBlue
        Me.pic_Logo.Dock = System.Windows.Forms.DockStyle.Left
        Me.pic_Logo.Image = CType(resources.GetObject("pic_Logo.Image"), System.Drawing.Image)
        Me.pic_Logo.Location = New System.Drawing.Point(0, 0)
        Me.pic_Logo.Name = "pic_Logo"
        Me.pic_Logo.Size = New System.Drawing.Size(115, 119)
        Me.pic_Logo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Logo.TabIndex = 0
        Me.pic_Logo.TabStop = False
        '
        'text_OD
        '
        Me.text_OD.AutoSize = True
        Me.text_OD.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.text_OD.Location = New System.Drawing.Point(3, 256)
        Me.text_OD.Name = "text_OD"
        Me.text_OD.Size = New System.Drawing.Size(74, 26)
        Me.text_OD.TabIndex = 2
        Me.text_OD.Text = "订单号:"
        '
        'text_TD
        '
        Me.text_TD.AutoSize = True
        Me.text_TD.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.text_TD.Location = New System.Drawing.Point(3, 311)
        Me.text_TD.Name = "text_TD"
        Me.text_TD.Size = New System.Drawing.Size(74, 26)
        Me.text_TD.TabIndex = 3
        Me.text_TD.Text = "交易号:"
        '
        'text_TS
        '
        Me.text_TS.BackColor = System.Drawing.Color.DodgerBlue
        Me.text_TS.Dock = System.Windows.Forms.DockStyle.Top
        Me.text_TS.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.text_TS.ForeColor = System.Drawing.Color.White
        Me.text_TS.Location = New System.Drawing.Point(0, 119)
        Me.text_TS.Name = "text_TS"
        Me.text_TS.Size = New System.Drawing.Size(596, 95)
        Me.text_TS.TabIndex = 4
        Me.text_TS.Text = "等待顾客支付..."
        Me.text_TS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'p_Bottom
        '
        Me.p_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.p_Bottom.Controls.Add(Me.lab_Bottom)
        Me.p_Bottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.p_Bottom.Location = New System.Drawing.Point(0, 411)
        Me.p_Bottom.Name = "p_Bottom"
        Me.p_Bottom.Size = New System.Drawing.Size(596, 65)
        Me.p_Bottom.TabIndex = 5
        '
        'lab_Bottom
        '
        Me.lab_Bottom.BackColor = System.Drawing.Color.DodgerBlue
        Me.lab_Bottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lab_Bottom.Font = New System.Drawing.Font("微软雅黑", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_Bottom.ForeColor = System.Drawing.Color.White
        Me.lab_Bottom.Location = New System.Drawing.Point(0, 0)
        Me.lab_Bottom.Name = "lab_Bottom"
        Me.lab_Bottom.Size = New System.Drawing.Size(596, 65)
        Me.lab_Bottom.TabIndex = 5
        Me.lab_Bottom.Text = "按【取消】或【ESC】放弃等待!"
        Me.lab_Bottom.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'text_UD
        '
        Me.text_UD.AutoSize = True
        Me.text_UD.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.text_UD.Location = New System.Drawing.Point(3, 365)
        Me.text_UD.Name = "text_UD"
        Me.text_UD.Size = New System.Drawing.Size(74, 26)
        Me.text_UD.TabIndex = 6
        Me.text_UD.Text = "买家号:"
        Me.text_UD.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 5000
        '
        'text_Je
        '
        Me.text_Je.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.text_Je.Font = New System.Drawing.Font("微软雅黑", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.text_Je.ForeColor = System.Drawing.Color.White
        Me.text_Je.Location = New System.Drawing.Point(0, 365)
        Me.text_Je.Name = "text_Je"
        Me.text_Je.Size = New System.Drawing.Size(596, 46)
        Me.text_Je.TabIndex = 7
        Me.text_Je.Text = "金额:0.00"
        Me.text_Je.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'p_All
        '
        Me.p_All.BackColor = System.Drawing.Color.CornflowerBlue
        Me.p_All.Controls.Add(Me.text_TS)
        Me.p_All.Controls.Add(Me.text_Je)
        Me.p_All.Controls.Add(Me.p_Title)
        Me.p_All.Controls.Add(Me.p_Bottom)
        Me.p_All.Controls.Add(Me.text_UD)
        Me.p_All.Controls.Add(Me.text_TD)
        Me.p_All.Controls.Add(Me.text_OD)
        Me.p_All.Dock = System.Windows.Forms.DockStyle.Fill
        Me.p_All.Location = New System.Drawing.Point(2, 2)
        Me.p_All.Name = "p_All"
        Me.p_All.Size = New System.Drawing.Size(596, 476)
        Me.p_All.TabIndex = 8
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'frm_TL_wait_Pay
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(600, 480)
        Me.ControlBox = False
        Me.Controls.Add(Me.p_All)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_TL_wait_Pay"
        Me.Padding = New System.Windows.Forms.Padding(2)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.p_Title.ResumeLayout(False)
        CType(Me.pic_Logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p_Bottom.ResumeLayout(False)
        Me.p_All.ResumeLayout(False)
        Me.p_All.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents p_Title As System.Windows.Forms.Panel
    Friend WithEvents pic_Logo As System.Windows.Forms.PictureBox
    Friend WithEvents lab_Title As System.Windows.Forms.Label
    Friend WithEvents text_OD As System.Windows.Forms.Label
    Friend WithEvents text_TD As System.Windows.Forms.Label
    Friend WithEvents text_TS As System.Windows.Forms.Label
    Friend WithEvents p_Bottom As System.Windows.Forms.Panel
    Friend WithEvents lab_Bottom As System.Windows.Forms.Label
    Friend WithEvents text_UD As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents text_Je As System.Windows.Forms.Label
    Friend WithEvents p_All As System.Windows.Forms.Panel
    Friend WithEvents lab_Timer As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
End Class
