<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TouchOnePage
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
        Me.T17 = New Seascape.TouchItem()
        Me.T16 = New Seascape.TouchItem()
        Me.T15 = New Seascape.TouchItem()
        Me.T14 = New Seascape.TouchItem()
        Me.T13 = New Seascape.TouchItem()
        Me.T12 = New Seascape.TouchItem()
        Me.T11 = New Seascape.TouchItem()
        Me.T10 = New Seascape.TouchItem()
        Me.T9 = New Seascape.TouchItem()
        Me.T8 = New Seascape.TouchItem()
        Me.T7 = New Seascape.TouchItem()
        Me.T6 = New Seascape.TouchItem()
        Me.T5 = New Seascape.TouchItem()
        Me.T4 = New Seascape.TouchItem()
        Me.T3 = New Seascape.TouchItem()
        Me.T2 = New Seascape.TouchItem()
        Me.T1 = New Seascape.TouchItem()
        Me.T0 = New Seascape.TouchItem()
        Me.SuspendLayout()
        '
        'T17
        '
        Me.T17.BackColor = System.Drawing.Color.Transparent
        Me.T17.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.T17.ForeColor = System.Drawing.Color.White
        Me.T17.isSelected = False
        Me.T17.Location = New System.Drawing.Point(172, 530)
        Me.T17.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.T17.Name = "T17"
        Me.T17.oData = Nothing
        Me.T17.Padding = New System.Windows.Forms.Padding(2)
        Me.T17.Size = New System.Drawing.Size(167, 66)
        Me.T17.TabIndex = 17
        '
        'T16
        '
        Me.T16.BackColor = System.Drawing.Color.Transparent
        Me.T16.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.T16.ForeColor = System.Drawing.Color.White
        Me.T16.isSelected = False
        Me.T16.Location = New System.Drawing.Point(3, 530)
        Me.T16.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.T16.Name = "T16"
        Me.T16.oData = Nothing
        Me.T16.Padding = New System.Windows.Forms.Padding(2)
        Me.T16.Size = New System.Drawing.Size(167, 66)
        Me.T16.TabIndex = 16
        '
        'T15
        '
        Me.T15.BackColor = System.Drawing.Color.Transparent
        Me.T15.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.T15.ForeColor = System.Drawing.Color.White
        Me.T15.isSelected = False
        Me.T15.Location = New System.Drawing.Point(172, 464)
        Me.T15.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.T15.Name = "T15"
        Me.T15.oData = Nothing
        Me.T15.Padding = New System.Windows.Forms.Padding(2)
        Me.T15.Size = New System.Drawing.Size(167, 66)
        Me.T15.TabIndex = 15
        '
        'T14
        '
        Me.T14.BackColor = System.Drawing.Color.Transparent
        Me.T14.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.T14.ForeColor = System.Drawing.Color.White
        Me.T14.isSelected = False
        Me.T14.Location = New System.Drawing.Point(3, 464)
        Me.T14.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.T14.Name = "T14"
        Me.T14.oData = Nothing
        Me.T14.Padding = New System.Windows.Forms.Padding(2)
        Me.T14.Size = New System.Drawing.Size(167, 66)
        Me.T14.TabIndex = 14
        '
        'T13
        '
        Me.T13.BackColor = System.Drawing.Color.Transparent
        Me.T13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.T13.ForeColor = System.Drawing.Color.White
        Me.T13.isSelected = False
        Me.T13.Location = New System.Drawing.Point(172, 398)
        Me.T13.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.T13.Name = "T13"
        Me.T13.oData = Nothing
        Me.T13.Padding = New System.Windows.Forms.Padding(2)
        Me.T13.Size = New System.Drawing.Size(167, 66)
        Me.T13.TabIndex = 13
        '
        'T12
        '
        Me.T12.BackColor = System.Drawing.Color.Transparent
        Me.T12.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.T12.ForeColor = System.Drawing.Color.White
        Me.T12.isSelected = False
        Me.T12.Location = New System.Drawing.Point(3, 398)
        Me.T12.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.T12.Name = "T12"
        Me.T12.oData = Nothing
        Me.T12.Padding = New System.Windows.Forms.Padding(2)
        Me.T12.Size = New System.Drawing.Size(167, 66)
        Me.T12.TabIndex = 12
        '
        'T11
        '
        Me.T11.BackColor = System.Drawing.Color.Transparent
        Me.T11.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.T11.ForeColor = System.Drawing.Color.White
        Me.T11.isSelected = False
        Me.T11.Location = New System.Drawing.Point(172, 332)
        Me.T11.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.T11.Name = "T11"
        Me.T11.oData = Nothing
        Me.T11.Padding = New System.Windows.Forms.Padding(2)
        Me.T11.Size = New System.Drawing.Size(167, 66)
        Me.T11.TabIndex = 11
        '
        'T10
        '
        Me.T10.BackColor = System.Drawing.Color.Transparent
        Me.T10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.T10.ForeColor = System.Drawing.Color.White
        Me.T10.isSelected = False
        Me.T10.Location = New System.Drawing.Point(3, 332)
        Me.T10.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.T10.Name = "T10"
        Me.T10.oData = Nothing
        Me.T10.Padding = New System.Windows.Forms.Padding(2)
        Me.T10.Size = New System.Drawing.Size(167, 66)
        Me.T10.TabIndex = 10
        '
        'T9
        '
        Me.T9.BackColor = System.Drawing.Color.Transparent
        Me.T9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.T9.ForeColor = System.Drawing.Color.White
        Me.T9.isSelected = False
        Me.T9.Location = New System.Drawing.Point(172, 266)
        Me.T9.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.T9.Name = "T9"
        Me.T9.oData = Nothing
        Me.T9.Padding = New System.Windows.Forms.Padding(2)
        Me.T9.Size = New System.Drawing.Size(167, 66)
        Me.T9.TabIndex = 9
        '
        'T8
        '
        Me.T8.BackColor = System.Drawing.Color.Transparent
        Me.T8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.T8.ForeColor = System.Drawing.Color.White
        Me.T8.isSelected = False
        Me.T8.Location = New System.Drawing.Point(3, 266)
        Me.T8.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.T8.Name = "T8"
        Me.T8.oData = Nothing
        Me.T8.Padding = New System.Windows.Forms.Padding(2)
        Me.T8.Size = New System.Drawing.Size(167, 66)
        Me.T8.TabIndex = 8
        '
        'T7
        '
        Me.T7.BackColor = System.Drawing.Color.Transparent
        Me.T7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.T7.ForeColor = System.Drawing.Color.White
        Me.T7.isSelected = False
        Me.T7.Location = New System.Drawing.Point(172, 200)
        Me.T7.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.T7.Name = "T7"
        Me.T7.oData = Nothing
        Me.T7.Padding = New System.Windows.Forms.Padding(2)
        Me.T7.Size = New System.Drawing.Size(167, 66)
        Me.T7.TabIndex = 7
        '
        'T6
        '
        Me.T6.BackColor = System.Drawing.Color.Transparent
        Me.T6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.T6.ForeColor = System.Drawing.Color.White
        Me.T6.isSelected = False
        Me.T6.Location = New System.Drawing.Point(3, 200)
        Me.T6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.T6.Name = "T6"
        Me.T6.oData = Nothing
        Me.T6.Padding = New System.Windows.Forms.Padding(2)
        Me.T6.Size = New System.Drawing.Size(167, 66)
        Me.T6.TabIndex = 6
        '
        'T5
        '
        Me.T5.BackColor = System.Drawing.Color.Transparent
        Me.T5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.T5.ForeColor = System.Drawing.Color.White
        Me.T5.isSelected = False
        Me.T5.Location = New System.Drawing.Point(172, 134)
        Me.T5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.T5.Name = "T5"
        Me.T5.oData = Nothing
        Me.T5.Padding = New System.Windows.Forms.Padding(2)
        Me.T5.Size = New System.Drawing.Size(167, 66)
        Me.T5.TabIndex = 5
        '
        'T4
        '
        Me.T4.BackColor = System.Drawing.Color.Transparent
        Me.T4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.T4.ForeColor = System.Drawing.Color.White
        Me.T4.isSelected = False
        Me.T4.Location = New System.Drawing.Point(3, 134)
        Me.T4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.T4.Name = "T4"
        Me.T4.oData = Nothing
        Me.T4.Padding = New System.Windows.Forms.Padding(2)
        Me.T4.Size = New System.Drawing.Size(167, 66)
        Me.T4.TabIndex = 4
        '
        'T3
        '
        Me.T3.BackColor = System.Drawing.Color.Transparent
        Me.T3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.T3.ForeColor = System.Drawing.Color.White
        Me.T3.isSelected = False
        Me.T3.Location = New System.Drawing.Point(172, 68)
        Me.T3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.T3.Name = "T3"
        Me.T3.oData = Nothing
        Me.T3.Padding = New System.Windows.Forms.Padding(2)
        Me.T3.Size = New System.Drawing.Size(167, 66)
        Me.T3.TabIndex = 3
        '
        'T2
        '
        Me.T2.BackColor = System.Drawing.Color.Transparent
        Me.T2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.T2.ForeColor = System.Drawing.Color.White
        Me.T2.isSelected = False
        Me.T2.Location = New System.Drawing.Point(3, 68)
        Me.T2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.T2.Name = "T2"
        Me.T2.oData = Nothing
        Me.T2.Padding = New System.Windows.Forms.Padding(2)
        Me.T2.Size = New System.Drawing.Size(167, 66)
        Me.T2.TabIndex = 2
        '
        'T1
        '
        Me.T1.BackColor = System.Drawing.Color.Transparent
        Me.T1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.T1.ForeColor = System.Drawing.Color.White
        Me.T1.isSelected = False
        Me.T1.Location = New System.Drawing.Point(172, 2)
        Me.T1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.T1.Name = "T1"
        Me.T1.oData = Nothing
        Me.T1.Padding = New System.Windows.Forms.Padding(2)
        Me.T1.Size = New System.Drawing.Size(167, 66)
        Me.T1.TabIndex = 1
        '
        'T0
        '
        Me.T0.BackColor = System.Drawing.Color.Transparent
        Me.T0.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.T0.ForeColor = System.Drawing.Color.White
        Me.T0.isSelected = False
        Me.T0.Location = New System.Drawing.Point(3, 2)
        Me.T0.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.T0.Name = "T0"
        Me.T0.oData = Nothing
        Me.T0.Padding = New System.Windows.Forms.Padding(2)
        Me.T0.Size = New System.Drawing.Size(167, 66)
        Me.T0.TabIndex = 0
        '
        'TouchOnePage
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Black
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.T17)
        Me.Controls.Add(Me.T16)
        Me.Controls.Add(Me.T15)
        Me.Controls.Add(Me.T14)
        Me.Controls.Add(Me.T13)
        Me.Controls.Add(Me.T12)
        Me.Controls.Add(Me.T11)
        Me.Controls.Add(Me.T10)
        Me.Controls.Add(Me.T9)
        Me.Controls.Add(Me.T8)
        Me.Controls.Add(Me.T7)
        Me.Controls.Add(Me.T6)
        Me.Controls.Add(Me.T5)
        Me.Controls.Add(Me.T4)
        Me.Controls.Add(Me.T3)
        Me.Controls.Add(Me.T2)
        Me.Controls.Add(Me.T1)
        Me.Controls.Add(Me.T0)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "TouchOnePage"
        Me.Size = New System.Drawing.Size(342, 600)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents T0 As TouchItem
    Friend WithEvents T1 As TouchItem
    Friend WithEvents T3 As TouchItem
    Friend WithEvents T2 As TouchItem
    Friend WithEvents T7 As TouchItem
    Friend WithEvents T6 As TouchItem
    Friend WithEvents T5 As TouchItem
    Friend WithEvents T4 As TouchItem
    Friend WithEvents T15 As TouchItem
    Friend WithEvents T14 As TouchItem
    Friend WithEvents T13 As TouchItem
    Friend WithEvents T12 As TouchItem
    Friend WithEvents T11 As TouchItem
    Friend WithEvents T10 As TouchItem
    Friend WithEvents T9 As TouchItem
    Friend WithEvents T8 As TouchItem
    Friend WithEvents T17 As TouchItem
    Friend WithEvents T16 As TouchItem
End Class
