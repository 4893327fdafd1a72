Imports XsClass

Namespace CxCritical
    ''' <summary>
    ''' 一个单品促销(cst0 一行 + cst1 的条件/赠品行).
    ''' cst0: cxno mc mdz ny1 ny2 t1 t2 cxlx(TJ 特价 / ZK 折扣 / MZ 买赠) sl(买赠的条件数量) zk(折扣%).
    ''' cst1: cxno bz(TJ 条件 / ZS 赠品) spnomarkbz(SP 商品 / FL 类别 / ZDY 自定义组 / ALL) spno jg sl.
    ''' </summary>
    Public Class Critical
        ''' <summary>
        ''' Every property below reads this row, so it must be set before any of them is used;
        ''' SetDataTableV2 sets it when it creates each promotion.
        ''' </summary>
        Public Head As DataRow
        ''' <summary>
        ''' Holds the cst1 rows whose bz is anything but ZS, blank included; CondOf matches goods
        ''' only against these.
        ''' </summary>
        Public Conds As New List(Of DataRow)
        Public Gifts As New List(Of DataRow)
        ''' <summary>本单中符合条件的销售行.</summary>
        Public XsItems As New List(Of XsItemInfo)
        ''' <summary>买赠已达到条件, 可以选择赠品.</summary>
        Public CanSelect As Boolean = False
        ''' <summary>本单已经领取赠品.</summary>
        Public Taken As Boolean = False

        Public ReadOnly Property Cxno As String
            Get
                Return Head("cxno").ToString
            End Get
        End Property
        Public ReadOnly Property Mc As String
            Get
                Return Head("mc").ToString
            End Get
        End Property
        Public ReadOnly Property Cxlx As String
            Get
                ' The value is trimmed and upper-cased, so a stored " tj" compares equal to "TJ"
                ' in BestPrice and Recount.
                Return UCase(Head("cxlx").ToString.Trim)
            End Get
        End Property

        ''' <summary>商品是否是这个促销的条件商品; 返回对应的 cst1 行.</summary>
        Friend Function CondOf(ByVal oSc0 As seaPosTableInfo.sc0Info, ByVal dGroup As DataTable) As DataRow
            ' The first matching row wins, and BestPrice reads its jg as the special price, so
            ' when condition rows overlap the order of Conds decides the price.
            For Each dr As DataRow In Conds
                If CxRule.SpMatch(dr, oSc0, dGroup) Then Return dr
            Next
            Return Nothing
        End Function
    End Class

    ''' <summary>单品促销引擎(XsSet.Critical): 载入 cst0/cst1, Items 是与本单有关的促销.</summary>
    Public Class CriticalSet
        Public Items As New List(Of Critical)
        ''' <summary>
        ''' Holds every loaded promotion whatever its shop or dates; Items is the subset that
        ''' Recount finds relevant to the current bill.
        ''' </summary>
        Private oAll As New List(Of Critical)
        Private nHead As Integer = 0
        Private nCond As Integer = 0

        Public Function SetDataTableV2(ByVal dHead As DataTable, ByVal dCond As DataTable, ByVal dSp As DataTable) As Boolean
            Try
                ' Both lists are cleared first, so a reload replaces the promotions instead of
                ' adding to them; Items stays empty until Recount runs.
                oAll.Clear()
                Items.Clear()
                nHead = dHead.Rows.Count
                nCond = dCond.Rows.Count
                For Each dr As DataRow In dHead.Rows
                    Dim oCx As New Critical With {.Head = dr}
                    ' Quotes in cxno are doubled so the filter stays a valid string literal, e.g.
                    ' O'K becomes 'O''K'.
                    For Each dc As DataRow In dCond.Select("cxno='" & Replace(oCx.Cxno, "'", "''") & "'")
                        If UCase(dc("bz").ToString.Trim) = "ZS" Then oCx.Gifts.Add(dc) Else oCx.Conds.Add(dc)
                    Next
                    oAll.Add(oCx)
                Next
                Return True
            Catch ex As Exception
                XsSetInfo.WriteError(ex, "【安装促销】")
                Return False
            End Try
        End Function

        ''' <summary>载入的促销行数.</summary>
        Public ReadOnly Property valueOfTable As String
            Get
                Return "cst0(MEM):" & nHead.ToString & " cst1(MEM):" & nCond.ToString
            End Get
        End Property

        ''' <summary>今天此刻在本店有效、给这个商品定价的促销(特价或折扣), 取最低价.</summary>
        Friend Function BestPrice(ByVal oSc0 As seaPosTableInfo.sc0Info, ByVal nPrice As Decimal, ByVal sSc As String, ByVal dGroup As DataTable, ByRef oBest As Critical) As Decimal
            ' ZK discounts the retail price lsj, not the incoming nPrice, so a discount is not
            ' applied on top of an earlier reduction.
            Dim nLsj As Decimal = XsSetInfo.N(oSc0.lsj.value)
            For Each oCx As Critical In oAll
                ' Only TJ and ZK set a price; MZ (buy-and-get) promotions are handled in Recount.
                If oCx.Cxlx <> "TJ" And oCx.Cxlx <> "ZK" Then Continue For
                If Not CxRule.IsValid(oCx.Head, sSc) Then Continue For
                Dim dr As DataRow = oCx.CondOf(oSc0, dGroup)
                If dr Is Nothing Then Continue For
                Dim nNew As Decimal
                If oCx.Cxlx = "TJ" Then
                    nNew = XsSetInfo.N(dr("jg"))
                Else
                    ' Example: lsj 12.35 with zk 85 gives 10.4975, which rounds away from zero to
                    ' 10.50.
                    nNew = Math.Round(nLsj * XsSetInfo.N(oCx.Head("zk")) / 100, 2, MidpointRounding.AwayFromZero)
                End If
                ' Only a strictly lower price wins. If nothing beats nPrice, the incoming price is
                ' returned and oBest is left as the caller passed it.
                If nNew < nPrice Then
                    nPrice = nNew
                    oBest = oCx
                End If
            Next
            Return nPrice
        End Function

        ''' <summary>重列与本单有关的促销; 买赠的条件数量够了就可以选择赠品.</summary>
        Friend Sub Recount(ByVal oXsItems As List(Of XsItemInfo), ByVal sSc As String, ByVal dGroup As DataTable)
            ' Each promotion's XsItems is rebuilt here, but Taken and CanSelect are recomputed
            ' only for promotions that end up in Items.
            Items.Clear()
            For Each oCx As Critical In oAll
                oCx.XsItems.Clear()
                If Not CxRule.IsValid(oCx.Head, sSc) Then Continue For
                Dim nSl As Decimal = 0
                For Each oXs As XsItemInfo In oXsItems
                    ' Gift lines (CXZS, GZS) neither join a promotion nor count toward its
                    ' condition quantity.
                    If oXs.PriceMode = "CXZS" Or oXs.PriceMode = "GZS" Then Continue For
                    ' A line belongs here if this promotion priced it (same Cxno), or, for MZ, if
                    ' it matches any condition row.
                    If oXs.Cxno = oCx.Cxno OrElse (oCx.Cxlx = "MZ" AndAlso oCx.CondOf(oXs.Sc0, dGroup) IsNot Nothing) Then
                        oCx.XsItems.Add(oXs)
                        nSl += oXs.Sl
                    End If
                Next
                If oCx.XsItems.Count = 0 Then Continue For
                ' A CXZS line carrying this cxno means the gift was already taken on this bill.
                oCx.Taken = oXsItems.Exists(Function(o) o.PriceMode = "CXZS" And o.Cxno = oCx.Cxno)
                ' Example: head sl 3 with matching lines of 2 and 1 gives nSl 3, so gifts become
                ' selectable unless one is already taken.
                oCx.CanSelect = oCx.Cxlx = "MZ" AndAlso Not oCx.Taken AndAlso nSl >= XsSetInfo.N(oCx.Head("sl"))
                Items.Add(oCx)
            Next
        End Sub
    End Class

    ''' <summary>促销规则的共同部分: 门店、日期、时段和商品的判断(cst0/cst1, csta0/csta1, cstTime 共用).</summary>
    Friend Module CxRule
        ''' <summary>门店清单 mdz(空或 ALL_ 为全部门店), 日期 ny1..ny2, 时段 t1..t2(空为不限).</summary>
        Public Function IsValid(ByVal dr As DataRow, ByVal sSc As String) As Boolean
            Dim sMdz As String = Col(dr, "mdz")
            ' Shops are split on commas or semicolons and compared trimmed and case-insensitively,
            ' so "A01; b02" accepts shop "B02".
            If sMdz <> "" And UCase(sMdz) <> "ALL_" Then
                If Not sMdz.Split(","c, ";"c).Any(Function(s) UCase(s.Trim) = UCase(sSc.Trim)) Then Return False
            End If
            ' Dates and times are compared as text, so the columns must use the same zero-padded
            ' yyyy-MM-dd and HH:mm:ss forms; both bounds are inclusive.
            Dim sNy As String = Format(Date.Now, "yyyy-MM-dd")
            Dim sT As String = Format(Date.Now, "HH:mm:ss")
            If Col(dr, "ny1") <> "" AndAlso String.CompareOrdinal(sNy, Col(dr, "ny1")) < 0 Then Return False
            If Col(dr, "ny2") <> "" AndAlso String.CompareOrdinal(sNy, Col(dr, "ny2")) > 0 Then Return False
            ' The time window applies each day within the date range: with t1 22:00 and t2 02:00,
            ' no time passes both checks.
            If Col(dr, "t1") <> "" AndAlso String.CompareOrdinal(sT, Col(dr, "t1")) < 0 Then Return False
            If Col(dr, "t2") <> "" AndAlso String.CompareOrdinal(sT, Col(dr, "t2")) > 0 Then Return False
            Return True
        End Function

        ''' <summary>spnomarkbz: SP(或空) 商品编码, FL 类别前缀, ZDY 自定义促销组(spgroupmx @CXGROUP), ALL 全部.</summary>
        Public Function SpMatch(ByVal dr As DataRow, ByVal oSc0 As seaPosTableInfo.sc0Info, ByVal dGroup As DataTable) As Boolean
            ' A missing product never matches any marker, ALL included.
            If oSc0 Is Nothing Then Return False
            Dim sNo As String = Col(dr, "spno")
            Dim sSpno As String = oSc0.spno.value.ToString
            Select Case UCase(Col(dr, "spnomarkbz"))
                Case "ALL"
                    Return True
                Case "FL"
                    ' Case-insensitive prefix match: sNo "01" matches flno "0102", and an empty
                    ' sNo matches nothing.
                    Return sNo <> "" AndAlso oSc0.flno.value.ToString.StartsWith(sNo, StringComparison.OrdinalIgnoreCase)
                Case "ZDY"
                    If dGroup Is Nothing Then Return False
                    ' A product matches when a group row has parentid equal to sNo and the same
                    ' spno, both compared case-insensitively.
                    For Each dg As DataRow In dGroup.Rows
                        If UCase(dg("parentid").ToString) = UCase(sNo) And UCase(dg("spno").ToString) = UCase(sSpno) Then Return True
                    Next
                    Return False
                Case Else
                    ' SP, empty or any other marker means an exact code comparison that ignores
                    ' case.
                    Return UCase(sNo) = UCase(sSpno)
            End Select
        End Function

        Public Function Col(ByVal dr As DataRow, ByVal sCol As String) As String
            ' A missing column and DBNull both read as "", so callers treat absent and empty
            ' fields alike.
            If Not dr.Table.Columns.Contains(sCol) OrElse IsDBNull(dr(sCol)) Then Return ""
            Return dr(sCol).ToString.Trim
        End Function
    End Module
End Namespace
