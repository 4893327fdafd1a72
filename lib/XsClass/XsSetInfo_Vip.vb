Imports IAccSqliteInterFace

Namespace XsClass
    Partial Public Class XsSetInfo
        ''' <summary>
        ''' This holds the voucher code used on this bill. A non-empty value blocks a second
        ''' voucher, and SettleCards redeems it at checkout.
        ''' </summary>
        Private sVou As String = ""
        ''' <summary>
        ''' These are IC card points earned by this bill, set by JsIC_JF and added to the card in
        ''' SettleCards.
        ''' </summary>
        Private nIcJf As Decimal = 0

        ''' <summary>
        ''' 总部服务器上的会员、积分和电子券: AccWcfData.GetSeekZVip(功能, 门店, 机器号, 收款员, 标题, "k=v,k=v"),
        ''' 回答是 r_class(r_code "OK"). 连接失败返回 Nothing.
        ''' </summary>
        Friend Function CallHo(ByVal sFunc As String, ByVal ParamArray aKv() As String) As smartOneLight.r_class
            Dim sArgs As String = ""
            ' Arguments come in key/value pairs, and an unpaired trailing key is ignored. Commas
            ' and equals signs are stripped from values because they separate the "k=v,k=v" text,
            ' so "a,b=c" is sent as "abc".
            For i As Integer = 0 To aKv.Length - 2 Step 2
                sArgs = smartOneLight.r_class_tools.set_r_return_para(sArgs, aKv(i), Replace(Replace(aKv(i + 1), ",", ""), "=", ""))
            Next
            Using oWcf As New GetWcfDataSet.AccWcfData(XsUse.Para.WcfSetupFile)
                ' The function name is passed twice, as the function and as the title.
                Dim b() As Byte = oWcf.GetSeekZVip(sFunc, XsUse.Sc, XsUse.Jqh, XsUse.Sky, sFunc, sArgs)
                ' Missing bytes, or a reply of another type (TryCast), give Nothing, which HoErr
                ' reports as a connection failure.
                If b Is Nothing Then Return Nothing
                Return TryCast(ZipDbClass.DSClass.BytesToObject_NoZip(b), smartOneLight.r_class)
            End Using
        End Function

        ''' <summary>回答的错误文字; 成功为 "".</summary>
        Private Shared Function HoErr(ByVal r As smartOneLight.r_class) As String
            ' Nothing means no connection. Otherwise any r_code other than "OK" yields the
            ' server's r_msg, and "" means success.
            If r Is Nothing Then Return "连接总部服务器失败"
            If r.r_code <> "OK" Then Return r.r_msg
            Return ""
        End Function

        ''' <summary>会员查询(sBy "mid" 按卡号, "dh" 按电话): 回答的 tag_DataSet 有 card(mid mc dh je jf q_z)、yw_group(name)、yw_lists(name).</summary>
        Private Function SeekCard(ByVal sId As String, Optional ByVal sBy As String = "mid") As XsCardItemInfo
            Dim r As smartOneLight.r_class = CallHo("会员查询", sBy, sId)
            Dim sErr As String = HoErr(r)
            ' An "OK" reply without card rows is treated as an unknown card.
            If sErr = "" AndAlso (r.tag_DataSet Is Nothing OrElse Not r.tag_DataSet.Tables.Contains("card") OrElse r.tag_DataSet.Tables("card").Rows.Count = 0) Then sErr = "没有此会员卡【" & sId & "】"
            If sErr <> "" Then
                Show(sErr)
                Return Nothing
            End If
            Dim oCard As New XsCardItemInfo
            Dim dr As DataRow = r.tag_DataSet.Tables("card").Rows(0)
            ' Each column is written by name into the matching field of the card object.
            For Each sCol As String In {"mid", "mc", "dh", "je", "jf"}
                Dim oFld As seaPosTableInfo.InfoField = CallByName(oCard.Card, sCol, CallType.Get)
                oFld.value = CxCritical.CxRule.Col(dr, sCol)
            Next
            oCard.Q_Z = CxCritical.CxRule.Col(dr, "q_z")
            ' Only the first yw_group row is used. Every yw_lists row becomes an entry.
            If r.tag_DataSet.Tables.Contains("yw_group") AndAlso r.tag_DataSet.Tables("yw_group").Rows.Count > 0 Then
                oCard.Yw_Group.name.value = CxCritical.CxRule.Col(r.tag_DataSet.Tables("yw_group").Rows(0), "name")
            End If
            If r.tag_DataSet.Tables.Contains("yw_lists") Then
                For Each dy As DataRow In r.tag_DataSet.Tables("yw_lists").Rows
                    Dim oYw As New VipGroupRow
                    oYw.name.value = CxCritical.CxRule.Col(dy, "name")
                    oCard.Yw_lists.Add(oYw)
                Next
            End If
            Return oCard
        End Function

        ''' <summary>扫描会员卡(GetVipCardId), 查询并挂到本单上.</summary>
        Friend Function AskVip(ByVal sMode As String) As Boolean
            Dim sBy As String = "mid"
            Dim sId As String = AskCardId(sMode, sBy)
            If sId = "" Then Return False
            Dim oCard As XsCardItemInfo = SeekCard(sId, sBy)
            If oCard Is Nothing Then Return False
            ' Any previous card is replaced, so a bill has at most one member card. SetPrice
            ' treats any attached card as member pricing.
            SaleCardItems.Clear()
            SaleCardItems.Add(oCard)
            RaiseEvent E_Show_Hide_Vip(True)
            Changed(True)
            Return True
        End Function

        ''' <summary>刷卡的卡号; sBy 是刷卡框选的查询方式(DH 按电话为 "dh").</summary>
        Private Function AskCardId(ByVal sMode As String, Optional ByRef sBy As String = "mid") As String
            If GetVipCardId Is Nothing Then Return ""
            Dim a() As String = GetVipCardId(sMode)
            ' The reply needs at least three entries: a(1) is the lookup mode and a(2) the card
            ' id.
            If a Is Nothing OrElse a.Length < 3 Then Return ""
            ' sBy is changed only to "dh". Otherwise it keeps the caller's value.
            If UCase(a(1)) = "DH" Then sBy = "dh"
            Return a(2).Trim
        End Function

        ''' <summary>会员查询/充值(F4 1、5): 扫描会员卡后回调 E_ShowSeekVip.</summary>
        Public Sub SeekVip(ByVal sId As String)
            Try
                Dim sBy As String = "mid"
                ' An empty id prompts for a card swipe. A given id is looked up by card number.
                If sId.Trim = "" Then sId = AskCardId("VIPFILL", sBy)
                If sId = "" Then Exit Sub
                Dim oCard As XsCardItemInfo = SeekCard(sId, sBy)
                If oCard Is Nothing Then Exit Sub
                RaiseEvent E_ShowSeekVip("VIPFILL", oCard.Card.mc.value.ToString & " 余额:" & Fm(N(oCard.Card.je.value)) & " 积分:" & N(oCard.Card.jf.value).ToString("0.##"), oCard, Me)
            Catch ex As Exception
                WriteError(ex, "SeekVip")
                Show(ex.Message)
            End Try
        End Sub

        ''' <summary>会员充值: 总部服务器"会员充值"; 成功后记一行 Bccard 供充值报表, 返回 "OK:...".</summary>
        Public Function VipFill(ByVal sMode As String, ByVal sId As String, ByVal sMingId As String, ByVal sPass As String, ByVal sValue As String, ByVal sPayMode As String, ByVal s7 As String, ByVal sCardDh As String) As String
            Try
                Dim r As smartOneLight.r_class = CallHo("会员充值", "mode", sMode, "mid", sId, "mingid", sMingId, "pass", sPass, "je", sValue, "paymode", sPayMode, "dh", sCardDh)
                Dim sErr As String = HoErr(r)
                ' On failure the server's error text is returned without the "OK:" prefix, which
                ' is how callers tell the two results apart.
                If sErr <> "" Then Return sErr
                ' The top-up is recorded locally only after the server accepted it.
                WriteFill(sId, sMode, N(sValue), "会员充值")
                Return "OK:" & r.r_msg
            Catch ex As Exception
                WriteError(ex, "VipFill")
                Return ex.Message
            End Try
        End Function

        ''' <summary>充值记录: xs 的 Bccard 行, tm 卡号, dw JE/JF/CS.</summary>
        Private Sub WriteFill(ByVal sMid As String, ByVal sMode As String, ByVal nJe As Decimal, ByVal sMc As String)
            Dim sDate As String = Format(Date.Now, "yyyy-MM-dd")
            Dim sTime As String = Format(Date.Now, "HH:mm:ss")
            ' The same top-up row is inserted once for each mode returned by SaleModes, with AccXs
            ' switched to that mode first.
            For Each oMode As E_SetMode In SaleModes()
                AccXs.SetMode(oMode)
                ' The field names match the values in order: spno "Bccard", tm the card number,
                ' longmc the label, dw the upper-case mode, xssl 1 and xsje the amount.
                ' Guid.NewGuid is evaluated on each pass, so each insert gets its own onlyid.
                Insert("xs", "ny sc jqh skj sky spno tm longmc dw mc xssl xsje ctime chgdate chgtime onlyid",
                       XsUse.Ny, XsUse.Sc, XsUse.Jqh, XsUse.Skj, XsUse.Sky, "Bccard", sMid, sMc, UCase(sMode), XsUse.SkyMc, 1, nJe, sTime, sDate, sTime, Guid.NewGuid.ToString)
            Next
        End Sub

        ''' <summary>读卡器上的 IC 卡, 读到即挂到本单(Xs_IC_Card).</summary>
        Private Function ReadIC() As Boolean
            Dim oIC As ICCard_APP.ICProperty = ReadCard()
            If oIC Is Nothing Then Return False
            ' Reading the card attaches it to the bill, and SetPrice and isICJF look at it from
            ' then on.
            Xs_IC_Card = oIC
            RaiseEvent E_Show_Hide_ICVip(oIC)
            Changed(True)
            Return True
        End Function

        Private Function NewReader() As ICCard_APP.Microcode_IC_Vip
            Dim oVip As New ICCard_APP.Microcode_IC_Vip
            oVip.ICPassword = XsUse.Para.ICCardPassword.Value
            oVip.ICType = ICCard_APP.E_ICType.Vip
            ' Val turns a non-numeric port setting into 0.
            oVip.IC.port = CInt(Val(XsUse.Para.ICCardPort.Value))
            Return oVip
        End Function

        Private Function ReadCard() As ICCard_APP.ICProperty
            ' The setting "不启用" turns IC card use off.
            If XsUse.Para.ICCardType.Value = "不启用" Then
                Show("没有启用IC卡")
                Return Nothing
            End If
            Dim oVip As ICCard_APP.Microcode_IC_Vip = NewReader()
            Try
                Dim oIC As New ICCard_APP.ICProperty
                ' The port is closed in Finally whether the read succeeds, fails or throws.
                If oVip.InitIC_Vip(oIC) Then Return oIC
                Show("读IC卡失败,请放好IC卡")
                Return Nothing
            Finally
                oVip.ClosePort()
            End Try
        End Function

        ''' <summary>卡上的储值和积分写回; 卡号必须与 oIC 相同.</summary>
        Private Function WriteCard(ByVal oIC As ICCard_APP.ICProperty, ByVal nJe As Decimal, ByVal nJf As Decimal) As String
            ' The card now on the reader is read again, so the change is applied to its current
            ' values rather than to the cached ones. It must carry the same card number.
            Dim oNow As ICCard_APP.ICProperty = ReadCard()
            If oNow Is Nothing Then Return "读IC卡失败"
            If oNow.vipInfo.vipMid <> oIC.vipInfo.vipMid Then Return "请放入卡号【" & oIC.vipInfo.vipMid & "】的IC卡"
            ' The arguments are changes, not new values. For example a balance of 100 with nJe −30
            ' is written as 70.
            oNow.vipInfo.vipJe += nJe
            oNow.vipInfo.vipJf += nJf
            Dim oVip As ICCard_APP.Microcode_IC_Vip = NewReader()
            Try
                ' Returning from inside Try still runs Finally, so the port is closed.
                If Not oVip.WriteIC_Vip(oNow) Then Return "写IC卡失败"
            Finally
                oVip.ClosePort()
            End Try
            ' The caller's object gets the new values only after a successful write.
            oIC.vipInfo.vipJe = oNow.vipInfo.vipJe
            oIC.vipInfo.vipJf = oNow.vipInfo.vipJf
            Return ""
        End Function

        ''' <summary>IC卡查询/充值(F4 15): 读卡后回调 E_ShowSeekICVip.</summary>
        Public Sub SeekICVip()
            Dim oIC As ICCard_APP.ICProperty = ReadCard()
            If oIC Is Nothing Then Exit Sub
            RaiseEvent E_ShowSeekICVip("IC_VIPFILL", oIC.vipInfo.vipMc & " 余额:" & Fm(oIC.vipInfo.vipJe) & " 积分:" & oIC.vipInfo.vipJf.ToString("0.##"), oIC, Me)
        End Sub

        ''' <summary>IC卡充值: sMode JE 储值, JF 积分, DH 积分兑换(扣减); 写卡并记一行 Bccard. 没有卡时用读卡器上的卡.</summary>
        Public Function VipICFillV2(ByVal sMode As String, ByVal oIC As ICCard_APP.ICProperty, ByVal sPass As String, ByVal sValue As String) As String
            Try
                Dim nV As Decimal = N(sValue)
                ' The entered value must be positive. Each mode applies its own sign.
                If nV <= 0 Then Return "充值数不对"
                Dim sErr As String
                If oIC Is Nothing Then oIC = ReadCard()
                If oIC Is Nothing Then Return "读IC卡失败"
                Select Case UCase(sMode)
                    Case "JE" : sErr = WriteCard(oIC, nV, 0)
                    Case "JF" : sErr = WriteCard(oIC, 0, nV)
                    ' Redemption is checked against the points on the card object passed in,
                    ' before the card is read again.
                    Case "DH" : sErr = If(oIC.vipInfo.vipJf < nV, "积分不足", WriteCard(oIC, 0, -nV))
                    Case Else : Return "不支持的充值方式【" & sMode & "】"
                End Select
                If sErr <> "" Then Return sErr
                WriteFill(oIC.vipInfo.vipMid, sMode, nV, "IC卡充值")
                ' On success the card's balance after the write is returned.
                Return "OK:" & Fm(oIC.vipInfo.vipJe)
            Catch ex As Exception
                WriteError(ex, "VipICFillV2")
                Return ex.Message
            End Try
        End Function

        ''' <summary>本单积分: 应收金额每满 1 元 1 分.</summary>
        Private Function SaleJf() As Decimal
            ' Points are the sale total truncated toward zero. For example 58.90 earns 58, and
            ' −12.50 gives −12.
            Return Math.Truncate(Hjje(HjMode.Xs))
        End Function

        Public Function GetVipJf() As XsCardItemInfo
            If SaleCardItems.Count = 0 Then Return Nothing
            Return SaleCardItems(0)
        End Function

        Public Function isVipJf(ByRef nJf As Decimal, ByRef nJfTotal As Decimal) As Boolean
            If SaleCardItems.Count = 0 Then Return False
            nJf = SaleJf()
            ' The card's points plus this sale's points are reported. For example 100 on the card
            ' and 58 earned give 158.
            nJfTotal = N(SaleCardItems(0).Card.jf.value) + nJf
            Return True
        End Function

        Public Function isICJF(ByRef nJf As Decimal, ByRef nJfTotal As Decimal) As Boolean
            ' IC points count only while the card's Hy_info_ifJf flag allows earning.
            If Xs_IC_Card Is Nothing OrElse Not Xs_IC_Card.VipHy.Hy_info_ifJf Then Return False
            nJf = SaleJf()
            nJfTotal = Xs_IC_Card.vipInfo.vipJf + nJf
            Return True
        End Function

        ''' <summary>IC卡本单积分, 结账时写到卡上.</summary>
        Public Sub JsIC_JF(ByVal oIC As ICCard_APP.ICProperty)
            ' The value is 0 when there is no card or the card does not earn points.
            nIcJf = If(oIC IsNot Nothing AndAlso oIC.VipHy.Hy_info_ifJf, SaleJf(), 0)
        End Sub

        ''' <summary>结账时结算: IC卡扣储值加积分; 会员卡在总部"会员结算"; 电子券"电子券核销". 会员结算失败返回对账码.</summary>
        Private Function SettleCards(ByVal sLsh As String) As String
            Dim sOnlyid As String = ""
            If Xs_IC_Card IsNot Nothing Then
                ' Points are recomputed just before the write so they match the final total.
                JsIC_JF(Xs_IC_Card)
                ' Payments made with the "ICCARD" payment type are deducted from the card's
                ' balance, and the bill's points are added in the same write.
                Dim nPay As Decimal = XsFkItems.Where(Function(o) o.Xsfk.fkno.value.ToString = "ICCARD").Sum(Function(o) o.Fkje)
                Dim sErr As String = WriteCard(Xs_IC_Card, -nPay, nIcJf)
                If sErr <> "" Then
                    Show(sErr)
                    ' A failed card write does not stop settlement. A code made of the card number
                    ' and the bill's serial number is kept for reconciliation.
                    sOnlyid = Xs_IC_Card.vipInfo.vipMid & "-" & sLsh
                End If
            End If
            If SaleCardItems.Count > 0 Then
                ' The same new GUID is sent as onlyid and returned on failure, so the server's
                ' record can be matched later.
                Dim sCode As String = Guid.NewGuid.ToString
                ' Only payments of type "HYKJZ" are charged to the member card.
                Dim nPay As Decimal = XsFkItems.Where(Function(o) o.Xsfk.fkno.value.ToString = "HYKJZ").Sum(Function(o) o.Fkje)
                Dim sErr As String = HoErr(CallHo("会员结算", "mid", SaleCardItems(0).Card.mid.value.ToString, "je", Fm(nPay), "jf", SaleJf().ToString, "ny", XsUse.Ny, "lsh", sLsh, "onlyid", sCode))
                If sErr <> "" Then
                    Show(sErr)
                    sOnlyid = sCode
                End If
            End If
            If sVou <> "" Then
                Dim sErr As String = HoErr(CallHo("电子券核销", "code", sVou, "ny", XsUse.Ny, "lsh", sLsh))
                ' A failed voucher redemption is only logged. It never changes the returned code.
                If sErr <> "" Then WriteError(Nothing, "电子券核销【" & sVou & "】:" & sErr)
            End If
            ' When both card settlements fail, the member card's code replaces the IC card's code.
            ' An empty result means neither failed.
            Return sOnlyid
        End Function

        ''' <summary>F6 电子券: 扫描券号, 总部"电子券查询"得到面值 je, 作为一笔付款(进入结账).</summary>
        Public Sub VOU_Get()
            Try
                ' Vouchers are accepted only on a non-empty bill while sMode is "SALE".
                If XsItems.Count = 0 Or sMode <> "SALE" Then
                    Show("没有销售商品")
                    Exit Sub
                End If
                If sVou <> "" Then
                    Show("本单已经使用电子券")
                    Exit Sub
                End If
                If GetPassWord Is Nothing Then Exit Sub
                Dim sCode As String = GetPassWord("请扫描电子券", "")
                If sCode = "NO_PASS" OrElse sCode.Trim = "" Then Exit Sub
                Dim r As smartOneLight.r_class = CallHo("电子券查询", "code", sCode.Trim)
                Dim sErr As String = HoErr(r)
                If sErr <> "" Then
                    Show(sErr)
                    Exit Sub
                End If
                ' Checkout mode must be entered before the voucher can be added as a payment.
                If Not EnterJz("VOU") Then Exit Sub
                Dim nRest As Decimal = Hjje(HjMode.Xs) - Skje
                ' The voucher covers at most what is still unpaid. For example a total of 80 with
                ' 50 already paid and a 50 voucher adds 30.
                Dim nJe As Decimal = Math.Min(N(r.getValue("je")), nRest)
                If nJe <= 0 Then
                    Show("电子券没有可用金额")
                    Exit Sub
                End If
                ' The code is stored only after every check has passed, so a rejected voucher can
                ' be scanned again.
                sVou = sCode.Trim
                AddFk("VOU", nJe, sVou)
            Catch ex As Exception
                WriteError(ex, "VOU_Get")
                Show(ex.Message)
            End Try
        End Sub

        ''' <summary>积分兑换(实物): 总部"积分兑换", 回答文字显示给收款员.</summary>
        Public Function VipSubJfdh_Dj(ByVal sCode As String) As String
            Try
                Dim r As smartOneLight.r_class = CallHo("积分兑换", "code", sCode.Trim)
                Dim sErr As String = HoErr(r)
                ' Success is shown as "OK:" plus the server's message. Otherwise the error text is
                ' shown and returned as it is.
                Dim sRe As String = If(sErr = "", "OK:" & r.r_msg, sErr)
                Show(sRe)
                Return sRe
            Catch ex As Exception
                WriteError(ex, "VipSubJfdh_Dj")
                Return ex.Message
            End Try
        End Function

        ''' <summary>Ctrl+F10: 读出读卡器上的 M1 卡再写回(按当前格式更新).</summary>
        Public Sub OtherM1_Update()
            UpdateCard("M1")
        End Sub

        ''' <summary>Ctrl+F11: 读出读卡器上的 4442 卡再写回(按当前格式更新).</summary>
        Public Sub Old4442_Update()
            UpdateCard("4442")
        End Sub

        Private Sub UpdateCard(ByVal sKind As String)
            Dim oIC As ICCard_APP.ICProperty = ReadCard()
            If oIC Is Nothing Then Exit Sub
            ' Writing zero changes rewrites the card with its current values in the reader's
            ' current format.
            Dim sErr As String = WriteCard(oIC, 0, 0)
            Show(If(sErr = "", sKind & "卡【" & oIC.vipInfo.vipMid & "】更新成功", sErr))
        End Sub

        ''' <summary>F4 13: 这里没有 KarGo 设备, 只作记录.</summary>
        Public Sub active_KarGo()
            ' The call is logged with no exception attached.
            WriteError(Nothing, "active_KarGo")
            Show("KarGo:没有连接设备")
        End Sub
    End Class
End Namespace
