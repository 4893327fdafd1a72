<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmStop_Run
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.buttRunXs = New System.Windows.Forms.Button()
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.sc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ny = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.count = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.buttStopXs = New System.Windows.Forms.Button()
        Me.buttQuit = New System.Windows.Forms.Button()
        Me.buttStopGx = New System.Windows.Forms.Button()
        Me.buttRunGx = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.labErr = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(764, 50)
        Me.Panel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("黑体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(9, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(261, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "停止和启动实时传递和更新"
        '
        'buttRunXs
        '
        Me.buttRunXs.Font = New System.Drawing.Font("黑体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.buttRunXs.Location = New System.Drawing.Point(0, 52)
        Me.buttRunXs.Name = "buttRunXs"
        Me.buttRunXs.Size = New System.Drawing.Size(182, 41)
        Me.buttRunXs.TabIndex = 1
        Me.buttRunXs.Text = "启动传递销售"
        Me.buttRunXs.UseVisualStyleBackColor = True
        '
        'dg
        '
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToDeleteRows = False
        Me.dg.AllowUserToResizeRows = False
        Me.dg.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dg.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("黑体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dg.ColumnHeadersHeight = 30
        Me.dg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.sc, Me.ny, Me.count})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("黑体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg.DefaultCellStyle = DataGridViewCellStyle2
        Me.dg.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dg.Location = New System.Drawing.Point(0, 100)
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        Me.dg.RowHeadersVisible = False
        Me.dg.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dg.RowTemplate.Height = 23
        Me.dg.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dg.Size = New System.Drawing.Size(746, 298)
        Me.dg.TabIndex = 4
        '
        'sc
        '
        Me.sc.DataPropertyName = "sc"
        Me.sc.HeaderText = "门店"
        Me.sc.Name = "sc"
        Me.sc.ReadOnly = True
        '
        'ny
        '
        Me.ny.DataPropertyName = "ny"
        Me.ny.HeaderText = "日期"
        Me.ny.Name = "ny"
        Me.ny.ReadOnly = True
        '
        'count
        '
        Me.count.DataPropertyName = "count"
        Me.count.HeaderText = "未传数据"
        Me.count.Name = "count"
        Me.count.ReadOnly = True
        '
        'buttStopXs
        '
        Me.buttStopXs.Font = New System.Drawing.Font("黑体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.buttStopXs.ForeColor = System.Drawing.Color.Black
        Me.buttStopXs.Location = New System.Drawing.Point(188, 52)
        Me.buttStopXs.Name = "buttStopXs"
        Me.buttStopXs.Size = New System.Drawing.Size(182, 41)
        Me.buttStopXs.TabIndex = 5
        Me.buttStopXs.Text = "停止传递销售"
        Me.buttStopXs.UseVisualStyleBackColor = True
        '
        'buttQuit
        '
        Me.buttQuit.Font = New System.Drawing.Font("黑体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.buttQuit.Location = New System.Drawing.Point(622, 404)
        Me.buttQuit.Name = "buttQuit"
        Me.buttQuit.Size = New System.Drawing.Size(125, 41)
        Me.buttQuit.TabIndex = 6
        Me.buttQuit.Text = "退出"
        Me.buttQuit.UseVisualStyleBackColor = True
        '
        'buttStopGx
        '
        Me.buttStopGx.Font = New System.Drawing.Font("黑体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.buttStopGx.ForeColor = System.Drawing.Color.Black
        Me.buttStopGx.Location = New System.Drawing.Point(565, 52)
        Me.buttStopGx.Name = "buttStopGx"
        Me.buttStopGx.Size = New System.Drawing.Size(182, 41)
        Me.buttStopGx.TabIndex = 8
        Me.buttStopGx.Text = "停止接收更新"
        Me.buttStopGx.UseVisualStyleBackColor = True
        '
        'buttRunGx
        '
        Me.buttRunGx.Font = New System.Drawing.Font("黑体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.buttRunGx.ForeColor = System.Drawing.Color.Black
        Me.buttRunGx.Location = New System.Drawing.Point(377, 52)
        Me.buttRunGx.Name = "buttRunGx"
        Me.buttRunGx.Size = New System.Drawing.Size(182, 41)
        Me.buttRunGx.TabIndex = 7
        Me.buttRunGx.Text = "启动接收更新"
        Me.buttRunGx.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 10000
        '
        'labErr
        '
        Me.labErr.AutoSize = True
        Me.labErr.Font = New System.Drawing.Font("黑体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labErr.ForeColor = System.Drawing.Color.Red
        Me.labErr.Location = New System.Drawing.Point(-4, 425)
        Me.labErr.Name = "labErr"
        Me.labErr.Size = New System.Drawing.Size(0, 20)
        Me.labErr.TabIndex = 9
        '
        'FrmStop_Run
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(764, 466)
        Me.Controls.Add(Me.buttQuit)
        Me.Controls.Add(Me.labErr)
        Me.Controls.Add(Me.buttStopGx)
        Me.Controls.Add(Me.buttRunGx)
        Me.Controls.Add(Me.buttStopXs)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.buttRunXs)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmStop_Run"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "设置传输和更新"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents buttRunXs As System.Windows.Forms.Button
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents buttStopXs As System.Windows.Forms.Button
    Friend WithEvents buttQuit As System.Windows.Forms.Button
    Friend WithEvents buttStopGx As System.Windows.Forms.Button
    Friend WithEvents buttRunGx As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents labErr As System.Windows.Forms.Label
    Friend WithEvents sc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ny As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents count As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
