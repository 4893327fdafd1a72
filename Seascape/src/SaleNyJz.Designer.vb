<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SaleNyJz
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SaleNyJz))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.textNow = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.textJzNy = New System.Windows.Forms.Label
        Me.buttDown = New System.Windows.Forms.Button
        Me.buttUp = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.labJzOk = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lab_MoreDay = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(634, 91)
        Me.Panel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("微软雅黑", 42.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(197, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(174, 75)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "日结"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.textNow)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(8, 97)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(614, 74)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "当前的销售日期"
        '
        'textNow
        '
        Me.textNow.BackColor = System.Drawing.Color.Black
        Me.textNow.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.textNow.Enabled = False
        Me.textNow.Font = New System.Drawing.Font("微软雅黑", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.textNow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.textNow.Location = New System.Drawing.Point(135, 20)
        Me.textNow.Name = "textNow"
        Me.textNow.ReadOnly = True
        Me.textNow.Size = New System.Drawing.Size(370, 47)
        Me.textNow.TabIndex = 2
        Me.textNow.TabStop = False
        Me.textNow.Text = "2010-05-26"
        Me.textNow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("黑体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(149, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(161, 24)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "当前的销售日期"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.textJzNy)
        Me.GroupBox2.Controls.Add(Me.buttDown)
        Me.GroupBox2.Controls.Add(Me.buttUp)
        Me.GroupBox2.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.White
        Me.GroupBox2.Location = New System.Drawing.Point(8, 172)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(614, 114)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "结账后日期"
        '
        'textJzNy
        '
        Me.textJzNy.Font = New System.Drawing.Font("微软雅黑", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.textJzNy.ForeColor = System.Drawing.Color.Red
        Me.textJzNy.Location = New System.Drawing.Point(168, 27)
        Me.textJzNy.Name = "textJzNy"
        Me.textJzNy.Size = New System.Drawing.Size(311, 64)
        Me.textJzNy.TabIndex = 8
        Me.textJzNy.Text = "2011-08-01"
        Me.textJzNy.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'buttDown
        '
        Me.buttDown.BackgroundImage = CType(resources.GetObject("buttDown.BackgroundImage"), System.Drawing.Image)
        Me.buttDown.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.buttDown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.buttDown.Location = New System.Drawing.Point(533, 26)
        Me.buttDown.Name = "buttDown"
        Me.buttDown.Size = New System.Drawing.Size(75, 68)
        Me.buttDown.TabIndex = 7
        Me.buttDown.TabStop = False
        Me.buttDown.UseVisualStyleBackColor = True
        Me.buttDown.Visible = False
        '
        'buttUp
        '
        Me.buttUp.BackgroundImage = CType(resources.GetObject("buttUp.BackgroundImage"), System.Drawing.Image)
        Me.buttUp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.buttUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.buttUp.Location = New System.Drawing.Point(7, 27)
        Me.buttUp.Name = "buttUp"
        Me.buttUp.Size = New System.Drawing.Size(75, 68)
        Me.buttUp.TabIndex = 6
        Me.buttUp.TabStop = False
        Me.buttUp.UseVisualStyleBackColor = True
        Me.buttUp.Visible = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("黑体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(12, 291)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(418, 24)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "提示:结账后,系统将使用新的日期进行销售"
        '
        'labJzOk
        '
        Me.labJzOk.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.labJzOk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labJzOk.Font = New System.Drawing.Font("微软雅黑", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labJzOk.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labJzOk.Location = New System.Drawing.Point(44, 324)
        Me.labJzOk.Name = "labJzOk"
        Me.labJzOk.Size = New System.Drawing.Size(228, 110)
        Me.labJzOk.TabIndex = 6
        Me.labJzOk.Text = "确认结账(1)"
        Me.labJzOk.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label3.Font = New System.Drawing.Font("微软雅黑", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(371, 324)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(228, 110)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "现在不结账(0)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lab_MoreDay
        '
        Me.lab_MoreDay.AutoSize = True
        Me.lab_MoreDay.Font = New System.Drawing.Font("微软雅黑", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_MoreDay.ForeColor = System.Drawing.Color.Red
        Me.lab_MoreDay.Location = New System.Drawing.Point(118, 447)
        Me.lab_MoreDay.Name = "lab_MoreDay"
        Me.lab_MoreDay.Size = New System.Drawing.Size(435, 31)
        Me.lab_MoreDay.TabIndex = 8
        Me.lab_MoreDay.Text = "按F12可以启动日期调整(现在禁止调整)"
        '
        'SaleNyJz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(634, 502)
        Me.Controls.Add(Me.lab_MoreDay)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.labJzOk)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SaleNyJz"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "请进行日结工作"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents textNow As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents buttDown As System.Windows.Forms.Button
    Friend WithEvents buttUp As System.Windows.Forms.Button
    Friend WithEvents textJzNy As System.Windows.Forms.Label
    Friend WithEvents labJzOk As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lab_MoreDay As System.Windows.Forms.Label
End Class
