Imports System.Globalization
Imports System.IO

Namespace XsClass
    ''' <summary>
    ''' 销售控制: 销售行、付款、小计优惠、会员卡、促销和结账. 界面调用它的方法,
    ''' 它通过 E_ 事件(与 UiSaleMain/UiSaleMain_Touch 的同名公共方法同一签名)和几个委托回调界面.
    ''' </summary>
    Public Class XsSetInfo
        ''' <summary>版本. 名称写入设置, 是数据; 蓝海版(自助收款)= 2.</summary>
        Public Enum AppVer
            ''' <summary>
            ''' Values are fixed numbers. Because member names are written into settings, renaming
            ''' one changes what is stored and read back.
            ''' </summary>
            Normal = 0
            Seascape = 1
            蓝海版 = 2
            黎明版 = 3
            微码版 = 4
            单机版 = 5
            快客户端 = 6
            AppBase = 7
            AppLite = 8
            Lite = 9
            SmartLite = 10
            SmartLight = 11
            mini = 12
            SCANPRO = 13
            Decl = 14
            app_xm = 15
        End Enum
        ''' <summary>销售/结账状态; 两个销售界面的名称不同, 值相同.</summary>
        Public Enum UiMode
            普通收款模式 = 0
            ''' <summary>
            ''' Aliases share a value, so comparing XsMode with UiMode.Sale is the same test as
            ''' comparing it with UiMode.Xs.
            ''' </summary>
            Xs = 0
            Sale = 0
            Jz = 1
            SaleJz = 1
            SelfMode = 2
            SimulationSingle = 3
        End Enum
        ''' <summary>右边显示的面板; 信息模式(Home 键, 查看流水之后)是门店信息和快速销售按钮的 ParaRight.</summary>
        Public Enum _RightMode
            ''' <summary>
            ''' ParaRight, Para and 信息模式 are all 0, so any of them selects the same panel.
            ''' </summary>
            ParaRight = 0
            Para = 0
            信息模式 = 0
            XxShow = 1
            Xx = 1
            CxInfo = 2
            demo = 2
        End Enum
        ''' <summary>合计: 应收金额, 折扣金额, 子项(商品金额合计, 未减小计优惠).</summary>
        Public Enum HjMode
            ''' <summary>
            ''' Xs and 应收金额 fall into Hjje's Case Else.
            ''' </summary>
            Xs = 0
            应收金额 = 0
            Zk = 1
            折扣金额 = 1
            子项 = 2
        End Enum

        ''' <summary>
        ''' The screen handles these events. Each one raised here is a point where the display has
        ''' to follow the data.
        ''' </summary>
        Public Event E_AddXsItem(ByVal oXsItem As XsItemInfo)
        Public Event E_XsItemDelete(ByVal sMode As String)
        Public Event E_XsOtherItemDelete(ByVal oDel As XsItemInfo, ByVal sMode As String)
        Public Event E_LoadXsAll(ByVal sMode As String)
        Public Event E_EndChange(ByVal sMode As String)
        Public Event E_AllStateEndChange(ByVal sMode As String)
        Public Event E_AddXsFkItem(ByVal oXsFkItem As XsfkItemInfo)
        Public Event E_XsFkItemDelete(ByVal sMode As String)
        Public Event E_XsToXsFk()
        Public Event E_XsmodeChanged(ByVal oMode As UiMode, ByVal sJzMode As String)
        Public Event E_XsFkToXs()
        Public Event E_ClearXj()
        Public Event E_HideXjZk()
        Public Event E_XjZkBeginDeleteed(ByVal oDeleteXj As XjZkItemInfo, ByVal sMode As String)
        Public Event E_XjZkEndChange(ByVal oMode As String, ByVal oChangeXj As XjZkItemInfo)
        Public Event E_CxClear()
        Public Event E_CxMakeCxslAfter()
        Public Event E_SeekLsh(ByVal oLshSeek As LshSeekClass)
        Public Event E_ShowSeekVip(ByVal sBz As String, ByVal sShow As String, ByVal oCardItem As XsCardItemInfo, ByVal oXsSet As XsSetInfo)
        Public Event E_ShowSeekICVip(ByVal sBz As String, ByVal sShow As String, ByVal oIC As ICCard_APP.ICProperty, ByVal oXsSet As XsSetInfo)
        Public Event E_Show_Hide_Vip(ByVal dMode As Boolean)
        Public Event E_Show_Hide_ICVip(ByVal oIC As ICCard_APP.ICProperty)
        Public Event E_JzOk(ByVal sMode As String)
        Public Event E_JzError(ByVal dVip As Boolean, ByVal sVipOnlyid As String)
        Public Event E_ClearMe(ByVal sClear As String)
        Public Event E_ShowZkDp()
        Public Event E_ShowZkQt()
        Public Event E_ShowZkXj()
        Public Event E_ShowQt()
        ''' <summary>高级功能(数字 + F4): 界面的 DoReports.</summary>
        Public Event E_DoReports(ByVal sReportsId As String)

        ''' <summary>
        ''' Callbacks into the screen. Each is Nothing until the screen assigns it, and
        ''' GlobalSaleItem checks GetGlobalSelect for Nothing before calling it.
        ''' </summary>
        Public Delegate Function D_GetGlobalSelect(ByVal oCxs As GlobalSaleItem) As List(Of seaPosTableInfo.CanSelectInfo)
        Public Delegate Function D_GetVipCardId(ByVal sSaleMode As String) As String()
        Public Delegate Function D_GetPassWord(ByVal sTitle As String, ByVal sPasswordChar As String) As String
        Public Delegate Function D_GetPlatformValue(ByVal dSpDrow As DataRow) As DZCdata
        ''' <summary>小计赠品的选择(UiSaleMain.GetGlobalSelect).</summary>
        Public GetGlobalSelect As D_GetGlobalSelect
        ''' <summary>扫描会员卡(Tools.GetVipCardId): (模式, 查询方式, 卡号).</summary>
        Public GetVipCardId As D_GetVipCardId
        ''' <summary>输入/扫描一个号码(Tools.GetPassWord), 取消时 "NO_PASS".</summary>
        Public GetPassWord As D_GetPassWord
        ''' <summary>称重商品("P:编码")称重(SaleMain.getPlatformValueBySpxx).</summary>
        Public GetPlatformValue As D_GetPlatformValue

        Public Property XsUse As XsUseInfo
        Public Property EscPrint As Esc_Print.PrintClass
        Public Property EscDisPlay As Esc_Print.PrintClass
        Public Property EscOpenBox As Esc_Print.PrintClass
        ''' <summary>
        ''' Promotion state. JsXsHj recounts it and ClearMe empties it.
        ''' </summary>
        Public Property Critical As New CxCritical.CriticalSet
        ''' <summary>
        ''' Built in the constructor with this instance as its sale.
        ''' </summary>
        Public Property GlobalSale As GlobalSaleItem
        ''' <summary>
        ''' The order of this list gives the xsno numbering of the lines.
        ''' </summary>
        Public Property XsItems As New List(Of XsItemInfo)
        Public Property XsFkItems As New List(Of XsfkItemInfo)
        Public Property XjZkItems As New List(Of XjZkItemInfo)
        Public Property SaleCardItems As New List(Of XsCardItemInfo)
        Public Property Xs_IC_Card As ICCard_APP.ICProperty
        Public Property NowXs As XsItemInfo
        Public Property NowXsfk As XsfkItemInfo
        Public Property NowProcItem As ProcInfoClass.ProcItem
        Public Property SonProcItem As ProcInfoClass.ProcItem
        ''' <summary>
        ''' Backing field; a new sale starts in Xs mode.
        ''' </summary>
        Private oXsMode As UiMode = UiMode.Xs
        ''' <summary>销售/结账状态; 改变时回调界面的 XsmodeChanged(状态, 进入结账的功能号).</summary>
        Public Property XsMode As UiMode
            Get
                Return oXsMode
            End Get
            Set(ByVal value As UiMode)
                ' Setting the same value raises nothing, so the screen gets exactly one event per
                ' real change.
                If oXsMode = value Then Exit Property
                oXsMode = value
                ' The current P_NowJzMode is sent along, so it has to be set before XsMode when
                ' entering Jz.
                RaiseEvent E_XsmodeChanged(value, P_NowJzMode)
            End Set
        End Property
        ''' <summary>"SALE" 销售, "LS" 查看流水, "GZ" 恢复挂账.</summary>
        Public Property sMode As String = "SALE"
        ''' <summary>已经小计(进入结账).</summary>
        Public Property XjOk As Boolean = False
        ''' <summary>进入结账的功能号.</summary>
        Public Property P_NowJzMode As String = ""
        ''' <summary>积分方式; "ADV" 不显示会员积分提示.</summary>
        Public Property P_Jf_Mode As String = ""
        Public Property cstTimeTab As DataTable
        Public Property spCxGroupTab As DataTable
        Public Property notifyAccept_WTab As DataTable

        ''' <summary>
        ''' Both are set only through SetAcc.
        ''' </summary>
        Friend Acc As DbFactory.DbFactory
        Friend AccXs As DbFactory.DbFactory
        ''' <summary>
        ''' The most recently constructed instance, shared by all of them. Say writes to this one,
        ''' so a second XsSetInfo takes over from the first.
        ''' </summary>
        Friend Shared NowXsSet As XsSetInfo
        ''' <summary>
        ''' The last customer-display text, stored just before EscDisPlay.PrintOut.
        ''' </summary>
        Private sDisplay As String = ""

        Public Sub New()
            ' GlobalSale needs this instance to reach the sale lines.
            GlobalSale = New GlobalSaleItem(Me)
            NowXsSet = Me
        End Sub

        Public Sub SetAcc(ByVal oAcc As DbFactory.DbFactory, ByVal oAccXs As DbFactory.DbFactory)
            Acc = oAcc
            AccXs = oAccXs
        End Sub

        ''' <summary>本单没有销售行.</summary>
        Public ReadOnly Property NoXs As Boolean
            Get
                ' Counts sale lines only; payments and discount rows are ignored.
                Return XsItems.Count = 0
            End Get
        End Property

        Public Function GetFkCount() As Integer
            Return XsFkItems.Count
        End Function

        Public Shared Sub WriteError(ByVal ex As Exception, Optional ByVal sText As String = "")
            smartOneLight.Tools.WriteError(ex, sText)
        End Sub

        ''' <summary>提示语: 这里没有语音, 显示在收款员的提示条上; 还没有销售控制时记入日志.</summary>
        Public Shared Sub Say(ByVal sText As String, ByVal n As Integer)
            ' Falls back to the log when no controller exists yet or it has no XsUse.
            If NowXsSet IsNot Nothing AndAlso NowXsSet.XsUse IsNot Nothing Then
                NowXsSet.XsUse.DisplayText = sText
            Else
                smartOneLight.Tools.WriteError(Nothing, "Say:" & sText)
            End If
        End Sub

        ''' <summary>打印辅助清单: 打印模板由 InitApplication 载入, 这里没有别的要载入.</summary>
        Public Sub LoadPrintAidList(ByVal oUse As XsUseInfo)
            ' Only stores oUse, which Say and Show then write to.
            XsUse = oUse
        End Sub

        ''' <summary>
        ''' 清除本单. bData: 清除销售行、付款、优惠、会员卡并回到销售状态;
        ''' bView: 同时通知界面清屏(结账后界面自己清屏, 传 False).
        ''' </summary>
        Public Sub ClearMe(ByVal bData As Boolean, ByVal bView As Boolean)
            If bData Then
                ' Records before clearing whether a card or IC card was shown, so the hide events
                ' fire only when there was something to hide.
                Dim bCard As Boolean = SaleCardItems.Count > 0
                Dim bIC As Boolean = Xs_IC_Card IsNot Nothing
                XsItems.Clear()
                XsFkItems.Clear()
                XjZkItems.Clear()
                SaleCardItems.Clear()
                Xs_IC_Card = Nothing
                NowXs = Nothing
                NowXsfk = Nothing
                XjOk = False
                P_NowJzMode = ""
                sVou = ""
                sJzLsh = ""
                ' The quantity for the next line goes back to 1.
                If XsUse IsNot Nothing Then XsUse.Xssl = 1
                Critical.Items.Clear()
                sMode = "SALE"
                ' Goes through the property so E_XsmodeChanged fires, carrying the already cleared
                ' jz mode, and only then E_XsFkToXs.
                If XsMode <> UiMode.Xs Then
                    XsMode = UiMode.Xs
                    RaiseEvent E_XsFkToXs()
                End If
                If bCard Then RaiseEvent E_Show_Hide_Vip(False)
                If bIC Then RaiseEvent E_Show_Hide_ICVip(Nothing)
                ' E_CxClear is raised on every data clear, whether or not any promotion was
                ' active.
                RaiseEvent E_CxClear()
            End If
            If bView Then
                ' Order: the screen clears the lines, hides the subtotal panel, then refreshes the
                ' totals.
                RaiseEvent E_ClearMe("ALL")
                RaiseEvent E_HideXjZk()
                RaiseEvent E_EndChange("CHANGE")
            End If
        End Sub

        Public Function Hjje(ByVal oMode As HjMode) As Decimal
            ' Sum of the line amounts, which already have the single-line discounts taken off.
            Dim nXj As Decimal = XsItems.Sum(Function(o) o.Je)
            Select Case oMode
                Case HjMode.子项
                    Return nXj
                Case HjMode.Zk
                    ' The discount total is the lines' zkje plus every subtotal discount row.
                    Return XsItems.Sum(Function(o) N(o.Xs.zkje.value)) + XjZkItems.Sum(Function(o) o.Je)
                Case Else
                    ' For example, lines totalling 35.00 with discount rows of 3.50 and 0.05 give
                    ' 31.45.
                    Return nXj - XjZkItems.Sum(Function(o) o.Je)
            End Select
        End Function

        ''' <summary>重算: 自动定价的行重新取价, 行金额, 与本单有关的促销, 按次序重算折扣率、去零的小计优惠金额.</summary>
        Public Sub JsXsHj()
            For Each oXs As XsItemInfo In XsItems
                ' Only auto-priced lines are repriced; ZDJG, PFJ and gift lines keep the price
                ' already set.
                If oXs.PriceMode = "" Then SetPrice(oXs)
                oXs.JsJe()
            Next
            ' Recounts after the line amounts are updated, so promotions see the current values.
            Critical.Recount(XsItems, Sc, spCxGroupTab)
            Dim nXj As Decimal = Hjje(HjMode.子项)
            ' nLeft is what remains after the earlier rows, so the order of XjZkItems changes the
            ' results of XJ0 and XJQL.
            Dim nLeft As Decimal = nXj
            For Each oZk As XjZkItemInfo In XjZkItems
                Select Case oZk.XjZk.spno.value.ToString
                    ' The percentage is based on the full nXj, not on nLeft. For example, nXj 200
                    ' with zk 90 gives je 20.00.
                    Case "XJBFB" : oZk.XjZk.je.value = Math.Round(nXj * (100 - N(oZk.XjZk.zk.value)) / 100, 2, MidpointRounding.AwayFromZero)
                    ' Removes the fraction of what is left: 31.45 gives 0.45.
                    Case "XJ0" : oZk.XjZk.je.value = nLeft - Math.Truncate(nLeft)
                    ' Removes the part below one tenth: 31.45 gives 0.05.
                    Case "XJQL" : oZk.XjZk.je.value = nLeft - Math.Truncate(nLeft * 10) / 10
                End Select
                ' Every row reduces nLeft, including fixed XJJE and XJCX amounts.
                nLeft -= oZk.Je
            Next
        End Sub

        ''' <summary>小计去零: 应收金额舍去分(到角), 加一行 XJQL.</summary>
        Public Sub XjQl()
            ' For example, 31.45 × 10 = 314.5, truncated to 314, which is 31.4, so je is 0.05.
            ' Truncate rounds toward zero, so a negative total loses its cents the same way.
            Dim nXs As Decimal = Hjje(HjMode.Xs)
            Dim nJe As Decimal = nXs - Math.Truncate(nXs * 10) / 10
            ' A total that is already a whole number of tenths adds no row.
            If nJe = 0 Then Exit Sub
            ' The row is added last, so JsXsHj recomputes it from whatever remains after all the
            ' other rows.
            AddXjZk("XJQL", "小计去零", nJe, 0)
        End Sub

        ''' <summary>改变之后: 重算, 通知界面刷新合计和促销.</summary>
        Friend Sub Changed(Optional ByVal bState As Boolean = False)
            ' Recalculates before raising the events, so handlers read fresh totals.
            JsXsHj()
            If bState Then RaiseEvent E_AllStateEndChange("CHANGE")
            RaiseEvent E_EndChange("CHANGE")
            RaiseEvent E_CxMakeCxslAfter()
            ShowDisplay()
        End Sub

        Friend Sub Show(ByVal sText As String)
            If XsUse IsNot Nothing Then XsUse.DisplayText = sText
        End Sub

        ''' <summary>销售状态下(不在结账、不在查看流水)才能改动销售行.</summary>
        Friend Function CanChange() As Boolean
            ' The view-ledger check comes first, so its message wins over the settle-mode message.
            If sMode <> "SALE" Then
                Show("查看流水状态,按【取消】键恢复销售")
                Return False
            End If
            If XsMode = UiMode.Jz Then
                Show("处于结账模式,请先取消结账方式")
                Return False
            End If
            Return True
        End Function

        Friend ReadOnly Property Sc As String
            Get
                ' Without XsUse the store code is empty.
                If XsUse Is Nothing Then Return ""
                Return XsUse.Sc
            End Get
        End Property

        ''' <summary>顾客显示: 模板的 text 字段是这一行文字.</summary>
        Friend Sub ShowDisplay(Optional ByVal sText As String = "")
            Try
                ' Only runs when the display is switched on and a printer object is attached.
                If XsUse Is Nothing OrElse EscDisPlay Is Nothing OrElse Not XsUse.isDisplay() Then Exit Sub
                ' And evaluates both sides. The default line is the current item's name and price,
                ' e.g. "可乐 3.50".
                If sText = "" And NowXs IsNot Nothing Then sText = NowXs.Xs.longmc.value.ToString & " " & Fm(NowXs.Dj)
                sDisplay = sText
                EscDisPlay.PrintOut()
            Catch ex As Exception
                WriteError(ex, "顾客显示")
            End Try
        End Sub

        Friend Sub AddXjZk(ByVal sSpno As String, ByVal sMc As String, ByVal nJe As Decimal, ByVal nZk As Decimal)
            ' Only one row per spno: old rows are removed and the screen is told before the new
            ' row is added.
            For Each oOld As XjZkItemInfo In XjZkItems.FindAll(Function(o) o.XjZk.spno.value.ToString = sSpno)
                XjZkItems.Remove(oOld)
                RaiseEvent E_XjZkBeginDeleteed(oOld, "DELETE")
            Next
            Dim oZk As New XjZkItemInfo
            oZk.XjZk.spno.value = sSpno
            oZk.XjZk.mc.value = sMc
            oZk.XjZk.je.value = nJe
            oZk.XjZk.zk.value = nZk
            XjZkItems.Add(oZk)
            ' Runs before E_XjZkEndChange so the screen sees the computed je for percentage and
            ' rounding rows. Changed recalculates again and refreshes the totals.
            JsXsHj()
            RaiseEvent E_XjZkEndChange("ADD", oZk)
            Changed()
        End Sub

        ''' <summary>
        ''' Does not recalculate; the totals update on the next Changed.
        ''' </summary>
        Friend Sub RemoveXjZk(ByVal oZk As XjZkItemInfo)
            XjZkItems.Remove(oZk)
            RaiseEvent E_XjZkBeginDeleteed(oZk, "DELETE")
            ' The subtotal panel is hidden once its last row is gone.
            If XjZkItems.Count = 0 Then RaiseEvent E_HideXjZk()
        End Sub

        Friend Sub RaiseAddXs(ByVal oXs As XsItemInfo)
            RaiseEvent E_AddXsItem(oXs)
        End Sub
        Friend Sub RaiseOtherDelete(ByVal oXs As XsItemInfo)
            RaiseEvent E_XsOtherItemDelete(oXs, "XS")
        End Sub
        Friend Sub RaiseShow(ByVal sWhich As String)
            ' Any other key does nothing.
            Select Case sWhich
                Case "ZKDP" : RaiseEvent E_ShowZkDp()
                Case "ZKQT" : RaiseEvent E_ShowZkQt()
                Case "ZKXJ" : RaiseEvent E_ShowZkXj()
                Case "QT" : RaiseEvent E_ShowQt()
            End Select
        End Sub
        Friend Sub RaiseDoReports(ByVal sReportsId As String)
            RaiseEvent E_DoReports(sReportsId)
        End Sub

        ''' <summary>数值: 空、DBNull 或非数字为 0.</summary>
        Friend Shared Function N(ByVal o As Object) As Decimal
            ' DBNull comes from empty database fields.
            If o Is Nothing OrElse IsDBNull(o) Then Return 0
            Dim d As Decimal
            ' Uses InvariantCulture, so "." is the decimal point whatever the machine's culture.
            ' NumberStyles.Any also accepts thousands separators, so "1,234.5" gives 1234.5 and
            ' "abc" gives 0.
            If Decimal.TryParse(o.ToString, NumberStyles.Any, CultureInfo.InvariantCulture, d) Then Return d
            Return 0
        End Function

        Friend Shared Function Fm(ByVal n As Decimal) As String
            ' For example, 3.5 gives "3.50" under any culture.
            Return n.ToString("0.00", CultureInfo.InvariantCulture)
        End Function
    End Class
End Namespace
