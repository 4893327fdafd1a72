<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmshowNotifyText
    Inherits System.Windows.Forms.Form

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
        Me.components = New System.ComponentModel.Container()
        Me.p_ALL = New System.Windows.Forms.Panel()
        Me.text_Show = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.butt_Print = New TouchPro.MicroLabel(Me.components)
        Me.butt_Esc = New TouchPro.MicroLabel(Me.components)
        Me.pTile = New System.Windows.Forms.Panel()
        Me.lab_Title = New System.Windows.Forms.Label()
        Me.p_ALL.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pTile.SuspendLayout()
        Me.SuspendLayout()
        '
        'p_ALL
        '
        Me.p_ALL.BackColor = System.Drawing.Color.Black
        Me.p_ALL.Controls.Add(Me.text_Show)
        Me.p_ALL.Controls.Add(Me.Panel1)
        Me.p_ALL.Controls.Add(Me.pTile)
        Me.p_ALL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.p_ALL.Location = New System.Drawing.Point(3, 3)
        Me.p_ALL.Name = "p_ALL"
        Me.p_ALL.Size = New System.Drawing.Size(726, 548)
        Me.p_ALL.TabIndex = 0
        '
        'text_Show
        '
        Me.text_Show.BackColor = System.Drawing.Color.Black
        Me.text_Show.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.text_Show.Dock = System.Windows.Forms.DockStyle.Fill
        Me.text_Show.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.text_Show.ForeColor = System.Drawing.Color.Lime
        Me.text_Show.Location = New System.Drawing.Point(0, 32)
        Me.text_Show.Multiline = True
        Me.text_Show.Name = "text_Show"
        Me.text_Show.ReadOnly = True
        Me.text_Show.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.text_Show.Size = New System.Drawing.Size(726, 456)
        Me.text_Show.TabIndex = 6
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.butt_Print)
        Me.Panel1.Controls.Add(Me.butt_Esc)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 488)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(726, 60)
        Me.Panel1.TabIndex = 5
        '
        'butt_Print
        '
        Me.butt_Print.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_Print.clickColor = System.Drawing.Color.Red
        Me.butt_Print.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Print.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butt_Print.Font = New System.Drawing.Font("微软雅黑", 12.0!)
        Me.butt_Print.ForeColor = System.Drawing.Color.White
        Me.butt_Print.Location = New System.Drawing.Point(2, 3)
        Me.butt_Print.Name = "butt_Print"
        Me.butt_Print.ObjMe = Nothing
        Me.butt_Print.oldColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_Print.Size = New System.Drawing.Size(121, 54)
        Me.butt_Print.TabIndex = 321
        Me.butt_Print.Text = "打印(F8)"
        Me.butt_Print.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butt_Print.touchSendText = False
        '
        'butt_Esc
        '
        Me.butt_Esc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butt_Esc.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_Esc.clickColor = System.Drawing.Color.Fuchsia
        Me.butt_Esc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Esc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butt_Esc.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Esc.ForeColor = System.Drawing.Color.White
        Me.butt_Esc.Location = New System.Drawing.Point(643, 3)
        Me.butt_Esc.Name = "butt_Esc"
        Me.butt_Esc.ObjMe = Nothing
        Me.butt_Esc.oldColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_Esc.Size = New System.Drawing.Size(80, 57)
        Me.butt_Esc.TabIndex = 27
        Me.butt_Esc.Text = "退出"
        Me.butt_Esc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butt_Esc.touchSendText = False
        '
        'pTile
        '
        Me.pTile.Controls.Add(Me.lab_Title)
        Me.pTile.Dock = System.Windows.Forms.DockStyle.Top
        Me.pTile.Location = New System.Drawing.Point(0, 0)
        Me.pTile.Name = "pTile"
        Me.pTile.Size = New System.Drawing.Size(726, 32)
        Me.pTile.TabIndex = 4
        '
        'lab_Title
        '
        Me.lab_Title.AutoSize = True
        Me.lab_Title.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lab_Title.ForeColor = System.Drawing.Color.White
        Me.lab_Title.Location = New System.Drawing.Point(3, 0)
        Me.lab_Title.Name = "lab_Title"
        Me.lab_Title.Size = New System.Drawing.Size(52, 27)
        Me.lab_Title.TabIndex = 0
        Me.lab_Title.Text = "消息"
        '
        'frmshowNotifyText
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Green
        Me.ClientSize = New System.Drawing.Size(732, 554)
        Me.Controls.Add(Me.p_ALL)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frmshowNotifyText"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmWeb"
        Me.p_ALL.ResumeLayout(False)
        Me.p_ALL.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.pTile.ResumeLayout(False)
        Me.pTile.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents p_ALL As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents butt_Esc As TouchPro.MicroLabel
    Friend WithEvents pTile As System.Windows.Forms.Panel
    Friend WithEvents lab_Title As System.Windows.Forms.Label
    Friend WithEvents text_Show As System.Windows.Forms.TextBox
    Friend WithEvents butt_Print As TouchPro.MicroLabel
End Class
