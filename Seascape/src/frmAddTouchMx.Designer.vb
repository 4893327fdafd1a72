<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddTouchMx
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddTouchMx))
        Me.GInfo = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.text_Tm = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.text_Spno = New System.Windows.Forms.TextBox
        Me.text_Lsj = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.text_longmc = New System.Windows.Forms.TextBox
        Me.text_Sr = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.butt_save = New System.Windows.Forms.Button
        Me.butt_Quit = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.butt_SelectBackcolor = New System.Windows.Forms.Button
        Me.lab_Show = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.ColorD = New System.Windows.Forms.ColorDialog
        Me.GInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'GInfo
        '
        Me.GInfo.Controls.Add(Me.Label5)
        Me.GInfo.Controls.Add(Me.text_Tm)
        Me.GInfo.Controls.Add(Me.Label4)
        Me.GInfo.Controls.Add(Me.text_Spno)
        Me.GInfo.Controls.Add(Me.text_Lsj)
        Me.GInfo.Controls.Add(Me.Label3)
        Me.GInfo.Controls.Add(Me.Label2)
        Me.GInfo.Controls.Add(Me.text_longmc)
        Me.GInfo.Controls.Add(Me.text_Sr)
        Me.GInfo.Controls.Add(Me.Label1)
        Me.GInfo.Location = New System.Drawing.Point(8, 11)
        Me.GInfo.Name = "GInfo"
        Me.GInfo.Size = New System.Drawing.Size(497, 168)
        Me.GInfo.TabIndex = 0
        Me.GInfo.TabStop = False
        Me.GInfo.Text = "添加单个商品信息"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(199, 66)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 17)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "商品条码:"
        '
        'text_Tm
        '
        Me.text_Tm.BackColor = System.Drawing.Color.White
        Me.text_Tm.Location = New System.Drawing.Point(262, 64)
        Me.text_Tm.Name = "text_Tm"
        Me.text_Tm.ReadOnly = True
        Me.text_Tm.Size = New System.Drawing.Size(222, 23)
        Me.text_Tm.TabIndex = 16
        Me.text_Tm.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 66)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 17)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "商品编号:"
        '
        'text_Spno
        '
        Me.text_Spno.BackColor = System.Drawing.Color.White
        Me.text_Spno.Location = New System.Drawing.Point(73, 64)
        Me.text_Spno.Name = "text_Spno"
        Me.text_Spno.ReadOnly = True
        Me.text_Spno.Size = New System.Drawing.Size(121, 23)
        Me.text_Spno.TabIndex = 14
        Me.text_Spno.TabStop = False
        '
        'text_Lsj
        '
        Me.text_Lsj.BackColor = System.Drawing.Color.White
        Me.text_Lsj.Location = New System.Drawing.Point(73, 136)
        Me.text_Lsj.Name = "text_Lsj"
        Me.text_Lsj.ReadOnly = True
        Me.text_Lsj.Size = New System.Drawing.Size(121, 23)
        Me.text_Lsj.TabIndex = 13
        Me.text_Lsj.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 139)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 17)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "零售价格:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 99)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 17)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "商品名称:"
        '
        'text_longmc
        '
        Me.text_longmc.BackColor = System.Drawing.Color.White
        Me.text_longmc.Location = New System.Drawing.Point(73, 97)
        Me.text_longmc.Name = "text_longmc"
        Me.text_longmc.ReadOnly = True
        Me.text_longmc.Size = New System.Drawing.Size(411, 23)
        Me.text_longmc.TabIndex = 7
        Me.text_longmc.TabStop = False
        '
        'text_Sr
        '
        Me.text_Sr.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.text_Sr.Location = New System.Drawing.Point(73, 29)
        Me.text_Sr.Name = "text_Sr"
        Me.text_Sr.Size = New System.Drawing.Size(411, 23)
        Me.text_Sr.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(35, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "输入:"
        '
        'butt_save
        '
        Me.butt_save.Image = CType(resources.GetObject("butt_save.Image"), System.Drawing.Image)
        Me.butt_save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_save.Location = New System.Drawing.Point(288, 274)
        Me.butt_save.Name = "butt_save"
        Me.butt_save.Size = New System.Drawing.Size(106, 32)
        Me.butt_save.TabIndex = 1
        Me.butt_save.Text = "保存(&S)"
        Me.butt_save.UseVisualStyleBackColor = True
        '
        'butt_Quit
        '
        Me.butt_Quit.Image = CType(resources.GetObject("butt_Quit.Image"), System.Drawing.Image)
        Me.butt_Quit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_Quit.Location = New System.Drawing.Point(399, 274)
        Me.butt_Quit.Name = "butt_Quit"
        Me.butt_Quit.Size = New System.Drawing.Size(106, 32)
        Me.butt_Quit.TabIndex = 4
        Me.butt_Quit.TabStop = False
        Me.butt_Quit.Text = "取消(&C)"
        Me.butt_Quit.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(134, 215)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(124, 32)
        Me.Button1.TabIndex = 22
        Me.Button1.Text = "选择前景颜色"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'butt_SelectBackcolor
        '
        Me.butt_SelectBackcolor.Location = New System.Drawing.Point(134, 182)
        Me.butt_SelectBackcolor.Name = "butt_SelectBackcolor"
        Me.butt_SelectBackcolor.Size = New System.Drawing.Size(124, 32)
        Me.butt_SelectBackcolor.TabIndex = 21
        Me.butt_SelectBackcolor.Text = "选择背景颜色"
        Me.butt_SelectBackcolor.UseVisualStyleBackColor = True
        '
        'lab_Show
        '
        Me.lab_Show.BackColor = System.Drawing.Color.Green
        Me.lab_Show.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lab_Show.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_Show.ForeColor = System.Drawing.Color.White
        Me.lab_Show.Location = New System.Drawing.Point(294, 182)
        Me.lab_Show.Name = "lab_Show"
        Me.lab_Show.Size = New System.Drawing.Size(142, 66)
        Me.lab_Show.TabIndex = 20
        Me.lab_Show.Text = "商品资料" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(12345678)"
        Me.lab_Show.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(70, 223)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 17)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "前景颜色:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(70, 189)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 17)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "背景颜色:"
        '
        'ColorD
        '
        Me.ColorD.Color = System.Drawing.Color.Green
        '
        'frmAddTouchMx
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(514, 318)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.butt_save)
        Me.Controls.Add(Me.butt_SelectBackcolor)
        Me.Controls.Add(Me.butt_Quit)
        Me.Controls.Add(Me.lab_Show)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.GInfo)
        Me.Controls.Add(Me.Label7)
        Me.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddTouchMx"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "添加单个商品项目"
        Me.GInfo.ResumeLayout(False)
        Me.GInfo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GInfo As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents text_longmc As System.Windows.Forms.TextBox
    Friend WithEvents text_Sr As System.Windows.Forms.TextBox
    Friend WithEvents text_Lsj As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents text_Tm As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents text_Spno As System.Windows.Forms.TextBox
    Friend WithEvents butt_save As System.Windows.Forms.Button
    Friend WithEvents butt_Quit As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents butt_SelectBackcolor As System.Windows.Forms.Button
    Friend WithEvents lab_Show As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ColorD As System.Windows.Forms.ColorDialog
End Class
