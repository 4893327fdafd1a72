' Drives a touch-screen sale screen. It builds the sale list view, three stacked right-hand panels
' (function buttons, detail view and promotion list) and a checkout-complete panel, and keeps
' XsSet's current item or payment in step with the selected row. Two mode values steer the
' behaviour. UiSaleMode switches between item entry (Sale) and payment (SaleJz). sMode (SALE, LS,
' GZ) tells a live sale from a restored one. The sale engine calls the public hooks (AddXsItem,
' AddXsFkItem, EndChange, JzOk, and the Cx and XjZk callbacks) as items, payments and promotions
' change, and DoReports maps function ids to maintenance, membership and data actions. The
' constructor has to run first, because most members use the controls it creates.
Partial Public Class UiSaleMain_Touch
    ''' <summary>
    ''' Membership card panel used by Show_Hide_Vip and Show_Hide_ICVip; ClearXj checks its
    ''' visibility. The constructor does not create it, so it has to be assigned before any of those
    ''' three methods run.
    ''' </summary>
    Public oPcard As VipViewPanel

    ''' <summary>
    ''' Central list of item rows, payment rows, the subtotal row and the total bar. NewAddMain
    ''' creates it hidden and docks it to fill _Parent, and VisibleObject later makes it the visible
    ''' child.
    ''' </summary>
    Public oSaleView As XsUi.SaleView_Touch


    ''' <summary>
    ''' Promotion list panel on the right. It holds XsSet.Critical, and its oXsNow is kept in step
    ''' with XsSet.NowXs by the selection handlers.
    ''' </summary>
    Public oCxL As XsUi.CxLShow

    ''' <summary>
    ''' Function-button panel and the fallback right-hand view: most paths that find nothing else to
    ''' show set UiRightMode to Para, which makes this panel visible.
    ''' </summary>
    Public oParaShow As XsUi.ParaRight_touch
    Public oXxShow As XsUi.XxShow
    ''' <summary>
    ''' Host of oSaleView and oJzok. VisibleObject hides every child of it except the one passed,
    ''' and ShowJqOk and the grid report centre their windows on its size.
    ''' </summary>
    Public _Parent As Panel = Nothing
    ''' <summary>
    ''' Receives oParaShow, oXxShow and oCxL, all docked Fill on top of one another, so SetRightMode
    ''' chooses what is seen purely through Visible.
    ''' </summary>
    Public _ParentRight As Panel = Nothing

    ''' <summary>
    ''' Handed to oParaShow as its _ParentRight; this class adds no controls to it.
    ''' </summary>
    Public _ParentRightAll As Panel = Nothing
    Private _JzMode As String
    Public oTextBox As TextBox = Nothing
    ''' <summary>
    ''' SALE for a live sale, LS when LoadXsAll restores a sale that already has payments. The same
    ''' value is kept in oSaleView.sMode and XsSet.sMode. SetNow and MoveNext read this copy, while
    ''' TouchItem and MoveUp read XsSet.sMode, so the copies must agree.
    ''' </summary>
    Public sMode As String = "SALE"


    ''' <summary>
    ''' wininet export used by IfOnline; the ANSI entry point is bound, so lpszUrl is marshalled as
    ''' an ANSI string.
    ''' </summary>
    Private Declare Function InternetCheckConnection Lib "wininet.dll" Alias "InternetCheckConnectionA" (ByVal lpszUrl As String, ByVal dwFlags As Integer, ByVal dwReserved As Integer) As Integer
    ''' <summary>
    ''' Raised with an empty string by DoReports before it opens member, IC card and other function
    ''' screens through Para_Click, and before the product-detail and reprint actions.
    ''' </summary>
    Public Event E_SetSrBox(ByVal sText As String)
    ''' <summary>
    ''' Raised by DoReports for id 999 with a status text; what repair follows is up to the handler.
    ''' </summary>
    Public Event E_FixDb(ByVal sInfo As String)
    ''' <summary>
    ''' Set to True by ShowJqOk once the checkout-complete panel has been filled and is about to be
    ''' shown.
    ''' </summary>
    Public dJzOk As Boolean = False

    Public oJzok As XsUi.JzOk_Touch
    Public Event ShowCancAndTh(ByVal nXsNum As Int16)

    Public Event showSendData(ByVal dMustShow As Boolean, ByVal nShowCount As Integer)


    ''' <summary>
    ''' Re-raised from oSaleView.iG_Click through Touch_iG_Click.
    ''' </summary>
    Public Event iG_Click()

    Public Delegate Sub DD_jzOk()

    ''' <summary>
    ''' Item count of the finished sale. JzOk reads it before ShowJqOk clears XsSet; reading it
    ''' afterwards would give the emptied count.
    ''' </summary>
    Private XsCount As Int32 = 0
#Region "UI变量"
    ''' <summary>
    ''' Both start at -1 so that the constructor's first assignments of Sale and Para get past the
    ''' equality checks in SetUiSaleMain and the UiRightMode setter, as long as neither enum has a
    ''' member with value -1.
    ''' </summary>
    Private _UiSaleMode As XsClass.XsSetInfo.UiMode = -1
    Private _RightMode As XsClass.XsSetInfo._RightMode = -1

#End Region
    Public Property ParentRight() As System.Windows.Forms.Panel
        Get
            Return _ParentRight
        End Get
        Set(ByVal Value As System.Windows.Forms.Panel)
            _ParentRight = Value
        End Set
    End Property
    Public Property Parent() As System.Windows.Forms.Panel
        Get
            Return _Parent
        End Get
        Set(ByVal Value As System.Windows.Forms.Panel)
            _Parent = Value
        End Set
    End Property

    Public Property JzMode() As String
        Get
            Return _JzMode
        End Get
        Set(ByVal Value As String)
            _JzMode = Value
        End Set
    End Property

    ''' <summary>
    ''' Hiding the main screen stops the sale view's timer. Showing it again resets the right side
    ''' to the function panel, and the setter skips this if Para is already current.
    ''' </summary>
    Public Sub MainVisible(ByVal dVisible As Boolean)
        If Not dVisible Then

            oSaleView.StopTimer()

        Else
            UiRightMode = XsClass.XsSetInfo._RightMode.Para
        End If
    End Sub

    Public Property UiSaleMode() As XsClass.XsSetInfo.UiMode
        Get
            Return _UiSaleMode
        End Get
        Set(ByVal Value As XsClass.XsSetInfo.UiMode)
            ' SetUiSaleMain runs before the field is stored. While it and ShowJzOne execute,
            ' UiSaleMode still returns the previous mode, and ShowJzOne's own guard depends on
            ' that.
            SetUiSaleMain(Value)
            _UiSaleMode = Value

        End Set
    End Property
    ''' <summary>
    ''' Handler for clicks on the total bar: "DOWN" moves to the next row and any other value moves
    ''' up; the coordinates and width are not read.
    ''' </summary>
    Private Sub TotalClick(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal sMode As String)

        If sMode = "DOWN" Then
            MoveNext()
        Else
            MoveUp()
        End If
    End Sub
    Public Property UiRightMode() As XsClass.XsSetInfo._RightMode
        Get
            Return _RightMode
        End Get
        Set(ByVal Value As XsClass.XsSetInfo._RightMode)
            ' An unchanged value returns at once. SetRightMode runs before _RightMode is stored,
            ' so inside it _RightMode still holds the old mode.
            If _RightMode = Value Then Exit Property
            SetRightMode(Value)
            _RightMode = Value

        End Set
    End Property
    ''' <summary>
    ''' Stores the checkout mode first, then goes through the UiSaleMode property so the view is
    ''' rebuilt for the new mode.
    ''' </summary>
    Public Sub XsmodeChanged(ByVal oMode As XsClass.XsSetInfo.UiMode, ByVal sJzMode As String)
        _JzMode = sJzMode
        UiSaleMode = oMode

    End Sub
    ''' <summary>
    ''' Writes one mode into the view, XsSet and this class; the selection handlers read different
    ''' copies, so all three have to match.
    ''' </summary>
    Public Sub ReSetSMode(ByVal sMode As String)

        oSaleView.sMode = sMode
        XsSet.sMode = sMode
        Me.sMode = sMode
    End Sub
    Public Sub RightModeChanged(ByVal oRight As XsClass.XsSetInfo._RightMode)

    End Sub
    Public Sub SetRightMode(ByVal oRightMode As XsClass.XsSetInfo._RightMode)
        ' In catering display mode the function panel is forced visible and the other two hidden,
        ' whatever mode was asked for. This happens before the equality check below.
        If SaleMainShow = MainShowMode.餐饮 Then

            oParaShow.Visible = True
            oXxShow.Visible = False
            oCxL.Visible = False

            Exit Sub
        End If
        ' Otherwise all three right-hand panels are hidden first. Para and Xx then show their own
        ' panel, while demo and any value not listed leave all three hidden.
        If _RightMode = oRightMode Then Exit Sub
        oParaShow.Visible = False
        oXxShow.Visible = False
        oCxL.Visible = False
        Select Case oRightMode
            Case XsClass.XsSetInfo._RightMode.demo
            Case XsClass.XsSetInfo._RightMode.Para
                oParaShow.Visible = True
            Case XsClass.XsSetInfo._RightMode.Xx
                oXxShow.Visible = True


        End Select
    End Sub
    Private Sub SetUiSaleMain(ByVal SaleMode As XsClass.XsSetInfo.UiMode)
        ' Asking for the current mode does nothing. Entering SaleJz copies the subtotal display
        ' option and the XjOk flag into the total bar, then appends the subtotal row through
        ' ShowJzOne. Entering Sale makes oSaleView the only visible child of _Parent, which also
        ' hides the checkout-complete panel. The WriteString calls trace each step.
        If SaleMode = UiSaleMode Then Exit Sub
        Select Case SaleMode
            Case XsClass.XsSetInfo.UiMode.SaleJz
                WriteString(" XsSet.XsUse.Para.Xsxj.Value")
                oSaleView.oSaleTotal.ShowXj = XsSet.XsUse.Para.Xsxj.Value
                WriteString(" oSaleTotal.XjOk")
                oSaleView.oSaleTotal.XjOk = XsSet.XjOk
                ShowJzOne()
            Case XsClass.XsSetInfo.UiMode.Sale
                WriteString("Visibleobject")
                VisibleObject(oSaleView)
        End Select

    End Sub


    ''' <summary>
    ''' Returns Nothing at once on the mini edition, and also when the dialog throws, since the
    ''' function result is preset to Nothing. The Return inside Try still runs Finally, so the form
    ''' is disposed after oCx1SelectEd has been read.
    ''' </summary>
    Public Function GetGlobalSelect(ByVal oCxs As XsClass.GlobalSaleItem) As List(Of seaPosTableInfo.CanSelectInfo)
        If meVer = XsClass.XsSetInfo.AppVer.mini Then Return Nothing
        Dim oFrm As XsUi.SelectGlobalZs
        GetGlobalSelect = Nothing
        oFrm = New XsUi.SelectGlobalZs
        Try

            oFrm.CancKey = Kproc.GetKeysById("QXXS")
            oFrm.oCx = oCxs
            ' Centres the dialog on the primary screen's working area. The / operator yields a
            ' Double that is rounded on assignment, e.g. (1080 - 601) / 2 = 239.5 becomes 240.
            oFrm.Top = (Screen.PrimaryScreen.WorkingArea.Height - oFrm.Height) / 2
            oFrm.Left = (Screen.PrimaryScreen.WorkingArea.Width - oFrm.Width) / 2

            oFrm.ShowDialog()
            Return oFrm.oCx1SelectEd
        Catch ex As Exception
            XsClass.XsSetInfo.WriteError(ex, "")
            MsgBox(ex.Message)
        Finally
            If Not oFrm Is Nothing Then oFrm.Dispose()
        End Try


    End Function
    Private Sub ShowJzOne()
        ' Returns when already in checkout. When called from the UiSaleMode setter the field still
        ' holds the old mode, so the first switch into SaleJz passes. The checkout mode is pushed
        ' into the global sale and the totals are recomputed before any Hjje amount is read.
        If UiSaleMode = XsClass.XsSetInfo.UiMode.SaleJz Then Exit Sub
        XsSet.GlobalSale.P_NowJzMode = XsSet.P_NowJzMode
        XsSet.GlobalSale.GlobalJz()
        XsSet.JsXsHj()
        Dim oXj As XsUi.SaleXj
        oXj = New XsUi.SaleXj()
        ' The subtotal row is given the member's points, the receivable amount and the discount
        ' amount.
        oXj.MakeJsJf(XsSet.GetVipJf)
        oXj.XsJe = XsSet.Hjje(XsClass.XsSetInfo.HjMode.应收金额)
        oXj.Zkje = XsSet.Hjje(XsClass.XsSetInfo.HjMode.折扣金额)
        Dim nJf As Decimal = 0D
        Dim nCurrJf As Decimal = 0D
        ' A points hint for a member card is shown unless the points mode is ADV. nJf and nCurrJf
        ' are reset afterwards, so the IC check starts from zero rather than from the member
        ' figures.
        If XsSet.isVipJf(nJf, nCurrJf) Then
            If Not XsSet.P_Jf_Mode = "ADV" Then oXj.ShowJfTs("VIP", nJf, nCurrJf)
        End If
        nJf = 0D
        nCurrJf = 0D
        If XsSet.isICJF(nJf, nCurrJf) = True Then
            '来自IC
            XsSet.JsIC_JF(XsSet.Xs_IC_Card)
            ' For an IC card, its points are calculated first. MakeJsJf is then called again with
            ' the card, which replaces the figures set from GetVipJf above.
            oXj.MakeJsJf(XsSet.Xs_IC_Card)
            oXj.ShowXx()
            oXj.ShowJfTs("ICVIP", nJf, nCurrJf)
        End If
        ' The row is appended in every mode but selected only during a live sale, so a restored
        ' sale keeps its current selection.
        oSaleView.Additem(oXj)
        If sMode = "SALE" Then oSaleView.SelectItem(oXj)
    End Sub
    Private Sub VisibleObject(ByVal oBj As Object)
        ' Visible is set late-bound on each child of _Parent: the passed object is shown and every
        ' other child, oJzok included, is hidden.
        For Each obji As Object In _Parent.Controls
            If Not obji.Equals(oBj) Then
                obji.visible = False

            Else
                obji.visible = True
            End If
        Next

    End Sub

#Region "消费"
#Region "对象操作"

    Public Function count() As Integer
        Return oSaleView.Count
    End Function
#End Region
#Region "消费操作"
    Public Sub TouchItemDb(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try


            ' Syncs the current item or payment to the tapped row before acting. It runs again in
            ' Finally because the commands below can change the list.
            SetNow()
            ' Double-tapping the subtotal row reopens payment entry through the JZMORE command,
            ' but only while no payment has been added. With payments present, the user is told to
            ' cancel them first. The second screen is refreshed with the sale amount after the
            ' command.
            If sender.Parent.GetType Is GetType(XsUi.SaleXj) Then
                If XsSet.XsFkItems.Count <= 0 Then
                    Proc_Gm.CallMeSf(Kproc.GetItemById("JZMORE"))
                    oSaleView.MoveToLast()

                    TowScreenSet.TowScreenTools.setSale("", XsSet, oSaleView.oSaleTotal.Xsje)
                Else
                    XsUse.DisplayText = "请先取消结账方式..."
                End If

                Exit Sub
            End If
            ' In item mode a double tap runs the command registered as QXXS on the selected item.
            If UiSaleMode = XsClass.XsSetInfo.UiMode.Sale Then
                Proc_Gm.CallMeSf(Kproc.GetItemById("QXXS"))
                TowScreenSet.TowScreenTools.setSale("", XsSet, oSaleView.oSaleTotal.Xsje)
            End If
            ' In checkout mode the QXXS command runs only when the current payment is the tapped
            ' one. The list then scrolls to the last row whether or not it ran.
            If UiSaleMode = XsClass.XsSetInfo.UiMode.SaleJz Then
                If Not XsSet.NowXsfk Is Nothing Then
                    If XsSet.NowXsfk.Equals(oSaleView.GetXsFkItem) Then
                        Proc_Gm.CallMeSf(Kproc.GetItemById("QXXS"))
                        TowScreenSet.TowScreenTools.setSale("", XsSet, oSaleView.oSaleTotal.Xsje)
                    End If

                    oSaleView.MoveToLast()
                End If
            End If

        Catch ex As Exception
            ' Errors are logged and shown in the display line instead of being raised, so the
            ' Finally block still resets the total display and returns focus to the view.
            XsClass.XsSetInfo.WriteError(ex, "")
            XsUse.DisplayText = ex.Message
        Finally
            SetNow()
            oSaleView.oSaleTotal.ShowXsje(0, 0, 0, 0)
            oSaleView.Focus()
        End Try
    End Sub
    Public Sub TouchItem(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        ' In item mode a right click runs the XSTH command. A left click redisplays the item's
        ' promotions, or falls back to the function panel when there are none. In a live checkout
        ' the tapped payment becomes current. In a restored sale the rows are browsed as items,
        ' and the function panel is shown when no item is selected.
        If UiSaleMode = XsClass.XsSetInfo.UiMode.Sale Then
            XsSet.NowXs = oSaleView.GetXsItem
            oCxL.oXsNow = XsSet.NowXs
            If e.Button = Windows.Forms.MouseButtons.Right Then Proc_Gm.CallMeSf(Kproc.GetItemById("XSTH"))
            If e.Button = Windows.Forms.MouseButtons.Left Then
                If oCxL.oCxs.Items.Count > 0 Then
                    Try
                        oCxL.ReShow()
                    Catch ex As Exception
                        XsClass.XsSetInfo.WriteError(ex, "")
                        MsgBox(ex.Message & " 查询!!")
                    End Try
                Else
                    UiRightMode = XsClass.XsSetInfo._RightMode.Para
                End If
            End If


        ElseIf XsSet.sMode = "SALE" Then
            XsSet.NowXsfk = oSaleView.GetXsFkItem
        Else

            If Not oSaleView.GetXsItem Is Nothing Then
                XsSet.NowXs = oSaleView.GetXsItem
                oCxL.oXsNow = XsSet.NowXs
            Else
                UiRightMode = XsClass.XsSetInfo._RightMode.Para
            End If
        End If
        oSaleView.oSaleTotal.ShowXsje(0, 0, 0, 0)
    End Sub
    ''' <summary>
    ''' 上与下一条
    ''' </summary>
    ''' <param name="dKey"></param>
    ''' <remarks></remarks>
    Public Sub MoveUp(Optional ByVal dKey As Boolean = True)


        ' dKey False keeps the selection where it is and only re-syncs the current item or
        ' payment, so callers can refresh after a list change without moving. In item mode,
        ' promotions present leave the right side as it is; otherwise the function panel is shown.
        If UiSaleMode = XsClass.XsSetInfo.UiMode.Sale Then

            If dKey = True Then oSaleView.SelectUp()
            XsSet.NowXs = oSaleView.GetXsItem
            oCxL.oXsNow = XsSet.NowXs
            If oCxL.oCxs.items.count > 0 Then
            Else
                UiRightMode = XsClass.XsSetInfo._RightMode.Para
            End If
        ElseIf XsSet.sMode = "SALE" Then
            If dKey = True Then oSaleView.SelectUp()
            XsSet.NowXsfk = oSaleView.GetXsFkItem
        Else
            If dKey = True Then oSaleView.SelectUp()
            If Not oSaleView.GetXsItem Is Nothing Then
                XsSet.NowXs = oSaleView.GetXsItem
                oCxL.oXsNow = XsSet.NowXs
            Else
                UiRightMode = XsClass.XsSetInfo._RightMode.Para
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same three-way choice as TouchItem without moving the selection: item mode, live checkout
    ''' (Me.sMode SALE) and restored checkout.
    ''' </summary>
    Private Sub SetNow()
        If UiSaleMode = XsClass.XsSetInfo.UiMode.Sale Then
            XsSet.NowXs = oSaleView.GetXsItem
            oCxL.oXsNow = XsSet.NowXs
        ElseIf sMode = "SALE" Then

            XsSet.NowXsfk = oSaleView.GetXsFkItem
        Else

            If Not oSaleView.GetXsItem Is Nothing Then
                XsSet.NowXs = oSaleView.GetXsItem
                oCxL.oXsNow = XsSet.NowXs
            Else

                UiRightMode = XsClass.XsSetInfo._RightMode.Para
            End If
        End If
    End Sub
    ''' <summary>
    ''' Mirror of MoveUp that moves down; its checkout branch tests Me.sMode where MoveUp tests
    ''' XsSet.sMode.
    ''' </summary>
    Public Sub MoveNext(Optional ByVal dKey As Boolean = True)

        If UiSaleMode = XsClass.XsSetInfo.UiMode.Sale Then
            If dKey = True Then
                oSaleView.SelectDown()

            End If
            XsSet.NowXs = oSaleView.GetXsItem
            oCxL.oXsNow = XsSet.NowXs
            If oCxL.oCxs.items.count > 0 Then
            Else
                UiRightMode = XsClass.XsSetInfo._RightMode.Para
            End If
        ElseIf sMode = "SALE" Then
            If dKey = True Then
                oSaleView.SelectDown()

            End If
            XsSet.NowXsfk = oSaleView.GetXsFkItem
        Else
            If dKey = True Then oSaleView.SelectDown()

            If Not oSaleView.GetXsItem Is Nothing Then
                XsSet.NowXs = oSaleView.GetXsItem
                oCxL.oXsNow = XsSet.NowXs
            Else
                UiRightMode = XsClass.XsSetInfo._RightMode.Para
            End If
        End If
    End Sub
    Public Sub CxDshow(ByVal dShow As Boolean)
        ' Decides from oCxL.dShow rather than from the argument. When the promotion panel reports
        ' it is not showing, the right side returns to the function panel.
        If oCxL.dShow Then

        Else
            UiRightMode = XsClass.XsSetInfo._RightMode.Para

        End If

    End Sub

    Public Sub CxMoveUp()
        ' Promotion list scrolling is passed on only while the right-hand mode is demo; in every
        ' other mode the call returns.
        If Not UiRightMode = XsClass.XsSetInfo._RightMode.demo Then Exit Sub
        oCxL.MoveUp()
    End Sub
    Public Sub CxMoveNext()
        If Not UiRightMode = XsClass.XsSetInfo._RightMode.demo Then Exit Sub
        oCxL.MoveNext()
    End Sub

    Public Sub XsItemDelete(ByVal sMode As String)
        Try
            ' Removes the selected row, then points XsSet and the promotion panel at whatever row
            ' is selected afterwards. A failure is logged and shown, not raised.
            oSaleView.RemoveItem()
            XsSet.NowXs = oSaleView.GetXsItem
            oCxL.oXsNow = XsSet.NowXs

        Catch ex As Exception
            XsClass.XsSetInfo.WriteError(ex, "")
            MsgBox("XsitemDelete:" & ex.Message)

        End Try
    End Sub
    Public Sub XsOtherItemDelete(ByVal oDel As XsClass.XsItemInfo, ByVal sMode As String)
        ' Removes the row for a given item rather than the selected one, then re-syncs the current
        ' item. Unlike XsItemDelete, it catches no errors.
        oSaleView.RemoveOtherItem(oDel)
        XsSet.NowXs = oSaleView.GetXsItem
        oCxL.oXsNow = XsSet.NowXs


    End Sub
    Public Sub XsFkItemDelete(ByVal sMode As String)

        ' Payment rows are removed only in checkout mode; after removal, the current payment
        ' follows the new selection.
        If Not UiSaleMode = XsClass.XsSetInfo.UiMode.SaleJz Then Exit Sub

        oSaleView.RemoveItem()
        XsSet.NowXsfk = oSaleView.GetXsFkItem
    End Sub
    Public Sub FkFsChange(ByVal oXsFkItem As XsClass.XsfkItemInfo)
        Dim oXjitem As XsUi.SaleJzItem_Touch
        ' Refreshes the first payment row whose payment Equals the changed one and stops there. No
        ' match leaves the view unchanged.
        For Each oXjitem In oSaleView.JzList
            If oXjitem.oXsFkItem.Equals(oXsFkItem) Then

                oSaleView.FkFsChange(oXjitem)
                Exit Sub
            End If

        Next

    End Sub

    Public Sub BeginAll()
        oSaleView.SelectItem(Nothing)
    End Sub
    Public Sub EndAll()

    End Sub

#End Region
#End Region
#Region "消费选项"

    Public Sub New(ByVal oParent As Panel, ByVal oParentRight As Panel, ByVal oParentRightAll As Panel, ByVal oTB As TextBox)
        ' Order matters. The sale view is added to _Parent before oJzok, and both start hidden.
        ' Setting UiSaleMode to Sale then runs VisibleObject, which shows the sale view and hides
        ' the checkout panel. The right-hand panels must exist before UiRightMode is set, because
        ' SetRightMode touches all three.
        _Parent = oParent
        _ParentRight = oParentRight
        _ParentRightAll = oParentRightAll
        oTextBox = oTB
        NewAddMain()
        NewAddRight()
        NewJzok()
        UiSaleMode = XsClass.XsSetInfo.UiMode.Sale
        UiRightMode = XsClass.XsSetInfo._RightMode.Para

    End Sub

    Private Sub NewJzok()
        ' Starts hidden and behind the sale view; ShowJqOk positions it, fills it and brings it to
        ' the front.
        oJzok = New XsUi.JzOk_Touch()
        oJzok.Visible = False
        oJzok.SendToBack()
        Parent.Controls.Add(oJzok)
    End Sub
    Private Sub NewAddMain()
        oSaleView = New XsUi.SaleView_Touch()


        ' A total-bar click steps through rows, a single tap selects and syncs, and a double tap
        ' runs the cancel or payment commands. iG_Click is forwarded to this class's own event.
        AddHandler oSaleView.oSaleTotal.MouseClickOne, AddressOf TotalClick   '底部总计点击事件(上下条)
        AddHandler oSaleView.ItemClick, AddressOf TouchItem         '消费项点击(右其栏显示Xx) 

        AddHandler oSaleView.ItemDbClick, AddressOf TouchItemDb         '消费项双击
        AddHandler oSaleView.iG_Click, AddressOf Touch_iG_Click
        Parent.Controls.Add(oSaleView)
        oSaleView.Visible = False
        ' Val turns a non-numeric DataSpeed setting into 0 instead of throwing.
        oSaleView.ISpeed = Val(XsUse.Para.DataSpeed.Value)
        oSaleView.oPara = XsUse.Para
        oSaleView.Dock = DockStyle.Fill

    End Sub

    Public Sub Touch_iG_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent iG_Click()
    End Sub

    Private Sub NewAddRight()
        oCxL = New XsUi.CxLShow
        ' The promotion panel gets the edition, and the function panel gets a lite flag derived
        ' from it. The three panels are then stacked inside _ParentRight, all docked Fill.
        oCxL.meVer = PublicDim.meVer
        oParaShow = New XsUi.ParaRight_touch()
        If PublicDim.meVer = XsClass.XsSetInfo.AppVer.lite Then
            oParaShow._isLite = True
        Else
            oParaShow._isLite = False
        End If
        oXxShow = New XsUi.XxShow()

        oCxL.oParent = Parent


        ' Promotion panel events: start clears the list, finish and a hidden list return to the
        ' function panel, and the end of a status message clears the display line.
        AddHandler oCxL.StartCx, AddressOf StartCx

        AddHandler oCxL.CxFinish, AddressOf CxFinish
        AddHandler oCxL.ShowCx, AddressOf CxDshow
        AddHandler oCxL.ShowAnything, AddressOf CxShowAnyThing
        AddHandler oCxL.ShowAnythingEnd, AddressOf CxShowAnyThingEnd

        ' A product button on the function panel adds a sale line through ClickXs; a mode button
        ' runs Para_Click.
        AddHandler oParaShow.E_ClickXs, AddressOf ClickXs
        AddHandler oParaShow.E_ClickMode, AddressOf Para_Click

        oCxL.oPara = XsUse.Para
        _ParentRight.Controls.Add(oParaShow)
        _ParentRight.Controls.Add(oXxShow)
        _ParentRight.Controls.Add(oCxL)
        oCxL.Dock = DockStyle.Fill
        oParaShow.Dock = DockStyle.Fill
        oParaShow._Parent = Me._Parent
        oParaShow._ParentRight = _ParentRightAll
        oParaShow._TextBox = oTextBox
        oParaShow.Kpro = Kproc
        oParaShow.Acc = Acc
        oXxShow.Dock = DockStyle.Fill
        ' The panel is bound to the XsSet.Critical collection at creation; LoadXsAll rebinds it
        ' after restoring a sale.
        oCxL.oCxs = XsSet.Critical
        oCxL.oXsNow = XsSet.NowXs
        oCxL.Canckey = Kproc.GetKeysById("QXXS")
    End Sub

    Private Sub ClickXs(ByVal nSl As Decimal, ByVal sSpno As String)
        ' XsSet.AddSp takes the quantity and product code from XsUse, so both are written before
        ' the call.
        XsUse.Xssl = nSl
        XsUse.Text = sSpno
        XsSet.AddSp("销售", True, False, Nothing, Nothing, True, True)
    End Sub
    Public Sub ClearMe(ByVal sClear As String)
        ' Case-insensitive. XS and ALL clear the whole view, XSFK matches but does nothing, and
        ' other values are ignored.
        Select Case UCase(sClear)
            Case "XS"
                oSaleView.ClearMe()

            Case "XSFK"
            Case "ALL"
                oSaleView.ClearMe()
        End Select
    End Sub
    Public Sub JzOk(ByVal sMode As String)
        Try
            WriteString("UiSaleMain:XsSet.XsItems.Count 之前..")
            ' The item count is read before ShowJqOk clears XsSet, and written through VposWcf
            ' afterwards. The right side then returns to the function panel, and that panel is
            ' refreshed from XsUse. Any error is logged and shown, not raised.
            XsCount = XsSet.XsItems.Count
            WriteString("UiSaleMain:XsSet.XsItems.Count 之后..")
            ShowJqOk()
            WriteString("UiSaleMain:write count before..")
            VposWcf.WriteCount(XsCount)
            WriteString("UiSaleMain:write count late..")


            WriteString("UiSaleMain:right para before..")
            UiRightMode = XsClass.XsSetInfo._RightMode.Para
            WriteString("UiSaleMain:right para last..")
            WriteString("UiSaleMain:setvalue before..")
            If oParaShow Is Nothing Then
                WriteString("OparaShow Is Nohting ")
            Else
                oParaShow.SetValue(XsUse)
            End If
            WriteString("UiSaleMain:setvalue late..")
        Catch ex As Exception
            WriteError(ex, "")
            smartOneLight.Tools.ShowErr(ex, "")
        End Try
    End Sub
    Private Sub ShowJqOk()
        ' Runs only in checkout mode; in item mode JzOk still writes the count and resets the
        ' right side.
        If UiSaleMode = XsClass.XsSetInfo.UiMode.SaleJz Then
            WriteString("parent.Height..before ")
            Dim nTop As Integer = 0
            Dim nLeft As Integer = 0
            ' Centres the completion panel in _Parent, e.g. a 768-high parent and a 300-high panel
            ' give Top = 234.
            nTop = (_Parent.Height - oJzok.Height) / 2
            nLeft = (_Parent.Width - oJzok.Width) / 2
            WriteString("parent.Height..late ")
            Try
                ' Amounts and the payment description are copied while the view and XsSet still
                ' hold the sale. The clears that follow empty both, then EndChange("CHANGE")
                ' redraws the total bar from the emptied sale before the panel is brought to the
                ' front.
                oJzok.Skje = oSaleView.oJzZq.Skje
                oJzok.Xsje = oSaleView.oSaleTotal.Xsje
                oJzok.Skfs = GetFkfs()
                oJzok.Top = nTop
                oJzok.Left = nLeft
                dJzOk = True
                WriteString("showxx..before ")
                oJzok.Showxx()
                WriteString("showxx..late ")
                WriteString("XsSet.ClearMe(True, False) before")
                XsSet.ClearMe(True, False)
                WriteString("XsSet.ClearMe(True, False) late")
                WriteString("clearMe before")
                ClearMe("ALL")
                WriteString("clearMe late")
                WriteString("endchange before")
                EndChange("CHANGE")
                WriteString("endchange late")
                WriteString("ojzok.visable True")
                oJzok.Visible = True
                oJzok.BringToFront()
                WriteString("ojzok.visable late")
                XsUse.DisplayText = "结帐成功,按任意键继续收款"
            Catch ex As Exception
                XsClass.XsSetInfo.WriteError(ex, "ShowJqOk From UiSaleMain")
                MsgBox(ex.Message)

            Finally
            End Try
        End If
    End Sub
    Private Function GetScanString() As String
        Return sScanString
    End Function
    Private Function GetFkfs() As String
        ' With exactly one payment, its method name is returned. Otherwise the count is prefixed,
        ' e.g. three payments give "3种支付形式". The cash default is replaced in both branches.
        Dim sFkfs As String = "现金支付"
        If XsSet.XsFkItems.Count = 1 Then
            sFkfs = XsSet.XsFkItems.Item(0).Xsfk.fkfs.value
        Else
            sFkfs = XsSet.XsFkItems.Count.ToString & "种支付形式"
        End If
        Return sFkfs
    End Function
    Public Sub DeleteAllXsFk(ByVal sMode As String)
        ' Payment rows are cleared only in checkout mode.
        If Not UiSaleMode = XsClass.XsSetInfo.UiMode.SaleJz Then Exit Sub

        oSaleView.DeleteAllFk()

    End Sub
    Public Sub JzError(ByVal dVip As Boolean, ByVal sVipOnlyid As String)
        ' Without a member, only a message is shown. With a member, a dialog holds the member
        ' reference code and can print it through PrintVipOnlyid.
        If Not dVip Then
            MsgBox("结账出错可能是硬盘或数据问题:请致电公司派人员修理!")
        Else
            Dim oError As XsUi.JzError
            oError = New XsUi.JzError
            oError.VipOnlyid = sVipOnlyid
            AddHandler oError.PrintVipOnlyid, AddressOf PrintVipOnlyid
            oError.ShowDialog()
        End If
    End Sub
    Private Sub PrintVipOnlyid(ByVal sVipOnlyid As String)
        Dim sPrintString As String = ""
        ' Six line feeds (0 To 5), then the ESC ! print-mode command, a label and the code, then
        ' eleven line feeds (0 To 10) so the slip is fed clear. The text is then sent to the ESC
        ' printer.
        For i As Int32 = 0 To 5
            sPrintString = sPrintString & vbCrLf
        Next
        sPrintString = sPrintString & Chr(27) & "!0"
        sPrintString = sPrintString & "Vip对账码:"
        sPrintString = sPrintString & vbCrLf
        sPrintString = sPrintString & sVipOnlyid
        For i As Int32 = 0 To 10
            sPrintString = sPrintString & vbCrLf
        Next
        oEscPrint.PrintData.printString(sPrintString)

    End Sub
    Public Sub AddXsItem(ByVal oXsItem As XsClass.XsItemInfo)
        ' Item mode only. Wraps the item in a row bound to the view's sale list, wires its
        ' handlers, fills it, and makes it the current item for XsSet and the promotion panel.
        If Not UiSaleMode = XsClass.XsSetInfo.UiMode.Sale Then Exit Sub
        Dim oXj As XsUi.SaleItemGroup_Touch
        oXj = New XsUi.SaleItemGroup_Touch
        oXj.oiSale = oSaleView.ISaleI
        oXj.oXsItem = oXsItem
        oXj.SetHandler()

        oXj.SetValue()
        oSaleView.Additem(oXj)
        XsSet.NowXs = oXsItem
        oCxL.oXsNow = oXsItem

    End Sub
    Public Sub LoadXsAll(ByVal sMode As String)
        ' Rebuilds the view from XsSet, for example after a stored sale is loaded, and runs only
        ' in item mode. A sale that already has payments is marked LS in all three mode copies,
        ' otherwise SALE. Inside this method sMode is the parameter and shadows the field, so rows
        ' and banners use the caller's mode (LS, GZ or SALE) while Me.sMode is set explicitly.
        If Not UiSaleMode = XsClass.XsSetInfo.UiMode.Sale Then Exit Sub
        If XsSet.XsFkItems.Count > 0 Then
            Me.sMode = "LS"
            XsSet.sMode = "LS"
            oSaleView.sMode = "LS"
        Else
            Me.sMode = "SALE"
            XsSet.sMode = "SALE"
            oSaleView.sMode = "SALE"
        End If
        Dim oXj As XsUi.SaleItemGroup_Touch = Nothing
        For Each oXsItem In XsSet.XsItems
            oXj = New XsUi.SaleItemGroup_Touch
            oXj.oiSale = oSaleView.ISaleI
            oXj.sMode = sMode
            oXj.oXsItem = oXsItem
            oXj.SetValue()
            oXj.SetHandler()
            oSaleView.ISaleI.Additem(oXj)
            ' Each item's saved states are replayed onto its row with NOCHANGE.
            For Each oState In oXsItem.State.M_State
                oXj.mStateAdd(oState, "NOCHANGE", sMode, XsUse.Para.ShowYhInfo.Value)
            Next

        Next
        ' Subtotal discounts are shown and loaded when there are any.
        If XsSet.XjZkItems.Count > 0 Then
            oSaleView.ShowXj()
            oSaleView.LoadAllXjzk(XsSet.XjZkItems, sMode)
        End If
        If XsSet.XsFkItems.Count > 0 Then
            ' XsSet is switched to checkout mode and payments are numbered from 1 in list order;
            ' AddXsFkItem uses that Index when the mode is not SALE.
            XsSet.XsMode = XsClass.XsSetInfo.UiMode.SaleJz
            Dim nIndex As Int32 = 1
            For Each oXsFk As XsClass.XsfkItemInfo In XsSet.XsFkItems
                oXsFk.Index = nIndex
                AddXsFkItem(oXsFk)
                nIndex += 1
            Next

        End If
        ' oXj stays Nothing when XsSet.XsItems is empty, so the promotion rebinding and last-row
        ' selection happen only when at least one row was rebuilt.
        If Not oXj Is Nothing Then
            oCxL.oCxs = XsSet.Critical
            oCxL.ReloadCx()
            oCxL.oXsNow = oXj.oXsItem
            oSaleView.SelectItem(oSaleView.ISaleI.GetLastItem)
            oSaleView.ISaleI.ScrollControlIntoView(oSaleView.ISaleI.SelectItem)
            XsSet.NowXs = oSaleView.GetXsItem
            If XsSet.XsFkItems.Count > 0 Then

                UiRightMode = XsClass.XsSetInfo._RightMode.Para
            End If

        End If
        ' Banner text is chosen case-insensitively from the caller's mode; the LS text includes
        ' the looked-up receipt number.
        Select Case UCase(sMode)
            Case "LS"
                oSaleView.ShowXx = "流水号:【" & XsSet.XsUse.SeekLsh & "】(上下键查看,按【取消】键恢复销售)"
            Case "GZ"
                oSaleView.ShowXx = "恢复挂账销售!"
            Case "SALE"
                oSaleView.ShowXx = "通过文件恢复销售状态!"
        End Select
    End Sub

#End Region
#Region "结账操作"
    Public Sub AddXsFkItem(ByVal oXsFkItem As XsClass.XsfkItemInfo)
        ' Checkout mode only. In a live sale the row number comes from XsSet's payment count and
        ' the new row is selected. In a restored sale the stored Index is used and the selection
        ' stays put. Either way the payment becomes XsSet.NowXsfk.
        If Not UiSaleMode = XsClass.XsSetInfo.UiMode.SaleJz Then Exit Sub
        Dim oXj As XsUi.SaleJzItem_Touch
        oXj = New XsUi.SaleJzItem_Touch
        oXj.oXsFkItem = oXsFkItem
        If sMode = "SALE" Then
            oXj.FkIndex = XsSet.GetFkCount
        Else
            oXj.FkIndex = oXsFkItem.Index
        End If
        oSaleView.Additem(oXj)
        If sMode = "SALE" Then
            oSaleView.SelectItem(oXj)
        End If
        XsSet.NowXsfk = oXsFkItem


    End Sub
    Public Sub SeekLsh(ByVal oLshSeek As XsClass.LshSeekClass)
        ' Nothing returns without opening the lookup form.
        If oLshSeek Is Nothing Then Exit Sub
        Dim oLsh As XsUi.frmLshSeek
        oLsh = New XsUi.frmLshSeek
        oLsh.oLshSeek = oLshSeek
        oLsh.LoadLsh()
        oLsh.ShowDialog()
    End Sub
    Public Sub XsToXsFk()

        ' Both switches go through the UiSaleMode property so that SetUiSaleMain runs; the guard
        ' skips a switch to the mode already set.
        If UiSaleMode = XsClass.XsSetInfo.UiMode.SaleJz Then Exit Sub
        UiSaleMode = XsClass.XsSetInfo.UiMode.SaleJz

    End Sub

    Public Sub XsFkToXs()
        If UiSaleMode = XsClass.XsSetInfo.UiMode.Sale Then Exit Sub
        UiSaleMode = XsClass.XsSetInfo.UiMode.Sale

    End Sub

    Public Sub BeginChange(ByVal sMode As String)


    End Sub

    Public Sub EndChange(ByVal sMode As String)
        ' Only the CHANGE mode is handled. With no promotions left, the right side returns to the
        ' function panel and the banner is cleared. The subtotal discounts and total bar are then
        ' redrawn from XsSet, and an empty sale also clears the view and hides the subtotal area.
        If Not sMode = "CHANGE" Then Exit Sub
        If XsSet.Critical.Items.Count <= 0 Then
            UiRightMode = XsClass.XsSetInfo._RightMode.Para
            oSaleView.ShowXx = ""
        End If
        oSaleView.ReDrawXjzk()
        oSaleView.oSaleTotal.ShowXj = XsSet.XsUse.Para.Xsxj.Value

        oSaleView.oSaleTotal.XjOk = XsSet.XjOk

        oSaleView.oSaleTotal.Xsje = XsSet.Hjje(XsClass.XsSetInfo.HjMode.应收金额)
        If XsSet.XsItems.Count <= 0 Then
            oSaleView.ClearMe()
            Me.HideXjZk()
        End If

    End Sub
    Public Sub XsFkBeginChange(ByVal sMode As String)


    End Sub

    Public Sub XsFkEndChange(ByVal sMode As String)
    End Sub

    Public Sub AllStateEndChange(ByVal sMode As String)
        ' The view applies the state change first, so GetXsItem reflects it when XsSet's current
        ' item is re-synced.
        oSaleView.AllStateEndChange(sMode)
        XsSet.NowXs = oSaleView.GetXsItem
    End Sub
    Public Sub AllStateBeginChange(ByVal sMode As String)

    End Sub
    Public Sub AllStateEndDelete(ByVal sMode As String)
        oSaleView.AllStateEndDelete(sMode)
        XsSet.NowXs = oSaleView.GetXsItem
    End Sub

    Public Sub AllStateBeginDelete(ByVal sMode As String)

    End Sub
    Public Sub ShowXjZk()
        oSaleView.ShowXj()
    End Sub
    Public Sub HideXjZk()
        oSaleView.HideXj()
    End Sub
    Public Sub ClearXj()
        ' Checkout mode only. When the member card panel is hidden, the IC card is dropped from
        ' the sale before the subtotal is cleared.
        If Not UiSaleMode = XsClass.XsSetInfo.UiMode.SaleJz Then Exit Sub
        If Not oPcard.Visible Then XsSet.Xs_IC_Card = Nothing
        oSaleView.ClearXj()
        XsSet.NowXs = oSaleView.GetXsItem
    End Sub
    Public Sub XjZkBeginDeleteed(ByVal oDeleteXj As XsClass.XjZkItemInfo, ByVal sMode As String)
        ' The row is removed at the begin stage; the end-stage hook below does nothing.
        oSaleView.RemoveXjzk(oDeleteXj)

    End Sub
    Public Sub XjZkEndDeleteed(ByVal oDeleteXj As XsClass.XjZkItemInfo, ByVal sMode As String)

    End Sub
    Public Sub XjZkBeginChange()

    End Sub
    Public Sub XjZkEndChange(ByVal oMode As String, ByVal oChangeXj As XsClass.XjZkItemInfo)
        ' Only an ADD (any case) shows the subtotal area and appends the discount row.
        If UCase(oMode) = "ADD" Then
            ShowXjZk()
            oSaleView.AddXjzk(oChangeXj)
        End If

    End Sub
#End Region
#Region "菜单操作"
    Public Sub CxShowAnyThing(ByVal sString As String)

    End Sub
    Public Sub CxShowAnyThingEnd(ByVal sString As String)

        ' Clears the display line once the promotion panel ends its status message.
        XsUse.DisplayText = ""
    End Sub

    Public Sub CxAddFirst()

    End Sub

    Public Sub CxAdded(ByVal oCx As CxCritical.Critical, ByVal iNow As Int32, ByVal iAll As Int32, ByVal dbIsOpened As Boolean)
    End Sub
    Public Sub CxShowEnd()
        ' Shows the current promotions and clears the display line.
        oCxL.ShowNow()
        XsUse.DisplayText = ""
    End Sub

    Public Sub StartCx()
        ' Handler for oCxL.StartCx; it empties the promotion list.
        oCxL.Clear()

    End Sub
    Public Sub CxDeleted(ByVal oCx As CxCritical.Critical)

    End Sub
    Public Sub CxChanged(ByVal oCx As CxCritical.Critical)

    End Sub
    Public Sub CxHaved(ByVal oCx As CxCritical.Critical)

    End Sub
    Public Sub CxClear()
        oCxL.Clear()
    End Sub

    Public Sub CxMakeCxslAfter()
        ' With no promotions left, the function panel is shown and the promotion panel is not
        ' updated. Otherwise visibility follows the panel's own dShow before MakeCxslAfter runs.
        If XsSet.Critical.Items.Count <= 0 Then
            UiRightMode = XsClass.XsSetInfo._RightMode.Para
            Exit Sub
        End If
        CxDshow(oCxL.dShow)
        oCxL.MakeCxslAfter()
    End Sub
    Public Sub StartCx(ByVal oCx As CxCritical.Critical, ByVal oCx0SelectEd As List(Of seaPosTableInfo.Cx0Selected), ByVal oCx1SelectEd As List(Of seaPosTableInfo.Cx1Selected))

        ' Overload with arguments that passes straight to XsSet; the parameterless StartCx is the
        ' one wired to the panel event.
        XsSet.StartCx(oCx, oCx0SelectEd, oCx1SelectEd)
    End Sub
    Public Sub CxFinish()
        ' Handler for oCxL.CxFinish.
        UiRightMode = XsClass.XsSetInfo._RightMode.Para
    End Sub
#End Region
#Region "系统按钮(暂时没有函数)"
    Public Sub DoReports(ByVal sReportsId As String)
        ' Blank ids (after Trim) are ignored, and nothing runs while XsSet is in checkout mode.
        ' Ids are compared after UCase, and most branches exit once their action is done.
        If UCase(sReportsId.Trim) = "" Then Exit Sub

        If XsSet.XsMode = XsClass.XsSetInfo.UiMode.SaleJz Then
            XsUse.DisplayText = "处于结账模式下,不允许使用F4功能"
            Exit Sub
        End If
        If UCase(sReportsId) = "121" Then
            Dim ofrm As New frm_PCR_Show()
            ofrm.ShowDialog()
            Exit Sub
        ElseIf UCase(sReportsId) = "333" Then
            Dim oUp As New VerUpdateTools.VerUpdateTools

            ' get_Seapos_ver returns "ERR:" when the version cannot be read; in that case no
            ' update copy is made.
            Dim sver As String = get_Seapos_ver()
            If sver = "ERR:" Then
                MsgBox("不能得到当前版本,准备升级失败!")
                Exit Sub
            End If
            oUp.Copy_Update_Rar_To_Can("seapos", sver)
            Exit Sub
        ElseIf UCase(sReportsId) = "50" Then
            recover_Apay_Dll(False)

            Exit Sub
        ElseIf UCase(sReportsId) = "555" Then
            show_Task_Job_Windows()

            Exit Sub
        ElseIf UCase(sReportsId) = "451" Then
            Make_Pd_XsShared()

            Exit Sub

        ElseIf UCase(sReportsId) = "13" Then
            XsSet.active_KarGo()
            Exit Sub

        ElseIf UCase(sReportsId) = "11" Then
            Dim ofrm As New frmshowNotifyText()
            ofrm.showMode = frmshowNotifyText.E_Show_Mode.Help
            ofrm.ShowDialog()
            Exit Sub
        ElseIf UCase(sReportsId) = "7" Then
            RaiseEvent E_SetSrBox("")
            ' The input box is cleared through E_SetSrBox, then Para_Click runs the same action as
            ' the function panel's button. Ids 6, 66, 16, 5, 15, 2, 4 and 9 follow the same
            ' pattern.
            Para_Click("QDT")
            Exit Sub
        ElseIf UCase(sReportsId) = "6" Then
            '抵价积分兑换
            RaiseEvent E_SetSrBox("")
            Para_Click("VIPJFDH")
            Exit Sub
        ElseIf UCase(sReportsId) = "66" Then
            '实物积分兑换
            RaiseEvent E_SetSrBox("")
            Para_Click("VIPJFDH_DJ")

            Exit Sub
        ElseIf UCase(sReportsId) = "444" Then
            '清空空间
            Try


                ' Declining exits inside Try, so the Finally call to ShowVipForm with True still
                ' runs. The False call before the delete and the True call after it bracket the
                ' work. Only the EFDay folder under WcfDpath is removed.
                If Not smartOneLight.GetMsg.YesNo("是否清理系统空间?", "NO", "系统提示") = "Y" Then

                    Exit Sub
                End If
                ShowVipForm("清理空间", "正在释放系统空间....", "", False)

                If My.Computer.FileSystem.DirectoryExists(PPara.WcfDpath & "\EFDay") Then
                    My.Computer.FileSystem.DeleteDirectory(PPara.WcfDpath & "\EFDay", FileIO.DeleteDirectoryOption.DeleteAllContents)
                End If

            Catch ex As Exception
                smartOneLight.Tools.ShowErr(ex, "")
            Finally
                ShowVipForm("清理空间", "正在释放系统空间....", "", True)
            End Try
            Exit Sub
        ElseIf UCase(sReportsId) = "16" Then
            'IC卡积分兑换

            If XsUse.Para.ICCardType.Value = "不启用" Then
                ' IC card functions are refused while the IC card type setting is 不启用.
                ShowMU("IC卡", "没有启用IC不能使用【IC卡积分兑换】功能", "1", "1", "", Color.Yellow)
                Exit Sub
            End If
            RaiseEvent E_SetSrBox("")
            Para_Click("IC_VIPJFDH")

            Exit Sub
        ElseIf UCase(sReportsId) = "5" Then
            RaiseEvent E_SetSrBox("")
            Para_Click("VIPFILL")
            Exit Sub
        ElseIf UCase(sReportsId) = "15" Then
            If XsUse.Para.ICCardType.Value = "不启用" Then
                ShowMU("IC卡", "没有启用IC不能使用【IC卡 充值/查询】功能", "1", "1", "", Color.Yellow)
                Exit Sub

            End If
            RaiseEvent E_SetSrBox("")
            Para_Click("IC_VIPFILL")

            Exit Sub
        ElseIf UCase(sReportsId) = "2" Then
            RaiseEvent E_SetSrBox("")
            Para_Click("FRESH")
            Exit Sub
        ElseIf UCase(sReportsId) = "4" Then
            RaiseEvent E_SetSrBox("")
            Para_Click("VIP")
            Exit Sub
        ElseIf UCase(sReportsId) = "9" Then
            RaiseEvent E_SetSrBox("")
            Para_Click("KQ")
            Exit Sub
        ElseIf UCase(sReportsId) = "1" Then
            XsSet.SeekVip("")
            Exit Sub
        ElseIf UCase(sReportsId) = "100" Then
            XsUse.DisplayText = "强制向服务器传送数据..."
            ' Unlike most branches, this one and the next few do not exit; control falls through
            ' to the end of the method.
            VposWcf.setCanSend()

        ElseIf UCase(sReportsId) = "777" Then
            ' Sets canSend to True in the Send section of DataChanged.Ini under the setup path.
            MicrocodeShared.MicrocodeStrIoClass.GetS.WIni(XsUse.Para.WcfSetupPath & "\DataChanged.Ini", "Send", "canSend", "True")
            XsUse.DisplayText = "Set CanSend=True"
        ElseIf UCase(sReportsId) = "4343" Then
            Try
                ' Windows paths are case-insensitive, so the two differently cased names refer to
                ' the same file.
                If My.Computer.FileSystem.FileExists("d:\AutoRun") Then My.Computer.FileSystem.DeleteFile("d:\autoRun")
            Catch ex As Exception
                XsClass.XsSetInfo.WriteError(ex, "")
                MsgBox(ex.Message)
            End Try
        ElseIf UCase(sReportsId) = "4141" Then
            '' 清除升级目录里面的文件
            If My.Computer.FileSystem.DirectoryExists(PPara.WcfUpdatePath) Then
                ' Deletes the whole update folder when it exists, then shows a notice in red; a
                ' failure is logged and shown.
                Try
                    My.Computer.FileSystem.DeleteDirectory(PPara.WcfUpdatePath, FileIO.DeleteDirectoryOption.DeleteAllContents)
                    ShowMU("手动升级模式", "系统通知服务升级程序" & vbCrLf & " 如新版本将自动升级!!", "1", "1", "", Color.Red)
                Catch ex As Exception
                    XsClass.XsSetInfo.WriteError(ex, "")
                    MsgBox(ex.Message)
                End Try
            End If


        ElseIf UCase(sReportsId) = "#####123!!!!!!!!!!!!!!" Then

            ' Shows product details for the current item. Nothing opens when the sale is empty or
            ' no item is current.
            RaiseEvent E_SetSrBox("")

            If XsSet.XsItems.Count <= 0 Then
                Exit Sub
            End If
            If XsSet.NowXs Is Nothing Then
                Exit Sub
            End If
            Dim ofrmSpxx As XsUi.frmSpxx
            ofrmSpxx = New XsUi.frmSpxx
            Try
                ofrmSpxx.oSc0 = XsSet.NowXs.Sc0
                ofrmSpxx.ShowDialog()
            Catch ex As Exception
                XsClass.XsSetInfo.WriteError(ex, "")
                MsgBox(ex.Message)
            Finally
                If Not ofrmSpxx Is Nothing Then ofrmSpxx.Dispose()
            End Try
        ElseIf UCase(sReportsId) = "22" Then
            RaiseEvent E_SetSrBox("")
            ' Reprint is refused when the Print setting is not true.
            If Not XsUse.isTrue(XsUse.Para.Print.Value) Then
                MsgBox("已经禁止打印!!")
                Exit Sub
            End If
            XsSet.EscPrint.PrintBackFile()

        ElseIf UCase(sReportsId) = "321@@@!!!!~~~" Then

            RaiseEvent E_SetSrBox("")

            ' Lists every item's product record in a grid centred on _Parent. The list is cleared
            ' and the form disposed in Finally.
            If XsSet.XsItems.Count <= 0 Then
                Exit Sub
            End If

            Dim ofrmSpxxGrid As XsUi.frmSpxxGrid
            ofrmSpxxGrid = New XsUi.frmSpxxGrid()
            Try
                ofrmSpxxGrid.oScList = New List(Of seaPosTableInfo.SpxxShow)
                For Each oXsItem In XsSet.XsItems
                    ofrmSpxxGrid.oScList.Add(CovertSpxxShow(oXsItem.Sc0))
                Next
                ofrmSpxxGrid.Top = (_Parent.Height - ofrmSpxxGrid.Height) / 2
                ofrmSpxxGrid.Left = (_Parent.Width - ofrmSpxxGrid.Width) / 2

                ofrmSpxxGrid.ShowDialog()
            Catch ex As Exception
                XsClass.XsSetInfo.WriteError(ex, "")
                MsgBox(ex.Message)

            Finally
                If Not ofrmSpxxGrid.oScList Is Nothing Then ofrmSpxxGrid.oScList.Clear()
                If Not ofrmSpxxGrid Is Nothing Then ofrmSpxxGrid.Dispose()

            End Try

        ElseIf UCase(sReportsId) = "111" Then

            Dim sState As String = "running"
            ' While Ts.Ini reports RUNNING (any case), the reset is refused. Otherwise LastTime is
            ' set to 00:00:00 so that, as the message states, the next update covers every product
            ' changed today.
            sState = MicrocodeShared.MicrocodeStrIoClass.GetS.RIni(XsUse.Para.WcfSetupPath & "\Ts.Ini", "Last", "state", "OK")
            If UCase(sState) = "RUNNING" Then
                MsgBox("收款机正在更新数据...请稍后再试!")
                Exit Sub
            End If
            MicrocodeShared.MicrocodeStrIoClass.GetS.WIni(XsUse.Para.WcfSetupPath & "\Ts.Ini", "Last", "LastTime", "00:00:00")
            MsgBox("已经设置下一次更新为：更新【本日】所有修改的商品!!")
        ElseIf UCase(sReportsId) = "000" Then
            Try

                ' After confirmation, the setup folder is created when missing and meGetAll.Ini is
                ' written into it.
                If MicrocodeShared.MicrocodeStrIoClass.GetMsg.YesNo("全部下载数据!收款机可能在一段时间内变慢几秒钟,是否继续??" & vbCrLf & "如果网络不通!请不要使用此功能!!!", "NO", "系统提示") = "N" Then
                    Exit Sub
                End If
                If Not My.Computer.FileSystem.DirectoryExists(XsUse.Para.WcfSetupPath) Then My.Computer.FileSystem.CreateDirectory(XsUse.Para.WcfSetupPath)
                MicrocodeShared.MicrocodeStrIoClass.GetS.WIni(XsUse.Para.WcfSetupPath & "\meGetAll.Ini", "get", "whoe", "SeaPos")
            Catch ex As Exception
                XsClass.XsSetInfo.WriteError(ex, "")
                MsgBox("指令性重载数据...错误!!")

            End Try


        ElseIf UCase(sReportsId) = "000000" Then
            '' 强制性重新加载数据


            If meVer = XsClass.XsSetInfo.AppVer.lite Then
                ' The lite edition exits here. After confirmation, Ts.Ini must report MODE OK and
                ' AccData.Mdb must exist before that file is deleted and the display reports a
                ' fresh download.
                Exit Sub
            End If
            If MicrocodeShared.MicrocodeStrIoClass.GetMsg.YesNo("全部下载数据!收款机可能在几分钟内不能扫描商品,是否继续??" & vbCrLf & "如果网络不通!请不要使用此功能!!!", "NO", "系统提示") = "N" Then

                Exit Sub
            End If
            Try
                Dim sMode As String = ""
                ' This local sMode shadows the class field for the rest of the branch.
                sMode = MicrocodeShared.MicrocodeStrIoClass.GetS.RIni(XsUse.Para.WcfSetupPath & "\Ts.Ini", "last", "MODE", "OK")
                If Not sMode = "OK" Then
                    MsgBox("服务正在下载信息.不能使用此功能,稍后再试!!->" & sMode)
                    Exit Sub
                End If
                If Not My.Computer.FileSystem.FileExists(XsUse.Para.WcfDpath & "\AccData.Mdb") Then
                    MsgBox("数据库文件不存在,可能正在进行,强制性加载!!")
                    Exit Sub
                End If
                My.Computer.FileSystem.DeleteFile(XsUse.Para.WcfDpath & "\AccData.Mdb")
                XsUse.DisplayText = "已经清除本地数据库.并重新下载..."
            Catch ex As Exception
                XsClass.XsSetInfo.WriteError(ex, "")
                MsgBox("强制性加载数据出错!!请稍后再试")
            End Try

        ElseIf UCase(sReportsId) = "999" Then
            RaiseEvent E_FixDb("强力修复...")
        ElseIf UCase(sReportsId) = "999999" Then

            Xs999999()
        ElseIf UCase(sReportsId) = "78" Then

            ' The notification form opens only when the accepted-notification table exists and has
            ' rows.
            If XsSet.notifyAccept_WTab Is Nothing Then Exit Sub
            If XsSet.notifyAccept_WTab.Rows.Count <= 0 Then Exit Sub
            Dim onotify As frmShowNotify
            onotify = New frmShowNotify
            onotify.ShowDialog()
        End If


    End Sub

    Private Sub Xs999999()
        ' A cancelled prompt returns NO_PASS. The password must equal today's date in yyyyMMdd
        ' form; otherwise the method returns without a message.
        Dim sPass As String = GetPassWord("GM密码", "*")
        If sPass = "NO_PASS" Then
            Exit Sub
        End If

        If Not sPass = Format(Date.Now, "yyyyMMdd") Then
            Exit Sub
        End If
        Dim sString As String = ""
        sString = "这是强制修复销售数据库的方式有几点需要注意:" & vbCrLf
        sString = sString & "1.最好在【没有未上传】的销售数据时才能使用" & vbCrLf
        sString = sString & "2.如果存在未上传的数据依然要使用此功能,最好告知服务商!!" & vbCrLf
        sString = sString & "3.再次强调,在使用此功能之前请告知公司，或通知系统维护人员." & vbCrLf & vbCrLf
        sString = sString & "   是否使用此功能??."

        If MicrocodeShared.MicrocodeStrIoClass.GetMsg.YesNo(sString & vbCrLf, "NO", "系统提示") = "N" Then
            Exit Sub
        End If

        ' Backups go under WcfPath\Xs999999\ followed by today as yyyy-MM-dd. The sales file name
        ' is Xs, then XsUse.Ny without dashes, then .Mdb.
        Dim sMapDir As String = XsUse.Para.WcfPath.Value & "\Xs999999\" & Format(Date.Now, "yyyy-MM-dd")
        If Not My.Computer.FileSystem.DirectoryExists(sMapDir) Then
            My.Computer.FileSystem.CreateDirectory(sMapDir)
        End If

        Dim sOXs As String = XsUse.Para.XsDataPath & "\" & "Xs" & Replace(XsUse.Ny, "-", "") & ".Mdb"
        Dim sOXsShared As String = XsUse.Para.XsDataPath & "\" & "XsShared.Mdb"

        Dim sNewxs As String = sMapDir & "\" & "Xs" & Replace(XsUse.Ny, "-", "") & ".Mdb"
        Dim sNewXsShared As String = sMapDir & "\" & "XsShared.Mdb"
        Dim dbOK As Boolean = False
        ' Picks the first number from 1 to 100 not yet used as a suffix after .Mdb, e.g. the third
        ' backup of the day ends in .Mdb3; the shared file gets the same number. If all are taken,
        ' the method stops.
        For i As Int32 = 1 To 100
            If Not My.Computer.FileSystem.FileExists(sNewxs & i.ToString) Then
                sNewxs = sNewxs & i.ToString
                sNewXsShared = sNewXsShared & i.ToString
                dbOK = True
                Exit For
            End If
        Next
        If Not dbOK Then

            MsgBox("数据备份次数太多，今天已经超过99次!!,所以无法使用此功能")
            Exit Sub
        End If

        Dim dNeedForce As Boolean = False
        Try

            ' Health check: the sales database is opened in both sync modes and xs, xsfk and
            ' XsState are counted each time. Any exception marks it as needing repair. A clean
            ' pass reports that the files are fine and changes nothing.
            AccXs.SetMode(IAccSqliteInterFace.E_SetMode.CanNotSyc)
            AccXs.Open()
            AccXs.RunOneOne("select count(*) from xs", "V")
            AccXs.RunOneOne("select count(*) from xsfk", "V")
            AccXs.RunOneOne("select count(*) from XsState", "V")
            AccXs.Close()
            AccXs.SetMode(IAccSqliteInterFace.E_SetMode.CanSyc)
            AccXs.Open()
            AccXs.RunOneOne("select count(*) from xs", "V")
            AccXs.RunOneOne("select count(*) from xsfk", "V")
            AccXs.RunOneOne("select count(*) from XsState", "V")

            AccXs.Close()

            dNeedForce = False
        Catch ex As Exception
            AccXs.Close()
            dNeedForce = True
            XsUse.DisplayText = "可以修复"
            XsClass.XsSetInfo.WriteError(ex, "")
        End Try
        If Not dNeedForce Then
            MsgBox("数据文件没有问题!!" & "如果还是不能结账请联系维护人员!!")
            Exit Sub
        End If

        Try

            ' Both files are copied to the backup folder before either original is deleted. A
            ' failed copy skips the deletes because they share this Try. A restart is needed
            ' afterwards.
            My.Computer.FileSystem.CopyFile(sOXs, sNewxs)
            My.Computer.FileSystem.CopyFile(sOXsShared, sNewXsShared)


            My.Computer.FileSystem.DeleteFile(sOXs)
            My.Computer.FileSystem.DeleteFile(sOXsShared)
            MsgBox("自动修复已经完成，必须退出系统重新进入才能正常使用!!")
        Catch ex As Exception
            MsgBox("自动修复数据没有成功!!" & "请联系维护人员!!")
            XsUse.DisplayText = ex.Message
            XsClass.XsSetInfo.WriteError(ex, "")
        End Try
    End Sub

#End Region



    ''' <summary>
    ''' Copies the .value of each product field into a plain display row for the grid report.
    ''' </summary>
    Private Function CovertSpxxShow(ByVal oSc0 As seaPosTableInfo.sc0Info) As seaPosTableInfo.SpxxShow
        Dim oSps As seaPosTableInfo.SpxxShow
        oSps = New seaPosTableInfo.SpxxShow
        oSps.Spno = oSc0.spno.value
        oSps.longmc = oSc0.longmc.value
        oSps.spgg = oSc0.spgg.value
        oSps.dw = oSc0.dw.value
        oSps.flno = oSc0.flno.value
        oSps.mrcs = oSc0.mrcs.value
        oSps.gz = oSc0.gz.value
        oSps.lsj = oSc0.lsj.value
        oSps.jhj = oSc0.jhj.value
        oSps.pfj = oSc0.pfj.value
        oSps.hyj = oSc0.hyj.value
        oSps.psj = oSc0.psj.value
        Return oSps

    End Function


    Private Sub Para_Click(ByVal sMode As String)


        ' Case-insensitive. PLATFORM and FRESH do nothing, QDT disposes its form after the dialog
        ' closes, and QUICKSEEK searches with the shared text box.
        Select Case UCase(sMode)
            Case "VIP"
                Proc_Gm.CallMeSf(Kproc.GetItemById("HYKJZ"))
            Case "IC_VIPFILL"
                XsSet.SeekICVip()

            Case "IC_VIPJFDH"
                VipJfDh_IC()

            Case "VIPFILL"
                XsSet.SeekVip("")
            Case "VIPJFDH"
                VipJfDh()
            Case "VIPJFDH_DJ"
                VipJfDh_DJ("")

            Case "KQ"
                getKq()
            Case "PLATFORM"
            Case "FRESH"
            Case "QDT"
                Dim oFrm As frmQdtSelect
                oFrm = New frmQdtSelect
                oFrm.ShowDialog()
                oFrm.Dispose()
            Case "QUICKSEEK"
                ShowSeekQuick(oTextBox)

        End Select
    End Sub


    ''' <summary>
    ''' Used by getKq to mark a clock-in as online or offline at the moment it is recorded.
    ''' </summary>
    Public Function IfOnline(ByVal sRul As String) As Boolean


        ' Flag 1 asks wininet to force a connection. A nonzero result converts to True. Where wininet
        ' cannot be loaded (not Windows) the till counts as offline.
        Try
            IfOnline = InternetCheckConnection(sRul, 1, 0)
        Catch ex As DllNotFoundException
            IfOnline = False
        End Try

    End Function


    Public Sub getKq()
        ' GetVipCardId("KQ") returns an array whose third element is the employee id; an empty id
        ' aborts with a failure notice.
        Dim aa() As String = GetVipCardId("KQ")
        If aa(2) = "" Then
            ShowMU("打卡失败!", "未搜集到员工卡信息!!", "1", "1", "", Color.Red)
            Exit Sub
        End If
        Dim sAccSql As String = ""
        sAccSql = "insert into attendanceMd(ny,ask,askid,ctime,employeesid,chgdate,chgtime,chgmode,onlyid) "



        ' Date and time are captured once and reused for both the clock time and the change time,
        ' e.g. a punch at 08:30:05 writes 08:30:05 into ctime and chgtime.
        Dim stime = Format(Date.Now, "HH:mm:ss")
        Dim sny As String = Format(Date.Now, "yyyy-MM-dd")
        Dim sChangeMod As String = "N"
        Dim sRemoteServer As String = ""
        sRemoteServer = MicrocodeShared.MicrocodeStrIoClass.GetS.RIni(XsUse.Para.WcfSetupFile, "Wcf", "RemoteServer", "")
        ' chgmode is Y when the remote server from the setup file answers and N otherwise; the
        ' success notice shows the matching online or offline label.
        If IfOnline(sRemoteServer) = True Then

            sChangeMod = "Y"
        Else
            sChangeMod = "N"
        End If
        ' Values are filled in by text replacement. Single quotes in the terminal id and employee
        ' id are doubled so they stay inside the SQL literals, and each punch gets a new GUID as
        ' onlyid.
        sAccSql = sAccSql & " values " _
            & "('@NY@','S','@ASKID@','@CTIME@','@EID@','@CHGDATE@','@CHGTIME@','@CHGMODE@','@ONLYID@')"
        sAccSql = Replace(sAccSql, "@NY@", sny)
        sAccSql = Replace(sAccSql, "@ASKID@", Replace(XsSet.XsUse.Sc, "'", "''"))


        sAccSql = Replace(sAccSql, "@CTIME@", stime)
        sAccSql = Replace(sAccSql, "@EID@", Replace(aa(2), "'", "''"))
        sAccSql = Replace(sAccSql, "@CHGDATE@", sny)
        sAccSql = Replace(sAccSql, "@CHGTIME@", stime)
        sAccSql = Replace(sAccSql, "@CHGMODE@", sChangeMod)
        sAccSql = Replace(sAccSql, "@ONLYID@", System.Guid.NewGuid.ToString)

        Try

            ' The same statement, with the same onlyid, runs once in sync mode and once in
            ' non-sync mode, then sending is flagged. Any failure is logged and shown, and ends
            ' the method.
            AccXs.SetMode(IAccSqliteInterFace.E_SetMode.CanSyc)
            AccXs.RunSqlIud(sAccSql)
            AccXs.SetMode(IAccSqliteInterFace.E_SetMode.CanNotSyc)
            AccXs.RunSqlIud(sAccSql)
            VposWcf.setCanSend()

            Dim sShow As String = ""
            If sChangeMod = "Y" Then

                sShow = "【在线采集】"

            Else
                sShow = "【离线采集】"

            End If
            ShowMU("考勤打卡成功!!" & sShow, "当前打卡时间:" & stime, "1", "1", "", Color.Yellow)
        Catch ex As Exception

            XsClass.XsSetInfo.WriteError(ex, "")
            MsgBox("考勤打卡错误!!" & vbCrLf & ex.Message)
            Exit Sub
        End Try

    End Sub
    Public Sub ShowSeekICVip(ByVal sBz As String, ByVal sShow As String, ByVal oIC As ICCard_APP.ICProperty, ByVal oXsSet As XsClass.XsSetInfo)
        Dim ofrm As XsUi.frmSeekICVip
        ofrm = New XsUi.frmSeekICVip
        ' Opens the IC member dialog; a cancel, an empty mode or id, or a missing card ends the
        ' method. The fill uses the oIC argument and this class's XsSet rather than oXsSet. A
        ' result starting with OK: counts as success, and any other text is shown as the error.
        ofrm.oXsSet = oXsSet

        ofrm.sBz = sBz
        ofrm._CancKey = Kproc.GetKeysById("QXXS")
        ofrm.sShow = sShow
        ofrm.oIC = oIC
        ofrm.ShowVipInfo()
        ofrm.ShowDialog()

        If ofrm.Canc = True Then Exit Sub
        If ofrm.sMode = "" Then Exit Sub
        If ofrm._Id = "" Then Exit Sub
        If ofrm.oIC Is Nothing Then Exit Sub
        Dim ss As String = ""
        ss = XsSet.VipICFillV2(ofrm.sMode, oIC, ofrm.sPass, ofrm.sValue)
        If Mid(ss, 1, 3) = "OK:" Then

            ShowMU("操作成功!!", "成功!请重新查询会员信息确认操作!", "1", "1", "", Color.Yellow)
        Else
            ShowMU("错误(Error)", ss, "1", "1", "", Color.Red)
        End If

    End Sub
    Public Sub ShowSeekVip(ByVal sBz As String, ByVal sShow As String, ByVal oCardItem As XsClass.XsCardItemInfo, ByVal oXsSet As XsClass.XsSetInfo)
        Dim ofrm As XsUi.frmSeekVip
        ofrm = New XsUi.frmSeekVip
        ' Same flow for a member card. The fill passes the dialog's mode, ids, password, value and
        ' pay mode, plus the card number from the oCardItem argument.
        ofrm.oXsSet = oXsSet

        ofrm.sBz = sBz
        ofrm._CancKey = Kproc.GetKeysById("QXXS")
        ofrm.sShow = sShow
        ofrm.oCardItem = oCardItem
        ofrm.LoadColor()
        ofrm.ShowVipInfo()
        ofrm.ShowDialog()

        If ofrm.Canc = True Then Exit Sub
        If ofrm.sMode = "" Then Exit Sub
        If ofrm._Id = "" Then Exit Sub
        If ofrm.oCardItem Is Nothing Then Exit Sub
        Dim ss As String = ""
        If ofrm.p_pay_mode = "3PAY" Then
        End If

        ss = XsSet.VipFill(ofrm.sMode, ofrm._Id, ofrm._MingId, ofrm.sPass, ofrm.sValue, ofrm.p_pay_mode, "", oCardItem.Card.dh.value)
        If Mid(ss, 1, 3) = "OK:" Then

            ShowMU("操作成功!!", "成功!请重新查询会员信息确认操作!", "1", "1", "", Color.Yellow)
        Else
            ShowMU("错误(Error)", ss, "1", "1", "", Color.Red)
        End If
    End Sub

    Private Sub ShowMU(ByVal sTitle As String, ByVal sShow As String, ByVal nNow As String, ByVal nCs As String, ByVal sTempFile As String, ByVal cBcolor As Color)
        Dim frm As frmMustShowUpdate
        frm = New frmMustShowUpdate
        ' The title gets a reminder counter, e.g. nNow "1" and nCs "1" give IC卡(第1/1次提醒). Every @/
        ' in the text becomes a line break.
        frm.sTitle = sTitle & "(第" & nNow.ToString & "/" & nCs & "次提醒)"
        frm.sShow = Replace(sShow, "@/", vbCrLf)
        frm.BackColor = cBcolor
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' 显示ICVIP信息
    ''' </summary>
    ''' <param name="oIC"></param>
    ''' <remarks></remarks>
    Public Sub Show_Hide_ICVip(ByVal oIC As ICCard_APP.ICProperty)

        ' Nothing hides the panel and clears both card references. An IC card replaces any member
        ' card and shows the panel.
        If oIC Is Nothing Then
            oPcard.oCard = Nothing
            oPcard.oIC = Nothing
            oPcard.Visible = False
        Else
            oPcard.oCard = Nothing
            oPcard.oIC = oIC
            oPcard.ShowValue()
            oPcard.Visible = True
        End If


    End Sub
    Public Sub Show_Hide_Vip(ByVal dMode As Boolean)
        ' Shows the first sale card and sets visibility from dMode. With no sale cards, the panel
        ' is hidden whatever dMode is.
        If Not XsSet.SaleCardItems.Count > 0 Then
            oPcard.oCard = Nothing
            oPcard.oIC = Nothing
            oPcard.Visible = False
        Else
            oPcard.oIC = Nothing
            oPcard.oCard = XsSet.SaleCardItems.Item(0)
            oPcard.ShowValue()
            oPcard.Visible = dMode
        End If
    End Sub
    ''' <summary>
    ''' 实物积分使用....
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub VipJfDh_DJ(Optional ByVal sVip_Id As String = "")


        ' The scanned redemption code is passed to XsSet.VipSubJfdh_Dj; a cancelled prompt or an
        ' empty scan stops first.
        Dim sPass As String = GetPassWord("请扫描积分兑换码!", "")
        If sPass = "NO_PASS" Then Exit Sub
        If sPass = "" Then Exit Sub
        Dim Ss As String
        Ss = XsSet.VipSubJfdh_Dj(sPass)


    End Sub
End Class
