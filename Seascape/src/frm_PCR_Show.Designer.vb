<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_PCR_Show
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_PCR_Show))
        Dim DataFilterClass3 As GroupPageBrower.DataFilterClass = New GroupPageBrower.DataFilterClass
        Me.butt_refresh = New TouchPro.MicroLabel(Me.components)
        Me.butt_Delete_One = New TouchPro.MicroLabel(Me.components)
        Me.butt_Quit = New TouchPro.MicroLabel(Me.components)
        Me.butt_chg_mx = New TouchPro.MicroLabel(Me.components)
        Me.butt_New_PCR = New TouchPro.MicroLabel(Me.components)
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.butt_Print_Bjq = New TouchPro.MicroLabel(Me.components)
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.pShu = New System.Windows.Forms.PictureBox
        Me.P_TA_LIST = New System.Windows.Forms.Panel
        Me.PC = New GroupPageBrower.PageController
        Me.TC = New GroupPageBrower.TouchList
        Me.Control_PCR_Dj_Info1 = New Seascape.Control_PCR_Dj_Info
        Me.Control_PCR_Dj_Info2 = New Seascape.Control_PCR_Dj_Info
        Me.Control_PCR_Dj_Info3 = New Seascape.Control_PCR_Dj_Info
        Me.Control_PCR_Dj_Info4 = New Seascape.Control_PCR_Dj_Info
        Me.Control_PCR_Dj_Info5 = New Seascape.Control_PCR_Dj_Info
        Me.Control_PCR_Dj_Info6 = New Seascape.Control_PCR_Dj_Info
        Me.Control_PCR_Dj_Info7 = New Seascape.Control_PCR_Dj_Info
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.pShu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.P_TA_LIST.SuspendLayout()
        Me.TC.SuspendLayout()
        Me.SuspendLayout()
        '
        'butt_refresh
        '
        Me.butt_refresh.BackColor = System.Drawing.Color.Navy
        Me.butt_refresh.clickColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.butt_refresh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_refresh.Dock = System.Windows.Forms.DockStyle.Top
        Me.butt_refresh.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_refresh.ForeColor = System.Drawing.Color.White
        Me.butt_refresh.Image = CType(resources.GetObject("butt_refresh.Image"), System.Drawing.Image)
        Me.butt_refresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_refresh.Location = New System.Drawing.Point(1, 114)
        Me.butt_refresh.Name = "butt_refresh"
        Me.butt_refresh.ObjMe = Nothing
        Me.butt_refresh.oldColor = System.Drawing.Color.Navy
        Me.butt_refresh.Size = New System.Drawing.Size(189, 45)
        Me.butt_refresh.TabIndex = 48
        Me.butt_refresh.Text = "刷新"
        Me.butt_refresh.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butt_refresh.touchSendText = False
        '
        'butt_Delete_One
        '
        Me.butt_Delete_One.BackColor = System.Drawing.Color.Red
        Me.butt_Delete_One.clickColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_Delete_One.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Delete_One.Dock = System.Windows.Forms.DockStyle.Top
        Me.butt_Delete_One.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Delete_One.ForeColor = System.Drawing.Color.White
        Me.butt_Delete_One.Image = CType(resources.GetObject("butt_Delete_One.Image"), System.Drawing.Image)
        Me.butt_Delete_One.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_Delete_One.Location = New System.Drawing.Point(1, 171)
        Me.butt_Delete_One.Name = "butt_Delete_One"
        Me.butt_Delete_One.ObjMe = Nothing
        Me.butt_Delete_One.oldColor = System.Drawing.Color.Red
        Me.butt_Delete_One.Size = New System.Drawing.Size(189, 45)
        Me.butt_Delete_One.TabIndex = 49
        Me.butt_Delete_One.Text = "删除(&-)"
        Me.butt_Delete_One.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butt_Delete_One.touchSendText = False
        Me.butt_Delete_One.Visible = False
        '
        'butt_Quit
        '
        Me.butt_Quit.BackColor = System.Drawing.Color.Green
        Me.butt_Quit.clickColor = System.Drawing.Color.Red
        Me.butt_Quit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Quit.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.butt_Quit.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Quit.ForeColor = System.Drawing.Color.White
        Me.butt_Quit.Image = CType(resources.GetObject("butt_Quit.Image"), System.Drawing.Image)
        Me.butt_Quit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_Quit.Location = New System.Drawing.Point(1, 511)
        Me.butt_Quit.Name = "butt_Quit"
        Me.butt_Quit.ObjMe = Nothing
        Me.butt_Quit.oldColor = System.Drawing.Color.Green
        Me.butt_Quit.Size = New System.Drawing.Size(189, 45)
        Me.butt_Quit.TabIndex = 43
        Me.butt_Quit.Text = "退出"
        Me.butt_Quit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butt_Quit.touchSendText = False
        '
        'butt_chg_mx
        '
        Me.butt_chg_mx.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_chg_mx.clickColor = System.Drawing.Color.Red
        Me.butt_chg_mx.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_chg_mx.Dock = System.Windows.Forms.DockStyle.Top
        Me.butt_chg_mx.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_chg_mx.ForeColor = System.Drawing.Color.White
        Me.butt_chg_mx.Image = CType(resources.GetObject("butt_chg_mx.Image"), System.Drawing.Image)
        Me.butt_chg_mx.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_chg_mx.Location = New System.Drawing.Point(1, 57)
        Me.butt_chg_mx.Name = "butt_chg_mx"
        Me.butt_chg_mx.ObjMe = Nothing
        Me.butt_chg_mx.oldColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_chg_mx.Size = New System.Drawing.Size(189, 45)
        Me.butt_chg_mx.TabIndex = 45
        Me.butt_chg_mx.Text = "修改内容(&*)"
        Me.butt_chg_mx.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butt_chg_mx.touchSendText = False
        Me.butt_chg_mx.Visible = False
        '
        'butt_New_PCR
        '
        Me.butt_New_PCR.BackColor = System.Drawing.Color.Green
        Me.butt_New_PCR.clickColor = System.Drawing.Color.Red
        Me.butt_New_PCR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_New_PCR.Dock = System.Windows.Forms.DockStyle.Top
        Me.butt_New_PCR.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_New_PCR.ForeColor = System.Drawing.Color.White
        Me.butt_New_PCR.Image = CType(resources.GetObject("butt_New_PCR.Image"), System.Drawing.Image)
        Me.butt_New_PCR.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_New_PCR.Location = New System.Drawing.Point(0, 0)
        Me.butt_New_PCR.Name = "butt_New_PCR"
        Me.butt_New_PCR.ObjMe = Nothing
        Me.butt_New_PCR.oldColor = System.Drawing.Color.Green
        Me.butt_New_PCR.Size = New System.Drawing.Size(190, 45)
        Me.butt_New_PCR.TabIndex = 44
        Me.butt_New_PCR.Text = "添加新申请单(&+)"
        Me.butt_New_PCR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butt_New_PCR.touchSendText = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.BackgroundImage = CType(resources.GetObject("PictureBox4.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox4.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(616, 5)
        Me.PictureBox4.TabIndex = 38
        Me.PictureBox4.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Black
        Me.Panel3.Controls.Add(Me.butt_Print_Bjq)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.butt_Quit)
        Me.Panel3.Controls.Add(Me.butt_Delete_One)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.butt_refresh)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.butt_chg_mx)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.pShu)
        Me.Panel3.Controls.Add(Me.butt_New_PCR)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(426, 5)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(190, 556)
        Me.Panel3.TabIndex = 40
        '
        'butt_Print_Bjq
        '
        Me.butt_Print_Bjq.BackColor = System.Drawing.Color.Fuchsia
        Me.butt_Print_Bjq.clickColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.butt_Print_Bjq.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Print_Bjq.Dock = System.Windows.Forms.DockStyle.Top
        Me.butt_Print_Bjq.Font = New System.Drawing.Font("微软雅黑", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Print_Bjq.ForeColor = System.Drawing.Color.White
        Me.butt_Print_Bjq.Image = CType(resources.GetObject("butt_Print_Bjq.Image"), System.Drawing.Image)
        Me.butt_Print_Bjq.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_Print_Bjq.Location = New System.Drawing.Point(1, 228)
        Me.butt_Print_Bjq.Name = "butt_Print_Bjq"
        Me.butt_Print_Bjq.ObjMe = Nothing
        Me.butt_Print_Bjq.oldColor = System.Drawing.Color.Red
        Me.butt_Print_Bjq.Size = New System.Drawing.Size(189, 45)
        Me.butt_Print_Bjq.TabIndex = 52
        Me.butt_Print_Bjq.Text = "打印(&P)"
        Me.butt_Print_Bjq.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butt_Print_Bjq.touchSendText = False
        Me.butt_Print_Bjq.Visible = False
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label4.Location = New System.Drawing.Point(1, 216)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(189, 12)
        Me.Label4.TabIndex = 51
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Location = New System.Drawing.Point(1, 159)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(189, 12)
        Me.Label3.TabIndex = 50
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Location = New System.Drawing.Point(1, 102)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(189, 12)
        Me.Label2.TabIndex = 49
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(1, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(189, 12)
        Me.Label1.TabIndex = 46
        '
        'pShu
        '
        Me.pShu.Dock = System.Windows.Forms.DockStyle.Left
        Me.pShu.Image = CType(resources.GetObject("pShu.Image"), System.Drawing.Image)
        Me.pShu.Location = New System.Drawing.Point(0, 45)
        Me.pShu.Name = "pShu"
        Me.pShu.Size = New System.Drawing.Size(1, 511)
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
        Me.P_TA_LIST.Dock = System.Windows.Forms.DockStyle.Fill
        Me.P_TA_LIST.Location = New System.Drawing.Point(5, 5)
        Me.P_TA_LIST.Name = "P_TA_LIST"
        Me.P_TA_LIST.Size = New System.Drawing.Size(616, 561)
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
        DataFilterClass3.dT = Nothing
        DataFilterClass3.FilterFields = "*"
        DataFilterClass3.FilterFields2 = ""
        DataFilterClass3.FilterString = ""
        DataFilterClass3.FilterString2 = ""
        Me.PC.Filter = DataFilterClass3
        Me.PC.FilterDataSource = Nothing
        Me.PC.FilterString = ""
        Me.PC.FilterString2 = ""
        Me.PC.Font = New System.Drawing.Font("微软雅黑", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.PC.ForeColor = System.Drawing.Color.White
        Me.PC.HoverSelect = False
        Me.PC.ItemNameBz = "D"
        Me.PC.Location = New System.Drawing.Point(0, 508)
        Me.PC.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PC.MsFormat = "(第@NOWROW@行 / 共@ALLROW@行)  [第@NOWPAGE@页 / 共@ALLPAGE@页]"
        Me.PC.Name = "PC"
        Me.PC.OnePageCount = 7
        Me.PC.SelectBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PC.SelectForeColor = System.Drawing.Color.White
        Me.PC.Size = New System.Drawing.Size(426, 53)
        Me.PC.TabIndex = 42
        Me.PC.TouchListControl = Me.TC
        '
        'TC
        '
        Me.TC.BackColor = System.Drawing.Color.Black
        Me.TC.Controls.Add(Me.Control_PCR_Dj_Info1)
        Me.TC.Controls.Add(Me.Control_PCR_Dj_Info2)
        Me.TC.Controls.Add(Me.Control_PCR_Dj_Info3)
        Me.TC.Controls.Add(Me.Control_PCR_Dj_Info4)
        Me.TC.Controls.Add(Me.Control_PCR_Dj_Info5)
        Me.TC.Controls.Add(Me.Control_PCR_Dj_Info6)
        Me.TC.Controls.Add(Me.Control_PCR_Dj_Info7)
        Me.TC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TC.Location = New System.Drawing.Point(0, 5)
        Me.TC.Name = "TC"
        Me.TC.Size = New System.Drawing.Size(426, 556)
        Me.TC.TabIndex = 41
        '
        'Control_PCR_Dj_Info1
        '
        Me.Control_PCR_Dj_Info1.BackColor = System.Drawing.Color.Black
        Me.Control_PCR_Dj_Info1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Control_PCR_Dj_Info1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Control_PCR_Dj_Info1.ForeColor = System.Drawing.Color.White
        Me.Control_PCR_Dj_Info1.isCheck = False
        Me.Control_PCR_Dj_Info1.Location = New System.Drawing.Point(3, 3)
        Me.Control_PCR_Dj_Info1.Name = "Control_PCR_Dj_Info1"
        Me.Control_PCR_Dj_Info1.Parent_GmList = Me.PC
        Me.Control_PCR_Dj_Info1.RowIndex = 0
        Me.Control_PCR_Dj_Info1.rowInTableIndex = 0
        Me.Control_PCR_Dj_Info1.Size = New System.Drawing.Size(417, 65)
        Me.Control_PCR_Dj_Info1.TabIndex = 0
        '
        'Control_PCR_Dj_Info2
        '
        Me.Control_PCR_Dj_Info2.BackColor = System.Drawing.Color.Black
        Me.Control_PCR_Dj_Info2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Control_PCR_Dj_Info2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Control_PCR_Dj_Info2.ForeColor = System.Drawing.Color.White
        Me.Control_PCR_Dj_Info2.isCheck = False
        Me.Control_PCR_Dj_Info2.Location = New System.Drawing.Point(3, 74)
        Me.Control_PCR_Dj_Info2.Name = "Control_PCR_Dj_Info2"
        Me.Control_PCR_Dj_Info2.Parent_GmList = Me.PC
        Me.Control_PCR_Dj_Info2.RowIndex = 0
        Me.Control_PCR_Dj_Info2.rowInTableIndex = 0
        Me.Control_PCR_Dj_Info2.Size = New System.Drawing.Size(417, 65)
        Me.Control_PCR_Dj_Info2.TabIndex = 1
        '
        'Control_PCR_Dj_Info3
        '
        Me.Control_PCR_Dj_Info3.BackColor = System.Drawing.Color.Black
        Me.Control_PCR_Dj_Info3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Control_PCR_Dj_Info3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Control_PCR_Dj_Info3.ForeColor = System.Drawing.Color.White
        Me.Control_PCR_Dj_Info3.isCheck = False
        Me.Control_PCR_Dj_Info3.Location = New System.Drawing.Point(3, 145)
        Me.Control_PCR_Dj_Info3.Name = "Control_PCR_Dj_Info3"
        Me.Control_PCR_Dj_Info3.Parent_GmList = Me.PC
        Me.Control_PCR_Dj_Info3.RowIndex = 0
        Me.Control_PCR_Dj_Info3.rowInTableIndex = 0
        Me.Control_PCR_Dj_Info3.Size = New System.Drawing.Size(417, 65)
        Me.Control_PCR_Dj_Info3.TabIndex = 2
        '
        'Control_PCR_Dj_Info4
        '
        Me.Control_PCR_Dj_Info4.BackColor = System.Drawing.Color.Black
        Me.Control_PCR_Dj_Info4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Control_PCR_Dj_Info4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Control_PCR_Dj_Info4.ForeColor = System.Drawing.Color.White
        Me.Control_PCR_Dj_Info4.isCheck = False
        Me.Control_PCR_Dj_Info4.Location = New System.Drawing.Point(3, 216)
        Me.Control_PCR_Dj_Info4.Name = "Control_PCR_Dj_Info4"
        Me.Control_PCR_Dj_Info4.Parent_GmList = Me.PC
        Me.Control_PCR_Dj_Info4.RowIndex = 0
        Me.Control_PCR_Dj_Info4.rowInTableIndex = 0
        Me.Control_PCR_Dj_Info4.Size = New System.Drawing.Size(417, 65)
        Me.Control_PCR_Dj_Info4.TabIndex = 3
        '
        'Control_PCR_Dj_Info5
        '
        Me.Control_PCR_Dj_Info5.BackColor = System.Drawing.Color.Black
        Me.Control_PCR_Dj_Info5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Control_PCR_Dj_Info5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Control_PCR_Dj_Info5.ForeColor = System.Drawing.Color.White
        Me.Control_PCR_Dj_Info5.isCheck = False
        Me.Control_PCR_Dj_Info5.Location = New System.Drawing.Point(3, 287)
        Me.Control_PCR_Dj_Info5.Name = "Control_PCR_Dj_Info5"
        Me.Control_PCR_Dj_Info5.Parent_GmList = Me.PC
        Me.Control_PCR_Dj_Info5.RowIndex = 0
        Me.Control_PCR_Dj_Info5.rowInTableIndex = 0
        Me.Control_PCR_Dj_Info5.Size = New System.Drawing.Size(417, 65)
        Me.Control_PCR_Dj_Info5.TabIndex = 4
        '
        'Control_PCR_Dj_Info6
        '
        Me.Control_PCR_Dj_Info6.BackColor = System.Drawing.Color.Black
        Me.Control_PCR_Dj_Info6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Control_PCR_Dj_Info6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Control_PCR_Dj_Info6.ForeColor = System.Drawing.Color.White
        Me.Control_PCR_Dj_Info6.isCheck = False
        Me.Control_PCR_Dj_Info6.Location = New System.Drawing.Point(3, 358)
        Me.Control_PCR_Dj_Info6.Name = "Control_PCR_Dj_Info6"
        Me.Control_PCR_Dj_Info6.Parent_GmList = Me.PC
        Me.Control_PCR_Dj_Info6.RowIndex = 0
        Me.Control_PCR_Dj_Info6.rowInTableIndex = 0
        Me.Control_PCR_Dj_Info6.Size = New System.Drawing.Size(417, 65)
        Me.Control_PCR_Dj_Info6.TabIndex = 5
        '
        'Control_PCR_Dj_Info7
        '
        Me.Control_PCR_Dj_Info7.BackColor = System.Drawing.Color.Black
        Me.Control_PCR_Dj_Info7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Control_PCR_Dj_Info7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Control_PCR_Dj_Info7.ForeColor = System.Drawing.Color.White
        Me.Control_PCR_Dj_Info7.isCheck = False
        Me.Control_PCR_Dj_Info7.Location = New System.Drawing.Point(3, 429)
        Me.Control_PCR_Dj_Info7.Name = "Control_PCR_Dj_Info7"
        Me.Control_PCR_Dj_Info7.Parent_GmList = Me.PC
        Me.Control_PCR_Dj_Info7.RowIndex = 0
        Me.Control_PCR_Dj_Info7.rowInTableIndex = 0
        Me.Control_PCR_Dj_Info7.Size = New System.Drawing.Size(417, 65)
        Me.Control_PCR_Dj_Info7.TabIndex = 6
        '
        'frm_PCR_Show
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Lime
        Me.ClientSize = New System.Drawing.Size(626, 571)
        Me.ControlBox = False
        Me.Controls.Add(Me.P_TA_LIST)
        Me.ForeColor = System.Drawing.Color.Yellow
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_PCR_Show"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.pShu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.P_TA_LIST.ResumeLayout(False)
        Me.TC.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents pShu As System.Windows.Forms.PictureBox
    Friend WithEvents P_TA_LIST As System.Windows.Forms.Panel
    Friend WithEvents PC As GroupPageBrower.PageController
    Friend WithEvents TC As GroupPageBrower.TouchList
    Friend WithEvents butt_Quit As TouchPro.MicroLabel
    Friend WithEvents butt_New_PCR As TouchPro.MicroLabel
    Friend WithEvents butt_chg_mx As TouchPro.MicroLabel
    Friend WithEvents butt_refresh As TouchPro.MicroLabel
    Friend WithEvents butt_Delete_One As TouchPro.MicroLabel
    Friend WithEvents Control_PCR_Dj_Info1 As Seascape.Control_PCR_Dj_Info
    Friend WithEvents Control_PCR_Dj_Info2 As Seascape.Control_PCR_Dj_Info
    Friend WithEvents Control_PCR_Dj_Info3 As Seascape.Control_PCR_Dj_Info
    Friend WithEvents Control_PCR_Dj_Info4 As Seascape.Control_PCR_Dj_Info
    Friend WithEvents Control_PCR_Dj_Info5 As Seascape.Control_PCR_Dj_Info
    Friend WithEvents Control_PCR_Dj_Info6 As Seascape.Control_PCR_Dj_Info
    Friend WithEvents Control_PCR_Dj_Info7 As Seascape.Control_PCR_Dj_Info
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents butt_Print_Bjq As TouchPro.MicroLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
