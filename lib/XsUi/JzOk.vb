Imports XsClass

Namespace XsUi
    ''' <summary>
    ''' 结帐成功的面板: 应收、实收、找零和付款方式; 给顾客屏幕的三个金额文字.
    ''' 结帐后这一单马上清除, 所以 Showxx 只用 Xsje、Skje、Skfs 这三个值.
    ''' </summary>
    Public Class JzOk
        Inherits UserControl

        ''' <summary>sBz "PRINT": 重打小票; 其它: 继续收款. 两者都由调用者关闭面板.</summary>
        Public Event Print_Click(ByVal sender As Object, ByVal e As EventArgs, ByVal sBz As String)

        Public Xsje As Decimal
        Public Skje As Decimal
        Public Skfs As String = ""
        ''' <summary>
        ''' Set only by Showxx(), so ZqjeStringTowScreen is stale until Showxx has run for the
        ''' current Xsje and Skje.
        ''' </summary>
        Private _Zqje As Decimal
        Private ReadOnly labTitle As New Label With {.Dock = DockStyle.Top, .Height = 44, .TextAlign = ContentAlignment.MiddleCenter, .ForeColor = Color.White, .BackColor = Color.SeaGreen}
        Private ReadOnly labJe As New Label With {.Location = New Point(20, 54), .Size = New Size(380, 130), .TextAlign = ContentAlignment.MiddleLeft}
        Protected ReadOnly butPrint As Button
        Protected ReadOnly butClose As Button

        Public Sub New()
            Me.Size = New Size(420, 250)
            Me.BorderStyle = BorderStyle.FixedSingle
            Me.BackColor = Color.Honeydew
            Me.Font = FontBig
            labTitle.Font = New Font(FontBig.FontFamily, 16.0!, FontStyle.Bold)
            Me.Controls.AddRange({labTitle, labJe})
            butPrint = NewButton(Me, "重打小票", 60, 196, Sub(s As Object, e As EventArgs) PrintClick(s, e, "PRINT"), 130)
            butClose = NewButton(Me, "继续收款", 230, 196, Sub(s As Object, e As EventArgs) PrintClick(s, e, "CLOSE"), 130)
        End Sub

        Protected Overridable Sub PrintClick(ByVal sender As Object, ByVal e As EventArgs, ByVal sBz As String)
            RaiseEvent Print_Click(sender, e, sBz)
        End Sub

        ''' <summary>找零 = 实收 - 应收, 填写面板. 自助收款(蓝海版)的标题是"支付成功".</summary>
        Public Sub Showxx(ByVal oVer As XsSetInfo.AppVer)
            Showxx()
            ' Showxx() runs first because it resets the title to 结帐成功; the self-service title must
            ' overwrite it afterwards.
            If oVer = XsSetInfo.AppVer.蓝海版 Then labTitle.Text = "支付成功,谢谢惠顾"
        End Sub

        Public Sub Showxx()
            ' Change is not clamped, so with Xsje 38.50 and Skje 50 it is 11.50, while a Skje
            ' below Xsje gives a negative value.
            _Zqje = Skje - Xsje
            labTitle.Text = "结帐成功"
            labJe.Text = "应收金额: " & XsjeString & vbCrLf & "实收金额: " & SkjeString & vbCrLf &
                         "找零金额: " & ZqjeStringTowScreen & vbCrLf & "付款方式: " & Skfs
        End Sub

        Public ReadOnly Property XsjeString As String
            Get
                Return Je(Xsje)
            End Get
        End Property

        Public ReadOnly Property SkjeString As String
            Get
                Return Je(Skje)
            End Get
        End Property

        ''' <summary>找零(顾客屏幕).</summary>
        Public ReadOnly Property ZqjeStringTowScreen As String
            Get
                Return Je(_Zqje)
            End Get
        End Property
    End Class

    ''' <summary>触摸屏的结帐成功面板: 重打小票在功能区(复制小票), 这里点击即关闭.</summary>
    Public Class JzOk_Touch
        Inherits JzOk

        Public Sub New()
            butPrint.Visible = False
            ' The base constructor has already built the buttons, so the one left visible can be
            ' centred in the panel's width here.
            butClose.Left = (Me.ClientSize.Width - butClose.Width) \ 2
        End Sub

        Protected Overrides Sub PrintClick(ByVal sender As Object, ByVal e As EventArgs, ByVal sBz As String)
            ' The override does not call the base, so Print_Click is never raised by the touch
            ' panel; any button click just hides it.
            Me.Visible = False
        End Sub
    End Class

    ''' <summary>会员结算没有成功: 显示会员对账码, 可以打印.</summary>
    Public Class JzError
        Inherits Form

        Public Event PrintVipOnlyid(ByVal sVipOnlyid As String)

        Public VipOnlyid As String = ""
        Private ReadOnly labShow As Label

        Public Sub New()
            SetDialog(Me, "结账出错", 440, 200)
            labShow = NewLabel(Me, "", 20, 16, 400, 110)
            labShow.ForeColor = Color.Red
            ' The event is raised without closing the form, so the code can be printed more than
            ' once before 关闭.
            NewButton(Me, "打印对账码", 80, 140, Sub(s As Object, e As EventArgs) RaiseEvent PrintVipOnlyid(VipOnlyid), 120)
            Me.CancelButton = NewButton(Me, "关闭", 240, 140, Sub(s As Object, e As EventArgs) Me.Close(), 120)
        End Sub

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            MyBase.OnLoad(e)
            ' VipOnlyid must be set before Show, because the text is built once on load.
            labShow.Text = "销售已经保存, 但会员卡结算没有成功." & vbCrLf & "请打印或记下会员对账码, 交公司处理:" & vbCrLf & vbCrLf & VipOnlyid
        End Sub
    End Class
End Namespace
