<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserAll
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
        Me.TF = New System.Windows.Forms.TextBox()
        Me.ISale = New GroupTools.IGroupI()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lab_show = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TF
        '
        Me.TF.Location = New System.Drawing.Point(88, 63)
        Me.TF.Name = "TF"
        Me.TF.Size = New System.Drawing.Size(0, 21)
        Me.TF.TabIndex = 0
        '
        'ISale
        '
        Me.ISale.AllowPaging = False
        Me.ISale.AllowSelected = True
        Me.ISale.AutoHeight = False
        Me.ISale.AutoScroll = True
        Me.ISale.BackColor = System.Drawing.Color.Transparent
        Me.ISale.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ISale.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ISale.ForeColor = System.Drawing.Color.Green
        Me.ISale.Location = New System.Drawing.Point(0, 24)
        Me.ISale.Mig = 2
        Me.ISale.Name = "ISale"
        Me.ISale.NoSelectColor = System.Drawing.Color.White
        Me.ISale.OpaCity = CType(75, Short)
        Me.ISale.Page = 1
        Me.ISale.SelectBorderColor = System.Drawing.Color.Lime
        Me.ISale.SelectBorderstyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.ISale.SelectBorderWidth = CType(2, Short)
        Me.ISale.SelectColor = System.Drawing.Color.Teal
        Me.ISale.SelectImage = Nothing
        Me.ISale.SelectImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ISale.SelectIndex = CType(-1, Short)
        Me.ISale.SelectItem = Nothing
        Me.ISale.SelectMode = GroupTools.IGroupI.SelectStyle.Item
        Me.ISale.SelectShowBorderStyle = True
        Me.ISale.SetLayOut = GroupTools.IGroupI.LayoutStyle.Flow
        Me.ISale.SetRowType = GroupTools.IGroupI.RowType.LeftRight
        Me.ISale.ShowScrollbar = False
        Me.ISale.Size = New System.Drawing.Size(634, 156)
        Me.ISale.TabIndex = 10
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lab_show)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(634, 24)
        Me.Panel1.TabIndex = 11
        '
        'lab_show
        '
        Me.lab_show.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lab_show.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_show.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lab_show.Location = New System.Drawing.Point(0, 0)
        Me.lab_show.Name = "lab_show"
        Me.lab_show.Size = New System.Drawing.Size(634, 24)
        Me.lab_show.TabIndex = 0
        Me.lab_show.Text = "左右键来选择收款员  [*] 修改 [+] 添加 [-] 删除"
        Me.lab_show.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UserAll
        '
        Me.AllowDrop = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.ISale)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TF)
        Me.Name = "UserAll"
        Me.Size = New System.Drawing.Size(634, 180)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TF As System.Windows.Forms.TextBox
    Public WithEvents ISale As GroupTools.IGroupI
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lab_show As System.Windows.Forms.Label

End Class
