<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Task_Job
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
        Dim DataFilterClass1 As GroupPageBrower.DataFilterClass = New GroupPageBrower.DataFilterClass()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Task_Job))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.butt_del_task_job = New TouchPro.MicroLabel(Me.components)
        Me.butt_accept_and_Run = New TouchPro.MicroLabel(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.butt_Quit = New TouchPro.MicroLabel(Me.components)
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.text_print_log = New System.Windows.Forms.TextBox()
        Me.pShu = New System.Windows.Forms.PictureBox()
        Me.P_TA_LIST = New System.Windows.Forms.Panel()
        Me.PC = New GroupPageBrower.PageController()
        Me.TC = New GroupPageBrower.TouchList()
        Me.Frm_Task_Job_info1 = New Seascape.frm_Task_Job_info()
        Me.Frm_Task_Job_info2 = New Seascape.frm_Task_Job_info()
        Me.Frm_Task_Job_info3 = New Seascape.frm_Task_Job_info()
        Me.Frm_Task_Job_info4 = New Seascape.frm_Task_Job_info()
        Me.Frm_Task_Job_info5 = New Seascape.frm_Task_Job_info()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.butt_View_Print = New TouchPro.MicroLabel(Me.components)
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
        Me.Panel2.Controls.Add(Me.butt_View_Print)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.butt_del_task_job)
        Me.Panel2.Controls.Add(Me.butt_accept_and_Run)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.butt_Quit)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 552)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(774, 50)
        Me.Panel2.TabIndex = 1
        '
        'butt_del_task_job
        '
        Me.butt_del_task_job.BackColor = System.Drawing.Color.Red
        Me.butt_del_task_job.clickColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.butt_del_task_job.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_del_task_job.Dock = System.Windows.Forms.DockStyle.Right
        Me.butt_del_task_job.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_del_task_job.ForeColor = System.Drawing.Color.White
        Me.butt_del_task_job.Image = CType(resources.GetObject("butt_del_task_job.Image"), System.Drawing.Image)
        Me.butt_del_task_job.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_del_task_job.Location = New System.Drawing.Point(483, 5)
        Me.butt_del_task_job.Name = "butt_del_task_job"
        Me.butt_del_task_job.ObjMe = Nothing
        Me.butt_del_task_job.oldColor = System.Drawing.Color.Red
        Me.butt_del_task_job.Size = New System.Drawing.Size(148, 45)
        Me.butt_del_task_job.TabIndex = 45
        Me.butt_del_task_job.Text = "删除此任务"
        Me.butt_del_task_job.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.butt_del_task_job.touchSendText = False
        Me.butt_del_task_job.Visible = False
        '
        'butt_accept_and_Run
        '
        Me.butt_accept_and_Run.BackColor = System.Drawing.Color.Green
        Me.butt_accept_and_Run.clickColor = System.Drawing.Color.Red
        Me.butt_accept_and_Run.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_accept_and_Run.Dock = System.Windows.Forms.DockStyle.Left
        Me.butt_accept_and_Run.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_accept_and_Run.ForeColor = System.Drawing.Color.White
        Me.butt_accept_and_Run.Image = CType(resources.GetObject("butt_accept_and_Run.Image"), System.Drawing.Image)
        Me.butt_accept_and_Run.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_accept_and_Run.Location = New System.Drawing.Point(0, 5)
        Me.butt_accept_and_Run.Name = "butt_accept_and_Run"
        Me.butt_accept_and_Run.ObjMe = Nothing
        Me.butt_accept_and_Run.oldColor = System.Drawing.Color.Green
        Me.butt_accept_and_Run.Size = New System.Drawing.Size(159, 45)
        Me.butt_accept_and_Run.TabIndex = 44
        Me.butt_accept_and_Run.Text = "执行任务"
        Me.butt_accept_and_Run.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butt_accept_and_Run.touchSendText = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(631, 5)
        Me.PictureBox1.TabIndex = 39
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Location = New System.Drawing.Point(631, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(8, 50)
        Me.Label1.TabIndex = 46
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
        Me.butt_Quit.Location = New System.Drawing.Point(639, 0)
        Me.butt_Quit.Name = "butt_Quit"
        Me.butt_Quit.ObjMe = Nothing
        Me.butt_Quit.oldColor = System.Drawing.Color.Green
        Me.butt_Quit.Size = New System.Drawing.Size(135, 50)
        Me.butt_Quit.TabIndex = 43
        Me.butt_Quit.Text = "退出"
        Me.butt_Quit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butt_Quit.touchSendText = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.BackgroundImage = CType(resources.GetObject("PictureBox4.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox4.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(774, 5)
        Me.PictureBox4.TabIndex = 38
        Me.PictureBox4.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Black
        Me.Panel3.Controls.Add(Me.text_print_log)
        Me.Panel3.Controls.Add(Me.pShu)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(420, 5)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(354, 547)
        Me.Panel3.TabIndex = 40
        '
        'text_print_log
        '
        Me.text_print_log.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(24, Byte), Integer), CType(CType(24, Byte), Integer))
        Me.text_print_log.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.text_print_log.Dock = System.Windows.Forms.DockStyle.Fill
        Me.text_print_log.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.text_print_log.ForeColor = System.Drawing.Color.White
        Me.text_print_log.Location = New System.Drawing.Point(1, 0)
        Me.text_print_log.Multiline = True
        Me.text_print_log.Name = "text_print_log"
        Me.text_print_log.ReadOnly = True
        Me.text_print_log.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.text_print_log.Size = New System.Drawing.Size(353, 547)
        Me.text_print_log.TabIndex = 39
        Me.text_print_log.TabStop = False
        '
        'pShu
        '
        Me.pShu.Dock = System.Windows.Forms.DockStyle.Left
        Me.pShu.Image = CType(resources.GetObject("pShu.Image"), System.Drawing.Image)
        Me.pShu.Location = New System.Drawing.Point(0, 0)
        Me.pShu.Name = "pShu"
        Me.pShu.Size = New System.Drawing.Size(1, 547)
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
        Me.P_TA_LIST.Location = New System.Drawing.Point(5, 5)
        Me.P_TA_LIST.Name = "P_TA_LIST"
        Me.P_TA_LIST.Size = New System.Drawing.Size(774, 602)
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
        Me.PC.Location = New System.Drawing.Point(0, 499)
        Me.PC.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PC.MsFormat = "(第@NOWROW@行 / 共@ALLROW@行)  [第@NOWPAGE@页 / 共@ALLPAGE@页]"
        Me.PC.Name = "PC"
        Me.PC.OnePageCount = 5
        Me.PC.SelectBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PC.SelectForeColor = System.Drawing.Color.White
        Me.PC.Size = New System.Drawing.Size(420, 53)
        Me.PC.TabIndex = 42
        Me.PC.TouchListControl = Me.TC
        '
        'TC
        '
        Me.TC.BackColor = System.Drawing.Color.Black
        Me.TC.Controls.Add(Me.Frm_Task_Job_info1)
        Me.TC.Controls.Add(Me.Frm_Task_Job_info2)
        Me.TC.Controls.Add(Me.Frm_Task_Job_info3)
        Me.TC.Controls.Add(Me.Frm_Task_Job_info4)
        Me.TC.Controls.Add(Me.Frm_Task_Job_info5)
        Me.TC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TC.Location = New System.Drawing.Point(0, 5)
        Me.TC.Name = "TC"
        Me.TC.Size = New System.Drawing.Size(420, 547)
        Me.TC.TabIndex = 41
        '
        'Frm_Task_Job_info1
        '
        Me.Frm_Task_Job_info1.BackColor = System.Drawing.Color.Transparent
        Me.Frm_Task_Job_info1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Frm_Task_Job_info1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Frm_Task_Job_info1.ForeColor = System.Drawing.Color.White
        Me.Frm_Task_Job_info1.isCheck = False
        Me.Frm_Task_Job_info1.Location = New System.Drawing.Point(3, 3)
        Me.Frm_Task_Job_info1.Name = "Frm_Task_Job_info1"
        Me.Frm_Task_Job_info1.Padding = New System.Windows.Forms.Padding(1)
        Me.Frm_Task_Job_info1.Parent_GmList = Me.PC
        Me.Frm_Task_Job_info1.RowIndex = 0
        Me.Frm_Task_Job_info1.rowInTableIndex = 0
        Me.Frm_Task_Job_info1.Size = New System.Drawing.Size(417, 92)
        Me.Frm_Task_Job_info1.TabIndex = 0
        Me.Frm_Task_Job_info1.Visible = False
        '
        'Frm_Task_Job_info2
        '
        Me.Frm_Task_Job_info2.BackColor = System.Drawing.Color.Transparent
        Me.Frm_Task_Job_info2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Frm_Task_Job_info2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Frm_Task_Job_info2.ForeColor = System.Drawing.Color.White
        Me.Frm_Task_Job_info2.isCheck = False
        Me.Frm_Task_Job_info2.Location = New System.Drawing.Point(3, 101)
        Me.Frm_Task_Job_info2.Name = "Frm_Task_Job_info2"
        Me.Frm_Task_Job_info2.Padding = New System.Windows.Forms.Padding(1)
        Me.Frm_Task_Job_info2.Parent_GmList = Me.PC
        Me.Frm_Task_Job_info2.RowIndex = 0
        Me.Frm_Task_Job_info2.rowInTableIndex = 0
        Me.Frm_Task_Job_info2.Size = New System.Drawing.Size(417, 92)
        Me.Frm_Task_Job_info2.TabIndex = 1
        Me.Frm_Task_Job_info2.Visible = False
        '
        'Frm_Task_Job_info3
        '
        Me.Frm_Task_Job_info3.BackColor = System.Drawing.Color.Transparent
        Me.Frm_Task_Job_info3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Frm_Task_Job_info3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Frm_Task_Job_info3.ForeColor = System.Drawing.Color.White
        Me.Frm_Task_Job_info3.isCheck = False
        Me.Frm_Task_Job_info3.Location = New System.Drawing.Point(3, 199)
        Me.Frm_Task_Job_info3.Name = "Frm_Task_Job_info3"
        Me.Frm_Task_Job_info3.Padding = New System.Windows.Forms.Padding(1)
        Me.Frm_Task_Job_info3.Parent_GmList = Me.PC
        Me.Frm_Task_Job_info3.RowIndex = 0
        Me.Frm_Task_Job_info3.rowInTableIndex = 0
        Me.Frm_Task_Job_info3.Size = New System.Drawing.Size(417, 92)
        Me.Frm_Task_Job_info3.TabIndex = 2
        Me.Frm_Task_Job_info3.Visible = False
        '
        'Frm_Task_Job_info4
        '
        Me.Frm_Task_Job_info4.BackColor = System.Drawing.Color.Transparent
        Me.Frm_Task_Job_info4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Frm_Task_Job_info4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Frm_Task_Job_info4.ForeColor = System.Drawing.Color.White
        Me.Frm_Task_Job_info4.isCheck = False
        Me.Frm_Task_Job_info4.Location = New System.Drawing.Point(3, 297)
        Me.Frm_Task_Job_info4.Name = "Frm_Task_Job_info4"
        Me.Frm_Task_Job_info4.Padding = New System.Windows.Forms.Padding(1)
        Me.Frm_Task_Job_info4.Parent_GmList = Me.PC
        Me.Frm_Task_Job_info4.RowIndex = 0
        Me.Frm_Task_Job_info4.rowInTableIndex = 0
        Me.Frm_Task_Job_info4.Size = New System.Drawing.Size(417, 92)
        Me.Frm_Task_Job_info4.TabIndex = 3
        Me.Frm_Task_Job_info4.Visible = False
        '
        'Frm_Task_Job_info5
        '
        Me.Frm_Task_Job_info5.BackColor = System.Drawing.Color.Transparent
        Me.Frm_Task_Job_info5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Frm_Task_Job_info5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Frm_Task_Job_info5.ForeColor = System.Drawing.Color.White
        Me.Frm_Task_Job_info5.isCheck = False
        Me.Frm_Task_Job_info5.Location = New System.Drawing.Point(3, 395)
        Me.Frm_Task_Job_info5.Name = "Frm_Task_Job_info5"
        Me.Frm_Task_Job_info5.Padding = New System.Windows.Forms.Padding(1)
        Me.Frm_Task_Job_info5.Parent_GmList = Me.PC
        Me.Frm_Task_Job_info5.RowIndex = 0
        Me.Frm_Task_Job_info5.rowInTableIndex = 0
        Me.Frm_Task_Job_info5.Size = New System.Drawing.Size(417, 92)
        Me.Frm_Task_Job_info5.TabIndex = 4
        Me.Frm_Task_Job_info5.Visible = False
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label2.Location = New System.Drawing.Point(159, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(8, 45)
        Me.Label2.TabIndex = 47
        '
        'butt_View_Print
        '
        Me.butt_View_Print.BackColor = System.Drawing.Color.Blue
        Me.butt_View_Print.clickColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.butt_View_Print.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_View_Print.Dock = System.Windows.Forms.DockStyle.Left
        Me.butt_View_Print.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_View_Print.ForeColor = System.Drawing.Color.White
        Me.butt_View_Print.Image = CType(resources.GetObject("butt_View_Print.Image"), System.Drawing.Image)
        Me.butt_View_Print.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_View_Print.Location = New System.Drawing.Point(167, 5)
        Me.butt_View_Print.Name = "butt_View_Print"
        Me.butt_View_Print.ObjMe = Nothing
        Me.butt_View_Print.oldColor = System.Drawing.Color.Blue
        Me.butt_View_Print.Size = New System.Drawing.Size(159, 45)
        Me.butt_View_Print.TabIndex = 48
        Me.butt_View_Print.Text = "预览模式"
        Me.butt_View_Print.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butt_View_Print.touchSendText = False
        '
        'frm_Task_Job
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Yellow
        Me.ClientSize = New System.Drawing.Size(784, 612)
        Me.ControlBox = False
        Me.Controls.Add(Me.P_TA_LIST)
        Me.ForeColor = System.Drawing.Color.Yellow
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Task_Job"
        Me.Padding = New System.Windows.Forms.Padding(5)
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
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents butt_Quit As TouchPro.MicroLabel
    Friend WithEvents butt_accept_and_Run As TouchPro.MicroLabel
    Friend WithEvents butt_del_task_job As TouchPro.MicroLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Frm_Task_Job_info1 As Seascape.frm_Task_Job_info
    Friend WithEvents Frm_Task_Job_info2 As Seascape.frm_Task_Job_info
    Friend WithEvents Frm_Task_Job_info3 As Seascape.frm_Task_Job_info
    Friend WithEvents Frm_Task_Job_info4 As Seascape.frm_Task_Job_info
    Friend WithEvents Frm_Task_Job_info5 As Seascape.frm_Task_Job_info
    Friend WithEvents butt_View_Print As TouchPro.MicroLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
