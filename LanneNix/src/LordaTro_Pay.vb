Imports smartOneLight
Imports LanneNix.LordaTro_Tools
Imports JsonClass.JsonTools

Public Class LordaTro_Pay

    ''' <summary>
    ''' Endpoint addresses are built once, when the instance is created, by appending each
    ''' operation's path to the configured base URL.
    ''' </summary>
    Private _Pay_Url = My.Settings.TL_Api_Url & "scanqrpay"
    Private _refund_Url = My.Settings.TL_Api_Url & "refund"
    Private _Canc_Url = My.Settings.TL_Api_Url & "cancel"
    Private _Seek_Url = My.Settings.TL_Api_Url & "query"

    Public Property cusid As String = ""
    Public Property appid As String = ""
    Public Property version As String = "11"
    Public Property randomstr As String = ""
    Public Property trxamt As String = ""
    Public Property reqsn As String = ""
    Public Property body As String = ""
    Public Property authcode As String = ""
    ''' <summary>
    ''' Sent with every payment unless a caller clears it, because Pay only adds optional fields
    ''' that are non-empty.
    ''' </summary>
    Public Property limit_pay As String = "no_credit"
    Public Property goods_tag As String = ""
    Public Property benefitdetail As String = ""
    Public Property oldreqsn As String = ""
    Public Property oldtrxid As String = ""
    Public Property trxid As String = ""
    Public Property chnlstoreid As String = ""
    Public Property subbranch As String = ""
    Public Property idno As String = ""
    Public Property extendparams As String = ""
    Public Property truename As String = ""
    Public Property asinfo As String = ""
    Public Property fqnum As String = ""
    ''' <summary>
    ''' Posted as the signtype field and appended after the key, so it is part of the hashed string.
    ''' </summary>
    Public Property signtype As String = "MD5"
    Public Property key As String = ""
    Public Property sign As String = ""


    Dim oReturn As New LordaTro_Return

    ''' <summary>
    ''' Ordered name/value pairs for the request being built; each request method clears it first,
    ''' so entries from an earlier call never leak into the next.
    ''' </summary>
    Dim sLParaList As New List(Of LordaTro_Pay_Post_KeyValue_Class)

    Public Sub New()
        MyBase.New()

        ' Generated only once per instance, so every request made through the same object reuses
        ' this value.
        randomstr = StringHelper.getRndString(20, 5)
    End Sub

    ''' <summary>
    ''' Builds a payment request number as "24-", the branch code, "-", a date-time part and six
    ''' random digits. With no second argument the date-time part is "yyMMdd-HHmmss-" of the current
    ''' time.
    ''' </summary>
    Public Function Make_out_trade_no(sNo1 As String, Optional sXsNy As String = "") As String
        If sXsNy = "" Then
            sXsNy = Format(Date.Now, "yyMMdd-HHmmss-")
        Else
            ' The given value loses its dashes and keeps characters 3 to 8; for example
            ' "AB-CDEFGH-IJ" becomes "ABCDEFGHIJ", then "CDEFGH", and the current time is appended
            ' as "CDEFGH-HHmmss-".
            sXsNy = Replace(sXsNy, "-", "")
            sXsNy = Mid(sXsNy, 3, 6)
            sXsNy = sXsNy & Format(Date.Now, "-HHmmss-")
        End If
        ' An empty branch code becomes the literal text "null", so the number keeps its
        ' dash-separated shape.
        If sNo1 = "" Then
            sNo1 = "null"
        End If

        Return "24-" & sNo1 & "-" & sXsNy & StringHelper.getRndNumber(6, 0)

    End Function
    ''' <summary>
    ''' Same layout as Make_out_trade_no, but with the "25-" prefix. Refund and Canc both use it
    ''' when no reqsn is set.
    ''' </summary>
    Public Function Make_refund_no(sNo1 As String, Optional sXsNy As String = "") As String
        If sXsNy = "" Then
            sXsNy = Format(Date.Now, "yyMMdd-HHmmss-")
        Else
            sXsNy = Replace(sXsNy, "-", "")
            sXsNy = Mid(sXsNy, 3, 6)
            sXsNy = sXsNy & Format(Date.Now, "-HHmmss-")
        End If
        If sNo1 = "" Then
            sNo1 = "null"
        End If

        Return "25-" & sNo1 & "-" & sXsNy & StringHelper.getRndNumber(6, 0)

    End Function

    ''' <summary>
    ''' Removes, or replaces with sReplace_Bz, every punctuation character in the built-in set and
    ''' every character of sUser_Ext_ReplaceString. For example, "a-b c" with an empty replacement
    ''' gives "abc".
    ''' </summary>
    Public Function Replace_special_Char(sString As String, Optional sReplace_Bz As String = "", Optional sUser_Ext_ReplaceString As String = "") As String
        Dim sExString = "~!@#$%^&*_+ =?/\-',;.""" & sUser_Ext_ReplaceString

        Dim aExString As Char() = sExString.ToCharArray
        Dim sValue, sResult As String
        sResult = sString

        ' Each character is applied in turn over the whole string, so one pass per character in
        ' the set.
        For Each sValue In aExString
            sResult = Replace(sResult, sValue, sReplace_Bz)
        Next

        Return sResult '返还替换后的字符串
    End Function

    ''' <summary>
    ''' Sends one payment request and returns the parsed reply. It returns Nothing when the post
    ''' result starts with "ERR:". When the reply reports the user is still paying, it returns
    ''' whatever the wait dialog produces.
    ''' </summary>
    Public Function Pay(goods As LordaTro_Goods, dUse_Goods As Boolean) As LordaTro_Return
        Dim rsp_order_no As String = ""
        Dim oResult As LordaTro_Return = Nothing

        Dim s_sign As String = ""
        Dim sUrlString As String = ""
        Dim sReturnString As String = ""
        Dim sGoodsString As String = ""

        Dim oPara As LordaTro_Pay_Post_KeyValue_Class

        ' The fields are added in this order, and the same joined list feeds both the hash and the
        ' posted body.
        sLParaList.Clear()
        sLParaList.Add(MPara("cusid", cusid, True))
        sLParaList.Add(MPara("appid", appid, True))
        sLParaList.Add(MPara("version", version, True))
        sLParaList.Add(MPara("randomstr", randomstr, True))
        sLParaList.Add(MPara("trxamt", trxamt, True))

        ' This placeholder body is used when no goods are passed. Otherwise the goods description
        ' for the branch replaces it, stripped of punctuation.
        body = subbranch & ":没有商品明细"
        If goods IsNot Nothing Then
            sGoodsString = goods.get_Goods_Ms(subbranch)
            body = Replace_special_Char(sGoodsString, "", "")

            ' benefitdetail is only overwritten here. A value left from an earlier call on this
            ' instance is still sent when goods are absent or dUse_Goods is False.
            If dUse_Goods Then
                benefitdetail = object_To_Json(goods)
            End If
        End If

        sLParaList.Add(MPara("body", body, True))
        sLParaList.Add(MPara("authcode", authcode, True))

        ' Optional fields are added only when non-empty, so empty values are neither sent nor
        ' hashed.
        If limit_pay <> "" Then
            sLParaList.Add(MPara("limit_pay", limit_pay, True))
        End If
        If goods_tag <> "" Then
            sLParaList.Add(MPara("goods_tag", goods_tag, True))
        End If
        If benefitdetail <> "" Then
            sLParaList.Add(MPara("benefitdetail", benefitdetail, True))
        End If
        If chnlstoreid <> "" Then
            sLParaList.Add(MPara("chnlstoreid", chnlstoreid, True))
        End If
        If subbranch <> "" Then
            sLParaList.Add(MPara("subbranch", subbranch, True))
        End If
        If idno <> "" Then
            sLParaList.Add(MPara("idno", idno, True))
        End If
        If extendparams <> "" Then
            sLParaList.Add(MPara("extendparams", extendparams, True))
        End If

        ' A request number is generated only when none is set; after the first call, later calls
        ' on the same instance reuse it.
        If reqsn = "" Then
            reqsn = Make_out_trade_no(subbranch, "")
        End If
        sLParaList.Add(MPara("reqsn", reqsn, True))

        ' The key is appended near the end of the list so it is part of the string that gets
        ' hashed.
        oPara = MPara("key", key, True)
        sLParaList.Add(oPara)

        sLParaList.Add(MPara("signtype", signtype, True))

        s_sign = GSginString(sLParaList)
        ' The key is taken out after the signing string is built, so the posted body carries the
        ' sign but not the key.
        sLParaList.Remove(oPara)
        sign = StringHelper.getMD5(s_sign)
        sLParaList.Add(MPara("sign", sign, True))

        sUrlString = GSginString(sLParaList)
        ' Line breaks are removed from the joined string before it is logged and posted.
        sUrlString = Replace(sUrlString, vbCrLf, "")

        Call WriteTLPay("")
        Call WriteTLPay("==========================支付一单【开始】=====================================")
        Call WriteTLPay("【POST】" & sUrlString)

        sReturnString = PostUrlData(_Pay_Url, sUrlString, False, 20000, False)
        ' A post result starting with "ERR:" is logged and ends the call with Nothing, without
        ' attempting to parse it as JSON.
        If Mid(sReturnString, 1, 4) = "ERR:" Then
            Call WriteTLPay("---------------------------")
            Call WriteTLPay("【Request】错误 " & sReturnString)
            Return Nothing

        Else    '下单成功
            Call WriteTLPay("---------------------------")
            Call WriteTLPay("【Request】" & sReturnString)

            oResult = CType(Json_To_Object_super(sReturnString, GetType(LordaTro_Return)), LordaTro_Return)

            Call WriteTLPay("==========================支付一单【结束】=====================================")

            s_sign = get_Return_Pay_Over("PAY", oResult)
            ' "USERPAYING" opens a modal wait dialog that is given this instance, and that
            ' dialog's own reply replaces the first one.
            If s_sign = "USERPAYING" Then
                Dim frm As New frm_TL_wait_Pay
                frm.WOP = Me
                frm.ShowDialog()

                oResult = frm.oReturn_Pay
            End If


        End If

        Return oResult

    End Function

    ''' <summary>
    ''' Requests a refund of the transaction sRefund_no, recording it in oldtrxid. It signs, posts
    ''' and parses the reply in the same way as Pay.
    ''' </summary>
    Public Function refund(sRefund_no As String, goods As LordaTro_Goods, dUse_Goods As Boolean) As LordaTro_Return
        Dim rsp_order_no As String = ""
        Dim oResult As LordaTro_Return = Nothing

        Dim s_sign As String = ""
        Dim sUrlString As String = ""
        Dim sReturnString As String = ""

        Dim oPara As LordaTro_Pay_Post_KeyValue_Class

        sLParaList.Clear()
        sLParaList.Add(MPara("cusid", cusid, True))
        sLParaList.Add(MPara("appid", appid, True))
        sLParaList.Add(MPara("version", version, True))
        sLParaList.Add(MPara("randomstr", randomstr, True))
        sLParaList.Add(MPara("trxamt", trxamt, True))

        body = subbranch & ":没有商品明细"

        If goods IsNot Nothing Then
            If dUse_Goods Then
                benefitdetail = object_To_Json(goods)
            End If
        End If

        If benefitdetail <> "" Then
            sLParaList.Add(MPara("benefitdetail", benefitdetail, True))
        End If

        ' A new "25-" number is generated only when reqsn is empty, so a reqsn left from an
        ' earlier payment on the same instance would be reused here.
        If reqsn = "" Then
            reqsn = Make_refund_no(subbranch, "")
        End If
        sLParaList.Add(MPara("reqsn", reqsn, True))

        oldtrxid = sRefund_no
        sLParaList.Add(MPara("oldtrxid", oldtrxid, True))

        oPara = MPara("key", key, True)
        sLParaList.Add(oPara)

        sLParaList.Add(MPara("signtype", signtype, True))

        s_sign = GSginString(sLParaList)
        sLParaList.Remove(oPara)
        sign = StringHelper.getMD5(s_sign)
        sLParaList.Add(MPara("sign", sign, True))

        sUrlString = GSginString(sLParaList)
        sUrlString = Replace(sUrlString, vbCrLf, "")

        Call WriteTLPay("")
        Call WriteTLPay("==========================支付退款【开始】=====================================")
        Call WriteTLPay("【POST】" & sUrlString)

        sReturnString = PostUrlData(_refund_Url, sUrlString, False, 20000, False)
        If Mid(sReturnString, 1, 4) = "ERR:" Then
            Call WriteTLPay("---------------------------")
            Call WriteTLPay("【Request】错误 " & sReturnString)
            Return Nothing

        Else
            Call WriteTLPay("---------------------------")
            Call WriteTLPay("【Request】" & sReturnString)

            oResult = CType(Json_To_Object_super(sReturnString, GetType(LordaTro_Return)), LordaTro_Return)

            Call WriteTLPay("==========================支付退款【结束】=====================================")

            s_sign = get_Return_Pay_Over("PAY", oResult)

        End If

        Return oResult


    End Function

    ''' <summary>
    ''' Requests cancellation of the transaction sCanc_no. It sends the base fields, reqsn and
    ''' oldtrxid, with no body or goods fields.
    ''' </summary>
    Public Function Canc(sCanc_no As String) As LordaTro_Return
        Dim rsp_order_no As String = ""
        Dim oResult As LordaTro_Return = Nothing

        Dim s_sign As String = ""
        Dim sUrlString As String = ""
        Dim sReturnString As String = ""

        Dim oPara As LordaTro_Pay_Post_KeyValue_Class

        sLParaList.Clear()
        sLParaList.Add(MPara("cusid", cusid, True))
        sLParaList.Add(MPara("appid", appid, True))
        sLParaList.Add(MPara("version", version, True))
        sLParaList.Add(MPara("randomstr", randomstr, True))
        sLParaList.Add(MPara("trxamt", trxamt, True))

        If reqsn = "" Then
            reqsn = Make_refund_no(subbranch, "")
        End If
        sLParaList.Add(MPara("reqsn", reqsn, True))

        oldtrxid = sCanc_no
        sLParaList.Add(MPara("oldtrxid", oldtrxid, True))

        oPara = MPara("key", key, True)
        sLParaList.Add(oPara)

        sLParaList.Add(MPara("signtype", signtype, True))

        s_sign = GSginString(sLParaList)
        sLParaList.Remove(oPara)
        sign = StringHelper.getMD5(s_sign)
        sLParaList.Add(MPara("sign", sign, True))

        sUrlString = GSginString(sLParaList)
        sUrlString = Replace(sUrlString, vbCrLf, "")

        Call WriteTLPay("")
        Call WriteTLPay("==========================撤销退款【开始】=====================================")
        Call WriteTLPay("【POST】" & sUrlString)

        sReturnString = PostUrlData(_Canc_Url, sUrlString, False, 20000, False)
        If Mid(sReturnString, 1, 4) = "ERR:" Then
            Call WriteTLPay("---------------------------")
            Call WriteTLPay("【Request】错误 " & sReturnString)
            Return Nothing

        Else
            Call WriteTLPay("---------------------------")
            Call WriteTLPay("【Request】" & sReturnString)

            oResult = CType(Json_To_Object_super(sReturnString, GetType(LordaTro_Return)), LordaTro_Return)

            Call WriteTLPay("==========================撤销退款【结束】=====================================")

            s_sign = get_Return_Pay_Over("PAY", oResult)

        End If

        Return oResult


    End Function
    ''' <summary>
    ''' Queries one transaction, without trxamt. dUse_Od chooses whether sSeek_no is sent as the
    ''' merchant request number (reqsn) or the platform transaction id (trxid).
    ''' </summary>
    Public Function seek(sSeek_no As String, dUse_Od As Boolean) As LordaTro_Return
        Dim rsp_order_no As String = ""
        Dim oResult As LordaTro_Return = Nothing

        Dim s_sign As String = ""
        Dim sUrlString As String = ""
        Dim sReturnString As String = ""

        Dim oPara As LordaTro_Pay_Post_KeyValue_Class

        sLParaList.Clear()
        sLParaList.Add(MPara("cusid", cusid, True))
        sLParaList.Add(MPara("appid", appid, True))
        sLParaList.Add(MPara("version", version, True))
        sLParaList.Add(MPara("randomstr", randomstr, True))

        ' The chosen field on the instance is overwritten with sSeek_no, so later calls see the
        ' queried number.
        If dUse_Od Then
            reqsn = sSeek_no
            sLParaList.Add(MPara("reqsn", reqsn, True))
        Else
            trxid = sSeek_no
            sLParaList.Add(MPara("trxid", trxid, True))
        End If

        oPara = MPara("key", key, True)
        sLParaList.Add(oPara)

        sLParaList.Add(MPara("signtype", signtype, True))

        s_sign = GSginString(sLParaList)
        sLParaList.Remove(oPara)
        sign = StringHelper.getMD5(s_sign)
        sLParaList.Add(MPara("sign", sign, True))

        sUrlString = GSginString(sLParaList)
        sUrlString = Replace(sUrlString, vbCrLf, "")

        Call WriteTLPay("")
        Call WriteTLPay("==========================查询【开始】=====================================")
        Call WriteTLPay("【POST】" & sUrlString)

        sReturnString = PostUrlData(_Seek_Url, sUrlString, False, 20000, False)
        If Mid(sReturnString, 1, 4) = "ERR:" Then
            Call WriteTLPay("---------------------------")
            Call WriteTLPay("【Request】错误 " & sReturnString)
            Return Nothing

        Else
            Call WriteTLPay("---------------------------")
            Call WriteTLPay("【Request】" & sReturnString)

            oResult = CType(Json_To_Object_super(sReturnString, GetType(LordaTro_Return)), LordaTro_Return)

            Call WriteTLPay("==========================查询【结束】=====================================")

            s_sign = get_Return_Pay_Over("PAY", oResult)

        End If

        Return oResult

    End Function

    ''' <summary>
    ''' Lets the user retry a payment status query up to three times and returns "OK" as soon as a
    ''' query reports success. Otherwise it returns the last status text, or the cancel message.
    ''' </summary>
    Public Function Seek_Pay_Err(Optional sOrder_Id As String = "", Optional dUse_Od As Boolean = True) As String
        Dim oReturn_Seek As LordaTro_Return
        Dim sResult As String = "ERROR:用户取消！"
        Dim oFrm As frm_Get_Dynamic_Id
        Dim oFrm2 As frm_Running

        For iI = 1 To 3

            oFrm = New frm_Get_Dynamic_Id
            ' The order number is filled from the instance only while it is still empty: reqsn
            ' when dUse_Od is True, trxid otherwise. Once set, it stays the same for every round.
            If sOrder_Id = "" Then
                If trxid Is Nothing Then
                    sOrder_Id = ""
                Else
                    If dUse_Od Then
                        sOrder_Id = reqsn
                    Else
                        sOrder_Id = trxid
                    End If
                End If

            End If
            oFrm.set_input_ReadOnly(True)
            oFrm.seek_Times = iI
            oFrm.seek_all_times = 3
            oFrm.ShowMode = E_Get_Id_Mode.支付失败继续查询
            oFrm.me_Order_Id = sOrder_Id
            oFrm.ShowDialog()

            ' Cancelling one round only records the cancel message; the loop still continues and
            ' shows the dialog again for the next round.
            If oFrm.DialogResult <> Windows.Forms.DialogResult.OK Then
                sResult = "ERROR:用户取消!"
            Else
                oFrm2 = New frm_Running
                oFrm2.Text = "查询支付是否成功->" & oFrm.sDynamic_Id
                oFrm2.title = "支付失败,查询结果"
                oFrm2.Show()
                ' Lets the non-modal progress form paint before the blocking query runs.
                Application.DoEvents()

                oReturn_Seek = seek(sOrder_Id, dUse_Od)
                sResult = get_Return_Pay_Over("PAY", oReturn_Seek)

                oFrm2.Dispose()
                ' Success ends the method at once; any other status is kept and the next round
                ' begins.
                If sResult = "OK" Then
                    Return "OK"
                End If
            End If

        Next


        Return sResult
    End Function

    ''' <summary>
    ''' Shows the order-number dialog and returns the id the user entered, or an empty string if the
    ''' dialog was not closed with OK.
    ''' </summary>
    Public Function Get_Od() As String
        Dim oFrm As frm_Get_Dynamic_Id

        Dim sResult As String = ""

        oFrm = New frm_Get_Dynamic_Id
        oFrm.ShowMode = E_Get_Id_Mode.得到订单号
        oFrm.ShowDialog()

        If oFrm.DialogResult <> Windows.Forms.DialogResult.OK Then
            Return ""
        Else
            sResult = oFrm.sDynamic_Id
        End If

        Return sResult
    End Function
End Class
