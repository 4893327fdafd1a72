<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShowNotify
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
        Me.components = New System.ComponentModel.Container
        Dim DataFilterClass1 As GroupPageBrower.DataFilterClass = New GroupPageBrower.DataFilterClass
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.QL = New Seascape.QuickList
        Me.D1 = New Seascape.NotifyItem
        Me.PC = New GroupPageBrower.PageController
        Me.D2 = New Seascape.NotifyItem
        Me.D3 = New Seascape.NotifyItem
        Me.D4 = New Seascape.NotifyItem
        Me.D5 = New Seascape.NotifyItem
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.butt_Ls = New TouchPro.MicroLabel(Me.components)
        Me.butt_Quit = New TouchPro.MicroLabel(Me.components)
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Panel1.SuspendLayout()
        Me.QL.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Controls.Add(Me.QL)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(725, 578)
        Me.Panel1.TabIndex = 0
        '
        'QL
        '
        Me.QL.Controls.Add(Me.D1)
        Me.QL.Controls.Add(Me.D2)
        Me.QL.Controls.Add(Me.D3)
        Me.QL.Controls.Add(Me.D4)
        Me.QL.Controls.Add(Me.D5)
        Me.QL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.QL.Location = New System.Drawing.Point(0, 0)
        Me.QL.Name = "QL"
        Me.QL.Size = New System.Drawing.Size(725, 429)
        Me.QL.TabIndex = 4
        '
        'D1
        '
        Me.D1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.D1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.D1.clickColor = System.Drawing.Color.Red
        Me.D1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.D1.Font = New System.Drawing.Font("微软雅黑", 9.0!)
        Me.D1.ForeColor = System.Drawing.Color.White
        Me.D1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.D1.isCheck = False
        Me.D1.Location = New System.Drawing.Point(3, 4)
        Me.D1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.D1.Name = "D1"
        Me.D1.ObjMe = Nothing
        Me.D1.oldColor = System.Drawing.SystemColors.Control
        Me.D1.Parent_GmList = Me.PC
        Me.D1.RowIndex = 0
        Me.D1.rowInTableIndex = 0
        Me.D1.Size = New System.Drawing.Size(719, 77)
        Me.D1.TabIndex = 0
        '
        'PC
        '
        Me.PC.AllCount = 0
        Me.PC.BackColor = System.Drawing.Color.Transparent
        Me.PC.DataSource = Nothing
        Me.PC.DefaultBackGroundColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PC.DefaultForeGroundColor = System.Drawing.Color.White
        Me.PC.Dock = System.Windows.Forms.DockStyle.Fill
        DataFilterClass1.dT = Nothing
        DataFilterClass1.FilterFields = "*"
        DataFilterClass1.FilterString = ""
        Me.PC.Filter = DataFilterClass1
        Me.PC.FilterDataSource = Nothing
        Me.PC.FilterString = ""
        Me.PC.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.PC.ForeColor = System.Drawing.Color.White
        Me.PC.HoverSelect = False
        Me.PC.ItemNameBz = "D"
        Me.PC.Location = New System.Drawing.Point(0, 5)
        Me.PC.Margin = New System.Windows.Forms.Padding(6)
        Me.PC.MsFormat = "(第@NOWROW@个 / 共@ALLROW@个)  [第@NOWPAGE@页 / 共@ALLPAGE@页]"
        Me.PC.Name = "PC"
        Me.PC.OnePageCount = 5
        Me.PC.SelectBackColor = System.Drawing.Color.Green
        Me.PC.SelectForeColor = System.Drawing.Color.White
        Me.PC.Size = New System.Drawing.Size(725, 53)
        Me.PC.TabIndex = 42
        Me.PC.TouchListControl = Me.QL
        '
        'D2
        '
        Me.D2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.D2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.D2.clickColor = System.Drawing.Color.Red
        Me.D2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.D2.Font = New System.Drawing.Font("微软雅黑", 9.0!)
        Me.D2.ForeColor = System.Drawing.Color.White
        Me.D2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.D2.isCheck = False
        Me.D2.Location = New System.Drawing.Point(3, 89)
        Me.D2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.D2.Name = "D2"
        Me.D2.ObjMe = Nothing
        Me.D2.oldColor = System.Drawing.SystemColors.Control
        Me.D2.Parent_GmList = Me.PC
        Me.D2.RowIndex = 0
        Me.D2.rowInTableIndex = 0
        Me.D2.Size = New System.Drawing.Size(719, 77)
        Me.D2.TabIndex = 1
        '
        'D3
        '
        Me.D3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.D3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.D3.clickColor = System.Drawing.Color.Red
        Me.D3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.D3.Font = New System.Drawing.Font("微软雅黑", 9.0!)
        Me.D3.ForeColor = System.Drawing.Color.White
        Me.D3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.D3.isCheck = False
        Me.D3.Location = New System.Drawing.Point(3, 174)
        Me.D3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.D3.Name = "D3"
        Me.D3.ObjMe = Nothing
        Me.D3.oldColor = System.Drawing.SystemColors.Control
        Me.D3.Parent_GmList = Me.PC
        Me.D3.RowIndex = 0
        Me.D3.rowInTableIndex = 0
        Me.D3.Size = New System.Drawing.Size(719, 77)
        Me.D3.TabIndex = 2
        '
        'D4
        '
        Me.D4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.D4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.D4.clickColor = System.Drawing.Color.Red
        Me.D4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.D4.Font = New System.Drawing.Font("微软雅黑", 9.0!)
        Me.D4.ForeColor = System.Drawing.Color.White
        Me.D4.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.D4.isCheck = False
        Me.D4.Location = New System.Drawing.Point(3, 259)
        Me.D4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.D4.Name = "D4"
        Me.D4.ObjMe = Nothing
        Me.D4.oldColor = System.Drawing.SystemColors.Control
        Me.D4.Parent_GmList = Me.PC
        Me.D4.RowIndex = 0
        Me.D4.rowInTableIndex = 0
        Me.D4.Size = New System.Drawing.Size(719, 77)
        Me.D4.TabIndex = 3
        '
        'D5
        '
        Me.D5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.D5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.D5.clickColor = System.Drawing.Color.Red
        Me.D5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.D5.Font = New System.Drawing.Font("微软雅黑", 9.0!)
        Me.D5.ForeColor = System.Drawing.Color.White
        Me.D5.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.D5.isCheck = False
        Me.D5.Location = New System.Drawing.Point(3, 344)
        Me.D5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.D5.Name = "D5"
        Me.D5.ObjMe = Nothing
        Me.D5.oldColor = System.Drawing.SystemColors.Control
        Me.D5.Parent_GmList = Me.PC
        Me.D5.RowIndex = 0
        Me.D5.rowInTableIndex = 0
        Me.D5.Size = New System.Drawing.Size(719, 77)
        Me.D5.TabIndex = 4
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.PC)
        Me.Panel4.Controls.Add(Me.PictureBox3)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 429)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(725, 58)
        Me.Panel4.TabIndex = 3
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(725, 5)
        Me.PictureBox3.TabIndex = 41
        Me.PictureBox3.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.butt_Ls)
        Me.Panel3.Controls.Add(Me.butt_Quit)
        Me.Panel3.Controls.Add(Me.PictureBox2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 487)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(725, 91)
        Me.Panel3.TabIndex = 2
        '
        'butt_Ls
        '
        Me.butt_Ls.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butt_Ls.BackColor = System.Drawing.Color.Green
        Me.butt_Ls.clickColor = System.Drawing.Color.Red
        Me.butt_Ls.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Ls.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Ls.ForeColor = System.Drawing.Color.White
        Me.butt_Ls.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_Ls.Location = New System.Drawing.Point(343, 16)
        Me.butt_Ls.Name = "butt_Ls"
        Me.butt_Ls.ObjMe = Nothing
        Me.butt_Ls.oldColor = System.Drawing.Color.Green
        Me.butt_Ls.Size = New System.Drawing.Size(167, 63)
        Me.butt_Ls.TabIndex = 43
        Me.butt_Ls.Text = "历史"
        Me.butt_Ls.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butt_Ls.touchSendText = False
        Me.butt_Ls.Visible = False
        '
        'butt_Quit
        '
        Me.butt_Quit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butt_Quit.BackColor = System.Drawing.Color.Green
        Me.butt_Quit.clickColor = System.Drawing.Color.Red
        Me.butt_Quit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Quit.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Quit.ForeColor = System.Drawing.Color.White
        Me.butt_Quit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_Quit.Location = New System.Drawing.Point(546, 16)
        Me.butt_Quit.Name = "butt_Quit"
        Me.butt_Quit.ObjMe = Nothing
        Me.butt_Quit.oldColor = System.Drawing.Color.Green
        Me.butt_Quit.Size = New System.Drawing.Size(167, 63)
        Me.butt_Quit.TabIndex = 42
        Me.butt_Quit.Text = "退出"
        Me.butt_Quit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butt_Quit.touchSendText = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(725, 5)
        Me.PictureBox2.TabIndex = 41
        Me.PictureBox2.TabStop = False
        '
        'frmShowNotify
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(731, 584)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frmShowNotify"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmQuickSale"
        Me.Panel1.ResumeLayout(False)
        Me.QL.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents butt_Quit As TouchPro.MicroLabel
    Friend WithEvents butt_Ls As TouchPro.MicroLabel
    Friend WithEvents PC As GroupPageBrower.PageController
    Friend WithEvents QL As Seascape.QuickList
    Friend WithEvents D1 As Seascape.NotifyItem
    Friend WithEvents D2 As Seascape.NotifyItem
    Friend WithEvents D3 As Seascape.NotifyItem
    Friend WithEvents D4 As Seascape.NotifyItem
    Friend WithEvents D5 As Seascape.NotifyItem
End Class
