<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_PCR_Info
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_PCR_Info))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lab_theme = New System.Windows.Forms.Label()
        Me.butt_accept_and_Send = New TouchPro.MicroLabel(Me.components)
        Me.lab_md_info = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lab_xsny = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lab_Rq = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.butt_quit = New TouchPro.MicroLabel(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Controls.Add(Me.lab_theme)
        Me.Panel1.Controls.Add(Me.butt_accept_and_Send)
        Me.Panel1.Controls.Add(Me.lab_md_info)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.lab_xsny)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.lab_Rq)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.butt_quit)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(5, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(673, 448)
        Me.Panel1.TabIndex = 0
        '
        'lab_theme
        '
        Me.lab_theme.Font = New System.Drawing.Font("宋体", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_theme.ForeColor = System.Drawing.Color.Yellow
        Me.lab_theme.Location = New System.Drawing.Point(138, 190)
        Me.lab_theme.Name = "lab_theme"
        Me.lab_theme.Size = New System.Drawing.Size(526, 86)
        Me.lab_theme.TabIndex = 60
        Me.lab_theme.Text = "标签主题"
        '
        'butt_accept_and_Send
        '
        Me.butt_accept_and_Send.BackColor = System.Drawing.Color.Green
        Me.butt_accept_and_Send.clickColor = System.Drawing.Color.Red
        Me.butt_accept_and_Send.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_accept_and_Send.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_accept_and_Send.ForeColor = System.Drawing.Color.White
        Me.butt_accept_and_Send.Image = CType(resources.GetObject("butt_accept_and_Send.Image"), System.Drawing.Image)
        Me.butt_accept_and_Send.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_accept_and_Send.Location = New System.Drawing.Point(446, 399)
        Me.butt_accept_and_Send.Name = "butt_accept_and_Send"
        Me.butt_accept_and_Send.ObjMe = Nothing
        Me.butt_accept_and_Send.oldColor = System.Drawing.Color.Green
        Me.butt_accept_and_Send.Size = New System.Drawing.Size(111, 45)
        Me.butt_accept_and_Send.TabIndex = 57
        Me.butt_accept_and_Send.Text = "添加"
        Me.butt_accept_and_Send.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butt_accept_and_Send.touchSendText = False
        '
        'lab_md_info
        '
        Me.lab_md_info.AutoSize = True
        Me.lab_md_info.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_md_info.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lab_md_info.Location = New System.Drawing.Point(140, 125)
        Me.lab_md_info.Name = "lab_md_info"
        Me.lab_md_info.Size = New System.Drawing.Size(205, 24)
        Me.lab_md_info.TabIndex = 55
        Me.lab_md_info.Text = "0001.0001.0001 "
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(10, 191)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(123, 24)
        Me.Label7.TabIndex = 54
        Me.Label7.Text = "标签主题:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(15, 125)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(123, 24)
        Me.Label6.TabIndex = 53
        Me.Label6.Text = "门店信息:"
        '
        'lab_xsny
        '
        Me.lab_xsny.AutoSize = True
        Me.lab_xsny.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_xsny.ForeColor = System.Drawing.Color.Magenta
        Me.lab_xsny.Location = New System.Drawing.Point(418, 68)
        Me.lab_xsny.Name = "lab_xsny"
        Me.lab_xsny.Size = New System.Drawing.Size(140, 24)
        Me.lab_xsny.TabIndex = 52
        Me.lab_xsny.Text = "2019-12-12"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(289, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(123, 24)
        Me.Label5.TabIndex = 51
        Me.Label5.Text = "日结日期:"
        '
        'lab_Rq
        '
        Me.lab_Rq.AutoSize = True
        Me.lab_Rq.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_Rq.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lab_Rq.Location = New System.Drawing.Point(140, 67)
        Me.lab_Rq.Name = "lab_Rq"
        Me.lab_Rq.Size = New System.Drawing.Size(140, 24)
        Me.lab_Rq.TabIndex = 50
        Me.lab_Rq.Text = "2019-12-12"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(15, 67)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(123, 24)
        Me.Label4.TabIndex = 49
        Me.Label4.Text = "自然日期:"
        '
        'butt_quit
        '
        Me.butt_quit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butt_quit.BackColor = System.Drawing.Color.Red
        Me.butt_quit.clickColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_quit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_quit.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_quit.ForeColor = System.Drawing.Color.White
        Me.butt_quit.Image = CType(resources.GetObject("butt_quit.Image"), System.Drawing.Image)
        Me.butt_quit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_quit.Location = New System.Drawing.Point(564, 400)
        Me.butt_quit.Name = "butt_quit"
        Me.butt_quit.ObjMe = Nothing
        Me.butt_quit.oldColor = System.Drawing.Color.Red
        Me.butt_quit.Size = New System.Drawing.Size(103, 45)
        Me.butt_quit.TabIndex = 48
        Me.butt_quit.Text = "退出"
        Me.butt_quit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butt_quit.touchSendText = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(8, 394)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(659, 3)
        Me.Label3.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(145, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(375, 3)
        Me.Label2.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(251, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(135, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "标价签申请"
        '
        'frm_PCR_Info
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(683, 458)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_PCR_Info"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "标价签申请"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents butt_quit As TouchPro.MicroLabel
    Friend WithEvents lab_xsny As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lab_Rq As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lab_md_info As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents butt_accept_and_Send As TouchPro.MicroLabel
    Friend WithEvents lab_theme As System.Windows.Forms.Label
End Class
