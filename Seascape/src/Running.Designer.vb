Partial Class Running
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents sm As System.Windows.Forms.Label

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.sm = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'sm
        '
        Me.sm.BackColor = System.Drawing.Color.Transparent
        Me.sm.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.sm.Location = New System.Drawing.Point(20, 8)
        Me.sm.Name = "sm"
        Me.sm.Size = New System.Drawing.Size(272, 16)
        Me.sm.TabIndex = 1
        Me.sm.Text = "程序正在运行....请稍后.."
        Me.sm.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Running
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(312, 32)
        Me.ControlBox = False
        Me.Controls.Add(Me.sm)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Running"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
