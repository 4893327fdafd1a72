<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TouchItem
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TouchItem))
        Me.P_Tool = New System.Windows.Forms.Panel()
        Me.butt_Chg = New System.Windows.Forms.PictureBox()
        Me.butt_Add = New System.Windows.Forms.PictureBox()
        Me.butt_Del = New System.Windows.Forms.PictureBox()
        Me.p_Sp = New System.Windows.Forms.Panel()
        Me.lab_Info = New System.Windows.Forms.Label()
        Me.P_Tool.SuspendLayout()
        CType(Me.butt_Chg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butt_Add, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butt_Del, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.p_Sp.SuspendLayout()
        Me.SuspendLayout()
        '
        'P_Tool
        '
        Me.P_Tool.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.P_Tool.Controls.Add(Me.butt_Chg)
        Me.P_Tool.Controls.Add(Me.butt_Add)
        Me.P_Tool.Cursor = System.Windows.Forms.Cursors.Hand
        Me.P_Tool.Dock = System.Windows.Forms.DockStyle.Left
        Me.P_Tool.Location = New System.Drawing.Point(2, 2)
        Me.P_Tool.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.P_Tool.Name = "P_Tool"
        Me.P_Tool.Size = New System.Drawing.Size(22, 61)
        Me.P_Tool.TabIndex = 0
        '
        'butt_Chg
        '
        Me.butt_Chg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.butt_Chg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Chg.Image = CType(resources.GetObject("butt_Chg.Image"), System.Drawing.Image)
        Me.butt_Chg.Location = New System.Drawing.Point(2, 40)
        Me.butt_Chg.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.butt_Chg.Name = "butt_Chg"
        Me.butt_Chg.Size = New System.Drawing.Size(16, 16)
        Me.butt_Chg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.butt_Chg.TabIndex = 2
        Me.butt_Chg.TabStop = False
        '
        'butt_Add
        '
        Me.butt_Add.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Add.Image = CType(resources.GetObject("butt_Add.Image"), System.Drawing.Image)
        Me.butt_Add.Location = New System.Drawing.Point(2, 2)
        Me.butt_Add.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.butt_Add.Name = "butt_Add"
        Me.butt_Add.Size = New System.Drawing.Size(16, 16)
        Me.butt_Add.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.butt_Add.TabIndex = 1
        Me.butt_Add.TabStop = False
        '
        'butt_Del
        '
        Me.butt_Del.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butt_Del.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Del.Image = CType(resources.GetObject("butt_Del.Image"), System.Drawing.Image)
        Me.butt_Del.Location = New System.Drawing.Point(122, 42)
        Me.butt_Del.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.butt_Del.Name = "butt_Del"
        Me.butt_Del.Size = New System.Drawing.Size(16, 16)
        Me.butt_Del.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.butt_Del.TabIndex = 0
        Me.butt_Del.TabStop = False
        '
        'p_Sp
        '
        Me.p_Sp.Controls.Add(Me.butt_Del)
        Me.p_Sp.Controls.Add(Me.lab_Info)
        Me.p_Sp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.p_Sp.Location = New System.Drawing.Point(24, 2)
        Me.p_Sp.Name = "p_Sp"
        Me.p_Sp.Size = New System.Drawing.Size(141, 61)
        Me.p_Sp.TabIndex = 1
        '
        'lab_Info
        '
        Me.lab_Info.BackColor = System.Drawing.Color.Gray
        Me.lab_Info.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lab_Info.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lab_Info.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_Info.ForeColor = System.Drawing.Color.White
        Me.lab_Info.Location = New System.Drawing.Point(0, 0)
        Me.lab_Info.Name = "lab_Info"
        Me.lab_Info.Size = New System.Drawing.Size(141, 61)
        Me.lab_Info.TabIndex = 3
        Me.lab_Info.Text = "添加一个"
        Me.lab_Info.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TouchItem
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.p_Sp)
        Me.Controls.Add(Me.P_Tool)
        Me.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "TouchItem"
        Me.Padding = New System.Windows.Forms.Padding(2)
        Me.Size = New System.Drawing.Size(167, 65)
        Me.P_Tool.ResumeLayout(False)
        Me.P_Tool.PerformLayout()
        CType(Me.butt_Chg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butt_Add, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butt_Del, System.ComponentModel.ISupportInitialize).EndInit()
        Me.p_Sp.ResumeLayout(False)
        Me.p_Sp.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents P_Tool As System.Windows.Forms.Panel
    Friend WithEvents butt_Del As System.Windows.Forms.PictureBox
    Friend WithEvents butt_Add As System.Windows.Forms.PictureBox
    Friend WithEvents p_Sp As System.Windows.Forms.Panel
    Friend WithEvents lab_Info As System.Windows.Forms.Label
    Friend WithEvents butt_Chg As System.Windows.Forms.PictureBox

End Class
