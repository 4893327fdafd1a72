<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Get_Dynamic_Id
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Get_Dynamic_Id))
        Me.T_Panel = New System.Windows.Forms.TableLayoutPanel
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.OK_Button = New System.Windows.Forms.Button
        Me.p_Top = New System.Windows.Forms.Panel
        Me.lab_Show = New System.Windows.Forms.Label
        Me.p_Show = New System.Windows.Forms.PictureBox
        Me.p_Title = New System.Windows.Forms.Panel
        Me.p_Icon = New System.Windows.Forms.PictureBox
        Me.lab_Title = New System.Windows.Forms.Label
        Me.text_DId = New System.Windows.Forms.TextBox
        Me.lab_Je = New System.Windows.Forms.Label
        Me.p_Bottom = New System.Windows.Forms.Panel
        Me.lab_Xx = New System.Windows.Forms.Label
        Me.p_All = New System.Windows.Forms.Panel
        Me.T_Panel.SuspendLayout()
        Me.p_Top.SuspendLayout()
        CType(Me.p_Show, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.p_Title.SuspendLayout()
        CType(Me.p_Icon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.p_Bottom.SuspendLayout()
        Me.p_All.SuspendLayout()
        Me.SuspendLayout()
        '
        'T_Panel
        '
        Me.T_Panel.BackColor = System.Drawing.Color.SteelBlue
        Me.T_Panel.ColumnCount = 2
        Me.T_Panel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.T_Panel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.T_Panel.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.T_Panel.Controls.Add(Me.OK_Button, 0, 0)
        Me.T_Panel.Dock = System.Windows.Forms.DockStyle.Right
        Me.T_Panel.Location = New System.Drawing.Point(330, 0)
        Me.T_Panel.Name = "T_Panel"
        Me.T_Panel.RowCount = 1
        Me.T_Panel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.T_Panel.Size = New System.Drawing.Size(241, 81)
        Me.T_Panel.TabIndex = 1
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.BackColor = System.Drawing.Color.SteelBlue
        Me.Cancel_Button.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancel_Button.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Cancel_Button.ForeColor = System.Drawing.Color.White
        Me.Cancel_Button.Location = New System.Drawing.Point(127, 10)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(107, 61)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.TabStop = False
        Me.Cancel_Button.Text = "取消"
        Me.Cancel_Button.UseVisualStyleBackColor = False
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.BackColor = System.Drawing.Color.SteelBlue
        Me.OK_Button.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OK_Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OK_Button.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.OK_Button.ForeColor = System.Drawing.Color.White
        Me.OK_Button.Location = New System.Drawing.Point(6, 10)
        Me.OK_Button.Margin = New System.Windows.Forms.Padding(0)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(107, 61)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.TabStop = False
        Me.OK_Button.Text = "确定"
        Me.OK_Button.UseVisualStyleBackColor = False
        '
        'p_Top
        '
        Me.p_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.p_Top.Controls.Add(Me.lab_Show)
        Me.p_Top.Controls.Add(Me.p_Show)
        Me.p_Top.Controls.Add(Me.p_Title)
        Me.p_Top.Dock = System.Windows.Forms.DockStyle.Top
        Me.p_Top.ForeColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.p_Top.Location = New System.Drawing.Point(0, 0)
        Me.p_Top.Name = "p_Top"
        Me.p_Top.Size = New System.Drawing.Size(571, 96)
        Me.p_Top.TabIndex = 1
        '
        'lab_Show
        '
        Me.lab_Show.BackColor = System.Drawing.Color.SteelBlue
        Me.lab_Show.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lab_Show.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lab_Show.Font = New System.Drawing.Font("微软雅黑", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_Show.ForeColor = System.Drawing.Color.White
        Me.lab_Show.Location = New System.Drawing.Point(65, 34)
        Me.lab_Show.Name = "lab_Show"
        Me.lab_Show.Size = New System.Drawing.Size(506, 62)
        Me.lab_Show.TabIndex = 1
        Me.lab_Show.Text = "请扫描输入支付码"
        Me.lab_Show.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'p_Show
        '
        Me.p_Show.BackColor = System.Drawing.Color.SteelBlue
        Me.p_Show.Dock = System.Windows.Forms.DockStyle.Left
        Me.p_Show.Image = CType(resources.GetObject("p_Show.Image"), System.Drawing.Image)
        Me.p_Show.Location = New System.Drawing.Point(0, 34)
        Me.p_Show.Name = "p_Show"
        Me.p_Show.Size = New System.Drawing.Size(65, 62)
        Me.p_Show.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.p_Show.TabIndex = 0
        Me.p_Show.TabStop = False
        '
        'p_Title
        '
        Me.p_Title.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.p_Title.Controls.Add(Me.p_Icon)
        Me.p_Title.Controls.Add(Me.lab_Title)
        Me.p_Title.Dock = System.Windows.Forms.DockStyle.Top
        Me.p_Title.Location = New System.Drawing.Point(0, 0)
        Me.p_Title.Name = "p_Title"
        Me.p_Title.Size = New System.Drawing.Size(571, 34)
        Me.p_Title.TabIndex = 2
        '
        'p_Icon
        '
        Me.p_Icon.BackColor = System.Drawing.Color.Blue
        Me.p_Icon.Dock = System.Windows.Forms.DockStyle.Left
        Me.p_Icon.Image = CType(resources.GetObject("p_Icon.Image"), System.Drawing.Image)
        Me.p_Icon.Location = New System.Drawing.Point(0, 0)
        Me.p_Icon.Name = "p_Icon"
        Me.p_Icon.Size = New System.Drawing.Size(36, 34)
        Me.p_Icon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.p_Icon.TabIndex = 1
        Me.p_Icon.TabStop = False
        '
        'lab_Title
        '
        Me.lab_Title.BackColor = System.Drawing.Color.Blue
        Me.lab_Title.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lab_Title.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_Title.ForeColor = System.Drawing.Color.White
        Me.lab_Title.Location = New System.Drawing.Point(0, 0)
        Me.lab_Title.Name = "lab_Title"
        Me.lab_Title.Size = New System.Drawing.Size(571, 34)
        Me.lab_Title.TabIndex = 2
        Me.lab_Title.Text = "等待支付"
        Me.lab_Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'text_DId
        '
        Me.text_DId.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.text_DId.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.text_DId.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.text_DId.Location = New System.Drawing.Point(13, 153)
        Me.text_DId.Name = "text_DId"
        Me.text_DId.Size = New System.Drawing.Size(550, 34)
        Me.text_DId.TabIndex = 0
        Me.text_DId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lab_Je
        '
        Me.lab_Je.BackColor = System.Drawing.Color.SteelBlue
        Me.lab_Je.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lab_Je.Font = New System.Drawing.Font("微软雅黑", 42.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_Je.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lab_Je.Location = New System.Drawing.Point(0, 0)
        Me.lab_Je.Name = "lab_Je"
        Me.lab_Je.Size = New System.Drawing.Size(330, 81)
        Me.lab_Je.TabIndex = 2
        Me.lab_Je.Text = "0.00"
        Me.lab_Je.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'p_Bottom
        '
        Me.p_Bottom.BackColor = System.Drawing.Color.Green
        Me.p_Bottom.Controls.Add(Me.lab_Je)
        Me.p_Bottom.Controls.Add(Me.T_Panel)
        Me.p_Bottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.p_Bottom.Location = New System.Drawing.Point(0, 313)
        Me.p_Bottom.Name = "p_Bottom"
        Me.p_Bottom.Size = New System.Drawing.Size(571, 81)
        Me.p_Bottom.TabIndex = 3
        '
        'lab_Xx
        '
        Me.lab_Xx.AutoSize = True
        Me.lab_Xx.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_Xx.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lab_Xx.Location = New System.Drawing.Point(96, 251)
        Me.lab_Xx.Name = "lab_Xx"
        Me.lab_Xx.Size = New System.Drawing.Size(380, 21)
        Me.lab_Xx.TabIndex = 4
        Me.lab_Xx.Text = "(输入支付条码后【按回车键】确认【按Esc键】取消)"
        '
        'p_All
        '
        Me.p_All.BackColor = System.Drawing.Color.LightSteelBlue
        Me.p_All.Controls.Add(Me.lab_Xx)
        Me.p_All.Controls.Add(Me.p_Bottom)
        Me.p_All.Controls.Add(Me.p_Top)
        Me.p_All.Controls.Add(Me.text_DId)
        Me.p_All.Dock = System.Windows.Forms.DockStyle.Fill
        Me.p_All.Location = New System.Drawing.Point(1, 1)
        Me.p_All.Name = "p_All"
        Me.p_All.Size = New System.Drawing.Size(571, 394)
        Me.p_All.TabIndex = 5
        '
        'frm_Get_Dynamic_Id
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Lime
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(573, 396)
        Me.ControlBox = False
        Me.Controls.Add(Me.p_All)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_Get_Dynamic_Id"
        Me.Padding = New System.Windows.Forms.Padding(1)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.T_Panel.ResumeLayout(False)
        Me.p_Top.ResumeLayout(False)
        CType(Me.p_Show, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p_Title.ResumeLayout(False)
        CType(Me.p_Icon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p_Bottom.ResumeLayout(False)
        Me.p_All.ResumeLayout(False)
        Me.p_All.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents T_Panel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents p_Top As System.Windows.Forms.Panel
    Friend WithEvents p_Show As System.Windows.Forms.PictureBox
    Friend WithEvents lab_Show As System.Windows.Forms.Label
    Friend WithEvents text_DId As System.Windows.Forms.TextBox
    Friend WithEvents lab_Je As System.Windows.Forms.Label
    Friend WithEvents p_Bottom As System.Windows.Forms.Panel
    Friend WithEvents lab_Xx As System.Windows.Forms.Label
    Friend WithEvents p_Title As System.Windows.Forms.Panel
    Friend WithEvents p_Icon As System.Windows.Forms.PictureBox
    Friend WithEvents lab_Title As System.Windows.Forms.Label
    Friend WithEvents p_All As System.Windows.Forms.Panel

End Class
