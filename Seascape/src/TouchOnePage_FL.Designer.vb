<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TouchOnePage_FL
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
        Me.T8 = New Seascape.TouchItem()
        Me.T7 = New Seascape.TouchItem()
        Me.T6 = New Seascape.TouchItem()
        Me.T5 = New Seascape.TouchItem()
        Me.T4 = New Seascape.TouchItem()
        Me.T3 = New Seascape.TouchItem()
        Me.T2 = New Seascape.TouchItem()
        Me.T1 = New Seascape.TouchItem()
        Me.T0 = New Seascape.TouchItem()
        Me.T9 = New Seascape.TouchItem()
        Me.SuspendLayout()
        '
        'T8
        '
        Me.T8.BackColor = System.Drawing.Color.Transparent
        Me.T8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.T8.ForeColor = System.Drawing.Color.White
        Me.T8.isSelected = False
        Me.T8.Location = New System.Drawing.Point(7, 465)
        Me.T8.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.T8.Name = "T8"
        Me.T8.oData = Nothing
        Me.T8.Padding = New System.Windows.Forms.Padding(2)
        Me.T8.Size = New System.Drawing.Size(167, 54)
        Me.T8.TabIndex = 16
        '
        'T7
        '
        Me.T7.BackColor = System.Drawing.Color.Transparent
        Me.T7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.T7.ForeColor = System.Drawing.Color.White
        Me.T7.isSelected = False
        Me.T7.Location = New System.Drawing.Point(7, 407)
        Me.T7.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.T7.Name = "T7"
        Me.T7.oData = Nothing
        Me.T7.Padding = New System.Windows.Forms.Padding(2)
        Me.T7.Size = New System.Drawing.Size(167, 54)
        Me.T7.TabIndex = 14
        '
        'T6
        '
        Me.T6.BackColor = System.Drawing.Color.Transparent
        Me.T6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.T6.ForeColor = System.Drawing.Color.White
        Me.T6.isSelected = False
        Me.T6.Location = New System.Drawing.Point(7, 349)
        Me.T6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.T6.Name = "T6"
        Me.T6.oData = Nothing
        Me.T6.Padding = New System.Windows.Forms.Padding(2)
        Me.T6.Size = New System.Drawing.Size(167, 54)
        Me.T6.TabIndex = 12
        '
        'T5
        '
        Me.T5.BackColor = System.Drawing.Color.Transparent
        Me.T5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.T5.ForeColor = System.Drawing.Color.White
        Me.T5.isSelected = False
        Me.T5.Location = New System.Drawing.Point(7, 291)
        Me.T5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.T5.Name = "T5"
        Me.T5.oData = Nothing
        Me.T5.Padding = New System.Windows.Forms.Padding(2)
        Me.T5.Size = New System.Drawing.Size(167, 54)
        Me.T5.TabIndex = 10
        '
        'T4
        '
        Me.T4.BackColor = System.Drawing.Color.Transparent
        Me.T4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.T4.ForeColor = System.Drawing.Color.White
        Me.T4.isSelected = False
        Me.T4.Location = New System.Drawing.Point(7, 233)
        Me.T4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.T4.Name = "T4"
        Me.T4.oData = Nothing
        Me.T4.Padding = New System.Windows.Forms.Padding(2)
        Me.T4.Size = New System.Drawing.Size(167, 54)
        Me.T4.TabIndex = 8
        '
        'T3
        '
        Me.T3.BackColor = System.Drawing.Color.Transparent
        Me.T3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.T3.ForeColor = System.Drawing.Color.White
        Me.T3.isSelected = False
        Me.T3.Location = New System.Drawing.Point(7, 175)
        Me.T3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.T3.Name = "T3"
        Me.T3.oData = Nothing
        Me.T3.Padding = New System.Windows.Forms.Padding(2)
        Me.T3.Size = New System.Drawing.Size(167, 54)
        Me.T3.TabIndex = 6
        '
        'T2
        '
        Me.T2.BackColor = System.Drawing.Color.Transparent
        Me.T2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.T2.ForeColor = System.Drawing.Color.White
        Me.T2.isSelected = False
        Me.T2.Location = New System.Drawing.Point(7, 117)
        Me.T2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.T2.Name = "T2"
        Me.T2.oData = Nothing
        Me.T2.Padding = New System.Windows.Forms.Padding(2)
        Me.T2.Size = New System.Drawing.Size(167, 54)
        Me.T2.TabIndex = 4
        '
        'T1
        '
        Me.T1.BackColor = System.Drawing.Color.Transparent
        Me.T1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.T1.ForeColor = System.Drawing.Color.White
        Me.T1.isSelected = False
        Me.T1.Location = New System.Drawing.Point(7, 60)
        Me.T1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.T1.Name = "T1"
        Me.T1.oData = Nothing
        Me.T1.Padding = New System.Windows.Forms.Padding(2)
        Me.T1.Size = New System.Drawing.Size(167, 54)
        Me.T1.TabIndex = 2
        '
        'T0
        '
        Me.T0.BackColor = System.Drawing.Color.Transparent
        Me.T0.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.T0.ForeColor = System.Drawing.Color.White
        Me.T0.isSelected = False
        Me.T0.Location = New System.Drawing.Point(7, 2)
        Me.T0.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.T0.Name = "T0"
        Me.T0.oData = Nothing
        Me.T0.Padding = New System.Windows.Forms.Padding(2)
        Me.T0.Size = New System.Drawing.Size(167, 54)
        Me.T0.TabIndex = 0
        '
        'T9
        '
        Me.T9.BackColor = System.Drawing.Color.Transparent
        Me.T9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.T9.ForeColor = System.Drawing.Color.White
        Me.T9.isSelected = False
        Me.T9.Location = New System.Drawing.Point(7, 523)
        Me.T9.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.T9.Name = "T9"
        Me.T9.oData = Nothing
        Me.T9.Padding = New System.Windows.Forms.Padding(2)
        Me.T9.Size = New System.Drawing.Size(167, 54)
        Me.T9.TabIndex = 17
        '
        'TouchOnePage_FL
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Black
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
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
        Me.Name = "TouchOnePage_FL"
        Me.Size = New System.Drawing.Size(178, 584)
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
    Friend WithEvents T8 As Seascape.TouchItem
    Friend WithEvents T9 As Seascape.TouchItem

End Class
