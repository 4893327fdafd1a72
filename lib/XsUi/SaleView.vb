Imports XsClass

Namespace XsUi
    ''' <summary>
    ''' 销售清单: 标题条(新零售、外卖提示), 行表 ISaleI(销售行 SaleItemGroup、小计行 SaleXj、付款 SaleJzItem),
    ''' 提示行 ShowXx, 小计优惠区, 实收找零 oJzZq 和合计条 oSaleTotal. 显示的是 XsSetInfo 的这一单,
    ''' UiSaleMain 按销售控制的回调加行、删行; 计时器按 ISpeed 把行的显示跟上行的数据.
    ''' </summary>
    Public Class SaleView
        Inherits UserControl

        ''' <summary>单击一行; sender 是行里的文字, sender.Parent 是这一行.</summary>
        Public Event ItemClick(ByVal sender As Object, ByVal e As MouseEventArgs)
        ''' <summary>双击一行; sender 同 ItemClick.</summary>
        Public Event ItemDbClick(ByVal sender As Object, ByVal e As MouseEventArgs)
        ''' <summary>点击标题条上的"新零售".</summary>
        Public Event iG_Click(ByVal sender As Object, ByVal e As EventArgs)
        ''' <summary>点击标题条(外卖订单提示).</summary>
        Public Event Title_Click(ByVal sender As Object, ByVal e As EventArgs)

        ''' <summary>
        ''' The row list fills the space left between the docked bars.
        ''' </summary>
        Public ReadOnly ISaleI As New SaleListGroup
        Public ReadOnly oSaleTotal As New SaleTotalBar
        Public ReadOnly oJzZq As New SaleJzZqBar
        ''' <summary>"SALE" 销售, "LS" 查看流水.</summary>
        Public sMode As String = "SALE"
        Public oPara As ParaInfoClass.ParaInfo

        ''' <summary>
        ''' Protected so SaleView_Touch can make the title bar taller.
        ''' </summary>
        Protected ReadOnly pTitle As New Panel With {.Dock = DockStyle.Top, .Height = 28, .BackColor = Color.SteelBlue}
        Private ReadOnly labIg As New Label With {.Text = "新零售", .Dock = DockStyle.Left, .Width = 70, .ForeColor = Color.White, .TextAlign = ContentAlignment.MiddleCenter, .Cursor = Cursors.Hand}
        Private ReadOnly labTitle As New Label With {.Text = "销售清单", .Dock = DockStyle.Fill, .ForeColor = Color.White, .TextAlign = ContentAlignment.MiddleLeft}
        ''' <summary>
        ''' Hidden until Show_Push_Info, whatever text Set_Push_Info has set.
        ''' </summary>
        Private ReadOnly labPush As New Label With {.Dock = DockStyle.Right, .Width = 260, .BackColor = Color.Gold, .ForeColor = Color.Red, .TextAlign = ContentAlignment.MiddleCenter, .Visible = False, .Cursor = Cursors.Hand}
        Private ReadOnly labXx As New Label With {.Dock = DockStyle.Bottom, .Height = 24, .ForeColor = Color.Red, .BackColor = Color.LightYellow, .TextAlign = ContentAlignment.MiddleLeft, .Visible = False}
        Private ReadOnly pXjzk As New Panel With {.Dock = DockStyle.Bottom, .BackColor = Color.Honeydew, .Visible = False}
        ''' <summary>
        ''' The discount items in display order. ReDrawXjzk uses two labels in pXjzk per item.
        ''' </summary>
        Private ReadOnly oXjzks As New List(Of XjZkItemInfo)
        ''' <summary>
        ''' 500 ms matches the default ISpeed of 5 × 100.
        ''' </summary>
        Private ReadOnly oTimer As New Timer With {.Interval = 500}
        Private _ISpeed As Integer = 5
        Private bPush As Boolean = False

        Public Sub New()
            Me.BackColor = Color.White
            ISaleI.oView = Me
            ISaleI.Dock = DockStyle.Fill
            oSaleTotal.oView = Me
            ' In the title the same rule lets labIg take the left, labPush the right, and labTitle
            ' fill the middle.
            pTitle.Controls.AddRange({labTitle, labPush, labIg})
            ' WinForms docks the last control in the collection first. So pTitle takes the top,
            ' oSaleTotal the bottom edge, then oJzZq, pXjzk and labXx stack above it, and ISaleI
            ' fills what remains. Changing this order changes the layout.
            Me.Controls.AddRange({ISaleI, labXx, pXjzk, oJzZq, oSaleTotal, pTitle})
            AddHandler labIg.Click, Sub(s As Object, e As EventArgs) RaiseEvent iG_Click(s, e)
            AddHandler labTitle.Click, Sub(s As Object, e As EventArgs) RaiseEvent Title_Click(s, e)
            AddHandler labPush.Click, Sub(s As Object, e As EventArgs) RaiseEvent Title_Click(s, e)
            ' Each tick re-displays every row from its data, so edits made elsewhere show up
            ' within one interval.
            AddHandler oTimer.Tick, Sub(s As Object, e As EventArgs) ReSetItemShow()
        End Sub

        ''' <summary>
        ''' Friend, so only rows in this assembly raise the public click events.
        ''' </summary>
        Friend Sub RaiseItemClick(ByVal sender As Object, ByVal e As MouseEventArgs)
            RaiseEvent ItemClick(sender, e)
        End Sub

        Friend Sub RaiseItemDbClick(ByVal sender As Object, ByVal e As MouseEventArgs)
            RaiseEvent ItemDbClick(sender, e)
        End Sub

        ''' <summary>刷新的间隔: 参数 DataSpeed × 100 毫秒.</summary>
        Public Property ISpeed As Integer
            Get
                Return _ISpeed
            End Get
            Set(ByVal value As Integer)
                _ISpeed = value
                ' Example: 3 gives 300 ms. Zero or a negative value is clamped to 100 ms.
                oTimer.Interval = Math.Max(1, value) * 100
            End Set
        End Property

        Public Sub StopTimer()
            oTimer.Stop()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then oTimer.Dispose()
            MyBase.Dispose(disposing)
        End Sub

        Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
            MyBase.OnVisibleChanged(e)
            ' The timer only runs while the view is visible.
            If Me.Visible Then oTimer.Start() Else oTimer.Stop()
        End Sub

        ''' <summary>提示行, 例如查看流水时的流水号; "" 不显示.</summary>
        Public Property ShowXx As String
            Get
                Return labXx.Text
            End Get
            Set(ByVal value As String)
                labXx.Text = value
                ' The empty string hides the line.
                labXx.Visible = value <> ""
            End Set
        End Property

        ''' <summary>行加在最后; 销售行同时成为选中的行.</summary>
        Public Sub Additem(ByVal oRow As GroupTools.iGroupItem)
            ISaleI.Additem(oRow)
            ' Subtotal and payment rows are appended without moving the selection.
            If TypeOf oRow Is SaleItemGroup Then SelectItem(oRow)
        End Sub

        ''' <summary>选中这一行(Nothing 为不选)并滚动到它.</summary>
        Public Sub SelectItem(ByVal oRow As GroupTools.iGroupItem)
            ISaleI.SelectItem = oRow
            ' Scrolls to the value read back from SelectItem after it is set.
            ISaleI.ScrollTo(ISaleI.SelectItem)
        End Sub

        Public Sub SelectUp()
            ISaleI.SelectUp()
            ISaleI.ScrollTo(ISaleI.SelectItem)
        End Sub

        Public Sub SelectDown()
            ISaleI.SelectDown()
            ISaleI.ScrollTo(ISaleI.SelectItem)
        End Sub

        Public Sub MoveToLast()
            SelectItem(ISaleI.GetLastItem)
        End Sub

        ''' <summary>选中的销售行; 选中的不是销售行时为 Nothing.</summary>
        Public ReadOnly Property GetXsItem As XsItemInfo
            Get
                Dim o As SaleItemGroup = TryCast(ISaleI.SelectItem, SaleItemGroup)
                Return If(o Is Nothing, Nothing, o.oXsItem)
            End Get
        End Property

        ''' <summary>选中的付款; 选中的不是付款时为 Nothing.</summary>
        Public ReadOnly Property GetXsFkItem As XsfkItemInfo
            Get
                Dim o As SaleJzItem = TryCast(ISaleI.SelectItem, SaleJzItem)
                Return If(o Is Nothing, Nothing, o.oXsFkItem)
            End Get
        End Property

        ''' <summary>付款的行.</summary>
        Public ReadOnly Property JzList As List(Of SaleJzItem)
            Get
                ' A new list on each call, in display order, so callers can remove rows while
                ' looping over it.
                Return ISaleI.Items.OfType(Of SaleJzItem).ToList
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return ISaleI.Items.Count
            End Get
        End Property

        ''' <summary>付款方式或金额改了: 重新显示这一行和实收.</summary>
        Public Sub FkFsChange(ByVal oRow As SaleJzItem)
            oRow.SetValue()
            ' Recount brings the paid total and change up to date after the row shows its new
            ' values.
            Recount()
        End Sub

        ''' <summary>去掉选中的销售行或付款(小计行不去掉).</summary>
        Public Sub RemoveItem()
            Dim o As GroupTools.iGroupItem = ISaleI.SelectItem
            ' A selected subtotal row, or no selection, leaves the list unchanged.
            If TypeOf o Is SaleItemGroup OrElse TypeOf o Is SaleJzItem Then RemoveRow(o)
        End Sub

        ''' <summary>去掉显示这条销售行的行.</summary>
        Public Sub RemoveOtherItem(ByVal oXs As XsItemInfo)
            ' Loops over a snapshot because RemoveRow changes Items. Matches by reference and
            ' removes every row holding that line.
            For Each o As SaleItemGroup In ISaleI.Items.OfType(Of SaleItemGroup).ToList
                If o.oXsItem Is oXs Then RemoveRow(o)
            Next
        End Sub

        Public Sub DeleteAllFk()
            For Each o As SaleJzItem In JzList
                RemoveRow(o)
            Next
        End Sub

        ''' <summary>去掉小计行和付款(回到销售).</summary>
        Public Sub ClearXj()
            For Each o As GroupTools.iGroupItem In ISaleI.Items.ToList
                If TypeOf o Is SaleXj OrElse TypeOf o Is SaleJzItem Then RemoveRow(o)
            Next
            ' After the subtotal and payments go, the last remaining row is selected.
            MoveToLast()
        End Sub

        ''' <summary>清空: 全部行和小计优惠.</summary>
        Public Sub ClearMe()
            ' The selection is cleared first, so no removed row stays selected.
            ISaleI.SelectItem = Nothing
            For Each o As GroupTools.iGroupItem In ISaleI.Items.ToList
                RemoveRow(o)
            Next
            ' The discount panel shrinks to one line height. It stays hidden unless ShowXj is
            ' called.
            oXjzks.Clear()
            ReDrawXjzk()
        End Sub

        Private Sub RemoveRow(ByVal o As GroupTools.iGroupItem)
            ISaleI.RemoveItem(o)
            ' The removed row is disposed, so callers must not reuse it.
            o.Dispose()
            Dim n As Integer = 1
            ' Payments are renumbered from 1 in display order. Removing payment 2 of 3 leaves 1
            ' and 2.
            For Each oFk As SaleJzItem In JzList
                oFk.FkIndex = n
                n += 1
            Next
            Recount()
        End Sub

        ''' <summary>实收(付款合计)和找零; bXj: 合计改了, 小计行的应收跟着改(结账时只有小计优惠会改变应收, 优惠改同样多).</summary>
        Friend Sub Recount(Optional ByVal bXj As Boolean = False)
            Dim oFks As List(Of SaleJzItem) = JzList
            ' A payment row without data counts as 0.
            Dim nSk As Decimal = oFks.Sum(Function(o) If(o.oXsFkItem Is Nothing, 0D, Dec(o.oXsFkItem.Xsfk.fkje.value)))
            ' The paid-and-change bar is only visible while at least one payment row exists.
            oJzZq.SetJe(nSk, oSaleTotal.Xsje, oFks.Count > 0)
            For Each oXj As SaleXj In ISaleI.Items.OfType(Of SaleXj)()
                If bXj AndAlso oXj.XsJe <> oSaleTotal.Xsje Then
                    ' Zkje is raised before XsJe is overwritten, because it needs the old amount.
                    ' Example: XsJe 100, Zkje 0, new total 90 gives Zkje 10, XsJe 90.
                    oXj.Zkje += oXj.XsJe - oSaleTotal.Xsje
                    oXj.XsJe = oSaleTotal.Xsje
                End If
            Next
        End Sub

        Public Sub ShowXj()
            pXjzk.Visible = True
        End Sub

        Public Sub HideXj()
            pXjzk.Visible = False
        End Sub

        Public Sub AddXjzk(ByVal o As XjZkItemInfo)
            ' An item already in the list is not added twice, but the panel still redraws.
            If Not oXjzks.Contains(o) Then oXjzks.Add(o)
            ReDrawXjzk()
        End Sub

        Public Sub RemoveXjzk(ByVal o As XjZkItemInfo)
            ' Removing an item that is not in the list leaves it unchanged and only redraws.
            oXjzks.Remove(o)
            ReDrawXjzk()
        End Sub

        ''' <summary>小计优惠区重新按这些项显示.</summary>
        Public Sub LoadAllXjzk(ByVal oItems As IEnumerable(Of XjZkItemInfo), ByVal sMode As String)
            oXjzks.Clear()
            ' Keeps the order of oItems. The sMode argument is not used here.
            oXjzks.AddRange(oItems)
            ReDrawXjzk()
        End Sub

        ''' <summary>小计优惠区: 每项一行 名称 和 -金额.</summary>
        Public Sub ReDrawXjzk()
            ' Same line height as SaleRow, so discount lines line up with row lines.
            Dim nH As Integer = Me.Font.Height + 6
            Do While pXjzk.Controls.Count > oXjzks.Count * 2
                ' Disposing a control removes it from its parent, so the count drops on each pass
                ' and labels go from the end.
                pXjzk.Controls(pXjzk.Controls.Count - 1).Dispose()
            Loop
            Do While pXjzk.Controls.Count < oXjzks.Count * 2
                Dim n As Integer = pXjzk.Controls.Count
                ' Even positions are left-aligned names and odd positions are right-aligned
                ' amounts, so item i uses labels 2i and 2i+1.
                pXjzk.Controls.Add(New Label With {.ForeColor = Color.DarkRed, .TextAlign = If(n Mod 2 = 0, ContentAlignment.MiddleLeft, ContentAlignment.MiddleRight)})
            Loop
            For i As Integer = 0 To oXjzks.Count - 1
                Dim r As XjZkRow = oXjzks(i).XjZk
                pXjzk.Controls(2 * i).Text = "小计优惠: " & r.mc.value.ToString
                pXjzk.Controls(2 * i + 1).Text = "-" & Je(Dec(r.je.value))
                ' Example: panel width 300 puts the name at 4 with width 200, and the amount at
                ' 200 with width 94.
                pXjzk.Controls(2 * i).SetBounds(4, i * nH, pXjzk.Width * 2 \ 3, nH)
                pXjzk.Controls(2 * i + 1).SetBounds(pXjzk.Width * 2 \ 3, i * nH, pXjzk.Width \ 3 - 6, nH)
            Next
            ' An empty list still keeps one line of height.
            pXjzk.Height = Math.Max(1, oXjzks.Count) * nH + 2
        End Sub

        ''' <summary>行上的状态改了(优惠、会员价、促销): 全部销售行重新显示.</summary>
        Public Sub AllStateEndChange(ByVal sMode As String)
            ' sMode is ignored. Change and delete both redraw everything.
            ReSetItemShow()
        End Sub

        Public Sub AllStateEndDelete(ByVal sMode As String)
            ReSetItemShow()
        End Sub

        ''' <summary>全部行按各自的数据重新显示(例如顾客需求改了之后).</summary>
        Public Sub ReSetItemShow()
            For Each o As SaleItemGroup In ISaleI.Items.OfType(Of SaleItemGroup)()
                o.SetValue()
            Next
            For Each o As SaleJzItem In JzList
                o.SetValue()
            Next
            ReDrawXjzk()
            ' All zeros makes the total bar recount kinds, quantity and discount from the sale
            ' rows.
            oSaleTotal.ShowXsje(0, 0, 0, 0)
        End Sub

        ''' <summary>标题条上的外卖订单提示, 点击引发 Title_Click.</summary>
        Public Sub Set_Push_Info(ByVal sInfo As String)
            ' Only sets the text. Visibility is controlled by Show_Push_Info and Hide_Push_Info.
            labPush.Text = sInfo
        End Sub

        Public Sub Show_Push_Info()
            ' bPush mirrors the label's visibility for is_push_Showing.
            bPush = True
            labPush.Visible = True
        End Sub

        Public Sub Hide_Push_Info()
            bPush = False
            labPush.Visible = False
        End Sub

        Public Function is_push_Showing() As Boolean
            Return bPush
        End Function
    End Class

    Public Class SaleView_Touch
        Inherits SaleView

        Public Sub New()
            Me.Font = FontBig
            ' The title bar is taller to suit the big font.
            pTitle.Height = 36
        End Sub
    End Class

    ''' <summary>SaleView 的行表.</summary>
    Public Class SaleListGroup
        Inherits GroupTools.IGroupI

        ''' <summary>
        ''' Set by the SaleView constructor. While it is Nothing, adding rows triggers no recount.
        ''' </summary>
        Friend oView As SaleView

        Public Sub New()
            Me.AutoScroll = True
            Me.Mig = 1
            Me.SetLayOut = LayoutStyle.Stretch
            Me.SetRowType = RowType.FromTopToDown
            Me.SelectColor = Color.LightSkyBlue
            Me.NoSelectColor = Color.White
            Me.BackColor = Color.White
        End Sub

        ''' <summary>行加在最后, 单击双击交给 SaleView.</summary>
        Public Shadows Sub Additem(ByVal oItem As GroupTools.iGroupItem)
            Dim oRow As SaleRow = TryCast(oItem, SaleRow)
            ' Only SaleRow items get the list link and click forwarding. Other items are added as
            ' they are.
            If oRow IsNot Nothing Then
                oRow.oiSale = Me
                oRow.SetHandler()
            End If
            MyBase.Additem(oItem)
            ' Recounts after every add, so a new payment row is included in the paid total at
            ' once.
            If oView IsNot Nothing Then oView.Recount()
        End Sub

        Public Function GetLastItem() As GroupTools.iGroupItem
            ' An empty list returns Nothing, and MoveToLast then clears the selection.
            If Items.Count = 0 Then Return Nothing
            Return Items(Items.Count - 1)
        End Function
    End Class

    ''' <summary>合计条: 品种、数量、优惠、合计金额; 点击左半边上一行, 右半边下一行.</summary>
    Public Class SaleTotalBar
        Inherits UserControl

        ''' <summary>点击: sMode "DOWN" 在右半边, "UP" 在左半边.</summary>
        Public Event MouseClickOne(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal sMode As String)

        Friend oView As SaleView
        Private _Xsje As Decimal
        ''' <summary>
        ''' Kept as Object so the raw parameter value can be stored. IsTrue reads it when drawing.
        ''' </summary>
        Private _ShowXj As Object = True
        Private _XjOk As Boolean
        Private ReadOnly labLeft As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft, .ForeColor = Color.White}
        Private ReadOnly labJe As New Label With {.Dock = DockStyle.Right, .Width = 220, .TextAlign = ContentAlignment.MiddleRight, .ForeColor = Color.Yellow}

        Public Sub New()
            Me.Dock = DockStyle.Bottom
            Me.Height = 40
            Me.BackColor = Color.Navy
            labJe.Font = FontBig
            Me.Controls.AddRange({labLeft, labJe})
            For Each c As Control In {CType(Me, Control), labLeft, labJe}
                ' The bar and both labels forward clicks, so the whole strip is clickable.
                AddHandler c.MouseClick, AddressOf Bar_Click
            Next
            ShowXsje(0, 0, 0, 0)
        End Sub

        Private Sub Bar_Click(ByVal sender As Object, ByVal e As MouseEventArgs)
            ' Label coordinates are shifted by the label's position into bar coordinates. Example:
            ' in a 600-wide bar, labJe sits at Left 380, so a click at x 10 on it becomes 390,
            ' which is at least 300 and gives "DOWN".
            Dim x As Integer = e.X + CType(sender, Control).Left * If(sender Is Me, 0, 1)
            Dim y As Integer = e.Y + CType(sender, Control).Top * If(sender Is Me, 0, 1)
            RaiseEvent MouseClickOne(x, y, Me.Width, If(x >= Me.Width \ 2, "DOWN", "UP"))
        End Sub

        ''' <summary>应收金额(合计).</summary>
        Public Property Xsje As Decimal
            Get
                Return _Xsje
            End Get
            Set(ByVal value As Decimal)
                _Xsje = value
                ShowXsje(0, 0, 0, 0)
                ' Recount(True) lets the subtotal row follow the new total, moving the difference
                ' into its discount.
                If oView IsNot Nothing Then oView.Recount(True)
            End Set
        End Property

        ''' <summary>参数"显示小计"(Para.Xsxj): 已小计时显示【已小计】.</summary>
        Public Property ShowXj As Object
            Get
                Return _ShowXj
            End Get
            Set(ByVal value As Object)
                _ShowXj = value
                ShowXsje(0, 0, 0, 0)
            End Set
        End Property

        Public Property XjOk As Boolean
            Get
                Return _XjOk
            End Get
            Set(ByVal value As Boolean)
                _XjOk = value
                ShowXsje(0, 0, 0, 0)
            End Set
        End Property

        ''' <summary>显示品种数、数量、优惠和金额; 全为 0 时取清单的销售行和 Xsje.</summary>
        Public Sub ShowXsje(ByVal nPz As Decimal, ByVal nSl As Decimal, ByVal nZk As Decimal, ByVal nJe As Decimal)
            ' Four zeros mean "compute from the list". A caller wanting a real all-zero display
            ' gets the computed values instead.
            If nPz = 0 And nSl = 0 And nZk = 0 And nJe = 0 Then
                nJe = _Xsje
                If oView IsNot Nothing Then
                    For Each o As SaleItemGroup In oView.ISaleI.Items.OfType(Of SaleItemGroup)()
                        ' Rows without data are not counted as a kind.
                        If o.oXsItem Is Nothing Then Continue For
                        nPz += 1
                        nSl += Dec(o.oXsItem.Xs.xssl.value)
                        nZk += Dec(o.oXsItem.Xs.zkje.value)
                    Next
                End If
            End If
            ' 【已小计】 needs both the ShowXj parameter to be true and XjOk to be set.
            labLeft.Text = "品种:" & Sl(nPz) & "  数量:" & Sl(nSl) & If(nZk = 0, "", "  优惠:" & Je(nZk)) & If(IsTrue(_ShowXj) And _XjOk, "  【已小计】", "")
            labJe.Text = "合计: " & Je(nJe)
        End Sub
    End Class

    ''' <summary>实收和找零(有付款时显示).</summary>
    Public Class SaleJzZqBar
        Inherits UserControl

        Private _Skje As Decimal
        Private ReadOnly lab As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleRight, .ForeColor = Color.DarkGreen}

        Public Sub New()
            Me.Dock = DockStyle.Bottom
            Me.Height = 30
            Me.BackColor = Color.MintCream
            Me.Visible = False
            lab.Font = FontBig
            Me.Controls.Add(lab)
        End Sub

        ''' <summary>实收金额: 各付款金额的合计.</summary>
        Public ReadOnly Property Skje As Decimal
            Get
                Return _Skje
            End Get
        End Property

        Friend Sub SetJe(ByVal nSkje As Decimal, ByVal nXsje As Decimal, ByVal bShow As Boolean)
            _Skje = nSkje
            ' nRest is amount due minus amount paid.
            Dim nRest As Decimal = nXsje - nSkje
            ' Example: due 100, paid 80 gives rest 20 with the same sign, so "未付 20.00". Paid 120
            ' gives −20, so "找零 20.00". Paid exactly 100 gives "找零 0.00". For a negative amount
            ' due, a same-signed remainder still counts as unpaid.
            If nRest <> 0 And Math.Sign(nRest) = Math.Sign(nXsje) Then
                lab.Text = "实收: " & Je(nSkje) & "    未付: " & Je(nRest)
            Else
                lab.Text = "实收: " & Je(nSkje) & "    找零: " & Je(-nRest)
            End If
            ' Shown only when the caller passes bShow, which Recount ties to having payments.
            Me.Visible = bShow
        End Sub
    End Class
End Namespace
