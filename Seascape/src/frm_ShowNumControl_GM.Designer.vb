<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ShowNumControl_GM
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
        Me.p_All = New System.Windows.Forms.Panel
        Me.NC = New Num_Control
        Me.p_All.SuspendLayout()
        Me.SuspendLayout()
        '
        'p_All
        '
        Me.p_All.BackColor = System.Drawing.Color.Black
        Me.p_All.Controls.Add(Me.NC)
        Me.p_All.Dock = System.Windows.Forms.DockStyle.Fill
        Me.p_All.Location = New System.Drawing.Point(3, 3)
        Me.p_All.Name = "p_All"
        Me.p_All.Size = New System.Drawing.Size(356, 406)
        Me.p_All.TabIndex = 0
        '
        'NC
        '
        Me.NC.BackColor = System.Drawing.Color.Black
        Me.NC.isSendToTextBox = False
        Me.NC.Location = New System.Drawing.Point(3, 3)
        Me.NC.Name = "NC"
        Me.NC.numValue = ""
        Me.NC.Padding = New System.Windows.Forms.Padding(3)
        Me.NC.Size = New System.Drawing.Size(349, 404)
        Me.NC.TabIndex = 0
        '
        'frm_ShowNumControl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(362, 412)
        Me.Controls.Add(Me.p_All)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_ShowNumControl"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.p_All.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents p_All As System.Windows.Forms.Panel
    Friend WithEvents NC As Seascape.Num_Control
End Class
