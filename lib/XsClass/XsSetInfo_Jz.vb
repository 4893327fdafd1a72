Imports System.IO
Imports IAccSqliteInterFace
Imports MicrocodeShared.MicrocodeStrIoClass

Namespace XsClass
    Partial Public Class XsSetInfo
        ''' <summary>付款功能号和它的付款方式名称(xsfk.fkfs).</summary>
        Friend Shared ReadOnly FkfsOf As New Dictionary(Of String, String) From {
            {"XJJZ", "现金"}, {"XYKJZ", "信用卡"}, {"HYKJZ", "储值卡"}, {"ICCARD", "IC卡"},
            {"ZPJZ", "支票"}, {"JZOWN1", "其他"}, {"ALIPAY", "支付宝/微信"}, {"VOU", "电子券"}}
        ''' <summary>
        ''' Serial number of the most recently saved sale, set in JzOk. ReplFieldValue's lsh field
        ''' uses it in preference to XsUse.Lsh.
        ''' </summary>
        Private sJzLsh As String = ""
        ''' <summary>
        ''' Transaction id and amount of the last scan payment in a saved sale, kept for Canc_3Pay.
        ''' The id is cleared only after a successful reversal.
        ''' </summary>
        Private sLast3Pay As String = ""
        Private nLast3Pay As Decimal = 0

        ''' <summary>进入结账(小计). 界面在 XsToXsFk 里计算小计促销.</summary>
        Friend Function EnterJz(ByVal sId As String) As Boolean
            ' If checkout is already active, this returns True at once, so Tender can call it on
            ' every payment without recomputing totals or raising events again.
            If XsMode = UiMode.Jz Then Return True
            ' Only SALE mode may enter checkout. The LS view set by SeekLshXs, for example, is
            ' rejected here.
            If sMode <> "SALE" Then Return False
            If XsItems.Count = 0 Then
                Show("没有销售商品")
                Return False
            End If
            ' Totals are recomputed before E_XsToXsFk is raised, so the handler that computes
            ' subtotal promotions sees current figures.
            JsXsHj()
            XjOk = True
            P_NowJzMode = sId
            XsMode = UiMode.Jz
            RaiseEvent E_XsToXsFk()
            RaiseEvent E_EndChange("CHANGE")
            Return True
        End Function

        ''' <summary>JZMORE: 销售时进入结账; 结账时(还没有付款)回到销售.</summary>
        Friend Sub JzMore()
            ' Outside checkout this key enters checkout. Inside checkout it leaves only while no
            ' payment has been entered.
            If XsMode <> UiMode.Jz Then
                EnterJz("JZMORE")
                Exit Sub
            End If
            If XsFkItems.Count > 0 Then
                Show("请先取消结账方式...")
                Exit Sub
            End If
            ' Leaving checkout discards the subtotal state (GlobalSale, XjOk, E_ClearXj) before
            ' switching back to sale mode.
            GlobalSale.Clear()
            XjOk = False
            RaiseEvent E_ClearXj()
            XsMode = UiMode.Xs
            RaiseEvent E_XsFkToXs()
            Changed()
        End Sub

        ''' <summary>
        ''' Total of all entered payment amounts; zero when no payment exists.
        ''' </summary>
        Friend ReadOnly Property Skje As Decimal
            Get
                Return XsFkItems.Sum(Function(o) o.Fkje)
            End Get
        End Property

        ''' <summary>付款: 金额为输入的数, 不输入则为未付的金额; 只有现金可以多付(找零).</summary>
        Friend Sub Tender(ByVal sId As String, ByVal sText As String)
            If Not EnterJz(sId) Then Exit Sub
            ' Card payments need a card. A stored-value payment asks for a member when none is
            ' attached, and an IC payment reads the IC card first.
            If sId = "HYKJZ" AndAlso SaleCardItems.Count = 0 AndAlso Not AskVip("HYKJZ") Then Exit Sub
            If sId = "ICCARD" AndAlso Not ReadIC() Then Exit Sub
            ' nRest is the amount still unpaid. It is negative for a refund sale.
            Dim nRest As Decimal = Hjje(HjMode.Xs) - Skje
            If nRest = 0 Then
                Show("已经付清,请按确认键结账")
                Exit Sub
            End If
            ' When no amount is typed, the payment covers exactly the remainder.
            Dim nJe As Decimal = If(sText = "", nRest, N(sText))
            ' The amount must be non-zero and have the same sign as the remainder. With nRest =
            ' -30, a typed 30 is refused and -30 is accepted.
            If nJe = 0 OrElse Math.Sign(nJe) <> Math.Sign(nRest) Then
                Show("付款金额不对")
                Exit Sub
            End If
            ' Only cash may exceed the remainder. For nRest 45.5, cash of 50 is accepted (JzOk
            ' later records 4.5 change), while a card payment of 50 is refused.
            If sId <> "XJJZ" AndAlso Math.Abs(nJe) > Math.Abs(nRest) Then
                Show("非现金付款不能超过未付金额【" & Fm(nRest) & "】")
                Exit Sub
            End If
            Dim sKh As String = ""
            Dim nYe As Decimal = 0
            Select Case sId
                Case "HYKJZ"
                    sKh = SaleCardItems(0).Card.mid.value.ToString
                    nYe = N(SaleCardItems(0).Card.je.value)
                Case "ICCARD"
                    sKh = Xs_IC_Card.vipInfo.vipMid
                    nYe = Xs_IC_Card.vipInfo.vipJe
                Case "ALIPAY"
                    ' The scan payment is charged immediately. An empty return means it failed or
                    ' was abandoned, and no payment line is added.
                    sKh = ScanPay(nJe)
                    If sKh = "" Then Exit Sub
            End Select
            ' Amounts already entered with the same method in this sale are subtracted from the
            ' balance. A balance of 100 with 70 already used leaves 30, so a payment of 40 is
            ' refused.
            If (sId = "HYKJZ" Or sId = "ICCARD") AndAlso nJe > nYe - XsFkItems.Where(Function(o) o.Xsfk.fkno.value.ToString = sId).Sum(Function(o) o.Fkje) Then
                Show(FkfsOf(sId) & "余额不足,余额:" & Fm(nYe))
                Exit Sub
            End If
            AddFk(sId, nJe, sKh)
        End Sub

        ''' <summary>
        ''' Adds a payment line and takes its method name from FkfsOf. An id that is not a key of
        ''' FkfsOf makes the dictionary lookup throw before anything is added.
        ''' </summary>
        Friend Sub AddFk(ByVal sId As String, ByVal nJe As Decimal, ByVal sKh As String)
            Dim oFk As New XsfkItemInfo
            oFk.Xsfk.fkno.value = sId
            oFk.Xsfk.fkfs.value = FkfsOf(sId)
            oFk.Xsfk.fkje.value = nJe
            oFk.Xsfk.kh.value = sKh
            XsFkItems.Add(oFk)
            ' Index is the 1-based position in the list; CancelNowFk renumbers it after a removal.
            oFk.Index = XsFkItems.Count
            NowXsfk = oFk
            RaiseEvent E_AddXsFkItem(oFk)
            RaiseEvent E_EndChange("CHANGE")
            Dim nRest As Decimal = Hjje(HjMode.Xs) - Skje
            ' A positive remainder is shown as the amount still due; zero or overpayment is shown
            ' as change. For example, 50 cash on 45.5 shows change of 4.50.
            ShowDisplay(If(nRest > 0, "还需付:" & Fm(nRest), "找零:" & Fm(-nRest)))
        End Sub

        ''' <summary>QXXS(结账状态): 取消当前付款; 扫码支付先向网关撤销. 没有付款时回到销售.</summary>
        Friend Sub CancelNowFk()
            ' With no payments entered, this key acts like JzMore and returns to sale mode.
            If XsFkItems.Count = 0 Then
                JzMore()
                Exit Sub
            End If
            Dim oFk As XsfkItemInfo = NowXsfk
            ' The current payment may already have been removed from the list, so list membership
            ' is checked.
            If oFk Is Nothing OrElse Not XsFkItems.Contains(oFk) Then
                Show("请选择要取消的付款")
                Exit Sub
            End If
            ' A scan payment line is removed only after the gateway confirms the reversal. If it
            ' does not, the line stays.
            If oFk.Xsfk.fkno.value.ToString = "ALIPAY" Then
                Dim sRe As String = CancScanPay(oFk.Xsfk.kh.value.ToString, oFk.Fkje)
                If sRe <> "OK" Then
                    Show("撤销扫码支付失败:" & sRe)
                    Exit Sub
                End If
            End If
            XsFkItems.Remove(oFk)
            ' Remaining payments are renumbered 1..n so that Index stays contiguous.
            Dim i As Integer = 1
            For Each o As XsfkItemInfo In XsFkItems
                o.Index = i
                i += 1
            Next
            RaiseEvent E_XsFkItemDelete("XSFK")
            RaiseEvent E_EndChange("CHANGE")
        End Sub

        ''' <summary>
        ''' 结账确认: 付清后保存销售(xs, xsfk, XsState 写入 XsShared.Mdb 和 Xs&lt;Ny&gt;.Mdb), 结算会员卡、IC卡、电子券,
        ''' 打印小票、开钱箱、顾客显示, 回调 E_JzOk; 保存失败回调 E_JzError(False), 会员结算失败回调 E_JzError(True, 对账码).
        ''' </summary>
        Public Sub JzOk()
            If XsMode <> UiMode.Jz OrElse XsItems.Count = 0 OrElse sMode <> "SALE" Then
                Show("请先小计结账")
                Exit Sub
            End If
            Dim nXs As Decimal = Hjje(HjMode.Xs)
            Dim nRest As Decimal = nXs - Skje
            ' The remainder is judged by the sign of the total: for a sale any positive remainder
            ' blocks, and for a refund any negative one. Overpaying in the sale's direction passes
            ' through and is treated as change.
            If (nXs >= 0 And nRest > 0) Or (nXs < 0 And nRest < 0) Then
                Show("还有【" & Fm(nRest) & "】元未付,不能结账")
                Exit Sub
            End If
            ' Change is booked on the last cash line. Every zqje is reset first, so a repeated
            ' JzOk does not keep change from an earlier attempt.
            Dim oCash As XsfkItemInfo = XsFkItems.FindLast(Function(o) o.Xsfk.fkno.value.ToString = "XJJZ")
            For Each o As XsfkItemInfo In XsFkItems
                o.Xsfk.zqje.value = 0D
            Next
            ' For a total of 45.5 paid with 50, nRest is -4.5, and the cash line gets zqje 4.5.
            If nRest <> 0 Then
                If oCash Is Nothing Then
                    Show("没有现金付款,不能找零")
                    Exit Sub
                End If
                oCash.Xsfk.zqje.value = -nRest
            End If
            Try
                ' The serial number is taken and the sale written inside one Try. On failure
                ' E_JzError(False) is raised, the sale stays in checkout, and nothing after this
                ' runs.
                sJzLsh = NextLsh()
                SaveSale(sJzLsh)
            Catch ex As Exception
                WriteError(ex, "JzOk")
                RaiseEvent E_JzError(False, "")
                Exit Sub
            End Try
            ' Cards are settled only after the save has succeeded. A settlement error is reported
            ' through E_JzError(True) after printing, and the saved sale remains.
            Dim sVipErr As String = SettleCards(sJzLsh)
            Dim oPay As XsfkItemInfo = XsFkItems.FindLast(Function(o) o.Xsfk.fkno.value.ToString = "ALIPAY")
            If oPay IsNot Nothing Then
                sLast3Pay = oPay.Xsfk.kh.value.ToString
                nLast3Pay = oPay.Fkje
            End If
            ' XsUse.Lsh moves to one past the saved number: a saved serial of 17 gives "18".
            XsUse.Lsh = (CLng(sJzLsh) + 1).ToString
            Try
                ' Printing, the cash drawer and the display have their own Try, so a device error
                ' is shown but does not stop E_JzOk.
                GetS.WIni(XsUse.Para.WcfSetupPath & "\DataChanged.Ini", "Send", "canSend", "True")
                If XsUse.isPrint() AndAlso EscPrint IsNot Nothing Then EscPrint.PrintOut()
                If XsUse.isOpenBox() AndAlso EscOpenBox IsNot Nothing Then EscOpenBox.PrintOut()
                ShowDisplay("找零:" & Fm(-nRest))
            Catch ex As Exception
                WriteError(ex, "JzOk 打印")
                Show(ex.Message)
            End Try
            If sVipErr <> "" Then RaiseEvent E_JzError(True, sVipErr)
            RaiseEvent E_JzOk("OK")
        End Sub

        ''' <summary>本机本营业日的下一个流水号(黎明版的服务器上 xs 有每一天的销售, 故按 ny).</summary>
        Private Function NextLsh() As String
            ' Serials are cast to integer before max, so that "10" ranks above "9". The next
            ' serial is the highest one for this terminal and business day plus one, so 41 gives
            ' 42.
            AccXs.SetMode(E_SetMode.Xs_Ny)
            Dim nLsh As Long = CLng(N(AccXs.GetDataTable("select max(cast(lsh as integer)) from xs where jqh=@p0 and ny=@p1", "lsh", XsUse.Jqh, XsUse.Ny).Rows(0)(0)))
            Return (nLsh + 1).ToString
        End Function

        ''' <summary>写 xs(小计优惠按金额分摊到销售金额为正的各行)、xsfk、XsState; 先写待上传的 XsShared, 再写当天的 Xs&lt;Ny&gt;.</summary>
        Private Sub SaveSale(ByVal sLsh As String)
            Dim sDate As String = Format(Date.Now, "yyyy-MM-dd")
            Dim sTime As String = Format(Date.Now, "HH:mm:ss")
            ' The subtotal discount is split across lines with a positive amount in proportion to
            ' that amount, rounded to cents. The last such line takes whatever is left, so the
            ' shares sum exactly: 1.00 over 10, 10 and 10 gives 0.33, 0.33 and 0.34.
            Dim nZkAll As Decimal = XjZkItems.Sum(Function(o) o.Je)
            Dim nBase As Decimal = XsItems.Where(Function(o) o.Je > 0).Sum(Function(o) o.Je)
            Dim nLast As Integer = XsItems.FindLastIndex(Function(o) o.Je > 0)
            Dim aFt(XsItems.Count - 1) As Decimal
            Dim nLeft As Decimal = nZkAll
            For i As Integer = 0 To nLast
                ' Lines with a zero or negative amount get no share, so their aFt stays 0.
                If XsItems(i).Je <= 0 Then Continue For
                aFt(i) = If(i = nLast, nLeft, Math.Round(nZkAll * XsItems(i).Je / nBase, 2, MidpointRounding.AwayFromZero))
                nLeft -= aFt(i)
            Next
            ' The same rows are written to each database SaleModes returns. Each row gets a fresh
            ' Guid, so copies in different databases carry different onlyid values.
            For Each oMode As E_SetMode In SaleModes()
                AccXs.SetMode(oMode)
                For i As Integer = 0 To XsItems.Count - 1
                    With XsItems(i).Xs
                        Insert("xs", "ny sc jqh skj sky lsh xsno spno tm longmc spgg dw flno bz mc xsdj lsj xssl zkje xsje ctime yyy other1 chgdate chgtime onlyid",
                               XsUse.Ny, XsUse.Sc, XsUse.Jqh, XsUse.Skj, XsUse.Sky, sLsh, i + 1, .spno.value, .tm.value, .longmc.value, .spgg.value, .dw.value, .flno.value, "", XsUse.SkyMc,
                               N(.xsdj.value), N(.lsj.value), N(.xssl.value), N(.zkje.value) + aFt(i), N(.xsje.value) - aFt(i), sTime, "", .other1.value, sDate, sTime, Guid.NewGuid.ToString)
                    End With
                Next
                For Each oFk As XsfkItemInfo In XsFkItems
                    Insert("xsfk", "ny sc jqh skj sky lsh fkno fkfs fkje zqje kh ctime chgdate chgtime onlyid",
                           XsUse.Ny, XsUse.Sc, XsUse.Jqh, XsUse.Skj, XsUse.Sky, sLsh, oFk.Xsfk.fkno.value, oFk.Xsfk.fkfs.value, oFk.Fkje, N(oFk.Xsfk.zqje.value), oFk.Xsfk.kh.value, sTime, sDate, sTime, Guid.NewGuid.ToString)
                Next
                ' Each database written gets one XsState row marking the sale OK.
                Insert("XsState", "ny sc jqh sky lsh state bz ctime onlyid", XsUse.Ny, XsUse.Sc, XsUse.Jqh, XsUse.Sky, sLsh, "OK", "", sTime, Guid.NewGuid.ToString)
            Next
        End Sub

        ''' <summary>销售写入的库: 待上传的 XsShared 和当天的 Xs&lt;Ny&gt;; 两者是同一个库(黎明版的服务器)时只写一次.</summary>
        Friend Function SaleModes() As E_SetMode()
            ' The two databases are compared by resolved file path, so a shared file is written
            ' only once. AccXs is left in Xs_Ny mode afterwards.
            AccXs.SetMode(E_SetMode.XsShared)
            Dim sShared As String = AccXs.DatabaseFullPath
            AccXs.SetMode(E_SetMode.Xs_Ny)
            If AccXs.DatabaseFullPath = sShared Then Return {E_SetMode.Xs_Ny}
            Return {E_SetMode.XsShared, E_SetMode.Xs_Ny}
        End Function

        ''' <summary>insert into 表 (列...) values (@p0...), 值作为参数.</summary>
        Friend Sub Insert(ByVal sTable As String, ByVal sCols As String, ByVal ParamArray oValues() As Object)
            ' Columns are separated by spaces and bound to @p0, @p1… in order, so oValues must
            ' match the columns in both count and order.
            Dim aCol() As String = sCols.Split(" "c)
            Dim aPar(aCol.Length - 1) As String
            For i As Integer = 0 To aCol.Length - 1
                aPar(i) = "@p" & i.ToString
            Next
            AccXs.RunSqlIud("insert into " & sTable & " (" & String.Join(",", aCol) & ") values (" & String.Join(",", aPar) & ")", oValues)
        End Sub

        ''' <summary>打印模板的字段: nRow = -1 为表头字段, 否则为 xs 或 xsfk 的第 nRow 行.</summary>
        Public Function ReplFieldValue(ByVal sField As String, ByVal nRow As Integer) As String
            Try
                ' Field names are trimmed and matched case-insensitively. A row index beyond the
                ' list returns "", so a template loop over the longer table prints blanks for the
                ' shorter one.
                Dim sF As String = LCase(sField.Trim)
                If nRow >= 0 Then
                    If (sF = "fkfs" Or sF = "fkje") Then
                        If nRow >= XsFkItems.Count Then Return ""
                        If sF = "fkfs" Then Return XsFkItems(nRow).Xsfk.fkfs.value.ToString
                        Return Fm(XsFkItems(nRow).Fkje)
                    End If
                    If nRow >= XsItems.Count Then Return ""
                    Dim oXs As seaPosTableInfo.xsInfo = XsItems(nRow).Xs
                    Select Case sF
                        Case "spno" : Return oXs.spno.value.ToString
                        Case "longmc" : Return oXs.longmc.value.ToString
                        Case "xssl" : Return N(oXs.xssl.value).ToString("0.###")
                        Case "xsdj" : Return Fm(N(oXs.xsdj.value))
                        Case "xsje" : Return Fm(N(oXs.xsje.value))
                        Case "zkje" : Return Fm(N(oXs.zkje.value))
                    End Select
                    Return ""
                End If
                Dim nXs As Decimal = Hjje(HjMode.Xs)
                Select Case sF
                    ' Before the first checkout sJzLsh is empty, so the pending XsUse.Lsh is
                    ' printed instead.
                    Case "lsh" : Return If(sJzLsh <> "", sJzLsh, XsUse.Lsh)
                    Case "ny" : Return XsUse.Ny
                    Case "sj" : Return Format(Date.Now, "yyyy-MM-dd HH:mm:ss")
                    Case "sc" : Return XsUse.Sc
                    Case "jqh" : Return XsUse.Jqh
                    Case "sky" : Return XsUse.Sky
                    Case "skymc" : Return XsUse.SkyMc
                    Case "xsje" : Return Fm(nXs)
                    Case "zkje" : Return Fm(Hjje(HjMode.Zk))
                    Case "skje" : Return Fm(Skje)
                    ' Change is never negative: 50 paid on 45.5 gives 4.50, and underpayment gives
                    ' 0.
                    Case "zqje" : Return Fm(Math.Max(0, Skje - nXs))
                    Case "sl" : Return XsItems.Sum(Function(o) o.Sl).ToString("0.###")
                    Case "text" : Return sDisplay
                End Select
            Catch ex As Exception
                ' Any error is logged, and the field falls through to "".
                WriteError(ex, "ReplFieldValue")
            End Try
            Return ""
        End Function

        ''' <summary>打印模板循环表的行数: xs 销售行, xsfk 付款.</summary>
        Public Function GetForNum(ByVal sTable As String) As Integer
            ' Table names are trimmed and matched case-insensitively; any other name gives 0 rows.
            Select Case LCase(sTable.Trim)
                Case "xs" : Return XsItems.Count
                Case "xsfk" : Return XsFkItems.Count
            End Select
            Return 0
        End Function

        ''' <summary>CKSLH: 输入流水号查看本机当天的那笔销售(LS 状态); 不输入则列出当天的流水号.</summary>
        Friend Sub SeekLshXs(ByVal sText As String)
            If XsItems.Count > 0 Or XsMode = UiMode.Jz Then
                Show("请先完成当前销售")
                Exit Sub
            End If
            AccXs.SetMode(E_SetMode.Xs_Ny)
            If sText.Trim = "" Then
                Dim oSeek As New LshSeekClass With {.Ny = XsUse.Ny, .Jqh = XsUse.Jqh}
                ' Without a serial number, the day's lines are grouped by serial with their first
                ' time and summed amount, ordered by first sale time. The result is handed to
                ' E_SeekLsh, and the current sale is not changed.
                oSeek.LshTab = AccXs.GetDataTable("select lsh,min(ctime) as ctime,sum(xsje) as xsje from xs where jqh=@p0 and ny=@p1 and lsh<>'' group by lsh order by min(ctime)", "lsh", XsUse.Jqh, XsUse.Ny)
                RaiseEvent E_SeekLsh(oSeek)
                Exit Sub
            End If
            Dim dXs As DataTable = AccXs.GetDataTable("select * from xs where jqh=@p0 and lsh=@p1 and ny=@p2 order by xsno", "xs", XsUse.Jqh, sText.Trim, XsUse.Ny)
            If dXs.Rows.Count = 0 Then
                Show("没有流水号【" & sText.Trim & "】")
                Exit Sub
            End If
            For Each dr As DataRow In dXs.Rows
                Dim oXs As XsItemInfo = NewXs(dr, N(dr("xssl")))
                oXs.PriceMode = "LS"
                oXs.Dj = N(dr("xsdj"))
                ' JeDp is rebuilt as the rounded price × quantity minus the stored amount. For 3 ×
                ' 9.99 = 29.97 with a stored 28.00, JeDp is 1.97, which carries the discount
                ' already in the stored amount back onto the line.
                oXs.JeDp = Math.Round(oXs.Dj * oXs.Sl, 2, MidpointRounding.AwayFromZero) - N(dr("xsje"))
                oXs.Xs.other1.value = dr("other1").ToString
                oXs.JsJe()
                XsItems.Add(oXs)
            Next
            For Each dr As DataRow In AccXs.GetDataTable("select * from xsfk where jqh=@p0 and lsh=@p1 and ny=@p2", "xsfk", XsUse.Jqh, sText.Trim, XsUse.Ny).Rows
                Dim oFk As New XsfkItemInfo
                ' Payment fields are copied by name through CallByName, straight from the stored
                ' row.
                For Each sCol As String In {"fkno", "fkfs", "fkje", "zqje", "kh"}
                    Dim oFld As seaPosTableInfo.InfoField = CallByName(oFk.Xsfk, sCol, CallType.Get)
                    oFld.value = dr(sCol)
                Next
                XsFkItems.Add(oFk)
                oFk.Index = XsFkItems.Count
            Next
            ' sMode LS makes EnterJz and JzOk refuse to check this viewed sale out again.
            XsUse.SeekLsh = sText.Trim
            sMode = "LS"
            RaiseEvent E_EndChange("CHANGE")
            RaiseEvent E_LoadXsAll("LS")
        End Sub

        ''' <summary>会员/IC 卡充值报表: 某日 Bccard 行按卡号合计(Mid, bcje), 按收款员(SKY)或收款机(SKJ), 金额(JE)或积分(JF).</summary>
        Public Function getFilldataTable(ByVal sNy As String, ByVal sBy As String, ByVal sWhat As String, ByVal sJqh As String, ByVal sSky As String) As DataTable
            ' A separate connection opens the given day's file. A missing file yields an empty
            ' table named Fill, and Finally closes the connection even on that early return.
            Dim oDb As New DbFactory.DbFactory(DbFactory.DbFactory.DbType.Access)
            Try
                oDb.MakeOtherPath(XsUse.Para.WcfDpath, "AccData.Mdb", XsUse.Para.XsDataPath, "Xs" & sNy & ".Mdb")
                oDb.SetMode(E_SetMode.Xs_Ny)
                If Not File.Exists(oDb.DatabaseFullPath) Then Return New DataTable("Fill")
                Dim sSql As String = "select tm as Mid,total(xsje) as bcje from xs where spno='Bccard' and dw=@p0 and jqh=@p1"
                If UCase(sBy) = "SKY" Then Return oDb.GetDataTable(sSql & " and sky=@p2 group by tm", "Fill", sWhat, sJqh, sSky)
                Return oDb.GetDataTable(sSql & " group by tm", "Fill", sWhat, sJqh)
            Finally
                oDb.Close()
            End Try
        End Function

        ''' <summary>扫码支付: 扫描付款码, 经 Apay.dll(LanneNix) 付款; 付款成功返回交易号, 否则 "".</summary>
        Private Function ScanPay(ByVal nJe As Decimal) As String
            ' If no prompt delegate is set, or the input is NO_PASS or blank, no payment is
            ' attempted.
            If GetPassWord Is Nothing Then Return ""
            Dim sCode As String = GetPassWord("请扫描顾客的付款码", "")
            If sCode = "NO_PASS" OrElse sCode.Trim = "" Then Return ""
            Try
                Dim oAsm As Reflection.Assembly = Nothing
                Dim oPay As Object = NewPay(nJe, oAsm)
                oPay.authcode = sCode.Trim
                Dim r As Object = oPay.Pay(Nothing, False)
                ' A static helper in the loaded assembly interprets the gateway reply. Only "OK"
                ' counts as paid, and the returned transaction id becomes the payment's kh, which
                ' CancelNowFk later uses for reversal.
                Dim sRe As String = oAsm.GetType("LanneNix.LordaTro_Tools").GetMethod("get_Return_Pay_Over").Invoke(Nothing, New Object() {"PAY", r}).ToString
                If sRe <> "OK" Then
                    Show("扫码支付失败:" & sRe)
                    Return ""
                End If
                Return r.trxid.ToString
            Catch ex As Exception
                WriteError(ex, "扫码支付")
                Show("扫码支付失败:" & ex.Message)
                Return ""
            End Try
        End Function

        ''' <summary>撤销一笔扫码支付(交易号 sTrxid), 网关说撤销成功返回 "OK".</summary>
        Private Function CancScanPay(ByVal sTrxid As String, ByVal nJe As Decimal) As String
            Try
                Dim oAsm As Reflection.Assembly = Nothing
                Dim oPay As Object = NewPay(nJe, oAsm)
                Dim r As Object = oPay.Canc(sTrxid)
                ' An exception's message is returned instead of "OK", so callers treat it as a
                ' failure and show it.
                Return oAsm.GetType("LanneNix.LordaTro_Tools").GetMethod("get_Return_Reverse_Over").Invoke(Nothing, New Object() {r}).ToString
            Catch ex As Exception
                WriteError(ex, "撤销扫码支付")
                Return ex.Message
            End Try
        End Function

        ''' <summary>网关帐号在 WcfParaSetupFile 的 [Apay] cusid appid key.</summary>
        Private Function NewPay(ByVal nJe As Decimal, ByRef oAsm As Reflection.Assembly) As Object
            ' The assembly is loaded from the application folder, and oAsm is handed back ByRef so
            ' callers can reach its helper type. Account keys come from the INI, and the store
            ' code is used as subbranch.
            oAsm = Reflection.Assembly.LoadFrom(Path.Combine(AppDomain.CurrentDomain.SetupInformation.ApplicationBase, "Apay.dll"))
            Dim oPay As Object = oAsm.CreateInstance("LanneNix.LordaTro_Pay")
            Dim sIni As String = XsUse.Para.WcfParaSetupFile
            oPay.cusid = GetS.RIni(sIni, "Apay", "cusid", "")
            oPay.appid = GetS.RIni(sIni, "Apay", "appid", "")
            oPay.key = GetS.RIni(sIni, "Apay", "key", "")
            oPay.subbranch = XsUse.Sc
            ' The amount is sent in whole cents: 45.5 becomes "4550".
            oPay.trxamt = CLng(Math.Round(nJe * 100)).ToString
            Return oPay
        End Function

        ''' <summary>F4 8: 撤销本机上一笔已结账销售的扫码支付.</summary>
        Public Sub Canc_3Pay()
            ' Only the most recent saved scan payment can be reversed. JzOk replaces it whenever a
            ' later sale contains one, and a success clears it so the same payment is not reversed
            ' twice.
            If sLast3Pay = "" Then
                Show("没有可以撤销的扫码支付")
                Exit Sub
            End If
            Dim sRe As String = CancScanPay(sLast3Pay, nLast3Pay)
            If sRe = "OK" Then
                Show("已撤销扫码支付【" & sLast3Pay & "】" & Fm(nLast3Pay) & "元")
                sLast3Pay = ""
            Else
                Show("撤销扫码支付失败:" & sRe)
            End If
        End Sub

        ''' <summary>硬体出货命令(两个空格开头的输入): 这里没有出货设备, 命令记入日志并显示.</summary>
        Public Sub Run_Public_Do(ByVal sTable As String, ByVal sText As String)
            ' WriteError is called with Nothing as the exception, so the command text is only
            ' logged as a line.
            WriteError(Nothing, sTable & ":" & sText.Trim)
            Show("出货命令:" & sText.Trim)
        End Sub
    End Class
End Namespace
