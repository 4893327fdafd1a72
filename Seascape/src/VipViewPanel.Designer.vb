<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VipViewPanel
    Inherits System.Windows.Forms.UserControl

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
        Me.labOther = New System.Windows.Forms.Label()
        Me.labMc = New System.Windows.Forms.Label()
        Me.labVipId = New System.Windows.Forms.Label()
        Me.labGroup = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'labOther
        '
        Me.labOther.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labOther.ForeColor = System.Drawing.Color.White
        Me.labOther.Location = New System.Drawing.Point(0, 53)
        Me.labOther.Name = "labOther"
        Me.labOther.Size = New System.Drawing.Size(219, 20)
        Me.labOther.TabIndex = 8
        Me.labOther.Text = "累计积分:"
        '
        'labMc
        '
        Me.labMc.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labMc.ForeColor = System.Drawing.Color.White
        Me.labMc.Location = New System.Drawing.Point(0, 19)
        Me.labMc.Name = "labMc"
        Me.labMc.Size = New System.Drawing.Size(217, 21)
        Me.labMc.TabIndex = 6
        Me.labMc.Text = "晨光软件"
        '
        'labVipId
        '
        Me.labVipId.BackColor = System.Drawing.Color.Green
        Me.labVipId.Dock = System.Windows.Forms.DockStyle.Top
        Me.labVipId.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labVipId.ForeColor = System.Drawing.Color.White
        Me.labVipId.Location = New System.Drawing.Point(0, 0)
        Me.labVipId.Name = "labVipId"
        Me.labVipId.Size = New System.Drawing.Size(314, 19)
        Me.labVipId.TabIndex = 5
        Me.labVipId.Text = "卡号:"
        Me.labVipId.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labGroup
        '
        Me.labGroup.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labGroup.ForeColor = System.Drawing.Color.White
        Me.labGroup.Location = New System.Drawing.Point(0, 36)
        Me.labGroup.Name = "labGroup"
        Me.labGroup.Size = New System.Drawing.Size(219, 20)
        Me.labGroup.TabIndex = 7
        Me.labGroup.Text = "会员价卡"
        '
        'VipViewPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Red
        Me.Controls.Add(Me.labVipId)
        Me.Controls.Add(Me.labMc)
        Me.Controls.Add(Me.labGroup)
        Me.Controls.Add(Me.labOther)
        Me.Name = "VipViewPanel"
        Me.Size = New System.Drawing.Size(314, 75)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents labOther As System.Windows.Forms.Label
    Friend WithEvents labMc As System.Windows.Forms.Label
    Friend WithEvents labVipId As System.Windows.Forms.Label
    Friend WithEvents labGroup As System.Windows.Forms.Label

End Class
