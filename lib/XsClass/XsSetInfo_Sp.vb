Imports IAccSqliteInterFace

Namespace XsClass
    Partial Public Class XsSetInfo
        ''' <summary>
        ''' 销售一个商品: 编码(或条码)在 XsUse.Text, "P:编码" 是称重商品; 数量 XsUse.Xssl.
        ''' sMode "散销" 时数量和金额来自电子秤读数 oDzc. 其余参数在调用处总是 (True, False, Nothing, True, True), 这里没有规则.
        ''' 成功返回 "OK", NowXs 是新的一行.
        ''' </summary>
        Public Function AddSp(ByVal sMode As String, ByVal d1 As Boolean, ByVal d2 As Boolean, ByVal o3 As Object, ByVal oDzc As DZCdata, ByVal d4 As Boolean, ByVal d5 As Boolean) As String
            ' Any exception in the lookup or pricing below is logged under "AddSp", shown to the
            ' cashier and turned into "ERR". A missing or blocked item returns "NO" instead, so
            ' callers can tell the two kinds of failure apart.
            Try
                If Not CanChange() Then Return "ERR"
                Dim sCode As String = XsUse.Text.Trim
                ' The weighed-item prefix is matched without regard to case, so "p:" counts too.
                ' For example "P: 1234" loses its first two characters through Mid(…, 3) and is
                ' trimmed to "1234". A bare "P:" leaves an empty code and returns "ERR" on the
                ' next check.
                Dim bWeigh As Boolean = UCase(Left(sCode, 2)) = "P:"
                If bWeigh Then sCode = Mid(sCode, 3).Trim
                If sCode = "" Then Return "ERR"
                Dim dr As DataRow = FindSp(sCode)
                If dr Is Nothing Then
                    Show("没有此商品【" & sCode & "】")
                    Return "NO"
                End If
                ' A product whose ifxs column is "N" (any case) is found but refused with "NO",
                ' and no line is added.
                If UCase(CxCritical.CxRule.Col(dr, "ifxs")) = "N" Then
                    Show("商品【" & sCode & "】不允许销售")
                    Return "NO"
                End If
                Dim nSl As Decimal = XsUse.Xssl
                ' The value -1 marks "no scale amount". Only a positive amount from a scale
                ' reading later overrides the automatic price.
                Dim nJe As Decimal = -1
                ' A scale reading passed in for "散销" wins over the weighed prefix.
                ' GetPlatformValue is asked only for "P:" codes, and if it returns Nothing the
                ' sale is dropped with "NO".
                If sMode = "散销" AndAlso oDzc IsNot Nothing Then
                    nSl = oDzc.nSl
                    nJe = oDzc.nJe
                ElseIf bWeigh AndAlso GetPlatformValue IsNot Nothing Then
                    Dim oW As DZCdata = GetPlatformValue(dr)
                    If oW Is Nothing Then Return "NO"
                    nSl = oW.nSl
                    nJe = oW.nJe
                End If
                ' A zero quantity becomes 1. This also keeps the division nJe / nSl below from
                ' dividing by zero. Negative quantities pass through unchanged.
                If nSl = 0 Then nSl = 1
                Dim oXs As XsItemInfo = NewXs(dr, nSl)
                ' With a scale amount the unit price is worked back from it, and JeDp keeps the
                ' rounding gap. Example: nJe 10.00, nSl 3 gives Dj 3.33; 3.33×3 rounds to 9.99, so
                ' JeDp = 9.99 − 10.00 = −0.01. SetState("CX", "", 0) clears any promotion label
                ' that SetPrice set.
                If nJe > 0 Then
                    oXs.PriceMode = "CZ"
                    oXs.SetState("CX", "", 0)
                    oXs.Dj = Math.Round(nJe / nSl, 2, MidpointRounding.AwayFromZero)
                    oXs.JeDp = Math.Round(oXs.Dj * nSl, 2, MidpointRounding.AwayFromZero) - nJe
                End If
                XsItems.Add(oXs)
                ' xsno is the line's 1-based position, taken right after the add.
                oXs.Xs.xsno.value = XsItems.Count
                NowXs = oXs
                ' The quantity typed for this item applies once only. The next scan starts again
                ' from 1.
                XsUse.Xssl = 1
                RaiseEvent E_AddXsItem(oXs)
                Changed()
                Return "OK"
            Catch ex As Exception
                WriteError(ex, "AddSp")
                Show(ex.Message)
                Return "ERR"
            End Try
        End Function

        ''' <summary>按编码或条码在 sc0(本店)或 zsp0(Scno 为 ALL_)中找商品, 再找附加条码 tmz.</summary>
        Friend Function FindSp(ByVal sCode As String) As DataRow
            Dim sNo1 As String = XsUse.Para.Scno.Value
            ' Scno "ALL_" reads the zsp0 table, and any other store number reads sc0. In both
            ' cases no1 must equal Scno.
            Dim sTable As String = If(UCase(sNo1) = "ALL_", "zsp0", "sc0")
            Acc.SetMode(E_SetMode.Select)
            ' The code matches either the item number (spno) or the barcode column bz.
            Dim sSql As String = "select * from " & sTable & " where no1=@p0 and (spno=@p1 or bz=@p2)"
            Dim dt As DataTable = Acc.GetDataTable(sSql, sTable, sNo1, sCode, sCode)
            ' If nothing matches and a tmz table exists, the code is looked up there as an extra
            ' barcode. The first tmz row's spno is then searched for again in both spno and bz.
            If dt.Rows.Count = 0 AndAlso Acc.CheckTableExist("tmz") Then
                Dim dTm As DataTable = Acc.GetDataTable("select spno from tmz where bz=@p0", "tmz", sCode)
                If dTm.Rows.Count > 0 Then dt = Acc.GetDataTable(sSql, sTable, sNo1, dTm.Rows(0)(0), dTm.Rows(0)(0))
            End If
            ' When several rows match, the first one returned is used.
            If dt.Rows.Count = 0 Then Return Nothing
            Return dt.Rows(0)
        End Function

        Friend Function NewXs(ByVal dr As DataRow, ByVal nSl As Decimal) As XsItemInfo
            Dim oXs As New XsItemInfo
            oXs.Sc0 = New seaPosTableInfo.sc0Info
            ' Each name is read as a property of sc0Info by late binding, and its .value is filled
            ' from the matching column. A name without such a property fails at run time.
            For Each sCol As String In {"spno", "longmc", "spgg", "dw", "flno", "mrcs", "gz", "lsj", "jhj", "pfj", "hyj", "psj"}
                Dim oFld As Object = CallByName(oXs.Sc0, sCol, CallType.Get)
                oFld.value = CxCritical.CxRule.Col(dr, sCol)
            Next
            With oXs.Xs
                .ny.value = XsUse.Ny
                .sc.value = XsUse.Sc
                .jqh.value = XsUse.Jqh
                .skj.value = XsUse.Skj
                .sky.value = XsUse.Sky
                .mc.value = XsUse.SkyMc
                .spno.value = oXs.Sc0.spno.value
                ' The barcode comes from a "tm" column when the table has one, otherwise from
                ' "bz".
                .tm.value = CxCritical.CxRule.Col(dr, If(dr.Table.Columns.Contains("tm"), "tm", "bz"))
                .longmc.value = oXs.Sc0.longmc.value
                .spgg.value = oXs.Sc0.spgg.value
                .dw.value = oXs.Sc0.dw.value
                .flno.value = oXs.Sc0.flno.value
                .lsj.value = N(oXs.Sc0.lsj.value)
                .other1.value = ""
            End With
            ' The quantity must be set before SetPrice and JsJe run, and JsJe comes last so it
            ' works from the price SetPrice picked.
            oXs.Sl = nSl
            SetPrice(oXs)
            oXs.JsJe()
            Return oXs
        End Function

        ''' <summary>自动定价: 零售价、会员价、时效价格、单品促销, 取最低价.</summary>
        Friend Sub SetPrice(ByVal oXs As XsItemInfo)
            ' Pricing starts from the retail price lsj. Member and time-limited prices replace it
            ' only when strictly lower, while a promotion returned by BestPrice replaces it
            ' outright.
            Dim nLsj As Decimal = N(oXs.Sc0.lsj.value)
            Dim nPrice As Decimal = nLsj
            Dim sMc As String = ""
            ' Cxno is cleared first so that a line priced again does not keep an earlier promotion
            ' number.
            oXs.Cxno = ""
            Dim nHyj As Decimal = N(oXs.Sc0.hyj.value)
            ' The customer counts as a member when a member card is attached to the bill, or when
            ' an IC card is attached whose Hy_Info_ifHyj flag allows member price.
            Dim bHy As Boolean = SaleCardItems.Count > 0 OrElse (Xs_IC_Card IsNot Nothing AndAlso Xs_IC_Card.VipHy.Hy_Info_ifHyj)
            ' A hyj of 0 means the item has no member price.
            If bHy AndAlso nHyj > 0 AndAlso nHyj < nPrice Then
                nPrice = nHyj
                sMc = "会员价"
            End If
            If cstTimeTab IsNot Nothing Then
                For Each dr As DataRow In cstTimeTab.Rows
                    ' Rows not valid for store Sc, or not matching this item or its promotion
                    ' group, are skipped.
                    If Not CxCritical.CxRule.IsValid(dr, Sc) OrElse Not CxCritical.CxRule.SpMatch(dr, oXs.Sc0, spCxGroupTab) Then Continue For
                    Dim nNew As Decimal = N(dr("je"))
                    ' With jemode "ZK" the je column is a percentage of lsj. For example lsj 12.50
                    ' and je 80 give 10.00. Otherwise je is the price itself.
                    If UCase(CxCritical.CxRule.Col(dr, "jemode")) = "ZK" Then nNew = Math.Round(nLsj * nNew / 100, 2, MidpointRounding.AwayFromZero)
                    If nNew < nPrice Then
                        nPrice = nNew
                        sMc = "时效价格"
                    End If
                Next
            End If
            Dim oCx As CxCritical.Critical = Nothing
            ' BestPrice is given the best price found so far. A non-null oCx means a promotion
            ' applies, and its price, name and number are taken.
            Dim nCx As Decimal = Critical.BestPrice(oXs.Sc0, nPrice, Sc, spCxGroupTab, oCx)
            If oCx IsNot Nothing Then
                nPrice = nCx
                sMc = "促销:" & oCx.Mc
                oXs.Cxno = oCx.Cxno
            End If
            oXs.Dj = nPrice
            ' The recorded discount is lsj minus the final price, e.g. 12.50 − 10.00 = 2.50.
            oXs.SetState("CX", sMc, nLsj - nPrice)
        End Sub

        ''' <summary>QXXS(销售状态): 取消当前行, 连同它换来的促销赠品.</summary>
        Friend Sub DeleteNowXs()
            If Not CanChange() Then Exit Sub
            Dim oDel As XsItemInfo = NowXs
            ' NowXs can still point at a line already removed, so it must also be found in
            ' XsItems.
            If oDel Is Nothing OrElse Not XsItems.Contains(oDel) Then
                Show("请选择要取消的商品")
                Exit Sub
            End If
            XsItems.Remove(oDel)
            RaiseEvent E_XsItemDelete("XS")
            ' For every promotion whose own line list contains the removed line, the gift lines it
            ' produced (PriceMode "CXZS" with the same Cxno) are removed as well. FindAll returns
            ' a separate list, so removing items inside the loop is safe.
            For Each oCx As CxCritical.Critical In Critical.Items
                If Not oCx.XsItems.Contains(oDel) Then Continue For
                For Each oGift As XsItemInfo In XsItems.FindAll(Function(o) o.PriceMode = "CXZS" And o.Cxno = oCx.Cxno)
                    XsItems.Remove(oGift)
                    RaiseEvent E_XsOtherItemDelete(oGift, "XS")
                Next
            Next
            ' Once the last line is gone, whole-bill discounts are cleared too.
            If XsItems.Count = 0 Then XjZkItems.Clear()
            Changed()
        End Sub

        ''' <summary>XSTH: 当前行改为退货(数量取负), 再按一次恢复.</summary>
        Friend Sub ReturnNowXs()
            If Not CanChange() OrElse Not HaveNowXs() Then Exit Sub
            ' Negating the quantity again restores it, so the same key toggles a return on and
            ' off. JeDp is negated with it so the discount keeps the quantity's sign.
            NowXs.Sl = -NowXs.Sl
            NowXs.JeDp = -NowXs.JeDp
            NowXs.SetState("XSTH", If(NowXs.Sl < 0, "退货", ""), 0)
            Changed(True)
        End Sub

        ''' <summary>XSBZ: 下一个商品的数量.</summary>
        Friend Sub SetXssl(ByVal sText As String)
            ' In checkout mode the quantity cannot be set; this check uses XsMode, not CanChange.
            If XsMode = UiMode.Jz Then
                Show("处于结账模式,不能修改数量")
                Exit Sub
            End If
            Dim nSl As Decimal = N(sText)
            ' Zero or negative quantities are refused, and the stored quantity is left as it was.
            If nSl <= 0 Then
                Show("请先输入数量")
                Exit Sub
            End If
            XsUse.Xssl = nSl
            Show("数量:" & nSl.ToString)
        End Sub

        Private Function HaveNowXs() As Boolean
            If NowXs Is Nothing OrElse Not XsItems.Contains(NowXs) Then
                Show("请选择商品")
                Return False
            End If
            Return True
        End Function

        ''' <summary>百分比: 一位数表示几折(9 即 90%); 有效为 0 到 100.</summary>
        Private Function Rate(ByVal sText As String) As Decimal
            Dim nZk As Decimal = N(sText)
            ' A value strictly between 0 and 10 is read as tenths: 9 becomes 90, and 8.5 becomes
            ' 85. The result must end up in (0, 100]; otherwise -1 is returned after the message.
            If nZk > 0 And nZk < 10 Then nZk = nZk * 10
            If nZk <= 0 Or nZk > 100 Then
                Show("请输入折扣(1-100)")
                Return -1
            End If
            Return nZk
        End Function

        ''' <summary>单品折扣 ZKDP_* 作用于当前行, 数值在 sText.</summary>
        Friend Sub ZkDp(ByVal sId As String, ByVal sText As String)
            If Not CanChange() OrElse Not HaveNowXs() Then Exit Sub
            Dim oXs As XsItemInfo = NowXs
            Dim nV As Decimal = N(sText)
            ' nAmount is the rounded line value before any discount, and it carries the sign of
            ' the quantity.
            Dim nAmount As Decimal = Math.Round(oXs.Dj * oXs.Sl, 2, MidpointRounding.AwayFromZero)
            Dim sMc As String
            Select Case sId
                Case "ZKDP_DBFB"
                    nV = Rate(sText)
                    If nV < 0 Then Exit Sub
                    ' The percentage is the part kept. For example an amount of 50.00 at 9 (90%)
                    ' keeps 45.00, so JeDp = 5.00.
                    oXs.JeDp = nAmount - Math.Round(nAmount * nV / 100, 2, MidpointRounding.AwayFromZero)
                    sMc = "单品" & nV.ToString("0.##") & "%折"
                Case "ZKDP_DJE"
                    ' A fixed discount may not exceed the line value. It takes the quantity's sign
                    ' so that a return line gets a negative discount.
                    If nV <= 0 Or nV > Math.Abs(nAmount) Then
                        Show("优惠金额不对")
                        Exit Sub
                    End If
                    oXs.JeDp = nV * Math.Sign(oXs.Sl)
                    sMc = "单品优惠" & Fm(nV)
                Case "ZKDP_ZDJG"
                    ' A price of 0 is accepted, but an empty entry is not. JeDp is reset because
                    ' the new price replaces every earlier discount.
                    If nV < 0 Or sText.Trim = "" Then
                        Show("请输入价格")
                        Exit Sub
                    End If
                    oXs.PriceMode = "ZDJG"
                    oXs.Dj = nV
                    oXs.JeDp = 0
                    sMc = "指定价格" & Fm(nV)
                Case "ZKDP_ZDJE"
                    If nV <= 0 Then
                        Show("请输入金额")
                        Exit Sub
                    End If
                    ' The line is made to total nV. Example: amount 50.00 and nV 45 give JeDp 5.
                    ' For a return of −50.00, JeDp = −50 − (−45) = −5.
                    oXs.JeDp = nAmount - nV * Math.Sign(oXs.Sl)
                    sMc = "指定金额" & Fm(nV)
                Case "ZKDP_ZDJESL"
                    If nV <= 0 Or oXs.Dj <= 0 Then
                        Show("请输入金额")
                        Exit Sub
                    End If
                    ' The amount is converted into a quantity at the current price, rounded to 3
                    ' places, and JeDp absorbs the rest. Example: nV 10 and Dj 3 give Sl 3.333;
                    ' 3×3.333 rounds to 10.00, so JeDp is 0. Dj must be positive to avoid division
                    ' by zero.
                    oXs.Sl = Math.Round(nV / oXs.Dj, 3, MidpointRounding.AwayFromZero) * Math.Sign(oXs.Sl)
                    oXs.JeDp = Math.Round(oXs.Dj * oXs.Sl, 2, MidpointRounding.AwayFromZero) - nV * Math.Sign(oXs.Sl)
                    sMc = "指定金额" & Fm(nV) & "变数量"
                Case "ZKDP_DP0"
                    ' The fractional part of the line's net amount is added to the discount.
                    ' Example: 23.45 with no prior discount adds 0.45. For −23.45, Truncate gives
                    ' −23 and the discount grows by −0.45.
                    Dim nJe As Decimal = nAmount - oXs.JeDp
                    oXs.JeDp += nJe - Math.Truncate(nJe)
                    sMc = "单品去零"
                Case "ZKDP_DPPFJ"
                    ' The wholesale price pfj replaces the price, and earlier discounts are reset.
                    oXs.PriceMode = "PFJ"
                    oXs.Dj = N(oXs.Sc0.pfj.value)
                    oXs.JeDp = 0
                    sMc = "批发价"
                Case Else
                    ' An unknown id leaves the line untouched and does not call Changed.
                    Exit Sub
            End Select
            ' SetState receives the discount as it stands after the chosen case.
            oXs.SetState("ZKDP", sMc, oXs.JeDp)
            Changed(True)
        End Sub

        ''' <summary>ZKQT_ZS: 当前行赠送(金额为 0).</summary>
        Friend Sub ZsNowXs()
            If Not CanChange() OrElse Not HaveNowXs() Then Exit Sub
            NowXs.PriceMode = "ZS"
            ' The whole rounded line value becomes the discount, so the gift line nets to zero.
            NowXs.JeDp = Math.Round(NowXs.Dj * NowXs.Sl, 2, MidpointRounding.AwayFromZero)
            NowXs.SetState("ZKDP", "赠送", NowXs.JeDp)
            Changed(True)
        End Sub

        ''' <summary>整单优惠 ZKXJ_*, 数值在 sText.</summary>
        Friend Sub ZkXj(ByVal sId As String, ByVal sText As String)
            If Not CanChange() Then Exit Sub
            If XsItems.Count = 0 Then
                Show("没有销售商品")
                Exit Sub
            End If
            Select Case sId
                Case "ZKXJ_XJBFB"
                    Dim nV As Decimal = Rate(sText)
                    If nV < 0 Then Exit Sub
                    ' For percentage discounts the rate goes in the fourth argument and the amount
                    ' is 0. For fixed discounts the amount goes in the third argument.
                    AddXjZk("XJBFB", "全部" & nV.ToString("0.##") & "%折", 0, nV)
                Case "ZKXJ_XJJE"
                    Dim nV As Decimal = N(sText)
                    ' A fixed bill discount must be positive and no larger than the sale total
                    ' from Hjje.
                    If nV <= 0 Or nV > Hjje(HjMode.Xs) Then
                        Show("优惠金额不对")
                        Exit Sub
                    End If
                    AddXjZk("XJJE", "全部金额优惠", nV, 0)
                Case "ZKXJ_XJ0"
                    AddXjZk("XJ0", "小计去零", 0, 0)
                Case "ZKXJ_CANCXJ"
                    ' The loop runs over a snapshot, so removing entries cannot disturb the
                    ' iteration.
                    For Each oZk As XjZkItemInfo In XjZkItems.ToList
                        RemoveXjZk(oZk)
                    Next
                    Changed()
            End Select
        End Sub

        ''' <summary>收款员在促销窗口选择的买赠: 加入所选赠品(没有选择时为全部赠品).</summary>
        Public Sub StartCx(ByVal oCx As CxCritical.Critical, ByVal oCx0 As List(Of seaPosTableInfo.Cx0Selected), ByVal oCx1 As List(Of seaPosTableInfo.Cx1Selected))
            Try
                If oCx Is Nothing OrElse Not CanChange() Then Exit Sub
                ' CanSelect must report that the promotion's conditions are met before any gift is
                ' added.
                If Not oCx.CanSelect Then
                    Show("【" & oCx.Mc & "】没有达到促销条件")
                    Exit Sub
                End If
                Dim oGifts As New List(Of KeyValuePair(Of String, Decimal))
                ' Gifts chosen by the cashier take priority. With no choice, every row in
                ' oCx.Gifts is added with its own sl.
                If oCx1 IsNot Nothing AndAlso oCx1.Count > 0 Then
                    For Each o As seaPosTableInfo.Cx1Selected In oCx1
                        oGifts.Add(New KeyValuePair(Of String, Decimal)(o.spno, o.sl))
                    Next
                Else
                    For Each dr As DataRow In oCx.Gifts
                        oGifts.Add(New KeyValuePair(Of String, Decimal)(dr("spno").ToString, N(dr("sl"))))
                    Next
                End If
                For Each oG As KeyValuePair(Of String, Decimal) In oGifts
                    Dim dr As DataRow = FindSp(oG.Key)
                    ' Gift codes that cannot be found are skipped without a message.
                    If dr Is Nothing Then Continue For
                    ' A gift quantity of 0 or less becomes 1.
                    Dim oXs As XsItemInfo = NewXs(dr, If(oG.Value > 0, oG.Value, 1))
                    ' The "CXZS" mode and the Cxno tie the gift to its promotion, which
                    ' DeleteNowXs relies on to remove it with the line that earned it.
                    oXs.PriceMode = "CXZS"
                    oXs.Cxno = oCx.Cxno
                    ' The gift's price is the promotion row's jg, matched by spno without regard
                    ' to case. It is 0 when the chosen code is not among the promotion's gifts.
                    Dim oRow As DataRow = oCx.Gifts.Find(Function(o) UCase(o("spno").ToString) = UCase(oG.Key))
                    oXs.Dj = If(oRow Is Nothing, 0, N(oRow("jg")))
                    oXs.JeDp = 0
                    oXs.SetState("CX", "促销赠品:" & oCx.Mc, 0)
                    ' Amounts are recomputed because NewXs computed them with the price SetPrice
                    ' chose before it was overridden here.
                    oXs.JsJe()
                    XsItems.Add(oXs)
                    oXs.Xs.xsno.value = XsItems.Count
                    NowXs = oXs
                    RaiseEvent E_AddXsItem(oXs)
                Next
                Changed()
            Catch ex As Exception
                WriteError(ex, "StartCx")
                Show(ex.Message)
            End Try
        End Sub

        ''' <summary>F4 04: 输入当前行的指定价格.</summary>
        Public Sub ZdJg(ByVal dAsk As Boolean)
            ' Nothing happens unless asking is requested and an input prompt is set up. The reply
            ' "NO_PASS" or an empty entry counts as a cancel.
            If Not dAsk OrElse GetPassWord Is Nothing Then Exit Sub
            Dim s As String = GetPassWord("请输入指定价格", "")
            If s = "NO_PASS" OrElse s.Trim = "" Then Exit Sub
            ZkDp("ZKDP_ZDJG", s)
        End Sub
    End Class
End Namespace
