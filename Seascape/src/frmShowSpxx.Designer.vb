<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShowSpxx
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
        Me.FrmGetPdSpxx1 = New Seascape.frmGetPdSpxx
        Me.SuspendLayout()
        '
        'FrmGetPdSpxx1
        '
        Me.FrmGetPdSpxx1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FrmGetPdSpxx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmGetPdSpxx1.Location = New System.Drawing.Point(0, 0)
        Me.FrmGetPdSpxx1.Name = "FrmGetPdSpxx1"
        Me.FrmGetPdSpxx1.Padding = New System.Windows.Forms.Padding(3)
        Me.FrmGetPdSpxx1.Size = New System.Drawing.Size(543, 388)
        Me.FrmGetPdSpxx1.TabIndex = 0
        '
        'frmShowSpxx
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(543, 388)
        Me.Controls.Add(Me.FrmGetPdSpxx1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmShowSpxx"
        Me.Text = "frmShowSpxx"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrmGetPdSpxx1 As Seascape.frmGetPdSpxx
End Class
