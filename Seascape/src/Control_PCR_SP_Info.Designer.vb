<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Control_PCR_SP_Info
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
        Me.Label_idx = New System.Windows.Forms.Label
        Me.lab_show1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lab_show2 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label_idx
        '
        Me.Label_idx.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_idx.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label_idx.Font = New System.Drawing.Font("黑体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label_idx.ForeColor = System.Drawing.Color.Black
        Me.Label_idx.Location = New System.Drawing.Point(0, 0)
        Me.Label_idx.Name = "Label_idx"
        Me.Label_idx.Size = New System.Drawing.Size(41, 51)
        Me.Label_idx.TabIndex = 1
        Me.Label_idx.Text = "1"
        Me.Label_idx.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lab_show1
        '
        Me.lab_show1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lab_show1.Font = New System.Drawing.Font("黑体", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_show1.ForeColor = System.Drawing.Color.Lime
        Me.lab_show1.Location = New System.Drawing.Point(41, 0)
        Me.lab_show1.Name = "lab_show1"
        Me.lab_show1.Size = New System.Drawing.Size(376, 25)
        Me.lab_show1.TabIndex = 5
        Me.lab_show1.Text = "12345678 可口可乐"
        Me.lab_show1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label_idx)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(41, 51)
        Me.Panel1.TabIndex = 6
        '
        'lab_show2
        '
        Me.lab_show2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lab_show2.Font = New System.Drawing.Font("黑体", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_show2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lab_show2.Location = New System.Drawing.Point(41, 25)
        Me.lab_show2.Name = "lab_show2"
        Me.lab_show2.Size = New System.Drawing.Size(376, 26)
        Me.lab_show2.TabIndex = 7
        Me.lab_show2.Text = "12345678 可口可乐"
        Me.lab_show2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Control_PCR_SP_Info
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.BackColor = System.Drawing.Color.Black
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.lab_show1)
        Me.Controls.Add(Me.lab_show2)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.White
        Me.Name = "Control_PCR_SP_Info"
        Me.Size = New System.Drawing.Size(417, 51)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label_idx As System.Windows.Forms.Label
    Friend WithEvents lab_show1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lab_show2 As System.Windows.Forms.Label

End Class
