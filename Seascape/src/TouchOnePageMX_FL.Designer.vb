<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TouchOnePageMX_FL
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
        Me.t14 = New Seascape.TouchItem()
        Me.t17 = New Seascape.TouchItem()
        Me.t16 = New Seascape.TouchItem()
        Me.t15 = New Seascape.TouchItem()
        Me.t20 = New Seascape.TouchItem()
        Me.t19 = New Seascape.TouchItem()
        Me.t18 = New Seascape.TouchItem()
        Me.SuspendLayout()
        '
        'T13
        '
        Me.T13.BackColor = System.Drawing.Color.Transparent
        Me.T13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.T13.ForeColor = System.Drawing.Color.White
        Me.T13.isSelected = False
        Me.T13.Location = New System.Drawing.Point(188, 306)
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
        Me.T12.Location = New System.Drawing.Point(9, 306)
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
        Me.T11.Location = New System.Drawing.Point(367, 232)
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
        Me.T10.Location = New System.Drawing.Point(188, 232)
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
        Me.T9.Location = New System.Drawing.Point(9, 232)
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
        Me.T8.Location = New System.Drawing.Point(367, 158)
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
        Me.T7.Location = New System.Drawing.Point(188, 158)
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
        Me.T6.Location = New System.Drawing.Point(9, 158)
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
        Me.T5.Location = New System.Drawing.Point(367, 84)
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
        Me.T4.Location = New System.Drawing.Point(188, 84)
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
        Me.T3.Location = New System.Drawing.Point(9, 84)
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
        Me.T2.Location = New System.Drawing.Point(367, 10)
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
        Me.T1.Location = New System.Drawing.Point(188, 10)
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
        Me.T0.Location = New System.Drawing.Point(9, 10)
        Me.T0.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.T0.Name = "T0"
        Me.T0.oData = Nothing
        Me.T0.Padding = New System.Windows.Forms.Padding(2)
        Me.T0.Size = New System.Drawing.Size(167, 66)
        Me.T0.TabIndex = 0
        '
        't14
        '
        Me.t14.BackColor = System.Drawing.Color.Transparent
        Me.t14.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.t14.ForeColor = System.Drawing.Color.White
        Me.t14.isSelected = False
        Me.t14.Location = New System.Drawing.Point(367, 306)
        Me.t14.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.t14.Name = "t14"
        Me.t14.oData = Nothing
        Me.t14.Padding = New System.Windows.Forms.Padding(2)
        Me.t14.Size = New System.Drawing.Size(167, 66)
        Me.t14.TabIndex = 14
        '
        't17
        '
        Me.t17.BackColor = System.Drawing.Color.Transparent
        Me.t17.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.t17.ForeColor = System.Drawing.Color.White
        Me.t17.isSelected = False
        Me.t17.Location = New System.Drawing.Point(367, 380)
        Me.t17.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.t17.Name = "t17"
        Me.t17.oData = Nothing
        Me.t17.Padding = New System.Windows.Forms.Padding(2)
        Me.t17.Size = New System.Drawing.Size(167, 66)
        Me.t17.TabIndex = 17
        '
        't16
        '
        Me.t16.BackColor = System.Drawing.Color.Transparent
        Me.t16.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.t16.ForeColor = System.Drawing.Color.White
        Me.t16.isSelected = False
        Me.t16.Location = New System.Drawing.Point(188, 380)
        Me.t16.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.t16.Name = "t16"
        Me.t16.oData = Nothing
        Me.t16.Padding = New System.Windows.Forms.Padding(2)
        Me.t16.Size = New System.Drawing.Size(167, 66)
        Me.t16.TabIndex = 16
        '
        't15
        '
        Me.t15.BackColor = System.Drawing.Color.Transparent
        Me.t15.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.t15.ForeColor = System.Drawing.Color.White
        Me.t15.isSelected = False
        Me.t15.Location = New System.Drawing.Point(9, 380)
        Me.t15.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.t15.Name = "t15"
        Me.t15.oData = Nothing
        Me.t15.Padding = New System.Windows.Forms.Padding(2)
        Me.t15.Size = New System.Drawing.Size(167, 66)
        Me.t15.TabIndex = 15
        '
        't20
        '
        Me.t20.BackColor = System.Drawing.Color.Transparent
        Me.t20.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.t20.ForeColor = System.Drawing.Color.White
        Me.t20.isSelected = False
        Me.t20.Location = New System.Drawing.Point(367, 454)
        Me.t20.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.t20.Name = "t20"
        Me.t20.oData = Nothing
        Me.t20.Padding = New System.Windows.Forms.Padding(2)
        Me.t20.Size = New System.Drawing.Size(167, 66)
        Me.t20.TabIndex = 20
        '
        't19
        '
        Me.t19.BackColor = System.Drawing.Color.Transparent
        Me.t19.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.t19.ForeColor = System.Drawing.Color.White
        Me.t19.isSelected = False
        Me.t19.Location = New System.Drawing.Point(188, 454)
        Me.t19.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.t19.Name = "t19"
        Me.t19.oData = Nothing
        Me.t19.Padding = New System.Windows.Forms.Padding(2)
        Me.t19.Size = New System.Drawing.Size(167, 66)
        Me.t19.TabIndex = 19
        '
        't18
        '
        Me.t18.BackColor = System.Drawing.Color.Transparent
        Me.t18.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.t18.ForeColor = System.Drawing.Color.White
        Me.t18.isSelected = False
        Me.t18.Location = New System.Drawing.Point(9, 454)
        Me.t18.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.t18.Name = "t18"
        Me.t18.oData = Nothing
        Me.t18.Padding = New System.Windows.Forms.Padding(2)
        Me.t18.Size = New System.Drawing.Size(167, 66)
        Me.t18.TabIndex = 18
        '
        'TouchOnePageMX_FL
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Black
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.t20)
        Me.Controls.Add(Me.t19)
        Me.Controls.Add(Me.t18)
        Me.Controls.Add(Me.t17)
        Me.Controls.Add(Me.t16)
        Me.Controls.Add(Me.t15)
        Me.Controls.Add(Me.t14)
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
        Me.Name = "TouchOnePageMX_FL"
        Me.Size = New System.Drawing.Size(543, 533)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents T0 As Seascape.TouchItem
    Friend WithEvents T1 As Seascape.TouchItem
    Friend WithEvents T3 As Seascape.TouchItem
    Friend WithEvents T2 As Seascape.TouchItem
    Friend WithEvents T7 As Seascape.TouchItem
    Friend WithEvents T6 As Seascape.TouchItem
    Friend WithEvents T5 As Seascape.TouchItem
    Friend WithEvents T4 As Seascape.TouchItem
    Friend WithEvents T13 As Seascape.TouchItem
    Friend WithEvents T12 As Seascape.TouchItem
    Friend WithEvents T11 As Seascape.TouchItem
    Friend WithEvents T10 As Seascape.TouchItem
    Friend WithEvents T9 As Seascape.TouchItem
    Friend WithEvents T8 As Seascape.TouchItem
    Friend WithEvents t14 As Seascape.TouchItem
    Friend WithEvents t17 As Seascape.TouchItem
    Friend WithEvents t16 As Seascape.TouchItem
    Friend WithEvents t15 As Seascape.TouchItem
    Friend WithEvents t20 As Seascape.TouchItem
    Friend WithEvents t19 As Seascape.TouchItem
    Friend WithEvents t18 As Seascape.TouchItem

End Class
