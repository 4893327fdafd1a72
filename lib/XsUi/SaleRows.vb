Imports XsClass

Namespace XsUi
    ''' <summary>
    ''' 销售清单(SaleView.ISaleI)的一行: 若干行文字, 左边说明, 右边金额. 单击、双击经清单交给
    ''' SaleView 的 ItemClick、ItemDbClick, sender 是行里的文字(它的 Parent 是这一行).
    ''' </summary>
    Public Class SaleRow
        Inherits GroupTools.iGroupItem

        ''' <summary>所在的清单(SaleView.ISaleI).</summary>
        Public oiSale As SaleListGroup
        ''' <summary>
        ''' Stays False until SetHandler runs. While it is False, View returns Nothing, so clicks on
        ''' a row are dropped until SaleListGroup.Additem has linked the row.
        ''' </summary>
        Private bHandler As Boolean = False
        ''' <summary>
        ''' Each entry is one displayed line as a pair of labels: index 0 is the left text and index
        ''' 1 is the right amount. SetLines keeps the count equal to the number of lines it was last
        ''' given.
        ''' </summary>
        Private ReadOnly oLines As New List(Of Label())

        Public Sub New()
            ' This height only applies until the first SetLines. From then on the height is lines
            ' × LineHeight + 2.
            Me.Height = 24
            ' Single clicks come through the base's ItemClick event. Double clicks on the row
            ' background come from MouseDoubleClick, and the labels' double clicks are wired in
            ' SetLines, so both paths end in Row_DbClick.
            AddHandler Me.ItemClick, AddressOf Row_Click
            AddHandler Me.MouseDoubleClick, AddressOf Row_DbClick
        End Sub

        ''' <summary>单击、双击交给所在清单的 SaleView.</summary>
        Public Sub SetHandler()
            bHandler = True
        End Sub

        Private Function View() As SaleView
            ' Both the flag and the list link are needed, so a row that exists but is not yet in a
            ' SaleListGroup raises nothing.
            If Not bHandler OrElse oiSale Is Nothing Then Return Nothing
            Return oiSale.oView
        End Function

        Private Function RowSender(ByVal o As Object) As Object
            ' A click on the row itself rather than on a label is reported with the first child
            ' (the left label of the first line) as sender. That way handlers can always use
            ' sender.Parent to reach the row. A row with no labels yet passes itself.
            If o Is Me AndAlso Me.Controls.Count > 0 Then Return Me.Controls(0)
            Return o
        End Function

        Private Sub Row_Click(ByVal o As Object, ByVal nIndex As Integer, ByVal e As MouseEventArgs)
            ' View is called again for the raise, so the view is re-read through oiSale.oView.
            If View() IsNot Nothing Then View.RaiseItemClick(RowSender(o), e)
        End Sub

        Private Sub Row_DbClick(ByVal o As Object, ByVal e As MouseEventArgs)
            If View() IsNot Nothing Then View.RaiseItemDbClick(RowSender(o), e)
        End Sub

        ''' <summary>显示这些行({左, 右}); 行数变了高度跟着变, 清单重新排列.</summary>
        Protected Sub SetLines(ByVal aLines As List(Of String()), ByVal cFore As Color)
            ' New label pairs are transparent so the list's selection colour shows behind the
            ' text. AutoEllipsis cuts off text too long for its column.
            Do While oLines.Count < aLines.Count
                Dim a() As Label = {New Label, New Label}
                a(0).TextAlign = ContentAlignment.MiddleLeft
                a(1).TextAlign = ContentAlignment.MiddleRight
                For Each l As Label In a
                    l.BackColor = Color.Transparent
                    l.AutoEllipsis = True
                    ' A label's double click arrives with the label as sender, and RowSender
                    ' passes it on unchanged.
                    AddHandler l.MouseDoubleClick, AddressOf Row_DbClick
                    Me.Controls.Add(l)
                Next
                oLines.Add(a)
            Loop
            ' Surplus pairs are taken from the end, removed and disposed. For example, when a
            ' state line disappears the row drops its last two labels.
            Do While oLines.Count > aLines.Count
                For Each l As Label In oLines(oLines.Count - 1)
                    Me.Controls.Remove(l)
                    l.Dispose()
                Next
                oLines.RemoveAt(oLines.Count - 1)
            Loop
            For i As Integer = 0 To aLines.Count - 1
                For j As Integer = 0 To 1
                    ' Every aLines entry must have at least two strings. Text is only assigned
                    ' when it differs, while ForeColor is reapplied on every call.
                    If oLines(i)(j).Text <> aLines(i)(j) Then oLines(i)(j).Text = aLines(i)(j)
                    oLines(i)(j).ForeColor = cFore
                Next
            Next
            ' Example: a font height of 16 gives LineHeight 22, so three lines give 3 × 22 + 2 =
            ' 68. An empty list still reserves one line, giving 24.
            Dim nHeight As Integer = Math.Max(1, aLines.Count) * LineHeight() + 2
            If nHeight <> Me.Height Then
                Me.Height = nHeight
                ' The parent group only re-lays out its rows when the height actually changed, so
                ' the rows below move to fit.
                Dim oGroup As GroupTools.IGroupI = TryCast(Me.Parent, GroupTools.IGroupI)
                If oGroup IsNot Nothing Then oGroup.ReBulidXy()
            End If
            ' Runs even when the height is unchanged, because pairs may have been added or their
            ' count kept with new text.
            ArrangeLines()
        End Sub

        Private Function LineHeight() As Integer
            ' Six pixels of padding on the font height. SaleView.ReDrawXjzk uses the same formula,
            ' so discount lines match row lines.
            Return Me.Font.Height + 6
        End Function

        Private Sub ArrangeLines()
            Dim nH As Integer = LineHeight()
            ' The left column takes 66% of the client width. For width 300: nLeft = 198, the left
            ' label spans 2..198 (width 196) and the right label starts at 198 with width 300 −
            ' 198 − 4 = 98. Math.Max keeps the width at least 1 on a very narrow row.
            Dim nLeft As Integer = Me.ClientSize.Width * 66 \ 100
            For i As Integer = 0 To oLines.Count - 1
                oLines(i)(0).SetBounds(2, 1 + i * nH, nLeft - 2, nH)
                oLines(i)(1).SetBounds(nLeft, 1 + i * nH, Math.Max(1, Me.ClientSize.Width - nLeft - 4), nH)
            Next
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            ' Re-arranging on every resize keeps the 66/34 split when the list stretches rows to
            ' its width.
            ArrangeLines()
        End Sub
    End Class

    ''' <summary>一条销售行: 序号、名称、金额; 编码、数量×单价、优惠; 顾客需求; 优惠和促销状态.</summary>
    Public Class SaleItemGroup
        Inherits SaleRow

        ''' <summary>
        ''' The sale line shown by this row. SetValue does nothing while it is Nothing.
        ''' </summary>
        Public oXsItem As XsItemInfo
        ''' <summary>"SALE" 销售, "LS" 查看流水(灰色), "GZ" 恢复挂账.</summary>
        Public sMode As String = "SALE"
        ''' <summary>
        ''' Defaults to True. Each SetValue overwrites it from ShowYhInfo whenever the view has
        ''' oPara, so a value set by mStateAdd only lasts while no parameters are reachable.
        ''' </summary>
        Private bShowYh As Boolean = True

        Public Sub New()
            ' When the row's position changes, its number in the first line is rebuilt.
            AddHandler Me.IndexChanged, Sub(n As Integer) SetValue()
        End Sub

        ''' <summary>按 oXsItem 显示(状态行就是 oXsItem.State.M_State).</summary>
        Public Sub SetValue()
            If oXsItem Is Nothing Then Exit Sub
            If oiSale IsNot Nothing AndAlso oiSale.oView IsNot Nothing AndAlso oiSale.oView.oPara IsNot Nothing Then
                bShowYh = IsTrue(oiSale.oView.oPara.ShowYhInfo.Value)
            End If
            Dim x As seaPosTableInfo.xsInfo = oXsItem.Xs
            ' The number is the row's position in the list plus one, so the third row shows "3.".
            ' A row outside any list, or not found in it, shows the record's xsno instead.
            Dim nNo As Integer = If(oiSale Is Nothing, -1, oiSale.Items.IndexOf(Me))
            Dim sNo As String = If(nNo >= 0, (nNo + 1).ToString, x.xsno.value.ToString)
            Dim nZk As Decimal = Dec(x.zkje.value)
            Dim a As New List(Of String())
            a.Add({sNo & ". " & x.longmc.value.ToString, Je(Dec(x.xsje.value))})
            ' Second line: code, quantity × unit price. The right column shows the discount only
            ' when it is not zero.
            a.Add({"    " & x.spno.value.ToString & "   " & Sl(Dec(x.xssl.value)) & " × " & Je(Dec(x.xsdj.value)), If(nZk = 0, "", "优惠 " & Je(nZk))})
            ' The demand line is added only when other1 has text.
            If x.other1.value.ToString <> "" Then a.Add({"    需求:" & x.other1.value.ToString, ""})
            If bShowYh Then
                ' One line per state item, with the amount left blank when it is zero.
                For Each o As M_SaleStateItem In oXsItem.State.M_State
                    a.Add({"    【" & o.Mc & "】", If(o.Je = 0, "", Je(o.Je))})
                Next
            End If
            ' UCase makes the mode check case-insensitive. Only "LS" turns the text grey.
            SetLines(a, If(UCase(sMode) = "LS", Color.DimGray, Color.Black))
        End Sub

        ''' <summary>加一条优惠/促销状态行; showYh(参数 ShowYhInfo)为假时不显示状态行.</summary>
        Public Sub mStateAdd(ByVal oState As M_SaleStateItem, ByVal sChg As String, ByVal sMode As String, ByVal showYh As Object)
            ' SetValue rebuilds the state lines from oXsItem.State.M_State. The row therefore
            ' shows whatever that list holds, and only showYh is taken from the arguments.
            bShowYh = IsTrue(showYh)
            SetValue()
        End Sub
    End Class

    Public Class SaleItemGroup_Touch
        Inherits SaleItemGroup

        Public Sub New()
            ' The taller font also makes each line taller, because LineHeight follows Me.Font.
            Me.Font = FontBig
        End Sub
    End Class

    ''' <summary>小计行(进入结账时加入): 应收、优惠、会员卡或 IC 卡和积分提示.</summary>
    Public Class SaleXj
        Inherits SaleRow

        Private _XsJe As Decimal
        Private _Zkje As Decimal
        ''' <summary>
        ''' Held as Object so Draw can tell a member card from an IC card by TryCast. Any other type
        ''' shows no card line.
        ''' </summary>
        Private oCard As Object
        Private sJfTs As String = ""
        ''' <summary>
        ''' Once ShowXx sets it, it stays True for this row.
        ''' </summary>
        Private bShowXx As Boolean = False

        Public Sub New()
            ' Draw runs in the constructor, so a new subtotal row already shows "应收 0.00".
            Me.Font = New Font(Me.Font, FontStyle.Bold)
            Draw()
        End Sub

        ''' <summary>应收金额.</summary>
        Public Property XsJe As Decimal
            Get
                Return _XsJe
            End Get
            Set(ByVal value As Decimal)
                _XsJe = value
                ' Every setter redraws immediately. Setting Zkje and then XsJe, as
                ' SaleView.Recount does, redraws twice.
                Draw()
            End Set
        End Property

        ''' <summary>优惠金额.</summary>
        Public Property Zkje As Decimal
            Get
                Return _Zkje
            End Get
            Set(ByVal value As Decimal)
                _Zkje = value
                Draw()
            End Set
        End Property

        ''' <summary>本单的会员卡(XsCardItemInfo)或 IC 卡(ICProperty); 后一次代替前一次, Nothing 为没有卡.</summary>
        Public Sub MakeJsJf(ByVal oCardItem As Object)
            ' Passing Nothing removes the card lines at the next Draw.
            oCard = oCardItem
            Draw()
        End Sub

        ''' <summary>积分提示: sKind "VIP" 会员卡, "ICVIP" IC 卡; 本单积分和累计积分.</summary>
        Public Sub ShowJfTs(ByVal sKind As String, ByVal nJf As Decimal, ByVal nCurrJf As Decimal)
            ' Example: nJf 12.5 and nCurrJf 300 give "会员积分: 本单 12.5  累计 300". Any kind other than
            ' "ICVIP" gets the member label.
            sJfTs = If(UCase(sKind) = "ICVIP", "IC卡", "会员") & "积分: 本单 " & Sl(nJf) & "  累计 " & Sl(nCurrJf)
            Draw()
        End Sub

        ''' <summary>显示 IC 卡的余额和积分.</summary>
        Public Sub ShowXx()
            bShowXx = True
            Draw()
        End Sub

        Private Sub Draw()
            Dim a As New List(Of String())
            a.Add({"小计", "应收 " & Je(_XsJe)})
            ' The discount line only appears when the discount is not zero.
            If _Zkje <> 0 Then a.Add({"", "优惠 " & Je(_Zkje)})
            Dim oVip As XsCardItemInfo = TryCast(oCard, XsCardItemInfo)
            Dim oIC As ICCard_APP.ICProperty = TryCast(oCard, ICCard_APP.ICProperty)
            If oVip IsNot Nothing Then a.Add({"会员卡: " & oVip.Card.mid.value.ToString & " " & oVip.Card.mc.value.ToString, ""})
            If oIC IsNot Nothing Then
                a.Add({"IC卡: " & oIC.vipInfo.vipMid & " " & oIC.vipInfo.vipMc, ""})
                ' The balance line needs both an IC card and ShowXx. A member card never shows it.
                If bShowXx Then a.Add({"IC卡余额 " & Je(oIC.vipInfo.vipJe), "积分 " & Sl(oIC.vipInfo.vipJf)})
            End If
            ' The points hint stays until ShowJfTs replaces it.
            If sJfTs <> "" Then a.Add({sJfTs, ""})
            SetLines(a, Color.DarkBlue)
        End Sub
    End Class

    ''' <summary>一笔付款: 序号、付款方式、金额(和卡号).</summary>
    Public Class SaleJzItem
        Inherits SaleRow

        Private _oXsFkItem As XsfkItemInfo
        Private _FkIndex As Integer

        Public Property oXsFkItem As XsfkItemInfo
            Get
                Return _oXsFkItem
            End Get
            Set(ByVal value As XsfkItemInfo)
                _oXsFkItem = value
                ' Both setters redraw. SaleView.RemoveRow renumbers FkIndex after every removal,
                ' so numbers stay consecutive.
                SetValue()
            End Set
        End Property

        ''' <summary>付款的序号(从 1 起).</summary>
        Public Property FkIndex As Integer
            Get
                Return _FkIndex
            End Get
            Set(ByVal value As Integer)
                _FkIndex = value
                SetValue()
            End Set
        End Property

        ''' <summary>按 oXsFkItem 显示(付款方式或金额改了之后).</summary>
        Public Sub SetValue()
            If _oXsFkItem Is Nothing Then Exit Sub
            Dim f As XsfkRow = _oXsFkItem.Xsfk
            Dim a As New List(Of String())
            ' Example: FkIndex 2 with fkje 50 gives a left text starting "付款2. " followed by the
            ' payment method, and "50.00" on the right.
            a.Add({"付款" & _FkIndex.ToString & ". " & f.fkfs.value.ToString, Je(Dec(f.fkje.value))})
            ' The card-number line is added only when kh has text.
            If f.kh.value.ToString <> "" Then a.Add({"    卡号:" & f.kh.value.ToString, ""})
            SetLines(a, Color.DarkGreen)
        End Sub
    End Class

    Public Class SaleJzItem_Touch
        Inherits SaleJzItem

        Public Sub New()
            Me.Font = FontBig
        End Sub
    End Class
End Namespace
