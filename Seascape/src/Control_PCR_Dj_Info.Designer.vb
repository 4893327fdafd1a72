<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Control_PCR_Dj_Info
    Inherits GroupPageBrower.GmItem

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
        Me.lab_ny = New System.Windows.Forms.Label
        Me.Label_idx = New System.Windows.Forms.Label
        Me.lab_theme = New System.Windows.Forms.Label
        Me.lab_sp_Count = New System.Windows.Forms.Label
        Me.lab_Print_Count = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lab_ny
        '
        Me.lab_ny.Dock = System.Windows.Forms.DockStyle.Top
        Me.lab_ny.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_ny.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lab_ny.Location = New System.Drawing.Point(41, 0)
        Me.lab_ny.Name = "lab_ny"
        Me.lab_ny.Size = New System.Drawing.Size(376, 19)
        Me.lab_ny.TabIndex = 0
        Me.lab_ny.Text = "日期:2019-12-13"
        Me.lab_ny.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_idx
        '
        Me.Label_idx.BackColor = System.Drawing.Color.Yellow
        Me.Label_idx.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label_idx.Font = New System.Drawing.Font("黑体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label_idx.ForeColor = System.Drawing.Color.Black
        Me.Label_idx.Location = New System.Drawing.Point(0, 0)
        Me.Label_idx.Name = "Label_idx"
        Me.Label_idx.Size = New System.Drawing.Size(41, 65)
        Me.Label_idx.TabIndex = 1
        Me.Label_idx.Text = "1"
        Me.Label_idx.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lab_theme
        '
        Me.lab_theme.Dock = System.Windows.Forms.DockStyle.Top
        Me.lab_theme.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_theme.ForeColor = System.Drawing.Color.White
        Me.lab_theme.Location = New System.Drawing.Point(41, 19)
        Me.lab_theme.Name = "lab_theme"
        Me.lab_theme.Size = New System.Drawing.Size(376, 19)
        Me.lab_theme.TabIndex = 3
        Me.lab_theme.Text = "主题:标签申请"
        Me.lab_theme.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lab_sp_Count
        '
        Me.lab_sp_Count.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_sp_Count.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_sp_Count.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lab_sp_Count.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lab_sp_Count.Location = New System.Drawing.Point(222, 40)
        Me.lab_sp_Count.Name = "lab_sp_Count"
        Me.lab_sp_Count.Size = New System.Drawing.Size(194, 22)
        Me.lab_sp_Count.TabIndex = 4
        Me.lab_sp_Count.Text = "商品总数:18"
        Me.lab_sp_Count.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lab_Print_Count
        '
        Me.lab_Print_Count.Font = New System.Drawing.Font("黑体", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_Print_Count.ForeColor = System.Drawing.Color.Lime
        Me.lab_Print_Count.Location = New System.Drawing.Point(41, 40)
        Me.lab_Print_Count.Name = "lab_Print_Count"
        Me.lab_Print_Count.Size = New System.Drawing.Size(176, 23)
        Me.lab_Print_Count.TabIndex = 5
        Me.lab_Print_Count.Text = "已打印(0)次"
        Me.lab_Print_Count.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label_idx)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(41, 65)
        Me.Panel1.TabIndex = 6
        '
        'Control_PCR_Dj_Info
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.BackColor = System.Drawing.Color.Black
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.lab_Print_Count)
        Me.Controls.Add(Me.lab_sp_Count)
        Me.Controls.Add(Me.lab_theme)
        Me.Controls.Add(Me.lab_ny)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.White
        Me.Name = "Control_PCR_Dj_Info"
        Me.Size = New System.Drawing.Size(417, 65)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lab_ny As System.Windows.Forms.Label
    Friend WithEvents Label_idx As System.Windows.Forms.Label
    Friend WithEvents lab_theme As System.Windows.Forms.Label
    Friend WithEvents lab_sp_Count As System.Windows.Forms.Label
    Friend WithEvents lab_Print_Count As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

End Class
