Imports XsClass
Imports CxCritical

Namespace XsUi
    ''' <summary>
    ''' 右边的促销面板: 与当前销售行(oXsNow)有关的单品促销(oCxs = XsSet.Critical). 买赠达到条件时
    ''' 收款员勾选赠品, "领取赠品"引发 StartCx(促销, cst0 选择, cst1 选择), 计算在销售控制里.
    ''' </summary>
    Public Class CxLShow
        Inherits UserControl

        ''' <summary>
        ''' TakeGifts is the only place that raises this event, and it always passes an empty cst0
        ''' list, so only the cst1 gift choice comes from this panel.
        ''' </summary>
        Public Event StartCx(ByVal oCx As Critical, ByVal oCx0SelectEd As List(Of seaPosTableInfo.Cx0Selected), ByVal oCx1SelectEd As List(Of seaPosTableInfo.Cx1Selected))
        Public Event CxFinish()
        Public Event ShowCx(ByVal dShow As Boolean)
        Public Event ShowAnything(ByVal sString As String)
        Public Event ShowAnythingEnd(ByVal sString As String)

        Public meVer As XsSetInfo.AppVer
        Public oParent As Panel
        Public oPara As ParaInfoClass.ParaInfo
        ''' <summary>取消键: 关闭面板.</summary>
        Public Canckey As Integer
        Public oCxs As CriticalSet
        Private _oXsNow As XsItemInfo
        ''' <summary>
        ''' Filled in the same loop and the same order as the rows of lstCx, so a row index in lstCx
        ''' is also an index into oShow.
        ''' </summary>
        Private ReadOnly oShow As New List(Of Critical)
        Private ReadOnly lstCx As New ListBox With {.Dock = DockStyle.Top, .Height = 150, .IntegralHeight = False}
        Private ReadOnly labMs As New Label With {.Dock = DockStyle.Top, .Height = 48, .ForeColor = Color.DarkRed}
        Private ReadOnly lstZs As New CheckedListBox With {.Dock = DockStyle.Fill, .CheckOnClick = True, .IntegralHeight = False}
        Private ReadOnly pBut As New Panel With {.Dock = DockStyle.Bottom, .Height = 44}
        Private ReadOnly butStart As Button

        Public Sub New()
            Me.BackColor = Color.LemonChiffon
            Dim labTitle As New Label With {.Text = "促销信息", .Dock = DockStyle.Top, .Height = 28, .TextAlign = ContentAlignment.MiddleCenter, .BackColor = Color.DarkOrange, .ForeColor = Color.White}
            butStart = NewButton(pBut, "领取赠品", 6, 5, Sub(s As Object, e As EventArgs) TakeGifts(), 110)
            NewButton(pBut, "返回", 124, 5, Sub(s As Object, e As EventArgs) Finish(), 90)
            ' WinForms docks the control with the highest index first, so labTitle sits at the top
            ' with lstCx, then labMs, under it, pBut is on the bottom, and lstZs fills what is
            ' left.
            Me.Controls.AddRange({lstZs, pBut, labMs, lstCx, labTitle})
            AddHandler lstCx.SelectedIndexChanged, Sub(s As Object, e As EventArgs) ShowGifts()
            AddHandler lstCx.KeyDown, AddressOf Me_KeyDown
            AddHandler lstZs.KeyDown, AddressOf Me_KeyDown
        End Sub

        ''' <summary>当前销售行; 改了就重新列出它的促销, 没有促销时面板关闭.</summary>
        Public Property oXsNow As XsItemInfo
            Get
                Return _oXsNow
            End Get
            Set(ByVal value As XsItemInfo)
                _oXsNow = value
                ReloadCx()
                ' This only hides the panel; it never shows it, so showing a panel that has
                ' promotions still needs ReShow.
                If Not dShow Then Me.Visible = False
            End Set
        End Property

        ''' <summary>当前销售行有促销可显示.</summary>
        Public ReadOnly Property dShow As Boolean
            Get
                Return oShow.Count > 0
            End Get
        End Property

        ''' <summary>重新列出, 有促销就显示面板, 没有就关闭; 引发 ShowCx.</summary>
        Public Sub ReShow()
            ReloadCx()
            Me.Visible = dShow
            If dShow Then Me.BringToFront()
            RaiseEvent ShowCx(dShow)
        End Sub

        Public Sub ShowNow()
            ReShow()
        End Sub

        ''' <summary>按 oCxs 重新列出当前行的促销(没有当前行时列出本单全部促销).</summary>
        Public Sub ReloadCx()
            ' The old index is kept so the selection survives a refresh when the same promotions
            ' come back.
            Dim nOld As Integer = lstCx.SelectedIndex
            oShow.Clear()
            If oCxs IsNot Nothing Then
                For Each o As Critical In oCxs.Items
                    ' With no current row, every promotion in oCxs is listed; otherwise only those
                    ' whose XsItems contain the current row.
                    If _oXsNow Is Nothing OrElse o.XsItems.Contains(_oXsNow) Then oShow.Add(o)
                Next
            End If
            lstCx.Items.Clear()
            For Each o As Critical In oShow
                ' Only the codes TJ, ZK and MZ get a Chinese label; any other code is shown as it
                ' stands.
                Dim sLx As String = If(o.Cxlx = "TJ", "特价", If(o.Cxlx = "ZK", "折扣", If(o.Cxlx = "MZ", "买赠", o.Cxlx)))
                lstCx.Items.Add("[" & sLx & "] " & o.Mc & If(o.Taken, " (已领赠品)", If(o.CanSelect, " (可领赠品)", "")))
            Next
            ' The old index is clamped into the new list. With nothing selected before (-1) the
            ' first row is selected; with index 5 and only 3 rows, row 2 is selected.
            If lstCx.Items.Count > 0 Then lstCx.SelectedIndex = Math.Min(Math.Max(nOld, 0), lstCx.Items.Count - 1)
            ShowGifts()
        End Sub

        ''' <summary>促销数量算过之后: 刷新列表.</summary>
        Public Sub MakeCxslAfter()
            ReloadCx()
        End Sub

        Public Sub Clear()
            oShow.Clear()
            lstCx.Items.Clear()
            ShowGifts()
            Me.Visible = False
        End Sub

        Public Sub MoveUp()
            If lstCx.SelectedIndex > 0 Then lstCx.SelectedIndex -= 1
        End Sub

        Public Sub MoveNext()
            If lstCx.SelectedIndex < lstCx.Items.Count - 1 Then lstCx.SelectedIndex += 1
        End Sub

        Private Function NowCx() As Critical
            ' The bounds check covers the moment when lstCx and oShow have been cleared, or when
            ' nothing is selected.
            If lstCx.SelectedIndex < 0 OrElse lstCx.SelectedIndex >= oShow.Count Then Return Nothing
            Return oShow(lstCx.SelectedIndex)
        End Function

        ''' <summary>选中的促销: 说明和赠品(可领时才能勾选).</summary>
        Private Sub ShowGifts()
            lstZs.Items.Clear()
            Dim o As Critical = NowCx()
            ' Gifts can be taken only when a promotion is selected and its CanSelect is set, so a
            ' taken or unmet 买赠 keeps the button off.
            butStart.Enabled = o IsNot Nothing AndAlso o.CanSelect
            If o Is Nothing Then
                labMs.Text = ""
                Exit Sub
            End If
            labMs.Text = o.Cxno & " " & o.Mc & vbCrLf & "有效: " & CxRule.Col(o.Head, "ny1") & " 至 " & CxRule.Col(o.Head, "ny2")
            Dim oSet As XsSetInfo = XsSetInfo.NowXsSet
            For Each dr As DataRow In o.Gifts
                ' The gift's name comes from the item master of the sale, when the sale has one.
                Dim dSp As DataRow = If(oSet Is Nothing OrElse oSet.Acc Is Nothing, Nothing, oSet.FindSp(dr("spno").ToString))
                Dim sMc As String = If(dSp Is Nothing, "", " " & dSp("longmc").ToString)
                lstZs.Items.Add(dr("spno").ToString & sMc & "  × " & Sl(Dec(dr("sl"))) & "  价 " & Je(Dec(dr("jg"))))
            Next
        End Sub

        ''' <summary>领取勾选的赠品(都不勾为全部).</summary>
        Private Sub TakeGifts()
            Dim o As Critical = NowCx()
            If o Is Nothing OrElse Not o.CanSelect Then Exit Sub
            Dim oSel As New List(Of seaPosTableInfo.Cx1Selected)
            For Each n As Integer In lstZs.CheckedIndices
                ' A checked index n is used directly on o.Gifts, which holds only because
                ' ShowGifts adds one lstZs row per gift, in Gifts order.
                oSel.Add(New seaPosTableInfo.Cx1Selected With {.spno = o.Gifts(n)("spno").ToString, .sl = Dec(o.Gifts(n)("sl"))})
            Next
            RaiseEvent ShowAnything("领取促销赠品: " & o.Mc)
            ' ShowAnything and ShowAnythingEnd bracket the StartCx handler, so any message shown
            ' before the calculation is cleared after it returns.
            RaiseEvent StartCx(o, New List(Of seaPosTableInfo.Cx0Selected), oSel)
            RaiseEvent ShowAnythingEnd("")
            ' Closing goes through Finish, so CxFinish follows every taken gift as well as every
            ' cancel.
            Finish()
        End Sub

        Private Sub Finish()
            Me.Visible = False
            RaiseEvent CxFinish()
        End Sub

        Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            ' The configured cancel key and Escape both close the panel; e.Handled keeps the key
            ' from also reaching the list box.
            If e.KeyCode = Canckey OrElse e.KeyCode = Keys.Escape Then
                e.Handled = True
                Finish()
            End If
        End Sub
    End Class
End Namespace
