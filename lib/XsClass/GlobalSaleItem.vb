Imports CxCritical

Namespace XsClass
    ''' <summary>
    ''' 小计促销(全场): csta0 cxno mc mdz ny1 ny2 t1 t2 cxlx(MJ 满减 / MZ 满赠) je(满额) je2(减额) sl(赠品数);
    ''' csta1 cxno bz(TJ 条件 / ZS 赠品) spnomarkbz spno jg sl. 没有条件行时全部商品都算.
    ''' 进入结账时界面调用 GlobalJz: 满减加一行小计优惠 XJCX, 满赠经 XsSetInfo.GetGlobalSelect 选择赠品.
    ''' </summary>
    Public Class GlobalSaleItem
        ''' <summary>
        ''' The sale this promotion works on; it is passed in by the XsSetInfo constructor.
        ''' </summary>
        Private oXsSet As XsSetInfo
        ''' <summary>
        ''' csta0 rows, one per promotion.
        ''' </summary>
        Private dHead As DataTable
        ''' <summary>
        ''' csta1 rows: conditions (any bz other than ZS) and gifts (bz ZS).
        ''' </summary>
        Private dCond As DataTable
        ''' <summary>
        ''' Product groups, handed to CxRule.SpMatch when conditions are matched.
        ''' </summary>
        Private dGroup As DataTable
        Public Property P_NowJzMode As String = ""
        ''' <summary>满赠可选的赠品(选择窗口显示), NowCx 是这个满赠的 csta0 行.</summary>
        Public CanSelectItems As New List(Of seaPosTableInfo.CanSelectInfo)
        Public NowCx As DataRow

        Friend Sub New(ByVal oSet As XsSetInfo)
            oXsSet = oSet
        End Sub

        ''' <summary>
        ''' Keeps the tables as given and always returns True.
        ''' </summary>
        Public Function SetDataTableV2(ByVal dHeadTab As DataTable, ByVal dCondTab As DataTable) As Boolean
            dHead = dHeadTab
            dCond = dCondTab
            Return True
        End Function

        Public Function SetCxSpGroupDataTableV2(ByVal dt As DataTable) As Boolean
            dGroup = dt
            Return True
        End Function

        ''' <summary>去掉上一次小计促销的结果(赠品行和 XJCX).</summary>
        Friend Sub Clear()
            ' FindAll returns a separate list, so removing from XsItems inside this loop is
            ' allowed.
            For Each oXs As XsItemInfo In oXsSet.XsItems.FindAll(Function(o) o.PriceMode = "GZS")
                oXsSet.XsItems.Remove(oXs)
                oXsSet.RaiseOtherDelete(oXs)
            Next
            ' Only XJCX rows are removed; other subtotal rows such as XJBFB or XJQL stay.
            For Each oZk As XjZkItemInfo In oXsSet.XjZkItems.FindAll(Function(o) o.XjZk.spno.value.ToString = "XJCX")
                oXsSet.RemoveXjZk(oZk)
            Next
            CanSelectItems.Clear()
            NowCx = Nothing
        End Sub

        Public Sub GlobalJz()
            Try
                ' Clearing first stops repeated GlobalJz calls from stacking gifts or discounts.
                Clear()
                If dHead Is Nothing Then Exit Sub
                Dim oMj As DataRow = Nothing
                For Each dr As DataRow In dHead.Rows
                    ' Rows that CxRule.IsValid rejects for the current store code are skipped.
                    If Not CxRule.IsValid(dr, oXsSet.Sc) Then Continue For
                    Dim nMin As Decimal = XsSetInfo.N(dr("je"))
                    ' A threshold of 0 or less never applies. For example, je 100 with 95 of
                    ' qualifying goods is skipped.
                    If nMin <= 0 OrElse CondJe(dr("cxno").ToString) < nMin Then Continue For
                    Select Case UCase(CxRule.Col(dr, "cxlx"))
                        Case "MJ"
                            ' Among the qualifying MJ rows, the largest je2 wins, e.g. 20 over 10.
                            ' On a tie the earlier row is kept.
                            If oMj Is Nothing OrElse XsSetInfo.N(dr("je2")) > XsSetInfo.N(oMj("je2")) Then oMj = dr
                        Case "MZ"
                            ' Only the first qualifying MZ row in dHead order is used.
                            If NowCx Is Nothing Then NowCx = dr
                    End Select
                Next
                ' AddXjZk replaces any existing XJCX row, then recalculates and refreshes the
                ' display.
                If oMj IsNot Nothing Then oXsSet.AddXjZk("XJCX", oMj("mc").ToString, XsSetInfo.N(oMj("je2")), 0)
                If NowCx IsNot Nothing Then SelectGifts()
            Catch ex As Exception
                XsSetInfo.WriteError(ex, "GlobalJz")
            End Try
        End Sub

        ''' <summary>符合条件的商品金额(不含赠品).</summary>
        Private Function CondJe(ByVal sCxno As String) As Decimal
            ' Doubling the quotes keeps a cxno that contains ' valid inside the filter. With no
            ' condition table the array is empty, so every line counts.
            Dim aCond() As DataRow = If(dCond Is Nothing, New DataRow() {}, dCond.Select("cxno='" & Replace(sCxno, "'", "''") & "' and bz<>'ZS'"))
            Dim nJe As Decimal = 0
            For Each oXs As XsItemInfo In oXsSet.XsItems
                ' Gift lines never count toward the threshold.
                If oXs.PriceMode = "GZS" Or oXs.PriceMode = "CXZS" Then Continue For
                ' With no condition rows every remaining line counts. Otherwise a line counts when
                ' it matches at least one condition row.
                If aCond.Length = 0 OrElse aCond.Any(Function(c) CxRule.SpMatch(c, oXs.Sc0, dGroup)) Then nJe += oXs.Je
            Next
            Return nJe
        End Function

        ''' <summary>满赠: 列出赠品, 收款员选择后按 jg 加入(最多 sl 件, 0 为不限).</summary>
        Private Sub SelectGifts()
            Dim sCxno As String = NowCx("cxno").ToString
            ' Gift rows of this promotion. A gift whose spno is not found among the products is
            ' skipped.
            For Each dr As DataRow In dCond.Select("cxno='" & Replace(sCxno, "'", "''") & "' and bz='ZS'")
                Dim dSp As DataRow = oXsSet.FindSp(dr("spno").ToString)
                If dSp Is Nothing Then Continue For
                ' A quantity below 1 is raised to 1.
                CanSelectItems.Add(New seaPosTableInfo.CanSelectInfo With {.cxno = sCxno, .spno = dr("spno").ToString, .longmc = dSp("longmc").ToString, .sl = Math.Max(1, XsSetInfo.N(dr("sl"))), .jg = XsSetInfo.N(dr("jg"))})
            Next
            ' If there are no gifts, or the screen has not attached a chooser, nothing is added.
            If CanSelectItems.Count = 0 OrElse oXsSet.GetGlobalSelect Is Nothing Then Exit Sub
            Dim oSel As List(Of seaPosTableInfo.CanSelectInfo) = oXsSet.GetGlobalSelect(Me)
            ' When the chooser returns Nothing, no gifts are added.
            If oSel Is Nothing Then Exit Sub
            ' nMax limits the number of chosen lines, not their quantities, and 0 means no limit.
            ' For example, sl 2 with three choices adds the first two.
            Dim nMax As Decimal = XsSetInfo.N(NowCx("sl"))
            Dim nCount As Integer = 0
            For Each oC As seaPosTableInfo.CanSelectInfo In oSel
                If nMax > 0 AndAlso nCount >= nMax Then Exit For
                Dim dSp As DataRow = oXsSet.FindSp(oC.spno)
                If dSp Is Nothing Then Continue For
                ' A chosen quantity of 0 or less becomes 1.
                Dim oXs As XsItemInfo = oXsSet.NewXs(dSp, If(oC.sl > 0, oC.sl, 1))
                ' GZS marks the line as a gift. JsXsHj reprices only lines whose mode is "", so
                ' the jg price set next stays in place, and CondJe and Clear recognise the line by
                ' this mode.
                oXs.PriceMode = "GZS"
                oXs.Cxno = sCxno
                oXs.Dj = oC.jg
                oXs.SetState("CX", "全场赠送:" & NowCx("mc").ToString, 0)
                oXs.JsJe()
                oXsSet.XsItems.Add(oXs)
                ' xsno is the line's 1-based position right after it is added.
                oXs.Xs.xsno.value = oXsSet.XsItems.Count
                oXsSet.RaiseAddXs(oXs)
                nCount += 1
            Next
            ' Called once after all gifts are added: it recalculates the totals and refreshes the
            ' screen.
            oXsSet.Changed()
        End Sub
    End Class
End Namespace
