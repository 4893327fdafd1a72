Imports LanneNix

''' <summary>
''' Pays 12.50 for one item, queries the order, asks again through the retry dialog, then refunds and
''' cancels it, against the gateway that App.config names (the stand-in of stubs/Servers), and shows
''' each answer. The stand-in answers unpaid, so the pay ends refused and so do the refund and cancel.
''' </summary>
Module Program
    Sub Main()
        Dim oPay As New LordaTro_Pay With {.cusid = "990000000000001", .appid = "00000001", .key = "LANNENIX-TEST-KEY", .trxamt = "1250", .authcode = "134500000000000001", .subbranch = "0001"}
        Dim oGoods As New LordaTro_Goods
        oGoods.goods_detail.Add(New LordaTro_Goods_Item With {.goods_id = "6901234", .goods_name = "可乐 330ml", .quantity = 2, .price = 625})

        Dim r As LordaTro_Return = oPay.Pay(oGoods, True)
        Show("支付", r)
        Show("查询", oPay.seek(oPay.reqsn, True))
        LordaTro_Tools.showMessage("继续查询:" & oPay.Seek_Pay_Err(oPay.reqsn, True))
        Dim sTrxid As String = If(r Is Nothing, "", r.trxid)
        Show("退款", New LordaTro_Pay With {.cusid = oPay.cusid, .appid = oPay.appid, .key = oPay.key, .trxamt = "1250"}.refund(sTrxid, Nothing, False))
        Show("撤销", New LordaTro_Pay With {.cusid = oPay.cusid, .appid = oPay.appid, .key = oPay.key, .trxamt = "1250"}.Canc(sTrxid))
    End Sub

    Private Sub Show(ByVal sJob As String, ByVal r As LordaTro_Return)
        Dim sResult As String = LordaTro_Tools.get_Return_Pay_Over("PAY", r)
        Console.WriteLine(sJob & ": " & sResult)
        LordaTro_Tools.showMessage(sJob & ":" & sResult, If(sResult = "OK", frm_TL_Message.Message_Icon.Ok, frm_TL_Message.Message_Icon.Err), sJob)
    End Sub
End Module
