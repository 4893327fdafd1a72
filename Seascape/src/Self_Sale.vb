''' <summary>
''' Forwards each button click as a GN_Click event carrying a fixed command code and an empty second
''' argument, so whatever handles the event decides what the action does.
''' </summary>
Public Class Self_Sale

    '消息传递
    Public Event GN_Click(ByVal sGn As String, ByVal sOther As String)

    '取消商品
    Private Sub butt_Canc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butt_Canc.Click
        RaiseEvent GN_Click("QXXS", "")
    End Sub

    '支付宝支付
    Private Sub MicroLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butt_AliPay_WeixinPay.Click
        RaiseEvent GN_Click("ALIPAY", "")
    End Sub

    ''' <summary>
    ''' Print button raises the PRINTXP code.
    ''' </summary>
    Private Sub butt_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butt_Print.Click
        RaiseEvent GN_Click("PRINTXP", "")
    End Sub

    Private Sub butt_Vip_Pay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butt_Vip_Pay.Click
        ' VIP pay button raises the HYKJZ code.
        RaiseEvent GN_Click("HYKJZ", "")
    End Sub


End Class
