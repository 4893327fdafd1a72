<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ShowTouchGroupMx_FL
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
        Me.p_Bottom = New System.Windows.Forms.Panel
        Me.TPP = New Seascape.TouchOnePage_Page
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.p_Page = New System.Windows.Forms.Panel
        Me.TouchPage = New Seascape.TouchOnePageMX_FL
        Me.p_Bottom.SuspendLayout()
        Me.p_Page.SuspendLayout()
        Me.SuspendLayout()
        '
        'p_Bottom
        '
        Me.p_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.p_Bottom.Controls.Add(Me.TPP)
        Me.p_Bottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.p_Bottom.Location = New System.Drawing.Point(0, 550)
        Me.p_Bottom.Name = "p_Bottom"
        Me.p_Bottom.Size = New System.Drawing.Size(757, 165)
        Me.p_Bottom.TabIndex = 1
        '
        'TPP
        '
        Me.TPP.BackColor = System.Drawing.Color.Silver
        Me.TPP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TPP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TPP.ForeColor = System.Drawing.Color.Black
        Me.TPP.Location = New System.Drawing.Point(0, 0)
        Me.TPP.Name = "TPP"
        Me.TPP.Size = New System.Drawing.Size(757, 165)
        Me.TPP.TabIndex = 0
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter1.Location = New System.Drawing.Point(0, 545)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(757, 5)
        Me.Splitter1.TabIndex = 3
        Me.Splitter1.TabStop = False
        '
        'p_Page
        '
        Me.p_Page.AutoScroll = True
        Me.p_Page.BackColor = System.Drawing.Color.Gray
        Me.p_Page.Controls.Add(Me.TouchPage)
        Me.p_Page.Dock = System.Windows.Forms.DockStyle.Fill
        Me.p_Page.Location = New System.Drawing.Point(0, 0)
        Me.p_Page.Name = "p_Page"
        Me.p_Page.Size = New System.Drawing.Size(757, 545)
        Me.p_Page.TabIndex = 6
        '
        'TouchPage
        '
        Me.TouchPage.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.TouchPage.BackColor = System.Drawing.Color.DimGray
        Me.TouchPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TouchPage.ForeColor = System.Drawing.Color.Black
        Me.TouchPage.Location = New System.Drawing.Point(113, 11)
        Me.TouchPage.Name = "TouchPage"
        Me.TouchPage.Size = New System.Drawing.Size(551, 527)
        Me.TouchPage.TabIndex = 0
        Me.TouchPage.Visible = False
        '
        'ShowTouchGroupMx_FL
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.p_Page)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.p_Bottom)
        Me.Name = "ShowTouchGroupMx_FL"
        Me.Size = New System.Drawing.Size(757, 715)
        Me.p_Bottom.ResumeLayout(False)
        Me.p_Page.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents p_Bottom As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents TPP As Seascape.TouchOnePage_Page
    Friend WithEvents TouchPage As Seascape.TouchOnePageMX_FL
    Friend WithEvents p_Page As System.Windows.Forms.Panel
End Class
