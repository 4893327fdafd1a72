<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Take_Away_Info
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label_idx = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lab_accept = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lab_Tk = New System.Windows.Forms.Label()
        Me.lab_order = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(41, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(376, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "订单号:1906324546545646"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_idx
        '
        Me.Label_idx.BackColor = System.Drawing.Color.Yellow
        Me.Label_idx.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label_idx.Font = New System.Drawing.Font("黑体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label_idx.ForeColor = System.Drawing.Color.Black
        Me.Label_idx.Location = New System.Drawing.Point(0, 0)
        Me.Label_idx.Name = "Label_idx"
        Me.Label_idx.Size = New System.Drawing.Size(41, 34)
        Me.Label_idx.TabIndex = 1
        Me.Label_idx.Text = "1"
        Me.Label_idx.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(41, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(376, 23)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "订货人:张(先生) 13800000000"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(41, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(376, 35)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "配送地:示例市示例路示例小区1号楼"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label4.Font = New System.Drawing.Font("宋体", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(41, 81)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(376, 22)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "订单金额126.56"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lab_accept
        '
        Me.lab_accept.Font = New System.Drawing.Font("黑体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_accept.ForeColor = System.Drawing.Color.Lime
        Me.lab_accept.Location = New System.Drawing.Point(43, 80)
        Me.lab_accept.Name = "lab_accept"
        Me.lab_accept.Size = New System.Drawing.Size(96, 23)
        Me.lab_accept.TabIndex = 5
        Me.lab_accept.Text = "未接单"
        Me.lab_accept.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lab_Tk)
        Me.Panel1.Controls.Add(Me.lab_order)
        Me.Panel1.Controls.Add(Me.Label_idx)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(41, 106)
        Me.Panel1.TabIndex = 6
        '
        'lab_Tk
        '
        Me.lab_Tk.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lab_Tk.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lab_Tk.Font = New System.Drawing.Font("黑体", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_Tk.Location = New System.Drawing.Point(0, 34)
        Me.lab_Tk.Name = "lab_Tk"
        Me.lab_Tk.Size = New System.Drawing.Size(41, 36)
        Me.lab_Tk.TabIndex = 3
        Me.lab_Tk.Text = "退"
        Me.lab_Tk.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lab_order
        '
        Me.lab_order.BackColor = System.Drawing.Color.Green
        Me.lab_order.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lab_order.Font = New System.Drawing.Font("黑体", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_order.Location = New System.Drawing.Point(0, 70)
        Me.lab_order.Name = "lab_order"
        Me.lab_order.Size = New System.Drawing.Size(41, 36)
        Me.lab_order.TabIndex = 2
        Me.lab_order.Text = "订"
        Me.lab_order.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Take_Away_Info
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.BackColor = System.Drawing.Color.Black
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.lab_accept)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.White
        Me.Name = "Take_Away_Info"
        Me.Size = New System.Drawing.Size(417, 106)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label_idx As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lab_accept As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lab_Tk As System.Windows.Forms.Label
    Friend WithEvents lab_order As System.Windows.Forms.Label

End Class
