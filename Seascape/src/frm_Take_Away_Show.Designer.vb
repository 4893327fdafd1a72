<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Take_Away_Show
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Take_Away_Show))
        Dim DataFilterClass1 As GroupPageBrower.DataFilterClass = New GroupPageBrower.DataFilterClass
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.butt_Tk_Not = New TouchPro.MicroLabel(Me.components)
        Me.butt_Tk_Ok = New TouchPro.MicroLabel(Me.components)
        Me.butt_canc_order = New TouchPro.MicroLabel(Me.components)
        Me.butt_accept_and_Print = New TouchPro.MicroLabel(Me.components)
        Me.butt_Quit = New TouchPro.MicroLabel(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.text_print_log = New System.Windows.Forms.TextBox
        Me.text_tk = New System.Windows.Forms.TextBox
        Me.pShu = New System.Windows.Forms.PictureBox
        Me.P_TA_LIST = New System.Windows.Forms.Panel
        Me.PC = New GroupPageBrower.PageController
        Me.TC = New GroupPageBrower.TouchList
        Me.TA1 = New Seascape.Take_Away_Info
        Me.TA2 = New Seascape.Take_Away_Info
        Me.TA3 = New Seascape.Take_Away_Info
        Me.TA4 = New Seascape.Take_Away_Info
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.pShu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.P_TA_LIST.SuspendLayout()
        Me.TC.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.butt_Tk_Not)
        Me.Panel2.Controls.Add(Me.butt_Tk_Ok)
        Me.Panel2.Controls.Add(Me.butt_canc_order)
        Me.Panel2.Controls.Add(Me.butt_accept_and_Print)
        Me.Panel2.Controls.Add(Me.butt_Quit)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 534)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(764, 50)
        Me.Panel2.TabIndex = 1
        '
        'butt_Tk_Not
        '
        Me.butt_Tk_Not.BackColor = System.Drawing.Color.Red
        Me.butt_Tk_Not.clickColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_Tk_Not.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Tk_Not.Dock = System.Windows.Forms.DockStyle.Right
        Me.butt_Tk_Not.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Tk_Not.ForeColor = System.Drawing.Color.White
        Me.butt_Tk_Not.Image = CType(resources.GetObject("butt_Tk_Not.Image"), System.Drawing.Image)
        Me.butt_Tk_Not.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_Tk_Not.Location = New System.Drawing.Point(345, 5)
        Me.butt_Tk_Not.Name = "butt_Tk_Not"
        Me.butt_Tk_Not.ObjMe = Nothing
        Me.butt_Tk_Not.oldColor = System.Drawing.Color.Red
        Me.butt_Tk_Not.Size = New System.Drawing.Size(151, 45)
        Me.butt_Tk_Not.TabIndex = 47
        Me.butt_Tk_Not.Text = "不予退款"
        Me.butt_Tk_Not.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.butt_Tk_Not.touchSendText = False
        Me.butt_Tk_Not.Visible = False
        '
        'butt_Tk_Ok
        '
        Me.butt_Tk_Ok.BackColor = System.Drawing.Color.Maroon
        Me.butt_Tk_Ok.clickColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_Tk_Ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Tk_Ok.Dock = System.Windows.Forms.DockStyle.Right
        Me.butt_Tk_Ok.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Tk_Ok.ForeColor = System.Drawing.Color.White
        Me.butt_Tk_Ok.Image = CType(resources.GetObject("butt_Tk_Ok.Image"), System.Drawing.Image)
        Me.butt_Tk_Ok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_Tk_Ok.Location = New System.Drawing.Point(496, 5)
        Me.butt_Tk_Ok.Name = "butt_Tk_Ok"
        Me.butt_Tk_Ok.ObjMe = Nothing
        Me.butt_Tk_Ok.oldColor = System.Drawing.Color.Maroon
        Me.butt_Tk_Ok.Size = New System.Drawing.Size(139, 45)
        Me.butt_Tk_Ok.TabIndex = 46
        Me.butt_Tk_Ok.Text = "同意退款"
        Me.butt_Tk_Ok.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.butt_Tk_Ok.touchSendText = False
        Me.butt_Tk_Ok.Visible = False
        '
        'butt_canc_order
        '
        Me.butt_canc_order.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_canc_order.clickColor = System.Drawing.Color.Red
        Me.butt_canc_order.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_canc_order.Dock = System.Windows.Forms.DockStyle.Left
        Me.butt_canc_order.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_canc_order.ForeColor = System.Drawing.Color.White
        Me.butt_canc_order.Image = CType(resources.GetObject("butt_canc_order.Image"), System.Drawing.Image)
        Me.butt_canc_order.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_canc_order.Location = New System.Drawing.Point(124, 5)
        Me.butt_canc_order.Name = "butt_canc_order"
        Me.butt_canc_order.ObjMe = Nothing
        Me.butt_canc_order.oldColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_canc_order.Size = New System.Drawing.Size(127, 45)
        Me.butt_canc_order.TabIndex = 45
        Me.butt_canc_order.Text = "取消订单"
        Me.butt_canc_order.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.butt_canc_order.touchSendText = False
        Me.butt_canc_order.Visible = False
        '
        'butt_accept_and_Print
        '
        Me.butt_accept_and_Print.BackColor = System.Drawing.Color.Green
        Me.butt_accept_and_Print.clickColor = System.Drawing.Color.Red
        Me.butt_accept_and_Print.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_accept_and_Print.Dock = System.Windows.Forms.DockStyle.Left
        Me.butt_accept_and_Print.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_accept_and_Print.ForeColor = System.Drawing.Color.White
        Me.butt_accept_and_Print.Image = CType(resources.GetObject("butt_accept_and_Print.Image"), System.Drawing.Image)
        Me.butt_accept_and_Print.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_accept_and_Print.Location = New System.Drawing.Point(0, 5)
        Me.butt_accept_and_Print.Name = "butt_accept_and_Print"
        Me.butt_accept_and_Print.ObjMe = Nothing
        Me.butt_accept_and_Print.oldColor = System.Drawing.Color.Green
        Me.butt_accept_and_Print.Size = New System.Drawing.Size(124, 45)
        Me.butt_accept_and_Print.TabIndex = 44
        Me.butt_accept_and_Print.Text = "接单并打印"
        Me.butt_accept_and_Print.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.butt_accept_and_Print.touchSendText = False
        '
        'butt_Quit
        '
        Me.butt_Quit.BackColor = System.Drawing.Color.Green
        Me.butt_Quit.clickColor = System.Drawing.Color.Red
        Me.butt_Quit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Quit.Dock = System.Windows.Forms.DockStyle.Right
        Me.butt_Quit.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Quit.ForeColor = System.Drawing.Color.White
        Me.butt_Quit.Image = CType(resources.GetObject("butt_Quit.Image"), System.Drawing.Image)
        Me.butt_Quit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_Quit.Location = New System.Drawing.Point(635, 5)
        Me.butt_Quit.Name = "butt_Quit"
        Me.butt_Quit.ObjMe = Nothing
        Me.butt_Quit.oldColor = System.Drawing.Color.Green
        Me.butt_Quit.Size = New System.Drawing.Size(129, 45)
        Me.butt_Quit.TabIndex = 43
        Me.butt_Quit.Text = "退出"
        Me.butt_Quit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butt_Quit.touchSendText = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(764, 5)
        Me.PictureBox1.TabIndex = 39
        Me.PictureBox1.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.BackgroundImage = CType(resources.GetObject("PictureBox4.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox4.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(764, 5)
        Me.PictureBox4.TabIndex = 38
        Me.PictureBox4.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Black
        Me.Panel3.Controls.Add(Me.text_print_log)
        Me.Panel3.Controls.Add(Me.text_tk)
        Me.Panel3.Controls.Add(Me.pShu)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(420, 5)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(344, 529)
        Me.Panel3.TabIndex = 40
        '
        'text_print_log
        '
        Me.text_print_log.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(24, Byte), Integer), CType(CType(24, Byte), Integer))
        Me.text_print_log.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.text_print_log.Dock = System.Windows.Forms.DockStyle.Fill
        Me.text_print_log.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.text_print_log.ForeColor = System.Drawing.Color.White
        Me.text_print_log.Location = New System.Drawing.Point(1, 216)
        Me.text_print_log.Multiline = True
        Me.text_print_log.Name = "text_print_log"
        Me.text_print_log.ReadOnly = True
        Me.text_print_log.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.text_print_log.Size = New System.Drawing.Size(343, 313)
        Me.text_print_log.TabIndex = 39
        Me.text_print_log.TabStop = False
        '
        'text_tk
        '
        Me.text_tk.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(24, Byte), Integer), CType(CType(24, Byte), Integer))
        Me.text_tk.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.text_tk.Dock = System.Windows.Forms.DockStyle.Top
        Me.text_tk.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.text_tk.ForeColor = System.Drawing.Color.Red
        Me.text_tk.Location = New System.Drawing.Point(1, 0)
        Me.text_tk.Multiline = True
        Me.text_tk.Name = "text_tk"
        Me.text_tk.ReadOnly = True
        Me.text_tk.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.text_tk.Size = New System.Drawing.Size(343, 216)
        Me.text_tk.TabIndex = 43
        Me.text_tk.TabStop = False
        '
        'pShu
        '
        Me.pShu.Dock = System.Windows.Forms.DockStyle.Left
        Me.pShu.Image = CType(resources.GetObject("pShu.Image"), System.Drawing.Image)
        Me.pShu.Location = New System.Drawing.Point(0, 0)
        Me.pShu.Name = "pShu"
        Me.pShu.Size = New System.Drawing.Size(1, 529)
        Me.pShu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pShu.TabIndex = 42
        Me.pShu.TabStop = False
        '
        'P_TA_LIST
        '
        Me.P_TA_LIST.BackColor = System.Drawing.Color.Black
        Me.P_TA_LIST.Controls.Add(Me.PC)
        Me.P_TA_LIST.Controls.Add(Me.TC)
        Me.P_TA_LIST.Controls.Add(Me.Panel3)
        Me.P_TA_LIST.Controls.Add(Me.PictureBox4)
        Me.P_TA_LIST.Controls.Add(Me.Panel2)
        Me.P_TA_LIST.Dock = System.Windows.Forms.DockStyle.Fill
        Me.P_TA_LIST.Location = New System.Drawing.Point(10, 10)
        Me.P_TA_LIST.Name = "P_TA_LIST"
        Me.P_TA_LIST.Size = New System.Drawing.Size(764, 584)
        Me.P_TA_LIST.TabIndex = 0
        '
        'PC
        '
        Me.PC.AllCount = 0
        Me.PC.BackColor = System.Drawing.Color.Transparent
        Me.PC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PC.DataSource = Nothing
        Me.PC.DefaultBackGroundColor = System.Drawing.Color.Transparent
        Me.PC.DefaultForeGroundColor = System.Drawing.Color.White
        Me.PC.Dock = System.Windows.Forms.DockStyle.Bottom
        DataFilterClass1.dT = Nothing
        DataFilterClass1.FilterFields = "*"
        DataFilterClass1.FilterFields2 = ""
        DataFilterClass1.FilterString = ""
        DataFilterClass1.FilterString2 = ""
        Me.PC.Filter = DataFilterClass1
        Me.PC.FilterDataSource = Nothing
        Me.PC.FilterString = ""
        Me.PC.FilterString2 = ""
        Me.PC.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.PC.ForeColor = System.Drawing.Color.White
        Me.PC.HoverSelect = False
        Me.PC.ItemNameBz = "D"
        Me.PC.Location = New System.Drawing.Point(0, 481)
        Me.PC.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PC.MsFormat = "(第@NOWROW@行 / 共@ALLROW@行)  [第@NOWPAGE@页 / 共@ALLPAGE@页]"
        Me.PC.Name = "PC"
        Me.PC.OnePageCount = 4
        Me.PC.SelectBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PC.SelectForeColor = System.Drawing.Color.White
        Me.PC.Size = New System.Drawing.Size(420, 53)
        Me.PC.TabIndex = 42
        Me.PC.TouchListControl = Me.TC
        '
        'TC
        '
        Me.TC.BackColor = System.Drawing.Color.Black
        Me.TC.Controls.Add(Me.TA1)
        Me.TC.Controls.Add(Me.TA2)
        Me.TC.Controls.Add(Me.TA3)
        Me.TC.Controls.Add(Me.TA4)
        Me.TC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TC.Location = New System.Drawing.Point(0, 5)
        Me.TC.Name = "TC"
        Me.TC.Size = New System.Drawing.Size(420, 529)
        Me.TC.TabIndex = 41
        '
        'TA1
        '
        Me.TA1.BackColor = System.Drawing.Color.Black
        Me.TA1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TA1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TA1.ForeColor = System.Drawing.Color.White
        Me.TA1.isCheck = False
        Me.TA1.Location = New System.Drawing.Point(3, 3)
        Me.TA1.Name = "TA1"
        Me.TA1.Parent_GmList = Me.PC
        Me.TA1.RowIndex = 0
        Me.TA1.rowInTableIndex = 0
        Me.TA1.Size = New System.Drawing.Size(411, 112)
        Me.TA1.TabIndex = 0
        Me.TA1.Visible = False
        '
        'TA2
        '
        Me.TA2.BackColor = System.Drawing.Color.Black
        Me.TA2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TA2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TA2.ForeColor = System.Drawing.Color.White
        Me.TA2.isCheck = False
        Me.TA2.Location = New System.Drawing.Point(3, 121)
        Me.TA2.Name = "TA2"
        Me.TA2.Parent_GmList = Me.PC
        Me.TA2.RowIndex = 0
        Me.TA2.rowInTableIndex = 0
        Me.TA2.Size = New System.Drawing.Size(411, 112)
        Me.TA2.TabIndex = 1
        Me.TA2.Visible = False
        '
        'TA3
        '
        Me.TA3.BackColor = System.Drawing.Color.Black
        Me.TA3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TA3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TA3.ForeColor = System.Drawing.Color.White
        Me.TA3.isCheck = False
        Me.TA3.Location = New System.Drawing.Point(3, 239)
        Me.TA3.Name = "TA3"
        Me.TA3.Parent_GmList = Me.PC
        Me.TA3.RowIndex = 0
        Me.TA3.rowInTableIndex = 0
        Me.TA3.Size = New System.Drawing.Size(411, 112)
        Me.TA3.TabIndex = 2
        Me.TA3.Visible = False
        '
        'TA4
        '
        Me.TA4.BackColor = System.Drawing.Color.Black
        Me.TA4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TA4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TA4.ForeColor = System.Drawing.Color.White
        Me.TA4.isCheck = False
        Me.TA4.Location = New System.Drawing.Point(3, 357)
        Me.TA4.Name = "TA4"
        Me.TA4.Parent_GmList = Me.PC
        Me.TA4.RowIndex = 0
        Me.TA4.rowInTableIndex = 0
        Me.TA4.Size = New System.Drawing.Size(411, 112)
        Me.TA4.TabIndex = 3
        Me.TA4.Visible = False
        '
        'Timer1
        '
        '
        'frm_Take_Away_Show
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(784, 604)
        Me.ControlBox = False
        Me.Controls.Add(Me.P_TA_LIST)
        Me.ForeColor = System.Drawing.Color.Yellow
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Take_Away_Show"
        Me.Padding = New System.Windows.Forms.Padding(10)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Panel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.pShu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.P_TA_LIST.ResumeLayout(False)
        Me.TC.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents text_print_log As System.Windows.Forms.TextBox
    Friend WithEvents pShu As System.Windows.Forms.PictureBox
    Friend WithEvents P_TA_LIST As System.Windows.Forms.Panel
    Friend WithEvents PC As GroupPageBrower.PageController
    Friend WithEvents TC As GroupPageBrower.TouchList
    Friend WithEvents TA1 As Seascape.Take_Away_Info
    Friend WithEvents TA2 As Seascape.Take_Away_Info
    Friend WithEvents TA3 As Seascape.Take_Away_Info
    Friend WithEvents TA4 As Seascape.Take_Away_Info
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents butt_Quit As TouchPro.MicroLabel
    Friend WithEvents butt_accept_and_Print As TouchPro.MicroLabel
    Friend WithEvents butt_canc_order As TouchPro.MicroLabel
    Friend WithEvents text_tk As System.Windows.Forms.TextBox
    Friend WithEvents butt_Tk_Not As TouchPro.MicroLabel
    Friend WithEvents butt_Tk_Ok As TouchPro.MicroLabel
End Class
