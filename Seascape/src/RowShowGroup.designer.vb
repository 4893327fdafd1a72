<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RowShowGroup
    Inherits GroupTools.iGroupItem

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RowShowGroup))
        Me.ButtSave = New System.Windows.Forms.Button
        Me.LabMs1 = New System.Windows.Forms.Label
        Me.TextId = New System.Windows.Forms.TextBox
        Me.TextMc = New System.Windows.Forms.TextBox
        Me.LabMs2 = New System.Windows.Forms.Label
        Me.ButDel = New System.Windows.Forms.Button
        Me.Textbz = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.LabIndex = New System.Windows.Forms.Label
        Me.Labonlyid = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'ButtSave
        '
        Me.ButtSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtSave.Image = CType(resources.GetObject("ButtSave.Image"), System.Drawing.Image)
        Me.ButtSave.Location = New System.Drawing.Point(582, 2)
        Me.ButtSave.Name = "ButtSave"
        Me.ButtSave.Size = New System.Drawing.Size(43, 34)
        Me.ButtSave.TabIndex = 0
        Me.ButtSave.UseVisualStyleBackColor = True
        '
        'LabMs1
        '
        Me.LabMs1.AutoSize = True
        Me.LabMs1.Location = New System.Drawing.Point(45, 14)
        Me.LabMs1.Name = "LabMs1"
        Me.LabMs1.Size = New System.Drawing.Size(59, 12)
        Me.LabMs1.TabIndex = 1
        Me.LabMs1.Text = "分类编号:"
        '
        'TextId
        '
        Me.TextId.BackColor = System.Drawing.Color.White
        Me.TextId.Location = New System.Drawing.Point(102, 10)
        Me.TextId.Name = "TextId"
        Me.TextId.Size = New System.Drawing.Size(113, 21)
        Me.TextId.TabIndex = 2
        '
        'TextMc
        '
        Me.TextMc.BackColor = System.Drawing.Color.White
        Me.TextMc.Location = New System.Drawing.Point(280, 9)
        Me.TextMc.Name = "TextMc"
        Me.TextMc.Size = New System.Drawing.Size(114, 21)
        Me.TextMc.TabIndex = 4
        '
        'LabMs2
        '
        Me.LabMs2.AutoSize = True
        Me.LabMs2.Location = New System.Drawing.Point(222, 14)
        Me.LabMs2.Name = "LabMs2"
        Me.LabMs2.Size = New System.Drawing.Size(59, 12)
        Me.LabMs2.TabIndex = 3
        Me.LabMs2.Text = "分类名称:"
        '
        'ButDel
        '
        Me.ButDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButDel.Image = CType(resources.GetObject("ButDel.Image"), System.Drawing.Image)
        Me.ButDel.Location = New System.Drawing.Point(633, 2)
        Me.ButDel.Name = "ButDel"
        Me.ButDel.Size = New System.Drawing.Size(42, 34)
        Me.ButDel.TabIndex = 5
        Me.ButDel.UseVisualStyleBackColor = True
        '
        'Textbz
        '
        Me.Textbz.BackColor = System.Drawing.Color.Gainsboro
        Me.Textbz.Location = New System.Drawing.Point(481, 9)
        Me.Textbz.Name = "Textbz"
        Me.Textbz.ReadOnly = True
        Me.Textbz.Size = New System.Drawing.Size(87, 21)
        Me.Textbz.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(399, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 12)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "所属自定义组:"
        '
        'LabIndex
        '
        Me.LabIndex.BackColor = System.Drawing.Color.Gray
        Me.LabIndex.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabIndex.Dock = System.Windows.Forms.DockStyle.Left
        Me.LabIndex.Font = New System.Drawing.Font("微软雅黑", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LabIndex.ForeColor = System.Drawing.Color.White
        Me.LabIndex.Location = New System.Drawing.Point(0, 0)
        Me.LabIndex.Name = "LabIndex"
        Me.LabIndex.Size = New System.Drawing.Size(40, 40)
        Me.LabIndex.TabIndex = 8
        Me.LabIndex.Text = "1"
        Me.LabIndex.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Labonlyid
        '
        Me.Labonlyid.AutoSize = True
        Me.Labonlyid.Location = New System.Drawing.Point(45, 28)
        Me.Labonlyid.Name = "Labonlyid"
        Me.Labonlyid.Size = New System.Drawing.Size(41, 12)
        Me.Labonlyid.TabIndex = 9
        Me.Labonlyid.Text = "Label2"
        Me.Labonlyid.Visible = False
        '
        'RowShowGroup
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.Labonlyid)
        Me.Controls.Add(Me.LabIndex)
        Me.Controls.Add(Me.Textbz)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButDel)
        Me.Controls.Add(Me.TextMc)
        Me.Controls.Add(Me.LabMs2)
        Me.Controls.Add(Me.TextId)
        Me.Controls.Add(Me.LabMs1)
        Me.Controls.Add(Me.ButtSave)
        Me.Name = "RowShowGroup"
        Me.Size = New System.Drawing.Size(680, 40)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ButtSave As System.Windows.Forms.Button
    Friend WithEvents LabMs1 As System.Windows.Forms.Label
    Friend WithEvents TextId As System.Windows.Forms.TextBox
    Friend WithEvents TextMc As System.Windows.Forms.TextBox
    Friend WithEvents LabMs2 As System.Windows.Forms.Label
    Friend WithEvents ButDel As System.Windows.Forms.Button
    Friend WithEvents Textbz As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabIndex As System.Windows.Forms.Label
    Friend WithEvents Labonlyid As System.Windows.Forms.Label

End Class
