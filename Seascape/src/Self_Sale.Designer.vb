<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Self_Sale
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

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Self_Sale))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.butt_Vip_Pay = New TouchPro.MicroLabel(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.butt_Print = New TouchPro.MicroLabel(Me.components)
        Me.butt_AliPay_WeixinPay = New TouchPro.MicroLabel(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.butt_Canc = New TouchPro.MicroLabel(Me.components)
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Controls.Add(Me.butt_Vip_Pay)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.butt_Print)
        Me.Panel1.Controls.Add(Me.butt_AliPay_WeixinPay)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.butt_Canc)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(2, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel1.Size = New System.Drawing.Size(272, 508)
        Me.Panel1.TabIndex = 0
        '
        'butt_Vip_Pay
        '
        Me.butt_Vip_Pay.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_Vip_Pay.clickColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.butt_Vip_Pay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Vip_Pay.Dock = System.Windows.Forms.DockStyle.Top
        Me.butt_Vip_Pay.Font = New System.Drawing.Font("微软雅黑", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Vip_Pay.ForeColor = System.Drawing.Color.White
        Me.butt_Vip_Pay.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_Vip_Pay.Location = New System.Drawing.Point(5, 250)
        Me.butt_Vip_Pay.Name = "butt_Vip_Pay"
        Me.butt_Vip_Pay.ObjMe = Nothing
        Me.butt_Vip_Pay.oldColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.butt_Vip_Pay.Size = New System.Drawing.Size(262, 122)
        Me.butt_Vip_Pay.TabIndex = 55
        Me.butt_Vip_Pay.Text = "会员结账"
        Me.butt_Vip_Pay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butt_Vip_Pay.touchSendText = False
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Location = New System.Drawing.Point(5, 242)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(262, 8)
        Me.Label2.TabIndex = 54
        '
        'butt_Print
        '
        Me.butt_Print.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butt_Print.clickColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.butt_Print.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Print.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.butt_Print.Font = New System.Drawing.Font("微软雅黑", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Print.ForeColor = System.Drawing.Color.White
        Me.butt_Print.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_Print.Location = New System.Drawing.Point(5, 418)
        Me.butt_Print.Name = "butt_Print"
        Me.butt_Print.ObjMe = Nothing
        Me.butt_Print.oldColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_Print.Size = New System.Drawing.Size(262, 85)
        Me.butt_Print.TabIndex = 53
        Me.butt_Print.Text = "打印当前小票"
        Me.butt_Print.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butt_Print.touchSendText = False
        '
        'butt_AliPay_WeixinPay
        '
        Me.butt_AliPay_WeixinPay.BackColor = System.Drawing.Color.Green
        Me.butt_AliPay_WeixinPay.clickColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.butt_AliPay_WeixinPay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_AliPay_WeixinPay.Dock = System.Windows.Forms.DockStyle.Top
        Me.butt_AliPay_WeixinPay.Font = New System.Drawing.Font("微软雅黑", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_AliPay_WeixinPay.ForeColor = System.Drawing.Color.White
        Me.butt_AliPay_WeixinPay.Location = New System.Drawing.Point(5, 123)
        Me.butt_AliPay_WeixinPay.Name = "butt_AliPay_WeixinPay"
        Me.butt_AliPay_WeixinPay.ObjMe = Nothing
        Me.butt_AliPay_WeixinPay.oldColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.butt_AliPay_WeixinPay.Size = New System.Drawing.Size(262, 119)
        Me.butt_AliPay_WeixinPay.TabIndex = 52
        Me.butt_AliPay_WeixinPay.Text = "支付宝/微信"
        Me.butt_AliPay_WeixinPay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butt_AliPay_WeixinPay.touchSendText = False
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(5, 115)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(262, 8)
        Me.Label1.TabIndex = 51
        '
        'butt_Canc
        '
        Me.butt_Canc.BackColor = System.Drawing.Color.Red
        Me.butt_Canc.clickColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.butt_Canc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.butt_Canc.Dock = System.Windows.Forms.DockStyle.Top
        Me.butt_Canc.Font = New System.Drawing.Font("微软雅黑", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.butt_Canc.ForeColor = System.Drawing.Color.White
        Me.butt_Canc.Image = CType(resources.GetObject("butt_Canc.Image"), System.Drawing.Image)
        Me.butt_Canc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.butt_Canc.Location = New System.Drawing.Point(5, 5)
        Me.butt_Canc.Name = "butt_Canc"
        Me.butt_Canc.ObjMe = Nothing
        Me.butt_Canc.oldColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butt_Canc.Size = New System.Drawing.Size(262, 110)
        Me.butt_Canc.TabIndex = 50
        Me.butt_Canc.Text = "取消商品"
        Me.butt_Canc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.butt_Canc.touchSendText = False
        '
        'Self_Sale
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Yellow
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Self_Sale"
        Me.Padding = New System.Windows.Forms.Padding(2)
        Me.Size = New System.Drawing.Size(276, 512)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents butt_Canc As TouchPro.MicroLabel
    Friend WithEvents butt_AliPay_WeixinPay As TouchPro.MicroLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents butt_Print As TouchPro.MicroLabel
    Friend WithEvents butt_Vip_Pay As TouchPro.MicroLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label

End Class
