<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RowShowBz
    Inherits GroupTools.iGroupItem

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RowShowBz))
        Me.Labonlyid = New System.Windows.Forms.Label
        Me.LabIndex = New System.Windows.Forms.Label
        Me.ButDel = New System.Windows.Forms.Button
        Me.TextMc = New System.Windows.Forms.TextBox
        Me.LabMs2 = New System.Windows.Forms.Label
        Me.TextId = New System.Windows.Forms.TextBox
        Me.LabMs1 = New System.Windows.Forms.Label
        Me.ButtSave = New System.Windows.Forms.Button
        Me.LabSys = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Labonlyid
        '
        Me.Labonlyid.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Labonlyid.AutoSize = True
        Me.Labonlyid.Location = New System.Drawing.Point(532, 15)
        Me.Labonlyid.Name = "Labonlyid"
        Me.Labonlyid.Size = New System.Drawing.Size(41, 12)
        Me.Labonlyid.TabIndex = 18
        Me.Labonlyid.Text = "onlyid"
        Me.Labonlyid.Visible = False
        '
        'LabIndex
        '
        Me.LabIndex.BackColor = System.Drawing.Color.Teal
        Me.LabIndex.Dock = System.Windows.Forms.DockStyle.Left
        Me.LabIndex.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabIndex.Location = New System.Drawing.Point(0, 0)
        Me.LabIndex.Name = "LabIndex"
        Me.LabIndex.Size = New System.Drawing.Size(35, 37)
        Me.LabIndex.TabIndex = 16
        Me.LabIndex.Text = "1"
        Me.LabIndex.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButDel
        '
        Me.ButDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButDel.Image = CType(resources.GetObject("ButDel.Image"), System.Drawing.Image)
        Me.ButDel.Location = New System.Drawing.Point(567, 6)
        Me.ButDel.Name = "ButDel"
        Me.ButDel.Size = New System.Drawing.Size(33, 26)
        Me.ButDel.TabIndex = 15
        Me.ButDel.UseVisualStyleBackColor = True
        '
        'TextMc
        '
        Me.TextMc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextMc.BackColor = System.Drawing.Color.White
        Me.TextMc.Location = New System.Drawing.Point(288, 10)
        Me.TextMc.Name = "TextMc"
        Me.TextMc.Size = New System.Drawing.Size(238, 21)
        Me.TextMc.TabIndex = 14
        '
        'LabMs2
        '
        Me.LabMs2.AutoSize = True
        Me.LabMs2.Location = New System.Drawing.Point(217, 13)
        Me.LabMs2.Name = "LabMs2"
        Me.LabMs2.Size = New System.Drawing.Size(65, 12)
        Me.LabMs2.TabIndex = 13
        Me.LabMs2.Text = "组类别名称"
        '
        'TextId
        '
        Me.TextId.BackColor = System.Drawing.Color.White
        Me.TextId.Location = New System.Drawing.Point(88, 9)
        Me.TextId.Name = "TextId"
        Me.TextId.Size = New System.Drawing.Size(123, 21)
        Me.TextId.TabIndex = 12
        '
        'LabMs1
        '
        Me.LabMs1.AutoSize = True
        Me.LabMs1.Location = New System.Drawing.Point(41, 13)
        Me.LabMs1.Name = "LabMs1"
        Me.LabMs1.Size = New System.Drawing.Size(41, 12)
        Me.LabMs1.TabIndex = 11
        Me.LabMs1.Text = "组类别"
        '
        'ButtSave
        '
        Me.ButtSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtSave.Image = CType(resources.GetObject("ButtSave.Image"), System.Drawing.Image)
        Me.ButtSave.Location = New System.Drawing.Point(532, 6)
        Me.ButtSave.Name = "ButtSave"
        Me.ButtSave.Size = New System.Drawing.Size(33, 26)
        Me.ButtSave.TabIndex = 10
        Me.ButtSave.UseVisualStyleBackColor = True
        '
        'LabSys
        '
        Me.LabSys.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabSys.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabSys.Location = New System.Drawing.Point(579, 9)
        Me.LabSys.Name = "LabSys"
        Me.LabSys.Size = New System.Drawing.Size(200, 23)
        Me.LabSys.TabIndex = 17
        Me.LabSys.Text = "系统使用,不可修改"
        Me.LabSys.Visible = False
        '
        'RowShowBz
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.ButtSave)
        Me.Controls.Add(Me.ButDel)
        Me.Controls.Add(Me.Labonlyid)
        Me.Controls.Add(Me.LabIndex)
        Me.Controls.Add(Me.TextMc)
        Me.Controls.Add(Me.LabMs2)
        Me.Controls.Add(Me.TextId)
        Me.Controls.Add(Me.LabMs1)
        Me.Controls.Add(Me.LabSys)
        Me.Name = "RowShowBz"
        Me.Size = New System.Drawing.Size(782, 37)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Labonlyid As System.Windows.Forms.Label
    Friend WithEvents LabIndex As System.Windows.Forms.Label
    Friend WithEvents ButDel As System.Windows.Forms.Button
    Friend WithEvents TextMc As System.Windows.Forms.TextBox
    Friend WithEvents LabMs2 As System.Windows.Forms.Label
    Friend WithEvents TextId As System.Windows.Forms.TextBox
    Friend WithEvents LabMs1 As System.Windows.Forms.Label
    Friend WithEvents ButtSave As System.Windows.Forms.Button
    Friend WithEvents LabSys As System.Windows.Forms.Label

End Class
