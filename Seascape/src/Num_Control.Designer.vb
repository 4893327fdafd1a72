<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Num_Control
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
        Me.butt_Enter = New Seascape.Sp_Touch_Item
        Me.butt_Return = New Seascape.Sp_Touch_Item
        Me.butt_Clear = New Seascape.Sp_Touch_Item
        Me.butt_BackSpace = New Seascape.Sp_Touch_Item
        Me.butt_numdot = New Seascape.Sp_Touch_Item
        Me.butt_num00 = New Seascape.Sp_Touch_Item
        Me.butt_Num0 = New Seascape.Sp_Touch_Item
        Me.butt_num3 = New Seascape.Sp_Touch_Item
        Me.butt_Num2 = New Seascape.Sp_Touch_Item
        Me.butt_Num1 = New Seascape.Sp_Touch_Item
        Me.butt_num6 = New Seascape.Sp_Touch_Item
        Me.butt_Num5 = New Seascape.Sp_Touch_Item
        Me.butt_num4 = New Seascape.Sp_Touch_Item
        Me.butt_num9 = New Seascape.Sp_Touch_Item
        Me.butt_num8 = New Seascape.Sp_Touch_Item
        Me.butt_num7 = New Seascape.Sp_Touch_Item
        Me.lab_Show = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'butt_Enter
        '
        Me.butt_Enter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butt_Enter.BackColor = System.Drawing.Color.Transparent
        Me.butt_Enter.checkedColor = System.Drawing.Color.Red
        Me.butt_Enter.clickColor = System.Drawing.Color.Maroon
        Me.butt_Enter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Enter.drawColor = System.Drawing.Color.Red
        Me.butt_Enter.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Enter.ForeColor = System.Drawing.Color.White
        Me.butt_Enter.isChecked = False
        Me.butt_Enter.Location = New System.Drawing.Point(262, 322)
        Me.butt_Enter.Name = "butt_Enter"
        Me.butt_Enter.ObjMe = Nothing
        Me.butt_Enter.opacity = CType(255, Byte)
        Me.butt_Enter.parentid = ""
        Me.butt_Enter.radius = CType(30, Short)
        Me.butt_Enter.showtext = "确认"
        Me.butt_Enter.Size = New System.Drawing.Size(80, 74)
        Me.butt_Enter.SK = ""
        Me.butt_Enter.TabIndex = 142
        Me.butt_Enter.touchSendText = False
        '
        'butt_Return
        '
        Me.butt_Return.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butt_Return.BackColor = System.Drawing.Color.Transparent
        Me.butt_Return.checkedColor = System.Drawing.Color.Red
        Me.butt_Return.clickColor = System.Drawing.Color.Red
        Me.butt_Return.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Return.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_Return.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Return.ForeColor = System.Drawing.Color.White
        Me.butt_Return.isChecked = False
        Me.butt_Return.Location = New System.Drawing.Point(262, 242)
        Me.butt_Return.Name = "butt_Return"
        Me.butt_Return.ObjMe = Nothing
        Me.butt_Return.opacity = CType(255, Byte)
        Me.butt_Return.parentid = ""
        Me.butt_Return.radius = CType(30, Short)
        Me.butt_Return.showtext = "返回"
        Me.butt_Return.Size = New System.Drawing.Size(80, 74)
        Me.butt_Return.SK = ""
        Me.butt_Return.TabIndex = 141
        Me.butt_Return.touchSendText = False
        '
        'butt_Clear
        '
        Me.butt_Clear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butt_Clear.BackColor = System.Drawing.Color.Transparent
        Me.butt_Clear.checkedColor = System.Drawing.Color.Red
        Me.butt_Clear.clickColor = System.Drawing.Color.Red
        Me.butt_Clear.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Clear.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_Clear.Font = New System.Drawing.Font("微软雅黑", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Clear.ForeColor = System.Drawing.Color.White
        Me.butt_Clear.isChecked = False
        Me.butt_Clear.Location = New System.Drawing.Point(262, 82)
        Me.butt_Clear.Name = "butt_Clear"
        Me.butt_Clear.ObjMe = Nothing
        Me.butt_Clear.opacity = CType(255, Byte)
        Me.butt_Clear.parentid = ""
        Me.butt_Clear.radius = CType(30, Short)
        Me.butt_Clear.showtext = "清除"
        Me.butt_Clear.Size = New System.Drawing.Size(80, 74)
        Me.butt_Clear.SK = ""
        Me.butt_Clear.TabIndex = 140
        Me.butt_Clear.touchSendText = False
        '
        'butt_BackSpace
        '
        Me.butt_BackSpace.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butt_BackSpace.BackColor = System.Drawing.Color.Transparent
        Me.butt_BackSpace.checkedColor = System.Drawing.Color.Red
        Me.butt_BackSpace.clickColor = System.Drawing.Color.Red
        Me.butt_BackSpace.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_BackSpace.drawColor = System.Drawing.Color.Blue
        Me.butt_BackSpace.Font = New System.Drawing.Font("微软雅黑", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_BackSpace.ForeColor = System.Drawing.Color.White
        Me.butt_BackSpace.isChecked = False
        Me.butt_BackSpace.Location = New System.Drawing.Point(262, 163)
        Me.butt_BackSpace.Name = "butt_BackSpace"
        Me.butt_BackSpace.ObjMe = Nothing
        Me.butt_BackSpace.opacity = CType(255, Byte)
        Me.butt_BackSpace.parentid = ""
        Me.butt_BackSpace.radius = CType(30, Short)
        Me.butt_BackSpace.showtext = "删除"
        Me.butt_BackSpace.Size = New System.Drawing.Size(80, 74)
        Me.butt_BackSpace.SK = ""
        Me.butt_BackSpace.TabIndex = 139
        Me.butt_BackSpace.touchSendText = False
        '
        'butt_numdot
        '
        Me.butt_numdot.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butt_numdot.BackColor = System.Drawing.Color.Transparent
        Me.butt_numdot.checkedColor = System.Drawing.Color.Red
        Me.butt_numdot.clickColor = System.Drawing.Color.Red
        Me.butt_numdot.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_numdot.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_numdot.Font = New System.Drawing.Font("微软雅黑", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_numdot.ForeColor = System.Drawing.Color.White
        Me.butt_numdot.isChecked = False
        Me.butt_numdot.Location = New System.Drawing.Point(176, 322)
        Me.butt_numdot.Name = "butt_numdot"
        Me.butt_numdot.ObjMe = Nothing
        Me.butt_numdot.opacity = CType(255, Byte)
        Me.butt_numdot.parentid = ""
        Me.butt_numdot.radius = CType(30, Short)
        Me.butt_numdot.showtext = "."
        Me.butt_numdot.Size = New System.Drawing.Size(80, 74)
        Me.butt_numdot.SK = ""
        Me.butt_numdot.TabIndex = 138
        Me.butt_numdot.touchSendText = False
        '
        'butt_num00
        '
        Me.butt_num00.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butt_num00.BackColor = System.Drawing.Color.Transparent
        Me.butt_num00.checkedColor = System.Drawing.Color.Red
        Me.butt_num00.clickColor = System.Drawing.Color.Red
        Me.butt_num00.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_num00.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_num00.Font = New System.Drawing.Font("微软雅黑", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_num00.ForeColor = System.Drawing.Color.White
        Me.butt_num00.isChecked = False
        Me.butt_num00.Location = New System.Drawing.Point(91, 322)
        Me.butt_num00.Name = "butt_num00"
        Me.butt_num00.ObjMe = Nothing
        Me.butt_num00.opacity = CType(255, Byte)
        Me.butt_num00.parentid = ""
        Me.butt_num00.radius = CType(30, Short)
        Me.butt_num00.showtext = "00"
        Me.butt_num00.Size = New System.Drawing.Size(80, 74)
        Me.butt_num00.SK = ""
        Me.butt_num00.TabIndex = 137
        Me.butt_num00.touchSendText = False
        '
        'butt_Num0
        '
        Me.butt_Num0.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butt_Num0.BackColor = System.Drawing.Color.Transparent
        Me.butt_Num0.checkedColor = System.Drawing.Color.Red
        Me.butt_Num0.clickColor = System.Drawing.Color.Red
        Me.butt_Num0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Num0.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_Num0.Font = New System.Drawing.Font("微软雅黑", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Num0.ForeColor = System.Drawing.Color.White
        Me.butt_Num0.isChecked = False
        Me.butt_Num0.Location = New System.Drawing.Point(6, 322)
        Me.butt_Num0.Name = "butt_Num0"
        Me.butt_Num0.ObjMe = Nothing
        Me.butt_Num0.opacity = CType(255, Byte)
        Me.butt_Num0.parentid = ""
        Me.butt_Num0.radius = CType(30, Short)
        Me.butt_Num0.showtext = "0"
        Me.butt_Num0.Size = New System.Drawing.Size(80, 74)
        Me.butt_Num0.SK = ""
        Me.butt_Num0.TabIndex = 136
        Me.butt_Num0.touchSendText = False
        '
        'butt_num3
        '
        Me.butt_num3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butt_num3.BackColor = System.Drawing.Color.Transparent
        Me.butt_num3.checkedColor = System.Drawing.Color.Red
        Me.butt_num3.clickColor = System.Drawing.Color.Red
        Me.butt_num3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_num3.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_num3.Font = New System.Drawing.Font("微软雅黑", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_num3.ForeColor = System.Drawing.Color.White
        Me.butt_num3.isChecked = False
        Me.butt_num3.Location = New System.Drawing.Point(176, 242)
        Me.butt_num3.Name = "butt_num3"
        Me.butt_num3.ObjMe = Nothing
        Me.butt_num3.opacity = CType(255, Byte)
        Me.butt_num3.parentid = ""
        Me.butt_num3.radius = CType(30, Short)
        Me.butt_num3.showtext = "3"
        Me.butt_num3.Size = New System.Drawing.Size(80, 74)
        Me.butt_num3.SK = ""
        Me.butt_num3.TabIndex = 135
        Me.butt_num3.touchSendText = False
        '
        'butt_Num2
        '
        Me.butt_Num2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butt_Num2.BackColor = System.Drawing.Color.Transparent
        Me.butt_Num2.checkedColor = System.Drawing.Color.Red
        Me.butt_Num2.clickColor = System.Drawing.Color.Red
        Me.butt_Num2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Num2.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_Num2.Font = New System.Drawing.Font("微软雅黑", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Num2.ForeColor = System.Drawing.Color.White
        Me.butt_Num2.isChecked = False
        Me.butt_Num2.Location = New System.Drawing.Point(91, 242)
        Me.butt_Num2.Name = "butt_Num2"
        Me.butt_Num2.ObjMe = Nothing
        Me.butt_Num2.opacity = CType(255, Byte)
        Me.butt_Num2.parentid = ""
        Me.butt_Num2.radius = CType(30, Short)
        Me.butt_Num2.showtext = "2"
        Me.butt_Num2.Size = New System.Drawing.Size(80, 74)
        Me.butt_Num2.SK = ""
        Me.butt_Num2.TabIndex = 134
        Me.butt_Num2.touchSendText = False
        '
        'butt_Num1
        '
        Me.butt_Num1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butt_Num1.BackColor = System.Drawing.Color.Transparent
        Me.butt_Num1.checkedColor = System.Drawing.Color.Red
        Me.butt_Num1.clickColor = System.Drawing.Color.Red
        Me.butt_Num1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Num1.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_Num1.Font = New System.Drawing.Font("微软雅黑", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Num1.ForeColor = System.Drawing.Color.White
        Me.butt_Num1.isChecked = False
        Me.butt_Num1.Location = New System.Drawing.Point(6, 242)
        Me.butt_Num1.Name = "butt_Num1"
        Me.butt_Num1.ObjMe = Nothing
        Me.butt_Num1.opacity = CType(255, Byte)
        Me.butt_Num1.parentid = ""
        Me.butt_Num1.radius = CType(30, Short)
        Me.butt_Num1.showtext = "1"
        Me.butt_Num1.Size = New System.Drawing.Size(80, 74)
        Me.butt_Num1.SK = ""
        Me.butt_Num1.TabIndex = 133
        Me.butt_Num1.touchSendText = False
        '
        'butt_num6
        '
        Me.butt_num6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butt_num6.BackColor = System.Drawing.Color.Transparent
        Me.butt_num6.checkedColor = System.Drawing.Color.Red
        Me.butt_num6.clickColor = System.Drawing.Color.Red
        Me.butt_num6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_num6.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_num6.Font = New System.Drawing.Font("微软雅黑", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_num6.ForeColor = System.Drawing.Color.White
        Me.butt_num6.isChecked = False
        Me.butt_num6.Location = New System.Drawing.Point(176, 163)
        Me.butt_num6.Name = "butt_num6"
        Me.butt_num6.ObjMe = Nothing
        Me.butt_num6.opacity = CType(255, Byte)
        Me.butt_num6.parentid = ""
        Me.butt_num6.radius = CType(30, Short)
        Me.butt_num6.showtext = "6"
        Me.butt_num6.Size = New System.Drawing.Size(80, 74)
        Me.butt_num6.SK = ""
        Me.butt_num6.TabIndex = 132
        Me.butt_num6.touchSendText = False
        '
        'butt_Num5
        '
        Me.butt_Num5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butt_Num5.BackColor = System.Drawing.Color.Transparent
        Me.butt_Num5.checkedColor = System.Drawing.Color.Red
        Me.butt_Num5.clickColor = System.Drawing.Color.Red
        Me.butt_Num5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Num5.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_Num5.Font = New System.Drawing.Font("微软雅黑", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Num5.ForeColor = System.Drawing.Color.White
        Me.butt_Num5.isChecked = False
        Me.butt_Num5.Location = New System.Drawing.Point(91, 163)
        Me.butt_Num5.Name = "butt_Num5"
        Me.butt_Num5.ObjMe = Nothing
        Me.butt_Num5.opacity = CType(255, Byte)
        Me.butt_Num5.parentid = ""
        Me.butt_Num5.radius = CType(30, Short)
        Me.butt_Num5.showtext = "5"
        Me.butt_Num5.Size = New System.Drawing.Size(80, 74)
        Me.butt_Num5.SK = ""
        Me.butt_Num5.TabIndex = 131
        Me.butt_Num5.touchSendText = False
        '
        'butt_num4
        '
        Me.butt_num4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butt_num4.BackColor = System.Drawing.Color.Transparent
        Me.butt_num4.checkedColor = System.Drawing.Color.Red
        Me.butt_num4.clickColor = System.Drawing.Color.Red
        Me.butt_num4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_num4.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_num4.Font = New System.Drawing.Font("微软雅黑", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_num4.ForeColor = System.Drawing.Color.White
        Me.butt_num4.isChecked = False
        Me.butt_num4.Location = New System.Drawing.Point(6, 163)
        Me.butt_num4.Name = "butt_num4"
        Me.butt_num4.ObjMe = Nothing
        Me.butt_num4.opacity = CType(255, Byte)
        Me.butt_num4.parentid = ""
        Me.butt_num4.radius = CType(30, Short)
        Me.butt_num4.showtext = "4"
        Me.butt_num4.Size = New System.Drawing.Size(80, 74)
        Me.butt_num4.SK = ""
        Me.butt_num4.TabIndex = 130
        Me.butt_num4.touchSendText = False
        '
        'butt_num9
        '
        Me.butt_num9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butt_num9.BackColor = System.Drawing.Color.Transparent
        Me.butt_num9.checkedColor = System.Drawing.Color.Red
        Me.butt_num9.clickColor = System.Drawing.Color.Red
        Me.butt_num9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_num9.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_num9.Font = New System.Drawing.Font("微软雅黑", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_num9.ForeColor = System.Drawing.Color.White
        Me.butt_num9.isChecked = False
        Me.butt_num9.Location = New System.Drawing.Point(176, 83)
        Me.butt_num9.Name = "butt_num9"
        Me.butt_num9.ObjMe = Nothing
        Me.butt_num9.opacity = CType(255, Byte)
        Me.butt_num9.parentid = ""
        Me.butt_num9.radius = CType(30, Short)
        Me.butt_num9.showtext = "9"
        Me.butt_num9.Size = New System.Drawing.Size(80, 74)
        Me.butt_num9.SK = ""
        Me.butt_num9.TabIndex = 129
        Me.butt_num9.touchSendText = False
        '
        'butt_num8
        '
        Me.butt_num8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butt_num8.BackColor = System.Drawing.Color.Transparent
        Me.butt_num8.checkedColor = System.Drawing.Color.Red
        Me.butt_num8.clickColor = System.Drawing.Color.Red
        Me.butt_num8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_num8.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_num8.Font = New System.Drawing.Font("微软雅黑", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_num8.ForeColor = System.Drawing.Color.White
        Me.butt_num8.isChecked = False
        Me.butt_num8.Location = New System.Drawing.Point(91, 83)
        Me.butt_num8.Name = "butt_num8"
        Me.butt_num8.ObjMe = Nothing
        Me.butt_num8.opacity = CType(255, Byte)
        Me.butt_num8.parentid = ""
        Me.butt_num8.radius = CType(30, Short)
        Me.butt_num8.showtext = "8"
        Me.butt_num8.Size = New System.Drawing.Size(80, 74)
        Me.butt_num8.SK = ""
        Me.butt_num8.TabIndex = 128
        Me.butt_num8.touchSendText = False
        '
        'butt_num7
        '
        Me.butt_num7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butt_num7.BackColor = System.Drawing.Color.Transparent
        Me.butt_num7.checkedColor = System.Drawing.Color.Red
        Me.butt_num7.clickColor = System.Drawing.Color.Red
        Me.butt_num7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_num7.drawColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_num7.Font = New System.Drawing.Font("微软雅黑", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_num7.ForeColor = System.Drawing.Color.White
        Me.butt_num7.isChecked = False
        Me.butt_num7.Location = New System.Drawing.Point(6, 83)
        Me.butt_num7.Name = "butt_num7"
        Me.butt_num7.ObjMe = Nothing
        Me.butt_num7.opacity = CType(255, Byte)
        Me.butt_num7.parentid = ""
        Me.butt_num7.radius = CType(30, Short)
        Me.butt_num7.showtext = "7"
        Me.butt_num7.Size = New System.Drawing.Size(80, 74)
        Me.butt_num7.SK = ""
        Me.butt_num7.TabIndex = 127
        Me.butt_num7.touchSendText = False
        '
        'lab_Show
        '
        Me.lab_Show.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lab_Show.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lab_Show.Dock = System.Windows.Forms.DockStyle.Top
        Me.lab_Show.Font = New System.Drawing.Font("微软雅黑", 42.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_Show.ForeColor = System.Drawing.Color.White
        Me.lab_Show.Location = New System.Drawing.Point(3, 3)
        Me.lab_Show.Name = "lab_Show"
        Me.lab_Show.Size = New System.Drawing.Size(342, 75)
        Me.lab_Show.TabIndex = 126
        Me.lab_Show.Text = "123"
        Me.lab_Show.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Num_Control
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Black
        Me.Controls.Add(Me.butt_Enter)
        Me.Controls.Add(Me.butt_Return)
        Me.Controls.Add(Me.butt_Clear)
        Me.Controls.Add(Me.butt_BackSpace)
        Me.Controls.Add(Me.butt_numdot)
        Me.Controls.Add(Me.butt_num00)
        Me.Controls.Add(Me.butt_Num0)
        Me.Controls.Add(Me.butt_num3)
        Me.Controls.Add(Me.butt_Num2)
        Me.Controls.Add(Me.butt_Num1)
        Me.Controls.Add(Me.butt_num6)
        Me.Controls.Add(Me.butt_Num5)
        Me.Controls.Add(Me.butt_num4)
        Me.Controls.Add(Me.butt_num9)
        Me.Controls.Add(Me.butt_num8)
        Me.Controls.Add(Me.butt_num7)
        Me.Controls.Add(Me.lab_Show)
        Me.Name = "Num_Control"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Size = New System.Drawing.Size(348, 405)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents butt_Enter As Sp_Touch_Item
    Friend WithEvents butt_Return As Sp_Touch_Item
    Friend WithEvents butt_Clear As Sp_Touch_Item
    Friend WithEvents butt_BackSpace As Sp_Touch_Item
    Friend WithEvents butt_numdot As Sp_Touch_Item
    Friend WithEvents butt_num00 As Sp_Touch_Item
    Friend WithEvents butt_Num0 As Sp_Touch_Item
    Friend WithEvents butt_num3 As Sp_Touch_Item
    Friend WithEvents butt_Num2 As Sp_Touch_Item
    Friend WithEvents butt_Num1 As Sp_Touch_Item
    Friend WithEvents butt_num6 As Sp_Touch_Item
    Friend WithEvents butt_Num5 As Sp_Touch_Item
    Friend WithEvents butt_num4 As Sp_Touch_Item
    Friend WithEvents butt_num9 As Sp_Touch_Item
    Friend WithEvents butt_num8 As Sp_Touch_Item
    Friend WithEvents butt_num7 As Sp_Touch_Item
    Friend WithEvents lab_Show As System.Windows.Forms.Label

End Class
