<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PageItem
    Inherits GroupTools.iGroupItem

    'Component 重写 Dispose，以清理组件列表。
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
    Friend WithEvents lab_Index As System.Windows.Forms.Label

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lab_Index = New System.Windows.Forms.Label()
        Me.butt_ChgName = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lab_Index
        '
        Me.lab_Index.BackColor = System.Drawing.Color.White
        Me.lab_Index.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lab_Index.Font = New System.Drawing.Font("微软雅黑", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_Index.Location = New System.Drawing.Point(1, 1)
        Me.lab_Index.Name = "lab_Index"
        Me.lab_Index.Size = New System.Drawing.Size(136, 50)
        Me.lab_Index.TabIndex = 0
        Me.lab_Index.Text = "第[1]页"
        Me.lab_Index.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'butt_ChgName
        '
        Me.butt_ChgName.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.butt_ChgName.Location = New System.Drawing.Point(1, 51)
        Me.butt_ChgName.Name = "butt_ChgName"
        Me.butt_ChgName.Size = New System.Drawing.Size(136, 23)
        Me.butt_ChgName.TabIndex = 1
        Me.butt_ChgName.Text = "更改分页名称"
        Me.butt_ChgName.UseVisualStyleBackColor = True
        Me.butt_ChgName.Visible = False
        '
        'PageItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Controls.Add(Me.lab_Index)
        Me.Controls.Add(Me.butt_ChgName)
        Me.Name = "PageItem"
        Me.Padding = New System.Windows.Forms.Padding(1)
        Me.Size = New System.Drawing.Size(138, 75)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents butt_ChgName As System.Windows.Forms.Button

End Class
