<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddTouchItem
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddTouchItem))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.butt_SelectBackcolor = New System.Windows.Forms.Button()
        Me.lab_Show = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.text_Name = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.text_Id = New System.Windows.Forms.TextBox()
        Me.lab_Id = New System.Windows.Forms.Label()
        Me.butt_Quit = New System.Windows.Forms.Button()
        Me.butt_save = New System.Windows.Forms.Button()
        Me.ColorD = New System.Windows.Forms.ColorDialog()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.butt_SelectBackcolor)
        Me.GroupBox1.Controls.Add(Me.lab_Show)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.text_Name)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.text_Id)
        Me.GroupBox1.Controls.Add(Me.lab_Id)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(369, 182)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "添加分组"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(86, 144)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(109, 32)
        Me.Button1.TabIndex = 9
        Me.Button1.TabStop = False
        Me.Button1.Text = "选择前景颜色"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'butt_SelectBackcolor
        '
        Me.butt_SelectBackcolor.Location = New System.Drawing.Point(86, 111)
        Me.butt_SelectBackcolor.Name = "butt_SelectBackcolor"
        Me.butt_SelectBackcolor.Size = New System.Drawing.Size(109, 32)
        Me.butt_SelectBackcolor.TabIndex = 8
        Me.butt_SelectBackcolor.TabStop = False
        Me.butt_SelectBackcolor.Text = "选择背景颜色"
        Me.butt_SelectBackcolor.UseVisualStyleBackColor = True
        '
        'lab_Show
        '
        Me.lab_Show.BackColor = System.Drawing.Color.Green
        Me.lab_Show.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lab_Show.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_Show.ForeColor = System.Drawing.Color.White
        Me.lab_Show.Location = New System.Drawing.Point(201, 108)
        Me.lab_Show.Name = "lab_Show"
        Me.lab_Show.Size = New System.Drawing.Size(142, 66)
        Me.lab_Show.TabIndex = 7
        Me.lab_Show.Text = "商品资料" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(12345678)"
        Me.lab_Show.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(22, 152)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 17)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "前景颜色:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(22, 118)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 17)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "背景颜色:"
        '
        'text_Name
        '
        Me.text_Name.Location = New System.Drawing.Point(87, 77)
        Me.text_Name.MaxLength = 20
        Me.text_Name.Name = "text_Name"
        Me.text_Name.Size = New System.Drawing.Size(257, 23)
        Me.text_Name.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(46, 77)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 17)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "名称:"
        '
        'text_Id
        '
        Me.text_Id.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.text_Id.Location = New System.Drawing.Point(87, 30)
        Me.text_Id.MaxLength = 4
        Me.text_Id.Name = "text_Id"
        Me.text_Id.Size = New System.Drawing.Size(99, 23)
        Me.text_Id.TabIndex = 0
        '
        'lab_Id
        '
        Me.lab_Id.AutoSize = True
        Me.lab_Id.Location = New System.Drawing.Point(46, 33)
        Me.lab_Id.Name = "lab_Id"
        Me.lab_Id.Size = New System.Drawing.Size(35, 17)
        Me.lab_Id.TabIndex = 0
        Me.lab_Id.Text = "编号:"
        '
        'butt_Quit
        '
        Me.butt_Quit.Image = CType(resources.GetObject("butt_Quit.Image"), System.Drawing.Image)
        Me.butt_Quit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_Quit.Location = New System.Drawing.Point(275, 212)
        Me.butt_Quit.Name = "butt_Quit"
        Me.butt_Quit.Size = New System.Drawing.Size(106, 32)
        Me.butt_Quit.TabIndex = 4
        Me.butt_Quit.TabStop = False
        Me.butt_Quit.Text = "取消(&C)"
        Me.butt_Quit.UseVisualStyleBackColor = True
        '
        'butt_save
        '
        Me.butt_save.Image = CType(resources.GetObject("butt_save.Image"), System.Drawing.Image)
        Me.butt_save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_save.Location = New System.Drawing.Point(164, 212)
        Me.butt_save.Name = "butt_save"
        Me.butt_save.Size = New System.Drawing.Size(106, 32)
        Me.butt_save.TabIndex = 3
        Me.butt_save.Text = "保存(&S)"
        Me.butt_save.UseVisualStyleBackColor = True
        '
        'ColorD
        '
        Me.ColorD.Color = System.Drawing.Color.Green
        '
        'frmAddTouchItem
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(393, 256)
        Me.Controls.Add(Me.butt_save)
        Me.Controls.Add(Me.butt_Quit)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddTouchItem"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "添加项目"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents butt_Quit As System.Windows.Forms.Button
    Friend WithEvents butt_save As System.Windows.Forms.Button
    Friend WithEvents text_Id As System.Windows.Forms.TextBox
    Friend WithEvents lab_Id As System.Windows.Forms.Label
    Friend WithEvents text_Name As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ColorD As System.Windows.Forms.ColorDialog
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lab_Show As System.Windows.Forms.Label
    Friend WithEvents butt_SelectBackcolor As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
