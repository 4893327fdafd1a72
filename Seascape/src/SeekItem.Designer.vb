<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SeekItem
    Inherits GroupTools.iGroupItem

    'Component overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.labMs = New System.Windows.Forms.Label()
        Me.labShow = New System.Windows.Forms.Label()
        Me.labIndex = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'labMs
        '
        Me.labMs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labMs.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labMs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.labMs.Location = New System.Drawing.Point(29, 37)
        Me.labMs.Name = "labMs"
        Me.labMs.Size = New System.Drawing.Size(290, 25)
        Me.labMs.TabIndex = 5
        Me.labMs.Text = "说明:打印本台收款机上的某个收款员的收款数据"
        '
        'labShow
        '
        Me.labShow.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labShow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labShow.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labShow.ForeColor = System.Drawing.Color.Lime
        Me.labShow.Location = New System.Drawing.Point(29, 3)
        Me.labShow.Name = "labShow"
        Me.labShow.Size = New System.Drawing.Size(289, 31)
        Me.labShow.TabIndex = 4
        Me.labShow.Text = "收款员报表(某个收款员的报表)"
        Me.labShow.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labIndex
        '
        Me.labIndex.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.labIndex.Dock = System.Windows.Forms.DockStyle.Left
        Me.labIndex.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.labIndex.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.labIndex.Location = New System.Drawing.Point(0, 0)
        Me.labIndex.Name = "labIndex"
        Me.labIndex.Size = New System.Drawing.Size(30, 64)
        Me.labIndex.TabIndex = 6
        Me.labIndex.Text = "12"
        Me.labIndex.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SeekItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.labIndex)
        Me.Controls.Add(Me.labMs)
        Me.Controls.Add(Me.labShow)
        Me.ForeColor = System.Drawing.Color.White
        Me.Name = "SeekItem"
        Me.Size = New System.Drawing.Size(340, 64)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents labMs As System.Windows.Forms.Label
    Friend WithEvents labShow As System.Windows.Forms.Label
    Friend WithEvents labIndex As System.Windows.Forms.Label

End Class
