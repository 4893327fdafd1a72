Imports Xunit
Imports LanneNix

''' <summary>The payment jobs through LordaTro_Pay against the gateway stand-in (tests/App.config points LanneNix at it).</summary>
Public Class LanneNixTests
    ''' <summary>
    ''' Gate keeps the gateway server in a module field and starts it only once per run.
    ''' </summary>
    Private Shared ReadOnly oGate As Servers.GatewayServer = GatewayStandIn.Gate()

    Private Shared Function NewPay() As LordaTro_Pay
        ' trxamt is the amount in cents: 1250, matching the goods test's two items at 625.
        Return New LordaTro_Pay With {.cusid = "990000000000001", .appid = "00000001", .key = "LANNENIX-TEST-KEY", .trxamt = "1250", .authcode = "134500000000000001", .subbranch = "0001"}
    End Function

    ''' <summary>A pay that the test has set paid: pending at the gateway, then paid at the wait form's first query.</summary>
    Private Shared Function PaidPay() As LordaTro_Return
        Dim oPay As LordaTro_Pay = NewPay()
        ' The order number is made and marked paid before Pay sends it, so the wait form's first
        ' query already finds it paid.
        oPay.reqsn = oPay.Make_out_trade_no(oPay.subbranch)
        oGate.SetPaid(oPay.reqsn)
        Return oPay.Pay(Nothing, False)
    End Function

    ''' <summary>Answers the next frm_Get_Dynamic_Id dialogs through their own buttons, typing sText first when given.</summary>
    Private Shared Function AutoAnswer(ByVal sText As String, ByVal bOk As Boolean) As Timer
        ' Timer ticks run on the UI thread while the dialog's modal loop pumps messages, so each
        ' tick answers every open frm_Get_Dynamic_Id.
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               ' ToList copies the forms first, because clicking a button closes a
                               ' form and changes OpenForms.
                               For Each f As Form In Application.OpenForms.OfType(Of frm_Get_Dynamic_Id).ToList
                                   If sText IsNot Nothing Then f.Controls.Find("text_DId", True)(0).Text = sText
                                   If bOk Then f.AcceptButton.PerformClick() Else f.CancelButton.PerformClick()
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    <Fact>
    Public Sub Pay_of_goods_stays_unpaid_and_the_wait_form_ends_on_the_refusal()
        Dim oGoods As New LordaTro_Goods
        oGoods.goods_detail.Add(New LordaTro_Goods_Item With {.goods_id = "6901234", .goods_name = "可乐 330ml+冰", .quantity = 2, .price = 625})
        Dim oPay As LordaTro_Pay = NewPay()
        Dim r As LordaTro_Return = oPay.Pay(oGoods, True)
        ' Without SetPaid the gateway refuses the pay with 3999 and the wait form ends.
        Assert.Equal("3999", r.trxstatus)
        Assert.Equal("交易失败:用户未支付", LordaTro_Tools.get_Return_Pay_Over("PAY", r))
        ' The body is the subbranch, a colon, the first goods name with spaces and + removed, then
        ' the count of kinds: "0001:" + "可乐330ml冰" + "等共[1]种商品".
        Assert.Equal("0001:可乐330ml冰等共[1]种商品", oPay.body)
    End Sub

    <Fact>
    Public Sub Pay_set_paid_by_the_test_ends_paid_through_the_wait_form()
        Dim r As LordaTro_Return = PaidPay()
        Assert.Equal("OK", LordaTro_Tools.get_Return_Pay_Over("PAY", r))
        Assert.Equal(1250, r.trxamt)
        Assert.NotEqual("", r.fintime)
    End Sub

    <Fact>
    Public Sub Refund_of_a_paid_order_once()
        Dim sTrxid As String = PaidPay().trxid
        ' The first refund of the paid order passes, and a second refund of the same trxid is
        ' refused.
        Assert.Equal("OK", LordaTro_Tools.get_Return_Pay_Over("PAY", NewPay().refund(sTrxid, Nothing, False)))
        Assert.Equal("原交易不存在、未支付或已退款", LordaTro_Tools.get_Return_Pay_Over("PAY", NewPay().refund(sTrxid, Nothing, False)))
    End Sub

    <Fact>
    Public Sub Cancel_goes_to_the_cancel_address_once()
        Dim sTrxid As String = PaidPay().trxid
        Dim r As LordaTro_Return = NewPay().Canc(sTrxid)
        Assert.Equal("OK", LordaTro_Tools.get_Return_Pay_Over("PAY", r))
        Assert.Equal("cancel", r.trxcode)
        ' A second cancel of the same trxid does not answer OK.
        Assert.NotEqual("OK", LordaTro_Tools.get_Return_Pay_Over("PAY", NewPay().Canc(sTrxid)))
    End Sub

    <Fact>
    Public Sub Query_by_order_number_or_transaction_id()
        Dim r As LordaTro_Return = PaidPay()
        ' True searches by the order number (reqsn), False by the gateway's transaction id.
        Assert.Equal("OK", LordaTro_Tools.get_Return_Pay_Over("SEEK", NewPay().seek(r.reqsn, True)))
        Assert.Equal("OK", LordaTro_Tools.get_Return_Pay_Over("SEEK", NewPay().seek(r.trxid, False)))
        Assert.Equal("交易不存在", LordaTro_Tools.get_Return_Pay_Over("SEEK", NewPay().seek("24-none", True)))
    End Sub

    <Fact>
    Public Sub Retry_dialog_queries_until_paid_or_cancelled()
        Dim sReqsn As String = PaidPay().reqsn
        Using t As Timer = AutoAnswer(Nothing, True)
            ' Pressing OK repeats the query, which finds the paid order. Pressing Cancel ends with
            ' the user-cancelled error.
            Assert.Equal("OK", NewPay().Seek_Pay_Err(sReqsn, True))
        End Using
        Using t As Timer = AutoAnswer(Nothing, False)
            Assert.Equal("ERROR:用户取消!", NewPay().Seek_Pay_Err(sReqsn, True))
        End Using
    End Sub

    <Fact>
    Public Sub Get_Od_returns_the_typed_order_number_or_empty()
        Using t As Timer = AutoAnswer("24-0001-261214-175122-669253", True)
            Assert.Equal("24-0001-261214-175122-669253", NewPay().Get_Od())
        End Using
        Using t As Timer = AutoAnswer("24-1", False)
            ' Cancel gives back "" even though text was typed.
            Assert.Equal("", NewPay().Get_Od())
        End Using
    End Sub

    <Fact>
    Public Sub Sign_string_is_sorted_by_name_unencoded_with_the_key()
        Dim oList As New List(Of LordaTro_Pay_Post_KeyValue_Class) From {
            LordaTro_Tools.MPara("key", "K"), LordaTro_Tools.MPara("cusid", "9"), LordaTro_Tools.MPara("body", "可乐+冰"), LordaTro_Tools.MPara("appid", "01")}
        Dim s As String = LordaTro_Tools.GSginString(oList)
        ' Names are sorted alphabetically (appid, body, cusid, key) and the values stay raw: the +
        ' and the Chinese text are not encoded.
        Assert.Equal("appid=01&body=可乐+冰&cusid=9&key=K", s)
        Assert.Equal("BF10ED48E2817CA7EA3D03587A8C3E5C", smartOneLight.StringHelper.getMD5(s))
        ' GSginString leaves the caller's list in its own order.
        Assert.Equal("key", oList(0).key)
    End Sub

    <Fact>
    Public Sub Return_Pay_Over_branches()
        Dim f = Function(sCode As String, sStatus As String) New LordaTro_Return With {.retcode = sCode, .trxstatus = sStatus, .retmsg = "签名错误", .errmsg = "余额不足"}
        Assert.Equal("返回结果错误!Nothing", LordaTro_Tools.get_Return_Pay_Over("PAY", Nothing))
        ' Mode is matched without regard to case, so "seek" takes the SEEK path.
        Assert.Equal("OK", LordaTro_Tools.get_Return_Pay_Over("seek", f("SUCCESS", "0000")))
        ' A FAIL retcode answers 订单失败! followed by retmsg.
        Assert.Equal("订单失败!签名错误", LordaTro_Tools.get_Return_Pay_Over("PAY", f("FAIL", "")))
        ' Status 2000 and status 2008 both answer USERPAYING.
        Assert.Equal("USERPAYING", LordaTro_Tools.get_Return_Pay_Over("SEEK", f("SUCCESS", "2000")))
        Assert.Equal("USERPAYING", LordaTro_Tools.get_Return_Pay_Over("PAY", f("SUCCESS", "2008")))
        ' Status 3045 gives errmsg, with FL: in front only under SEEK. Under SEEK, status 1001
        ' gives errmsg with no prefix.
        Assert.Equal("FL:余额不足", LordaTro_Tools.get_Return_Pay_Over("SEEK", f("SUCCESS", "3045")))
        Assert.Equal("余额不足", LordaTro_Tools.get_Return_Pay_Over("PAY", f("SUCCESS", "3045")))
        Assert.Equal("余额不足", LordaTro_Tools.get_Return_Pay_Over("SEEK", f("SUCCESS", "1001")))
        ' An unknown mode answers with the mode-error text.
        Assert.Equal("类型不明确->get_Return_Pay_Over.Mode", LordaTro_Tools.get_Return_Pay_Over("X", f("SUCCESS", "0000")))
    End Sub
End Class
