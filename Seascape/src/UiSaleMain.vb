' Drives the till's sales screen. A SaleView list sits on the main panel, three right-hand panels
' (CxLShow, ParaRight, XxShow) take turns being visible, and a JzOk overlay is shown after
' checkout. The UiSaleMode and UiRightMode setters do the actual redrawing when the screen
' switches between the mode that adds sale items (UiMode.Xs) and the mode that adds XsfkItemInfo
' payment rows (UiMode.Jz), and between right panels. Clicks, key moves and deletions keep
' XsSet.NowXs, XsSet.NowXsfk and oCxL.oXsNow pointing at the row the view has selected, and the
' sMode string is kept equal across this class, XsSet and the view. DoReports maps short function
' ids to maintenance, VIP, attendance and data-reload actions.
Imports System.Runtime.InteropServices
Imports System.Security.Permissions
Imports System.Security.Principal
Imports XsClass
Imports XsClass.XsSetInfo
Imports smartOneLight.Tools
Imports MicrocodeShared
Imports Esc_Print
Imports Microsoft.Win32
Imports XsUi
Partial Public Class UiSaleMain
    ''' <summary>
    ''' ClearXj, Show_Hide_ICVip and Show_Hide_Vip all dereference oPcard, and nothing in this class
    ''' assigns it, so it has to be set from outside before any of them runs.
    ''' </summary>
    Public oPcard As VipViewPanel
    ''' <summary>
    ''' ANSI entry point of the wininet connection check; IfOnline is its only caller here.
    ''' </summary>
    Private Declare Function InternetCheckConnection Lib "wininet.dll" Alias "InternetCheckConnectionA" (ByVal lpszUrl As String, ByVal dwFlags As Int32, ByVal dwReserved As Int32) As Int32
    Public oSaleView As XsUi.SaleView
    Public oCxL As XsUi.CxLShow
    Public oParaShow As XsUi.ParaRight
    Public oXxShow As XsUi.XxShow
    ''' <summary>
    ''' Holds the SaleView and the JzOk overlay; VisibleObject toggles the visibility of every
    ''' control in this panel.
    ''' </summary>
    Public _Parent As Panel = Nothing
    Public _ParentRight As Panel = Nothing
    ''' <summary>
    ''' No controls are added to this panel here; it is only handed to oParaShow as that panel's own
    ''' _ParentRight.
    ''' </summary>
    Public _ParentRightAll As Panel = Nothing
    Private _JzMode As String
    Public oTextBox As TextBox = Nothing
    ''' <summary>
    ''' In Jz mode "SALE" makes selection track payment rows (NowXsfk), while other values such as
    ''' "LS" track sale items; ReSetSMode and LoadXsAll keep this equal to XsSet.sMode and
    ''' oSaleView.sMode.
    ''' </summary>
    Public sMode As String = "SALE"
    ''' <summary>
    ''' DoReports raises this with an empty string before it opens most of its dialogs.
    ''' </summary>
    Public Event E_SetSrBox(ByVal sText As String) '设置 ‘搜索条
    Public Event E_FixDb(ByVal sInfo As String) '强力修复数据库
    Public oJzok As XsUi.JzOk
    ''' <summary>
    ''' Set to True by ShowJqOk when the checkout overlay is shown; nothing in this class sets it
    ''' back.
    ''' </summary>
    Public dJzOk As Boolean = False
    Public Event ShowCancAndTh(ByVal nXsNum As Int16) '提示退货显示..
    Public Event showSendData(ByVal dMustShow As Boolean, ByVal nShowCount As Integer)
    Public Event iG_Click() '新零售点击


    Public Delegate Sub DD_jzOk()

    Public Property ParentRight() As Panel
        Get
            Return _ParentRight
        End Get
        Set(ByVal value As Panel)
            _ParentRight = value
        End Set
    End Property
    Public Property Parent() As Panel
        Get
            Return _Parent
        End Get
        Set(ByVal value As Panel)
            _Parent = value
        End Set
    End Property
    Public Property JzMode() As String
        Get
            Return _JzMode
        End Get
        Set(ByVal value As String)
            _JzMode = value
        End Set
    End Property
    ''' <summary>
    ''' Hiding stops the sale view's timer. Showing only requests ParaRight, which redraws nothing
    ''' if ParaRight is already the active right mode.
    ''' </summary>
    Public Sub MainVisible(ByVal dVisible As Boolean)
        If dVisible = False Then
            oSaleView.StopTimer()
        Else
            UiRightMode = _RightMode.ParaRight
        End If
    End Sub
    ''' <summary>
    ''' Item count captured in JzOk before the finished sale is cleared, so the count written
    ''' afterwards is the settled sale's count.
    ''' </summary>
    Private XsCount As Integer = 0

    Private _UiSaleMode As XsSetInfo.UiMode = -1
    Public Property UiSaleMode() As XsSetInfo.UiMode
        Get
            Return _UiSaleMode
        End Get
        Set(ByVal value As XsSetInfo.UiMode)
            ' SetUiSaleMain runs before the new value is stored, so its own guard and the guard in
            ' ShowJzOne compare against the previous mode. Storing first would make both guards
            ' exit, and the screen would never switch.
            SetUiSaleMain(value)
            _UiSaleMode = value
        End Set
    End Property

    ''' <summary>
    ''' Handler for the total bar's MouseClickOne. "DOWN" moves the selection down and any other
    ''' string moves it up; the parameter sMode hides the field of the same name inside this method.
    ''' </summary>
    Private Sub TotalClick(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal sMode As String)

        If sMode = "DOWN" Then
            MoveNext()
        Else
            MoveUp()
        End If

    End Sub

    Private _RightMode As XsSetInfo._RightMode = -1
    Public Property UiRightMode() As XsSetInfo._RightMode
        Get
            Return _RightMode
        End Get
        Set(ByVal value As XsSetInfo._RightMode)
            ' The panels are redrawn only when the mode really changes. SetRightMode compares
            ' against _RightMode as well, which still holds the old value at that point.
            If _RightMode <> value Then
                SetRightMode(value)
                _RightMode = value
            End If
        End Set
    End Property
    Public Sub XsmodeChanged(ByVal oMode As XsSetInfo.UiMode, ByVal sJzMode As String)
        ' JzMode is written straight to the field, bypassing its property, before the mode switch
        ' redraws the screen.
        _JzMode = sJzMode
        UiSaleMode = oMode
    End Sub
    ''' <summary>
    ''' All three copies must change together, because TouchItem and MoveUp read XsSet.sMode while
    ''' SetNow and MoveNext read Me.sMode.
    ''' </summary>
    Public Sub ReSetSMode(ByVal sMode As String)
        oSaleView.sMode = sMode
        XsSet.sMode = sMode
        Me.sMode = sMode
    End Sub
    Public Sub RightModeChanged(ByVal oRight As XsSetInfo._RightMode)
    End Sub
    Public Sub SetRightMode(ByVal oRightMode As XsSetInfo._RightMode)
        ' In the 餐饮 display mode the parameter panel is forced visible whatever mode was asked
        ' for, and the method returns before the equality check.
        If SaleMainShow = MainShowMode.餐饮 Then
            oParaShow.Visible = True
            oXxShow.Visible = False
            oCxL.Visible = False
            Exit Sub
        End If
        If _RightMode = oRightMode Then Exit Sub
        ' All three panels are hidden first so that at most one ends up visible; the CxInfo case
        ' leaves all three hidden.
        oParaShow.Visible = False
        oXxShow.Visible = False
        oCxL.Visible = False
        Select Case oRightMode
            Case _RightMode.CxInfo
            Case _RightMode.ParaRight
                oParaShow.Visible = True
            Case _RightMode.XxShow
                oXxShow.Visible = True
        End Select
    End Sub
    Private Sub SetUiSaleMain(ByVal SaleMode As XsSetInfo.UiMode)
        ' Compared with the mode the property still holds (see the setter), so switching to the
        ' mode already shown does nothing.
        If SaleMode = UiSaleMode Then
            Exit Sub
        End If
        Select Case SaleMode
            ' Entering Jz copies the Xsxj setting and the XjOk flag into the total bar, then
            ' appends the summary row through ShowJzOne.
            Case XsSetInfo.UiMode.Jz
                Tools.WriteString(" XsSet.XsUse.Para.Xsxj.Value")
                oSaleView.oSaleTotal.ShowXj = XsSet.XsUse.Para.Xsxj.Value
                Tools.WriteString(" oSaleTotal.XjOk")
                oSaleView.oSaleTotal.XjOk = XsSet.XjOk
                ShowJzOne()
            ' Entering Xs makes the sale view the only visible control of _Parent, which also
            ' hides the JzOk overlay.
            Case XsSetInfo.UiMode.Xs
                Tools.WriteString("Visibleobject")
                VisibleObject(oSaleView)
        End Select
    End Sub
    ''' <summary>
    ''' Shows SelectGlobalZs as a modal dialog and returns its oCx1SelectEd once it closes.
    ''' SmartLite builds return Nothing with no dialog, and on an exception the error is logged and
    ''' shown and Nothing is returned. Finally disposes the dialog even on the Return path, after
    ''' the list reference has already been read.
    ''' </summary>
    Public Function GetGlobalSelect(ByVal oCxs As XsClass.GlobalSaleItem) As List(Of seaPosTableInfo.CanSelectInfo)
        If meVer = AppVer.SmartLite Then Return Nothing
        Dim oLists As List(Of seaPosTableInfo.CanSelectInfo) = Nothing
        Dim oSelectGlobal As XsUi.SelectGlobalZs = New XsUi.SelectGlobalZs
        Try
            oSelectGlobal.CancKey = Kproc.GetKeysById("QXXS")
            oSelectGlobal.oCx = oCxs
            ' Centres the dialog on the primary screen's working area. For example, a working
            ' height of 1040 and a dialog height of 400 give Top = (1040 - 400) / 2 = 320.
            oSelectGlobal.Top = (Screen.PrimaryScreen.WorkingArea.Height - oSelectGlobal.Height) / 2
            oSelectGlobal.Left = (Screen.PrimaryScreen.WorkingArea.Width - oSelectGlobal.Width) / 2
            oSelectGlobal.ShowDialog()
            oLists = oSelectGlobal.oCx1SelectEd
            Return oLists
        Catch ex As Exception
            XsClass.XsSetInfo.WriteError(ex, "")
            MsgBox(ex.Message)
        Finally
            If Not oSelectGlobal Is Nothing Then
                oSelectGlobal.Dispose()
            End If
        End Try
        Return oLists
    End Function
    Private Sub ShowJzOne()
        ' This guard passes only because the UiSaleMode setter calls here before storing Jz.
        If Me.UiSaleMode = XsSetInfo.UiMode.Jz Then
            Exit Sub
        End If
        ' GlobalJz and JsXsHj run before Hjje is read, so the summary row shows the recalculated
        ' sale and discount totals.
        XsSet.GlobalSale.P_NowJzMode = XsSet.P_NowJzMode
        XsSet.GlobalSale.GlobalJz()
        XsSet.JsXsHj()
        Dim oJz As New XsUi.SaleXj
        oJz.MakeJsJf(XsSet.GetVipJf())
        oJz.XsJe = XsSet.Hjje(HjMode.Xs)
        oJz.Zkje = XsSet.Hjje(HjMode.Zk)
        Dim oJfLj As Decimal = 0
        Dim oJfTotal As Decimal = 0
        If XsSet.isVipJf(oJfLj, oJfTotal) Then
            ' The VIP points tip is skipped when P_Jf_Mode is "ADV".
            If XsSet.P_Jf_Mode <> "ADV" Then
                oJz.ShowJfTs("VIP", oJfLj, oJfTotal)
            End If
        End If
        oJfLj = 0
        oJfTotal = 0
        ' For IC points, JsIC_JF runs on the sale's IC card first, then MakeJsJf is called a
        ' second time with that card before the tip is shown.
        If XsSet.isICJF(oJfLj, oJfTotal) Then
            XsSet.JsIC_JF(XsSet.Xs_IC_Card)
            oJz.MakeJsJf(XsSet.Xs_IC_Card)
            oJz.ShowXx()
            oJz.ShowJfTs("ICVIP", oJfLj, oJfTotal)
        End If
        oSaleView.Additem(oJz)
        ' The new summary row is selected only in SALE; in other modes it is added without moving
        ' the selection.
        If sMode = "SALE" Then
            oSaleView.SelectItem(oJz)
        End If
    End Sub
    Private Sub VisibleObject(ByVal oBj As Object)
        ' Late-bound calls on Object. Equals picks out the one control to show; every other child
        ' of _Parent, the overlay included, is hidden.
        For Each oCtl As Object In _Parent.Controls
            If oCtl.Equals(oBj) = False Then
                oCtl.visible = False
            Else
                oCtl.visible = True
            End If
        Next
    End Sub
    Public Function count() As Integer
        Return oSaleView.Count
    End Function
    Public Sub TouchItemDb(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            ' Syncs the current row before the command runs, so the command acts on the row the
            ' user double-clicked.
            SetNow()
            ' Covers a double-click on the SaleXj summary row. With no payment rows JZMORE runs
            ' and the view jumps to the last row; with payment rows the request is refused with a
            ' message. Exit Sub still runs Finally.
            If sender.Parent.GetType Is GetType(SaleXj) Then
                If XsSet.XsFkItems.Count <= 0 Then
                    Proc_Gm.CallMeSf(Kproc.GetItemById("JZMORE"))
                    oSaleView.MoveToLast()
                    TowScreenSet.TowScreenTools.setSale("", XsSet, oSaleView.oSaleTotal.Xsje)
                Else
                    XsUse.DisplayText = "请先取消结账方式..."
                End If
                Exit Sub
            End If
            ' In Xs mode a double-click on any item runs QXXS and refreshes the second screen.
            If UiSaleMode = XsSetInfo.UiMode.Xs Then
                Proc_Gm.CallMeSf(Kproc.GetItemById("QXXS"))
                TowScreenSet.TowScreenTools.setSale("", XsSet, oSaleView.oSaleTotal.Xsje)
            End If
            If UiSaleMode = XsSetInfo.UiMode.Jz Then
                ' In Jz mode QXXS runs only when the current payment row is the one the view has
                ' selected; in either case the view then jumps to its last row.
                If XsSet.NowXsfk Is Nothing = False Then
                    If XsSet.NowXsfk.Equals(oSaleView.GetXsFkItem) Then
                        Proc_Gm.CallMeSf(Kproc.GetItemById("QXXS"))
                        TowScreenSet.TowScreenTools.setSale("", XsSet, oSaleView.oSaleTotal.Xsje)
                    End If
                    oSaleView.MoveToLast()
                End If
            End If
            Exit Sub
        Catch ex As Exception
            XsClass.XsSetInfo.WriteError(ex, "")
            XsUse.DisplayText = ex.Message
        Finally
            ' The command may have changed the list, so Finally re-syncs the current row, resets
            ' the total bar amounts to zero and gives the view focus for key input.
            SetNow()
            oSaleView.oSaleTotal.ShowXsje(0, 0, 0, 0)
            oSaleView.Focus()
        End Try
    End Sub

    Public Sub TouchItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' For a single click in Xs mode the clicked item becomes current. The right button runs
        ' XSTH; the left button redisplays the Cx panel when oCxL holds Critical items, and
        ' otherwise falls back to ParaRight.
        If UiSaleMode = XsSetInfo.UiMode.Xs Then
            XsSet.NowXs = oSaleView.GetXsItem
            oCxL.oXsNow = XsSet.NowXs
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Proc_Gm.CallMeSf(Kproc.GetItemById("XSTH"))
            End If
            If e.Button = Windows.Forms.MouseButtons.Left Then
                If oCxL.oCxs.Items.Count > 0 Then
                    Try
                        oCxL.ReShow()
                    Catch ex As Exception
                        XsClass.XsSetInfo.WriteError(ex, "")
                        MsgBox(ex.Message & " 查询!!")
                    End Try
                Else
                    UiRightMode = _RightMode.ParaRight
                End If
            End If

        Else
            ' This test reads XsSet.sMode, while SetNow reads Me.sMode; ReSetSMode keeps the two
            ' equal. In SALE the selected payment row becomes NowXsfk; otherwise the selected item
            ' becomes current, or ParaRight is shown when nothing is selected.
            If XsSet.sMode = "SALE" Then
                XsSet.NowXsfk = oSaleView.GetXsFkItem
            Else
                If oSaleView.GetXsItem Is Nothing = False Then
                    XsSet.NowXs = oSaleView.GetXsItem
                    oCxL.oXsNow = XsSet.NowXs
                Else
                    UiRightMode = _RightMode.ParaRight
                End If
            End If
        End If
        oSaleView.oSaleTotal.ShowXsje(0, 0, 0, 0)
    End Sub
    ''' <summary>
    ''' With dKey False only the current-row sync runs and the selection stays where it is; the
    ''' branches otherwise match SetNow.
    ''' </summary>
    Public Sub MoveUp(Optional ByVal dKey As Boolean = True)
        If UiSaleMode = XsSetInfo.UiMode.Xs Then
            If dKey Then
                oSaleView.SelectUp()
            End If
            XsSet.NowXs = oSaleView.GetXsItem
            oCxL.oXsNow = XsSet.NowXs
            ' The empty Then branch leaves the right panel alone while Cx items exist; only an
            ' empty list forces ParaRight.
            If oCxL.oCxs.Items.Count > 0 Then
            Else
                UiRightMode = _RightMode.ParaRight
            End If
        Else
            If XsSet.sMode = "SALE" Then
                If dKey Then
                    oSaleView.SelectUp()
                End If
                XsSet.NowXsfk = oSaleView.GetXsFkItem
            Else
                If dKey Then
                    oSaleView.SelectUp()
                End If
                If Not oSaleView.GetXsItem Is Nothing Then
                    XsSet.NowXs = oSaleView.GetXsItem
                    oCxL.oXsNow = XsSet.NowXs
                Else
                    UiRightMode = _RightMode.ParaRight
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Runs the same sync as MoveUp and MoveNext without moving the selection; TouchItemDb calls it
    ''' before and after its command.
    ''' </summary>
    Private Sub SetNow()
        If UiSaleMode = XsSetInfo.UiMode.Xs Then
            XsSet.NowXs = oSaleView.GetXsItem
            oCxL.oXsNow = XsSet.NowXs
        Else
            If sMode = "SALE" Then
                XsSet.NowXsfk = oSaleView.GetXsFkItem
            Else
                If Not oSaleView.GetXsItem Is Nothing Then
                    XsSet.NowXs = oSaleView.GetXsItem
                    oCxL.oXsNow = XsSet.NowXs
                Else
                    UiRightMode = _RightMode.ParaRight
                End If
            End If
        End If
    End Sub
    Public Sub MoveNext(Optional ByVal dKey As Boolean = True)
        If UiSaleMode = XsSetInfo.UiMode.Xs Then
            If dKey Then
                oSaleView.SelectDown()
            End If
            XsSet.NowXs = oSaleView.GetXsItem
            oCxL.oXsNow = XsSet.NowXs
            If oCxL.oCxs.Items.Count > 0 Then
            Else
                UiRightMode = _RightMode.ParaRight
            End If
        Else
            If sMode = "SALE" Then
                If dKey Then
                    oSaleView.SelectDown()
                End If
                XsSet.NowXsfk = oSaleView.GetXsFkItem
            Else
                If dKey Then
                    oSaleView.SelectDown()
                End If
                If Not oSaleView.GetXsItem Is Nothing Then
                    XsSet.NowXs = oSaleView.GetXsItem
                    oCxL.oXsNow = XsSet.NowXs
                Else
                    UiRightMode = _RightMode.ParaRight
                End If
            End If
        End If

    End Sub
    Public Sub CxDshow(ByVal dShow As Boolean)
        ' The dShow argument is ignored and oCxL.dShow is read instead. True leaves the panel as
        ' it is; False falls back to ParaRight.
        If oCxL.dShow Then
        Else
            UiRightMode = _RightMode.ParaRight
        End If

    End Sub
    Public Sub CxMoveUp()
        ' The Cx list moves only while the Cx panel is the active right mode.
        If UiRightMode <> _RightMode.CxInfo Then Exit Sub
        oCxL.MoveUp()
    End Sub
    Public Sub CxMoveNext()
        If UiRightMode <> _RightMode.CxInfo Then Exit Sub
        oCxL.MoveNext()
    End Sub
    Public Sub XsItemDelete(ByVal sMode As String)
        Try
            ' After the selected row is removed, whatever the view selects next becomes the
            ' current item. Errors are logged and shown rather than raised.
            oSaleView.RemoveItem()

            XsSet.NowXs = oSaleView.GetXsItem
            oCxL.oXsNow = XsSet.NowXs
        Catch ex As Exception
            XsClass.XsSetInfo.WriteError(ex, "")
            MsgBox("XsitemDelete:" & ex.Message)
        End Try
    End Sub
    Public Sub XsOtherItemDelete(ByVal oDel As XsItemInfo, ByVal sMode As String)
        oSaleView.RemoveOtherItem(oDel)

        XsSet.NowXs = oSaleView.GetXsItem
        oCxL.oXsNow = XsSet.NowXs
    End Sub
    Public Sub XsFkItemDelete(ByVal sMode As String)
        ' Payment rows can be removed only in Jz mode.
        If UiSaleMode <> XsSetInfo.UiMode.Jz Then Exit Sub
        oSaleView.RemoveItem()
        XsSet.NowXsfk = oSaleView.GetXsFkItem
    End Sub
    Public Sub FkFsChange(ByVal oXsFkItem As XsClass.XsfkItemInfo)
        ' Only the first payment row whose XsfkItemInfo Equals the argument is redrawn; the loop
        ' stops there.
        For Each oJzitem As SaleJzItem In oSaleView.JzList
            If oJzitem.oXsFkItem.Equals(oXsFkItem) Then
                oSaleView.FkFsChange(oJzitem)
                Exit For
            End If
        Next
    End Sub
    Public Sub BeginAll()
        ' Clears the view's selection.
        oSaleView.SelectItem(Nothing)
    End Sub
    Public Sub EndAll()

    End Sub
    Public Sub New(ByVal oParent As Panel, ByVal oParentRight As Panel, ByVal oParentRightAll As Panel, ByVal oTB As TextBox)
        ' The panels and text box are stored first because NewAddMain, NewAddRight and NewJzok add
        ' their controls to them.
        _Parent = oParent
        _ParentRight = oParentRight
        _ParentRightAll = oParentRightAll
        oTextBox = oTB
        NewAddMain()
        NewAddRight()
        NewJzok()
        ' The fields start at -1, so these first assignments go through the setters: the sale view
        ' becomes the only visible control of _Parent, and ParaRight is shown.
        UiSaleMode = UiMode.Xs
        UiRightMode = _RightMode.ParaRight
    End Sub
    Private Sub JzOk_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs, ByVal sBz As String)
        ' "PRINT" prints through DoReports("22") and then hides the overlay; any other value only
        ' hides it. DoReports returns without printing while XsSet.XsMode is Jz.
        If sBz = "PRINT" Then
            DoReports("22")
            oJzok.Visible = False
        Else
            oJzok.Visible = False
        End If
    End Sub
    Private Sub NewJzok()
        ' The overlay is created hidden and sent to the back until ShowJqOk raises it. Removing
        ' the handler before adding it keeps a single subscription if this method ever runs again;
        ' on a new object the removal has no effect.
        oJzok = New XsUi.JzOk
        oJzok.Visible = False
        oJzok.SendToBack()
        Parent.Controls.Add(oJzok)
        RemoveHandler oJzok.Print_Click, AddressOf JzOk_Print_Click
        AddHandler oJzok.Print_Click, AddressOf JzOk_Print_Click
    End Sub
    Private Sub NewAddMain()
        oSaleView = New XsUi.SaleView
        RemoveHandler oSaleView.oSaleTotal.MouseClickOne, AddressOf TotalClick
        AddHandler oSaleView.oSaleTotal.MouseClickOne, AddressOf TotalClick
        RemoveHandler oSaleView.ItemClick, AddressOf Me.TouchItem
        AddHandler oSaleView.ItemClick, AddressOf Me.TouchItem
        RemoveHandler oSaleView.ItemDbClick, AddressOf TouchItemDb
        AddHandler oSaleView.ItemDbClick, AddressOf TouchItemDb
        RemoveHandler oSaleView.iG_Click, AddressOf Touch_iG_Click
        AddHandler oSaleView.iG_Click, AddressOf Touch_iG_Click
        _Parent.Controls.Add(oSaleView)
        ' The view is added hidden; the UiSaleMode assignment in the constructor makes it visible
        ' through VisibleObject.
        oSaleView.Visible = False
        ' Val reads a leading number, so "15" and "15ms" both give 15, and text with no leading
        ' digits gives 0.
        oSaleView.ISpeed = Val(XsUse.Para.DataSpeed.Value)
        oSaleView.oPara = XsUse.Para
        oSaleView.Dock = DockStyle.Fill
    End Sub

    Public Sub Touch_iG_Click(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent iG_Click()
    End Sub
    Private Sub NewAddRight()
        oCxL = New XsUi.CxLShow
        oCxL.meVer = meVer

        oParaShow = New XsUi.ParaRight
        ' Tells ParaRight whether this is the Lite build.
        If meVer = AppVer.Lite Then
            oParaShow._isLite = True
        Else
            oParaShow._isLite = False
        End If
        oXxShow = New XsUi.XxShow
        oCxL.oParent = Parent
        RemoveHandler oCxL.StartCx, AddressOf StartCx
        AddHandler oCxL.StartCx, AddressOf StartCx
        RemoveHandler oCxL.CxFinish, AddressOf CxFinish
        AddHandler oCxL.CxFinish, AddressOf CxFinish
        RemoveHandler oCxL.ShowCx, AddressOf CxDshow
        AddHandler oCxL.ShowCx, AddressOf CxDshow
        RemoveHandler oCxL.ShowAnything, AddressOf CxShowAnyThing
        AddHandler oCxL.ShowAnything, AddressOf CxShowAnyThing
        RemoveHandler oCxL.ShowAnythingEnd, AddressOf CxShowAnyThingEnd
        AddHandler oCxL.ShowAnythingEnd, AddressOf CxShowAnyThingEnd
        RemoveHandler oParaShow.E_ClickXs, AddressOf ClickXs
        AddHandler oParaShow.E_ClickXs, AddressOf ClickXs
        RemoveHandler oParaShow.E_ClickMode, AddressOf Para_Click
        AddHandler oParaShow.E_ClickMode, AddressOf Para_Click
        oCxL.oPara = XsUse.Para
        ' All three panels share one parent and are docked Fill, so they stack on top of each
        ' other; SetRightMode decides which one is visible.
        _ParentRight.Controls.Add(oParaShow)
        _ParentRight.Controls.Add(oXxShow)
        _ParentRight.Controls.Add(oCxL)
        oCxL.Dock = DockStyle.Fill
        oParaShow.Dock = DockStyle.Fill
        oParaShow._Parent = _Parent
        oParaShow._ParentRight = _ParentRightAll
        oParaShow._TextBox = oTextBox
        oParaShow.Kpro = Kproc
        oParaShow.Acc = Acc
        oXxShow.Dock = DockStyle.Fill
        ' oCxL is given XsSet.Critical here, and LoadXsAll assigns it again after reloading a
        ' sale.
        oCxL.oCxs = XsSet.Critical
        oCxL.oXsNow = XsSet.NowXs
        oCxL.Canckey = Kproc.GetKeysById("QXXS")

    End Sub
    Private Sub ClickXs(ByVal nSl As Decimal, ByVal sSpno As String)
        ' A product click on the parameter panel puts its quantity and code into XsUse before
        ' XsSet adds the product.
        XsUse.Xssl = nSl
        XsUse.Text = sSpno
        XsSet.AddSp("销售", True, False, Nothing, Nothing, True, True)

    End Sub
    Public Sub ClearMe(ByVal sClear As String)
        ' UCase makes the match case-insensitive. "XS" and "ALL" both clear the view, "XSFK" is
        ' accepted with no effect, and unknown values are ignored.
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
            Tools.WriteString("UiSaleMain:XsSet.XsItems.Count 之前..")
            ' Read before ShowJqOk, which calls XsSet.ClearMe; WriteCount therefore receives the
            ' item count of the sale just settled.
            XsCount = XsSet.XsItems.Count
            Tools.WriteString("UiSaleMain:XsSet.XsItems.Count 之后..")
            ' ShowJqOk does nothing unless UiSaleMode is Jz, but the count is written and the
            ' right panel is reset in either case.
            ShowJqOk()
            Tools.WriteString("UiSaleMain:write count before..")
            VposWcf.WriteCount(XsCount)
            Tools.WriteString("UiSaleMain:write count late..")
            Tools.WriteString("UiSaleMain:right para before..")
            UiRightMode = _RightMode.ParaRight
            Tools.WriteString("UiSaleMain:right para last..")
            Tools.WriteString("UiSaleMain:setvalue before..")
            ' SetValue is skipped, with a log line, when oParaShow is missing.
            If oParaShow Is Nothing = True Then
                Tools.WriteString("OparaShow Is Nohting ")
            Else
                oParaShow.SetValue(XsUse)
            End If
            Tools.WriteString("UiSaleMain:setvalue late..")
        Catch ex As Exception
            PublicDim.WriteError(ex, "")
            smartOneLight.Tools.ShowErr(ex, "")
        End Try

    End Sub
    Private Sub ShowJqOk()
        ' Order matters here. Amounts and payment text are read from the view and XsSet before
        ' XsSet.ClearMe and ClearMe("ALL") empty them. EndChange then redraws the total bar from
        ' the cleared state, and the overlay is shown last so it sits on top.
        If UiSaleMode <> UiMode.Jz Then
            Exit Sub
        End If
        Tools.WriteString("parent.Height..before ")
        Dim lTop As Integer = 0
        Dim lLeft As Integer = 0
        ' "/" yields a Double that is rounded to even when stored in an Integer. A parent of 601
        ' and an overlay of 200 give 200.5, stored as 200; 603 gives 201.5, stored as 202.
        lTop = (_Parent.Height - oJzok.Height) / 2
        lLeft = (_Parent.Width - oJzok.Width) / 2
        Tools.WriteString("parent.Height..late ")
        Try
            oJzok.Skje = oSaleView.oJzZq.Skje
            oJzok.Xsje = oSaleView.oSaleTotal.Xsje
            oJzok.Skfs = GetFkfs()

            oJzok.Top = lTop
            oJzok.Left = lLeft

            dJzOk = True
            Tools.WriteString("showxx..before ")
            oJzok.Showxx(meVer)
            Tools.WriteString("showxx..late ")

            Tools.WriteString("XsSet.ClearMe(True, False) before")
            XsSet.ClearMe(True, False)
            Tools.WriteString("XsSet.ClearMe(True, False) late")
            Tools.WriteString("clearMe before")
            ClearMe("ALL")
            Tools.WriteString("clearMe late")
            Tools.WriteString("endchange before")
            ' With "CHANGE", EndChange refreshes the total bar and, once XsItems is empty, also
            ' clears the view and hides the Xj area.
            EndChange("CHANGE")
            Tools.WriteString("endchange late")
            Tools.WriteString("ojzok.visable True")
            oJzok.Visible = True
            oJzok.BringToFront()
            Tools.WriteString("ojzok.visable late")
            XsUse.DisplayText = "结帐成功,按任意键继续收款"
        Catch ex As Exception
            XsClass.XsSetInfo.WriteError(ex, "ShowJqOk From UiSaleMain")
            MsgBox(ex.Message)
        Finally
        End Try

    End Sub
    Private Function GetScanString() As String
        Return PublicDim.sScanString
    End Function
    Private Function GetFkfs() As String
        ' One payment row yields its fkfs value. Any other count, zero included, yields the count
        ' plus a suffix, so three rows give "3种支付形式"; the starting text is replaced on both paths.
        Dim sFkfs As String = "现金支付"
        If XsSet.XsFkItems.Count = 1 Then
            sFkfs = XsSet.XsFkItems(0).Xsfk.fkfs.value
        Else
            sFkfs = (XsSet.XsFkItems.Count).ToString & "种支付形式"
        End If
        Return sFkfs
    End Function
    Public Sub DeleteAllXsFk(ByVal sMode As String)
        ' Bulk removal of payment rows runs only in Jz mode.
        If UiSaleMode <> UiMode.Jz Then
            Exit Sub
        End If
        oSaleView.DeleteAllFk()
    End Sub

    ''' <summary>
    ''' 结账出错了..是Excete错
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub JzError(ByVal dVip As Boolean, ByVal sVipOnlyid As String)
        ' A non-VIP failure shows only a message. A VIP failure opens a JzError dialog holding the
        ' VIP id, with its print request wired to PrintVipOnlyid.
        If dVip = False Then
            MsgBox("结账出错可能是硬盘或数据问题:请致电公司派人员修理!")
        Else
            Dim oFrm As New XsUi.JzError
            oFrm.VipOnlyid = sVipOnlyid
            RemoveHandler oFrm.PrintVipOnlyid, AddressOf PrintVipOnlyid
            AddHandler oFrm.PrintVipOnlyid, AddressOf PrintVipOnlyid
            oFrm.ShowDialog()
        End If

    End Sub
    Private Sub PrintVipOnlyid(ByVal sVipOnlyid As String)
        ' Builds one string for the receipt printer: six line feeds (0 To 5), the ESC ! print-mode
        ' command with Chr(48), a label, the id, then eleven line feeds (0 To 10). The whole
        ' string is sent in a single printString call.
        Dim sString As String = ""
        Dim i As Integer = 0
        For i = 0 To 5
            sString = sString & vbCrLf
        Next
        sString = sString & Chr(27) & "!" & Chr(48)
        sString = sString & "Vip对账码:"
        sString = sString & vbCrLf
        sString = sString & sVipOnlyid
        For i = 0 To 10
            sString = sString & vbCrLf
        Next
        oEscPrint.PrintData.printString(sString)

    End Sub
    Public Sub AddXsItem(ByVal oXsItem As XsClass.XsItemInfo)
        ' Works only in Xs mode. The new row is bound to the view's ISaleI and added, and its item
        ' becomes current for both XsSet and oCxL.
        If UiSaleMode <> UiMode.Xs Then Exit Sub
        Dim oNewXs As New XsUi.SaleItemGroup
        oNewXs.oiSale = oSaleView.ISaleI
        oNewXs.oXsItem = oXsItem
        oNewXs.SetHandler()
        oNewXs.SetValue()
        oSaleView.Additem(oNewXs)
        XsSet.NowXs = oXsItem
        oCxL.oXsNow = oXsItem
    End Sub
    Public Sub LoadXsAll(ByVal sMode As String)
        ' Rebuilds the view from the sale already held in XsSet, and only in Xs mode.
        If UiSaleMode <> UiMode.Xs Then
            Exit Sub
        End If
        ' Any payment row marks the loaded sale as LS in all three sMode copies; otherwise all
        ' three become SALE.
        If XsSet.XsFkItems.Count > 0 Then
            Me.sMode = "LS"
            XsSet.sMode = "LS"
            oSaleView.sMode = "LS"
        Else
            Me.sMode = "SALE"
            XsSet.sMode = "SALE"
            oSaleView.sMode = "SALE"
        End If
        Dim oNewXs As SaleItemGroup = Nothing
        ' Inside this method sMode is the parameter, not the field set just above, so the rows and
        ' the final message follow the caller's value. Rows go straight into ISaleI, and each
        ' stored state is replayed with "NOCHANGE".
        For Each oXs As XsClass.XsItemInfo In XsSet.XsItems
            oNewXs = New XsUi.SaleItemGroup
            oNewXs.oiSale = oSaleView.ISaleI
            oNewXs.sMode = sMode
            oNewXs.oXsItem = oXs
            oNewXs.SetValue()
            oNewXs.SetHandler()
            oSaleView.ISaleI.Additem(oNewXs)
            For Each oState As M_SaleStateItem In oXs.State.M_State
                oNewXs.mStateAdd(oState, "NOCHANGE", sMode, XsUse.Para.ShowYhInfo.Value)
            Next
        Next
        If XsSet.XjZkItems.Count > 0 Then
            oSaleView.ShowXj()
            oSaleView.LoadAllXjzk(XsSet.XjZkItems, sMode)
        End If
        ' Payment rows are numbered from 1 in list order, so three rows get 1, 2 and 3.
        ' AddXsFkItem uses that Index as FkIndex whenever Me.sMode is not SALE.
        If XsSet.XsFkItems.Count > 0 Then
            XsSet.XsMode = XsSetInfo.UiMode.Jz
            Dim nNum As Integer = 1
            For Each oXsFkitem As XsClass.XsfkItemInfo In XsSet.XsFkItems
                oXsFkitem.Index = nNum
                AddXsFkItem(oXsFkitem)
                nNum = nNum + 1
            Next
        End If
        ' oNewXs is set only when at least one sale item was loaded. In that case the Cx list is
        ' reloaded, the last row is selected and scrolled into view, and the current item is
        ' re-read.
        If Not oNewXs Is Nothing Then
            oCxL.oCxs = XsSet.Critical
            oCxL.ReloadCx()
            oCxL.oXsNow = oNewXs.oXsItem
            oSaleView.SelectItem(oSaleView.ISaleI.GetLastItem)
            oSaleView.ISaleI.ScrollControlIntoView(oSaleView.ISaleI.SelectItem)
            XsSet.NowXs = oSaleView.GetXsItem
            If XsSet.XsFkItems.Count > 0 Then
                UiRightMode = _RightMode.ParaRight
            End If
        End If
        ' The info line is chosen by the parameter, case-insensitively; any other value leaves the
        ' line unchanged.
        Select Case UCase(sMode)
            Case "LS"
                oSaleView.ShowXx = "流水号:【" & XsSet.XsUse.SeekLsh & "】(上下键查看,按【取消】键恢复销售)"
            Case "GZ"
                oSaleView.ShowXx = "恢复挂账销售!"
            Case "SALE"
                oSaleView.ShowXx = "通过文件恢复销售状态!"
        End Select
    End Sub
    Public Sub AddXsFkItem(ByVal oXsFkItem As XsClass.XsfkItemInfo)
        ' Works only in Jz mode. In SALE the row is numbered by GetFkCount and selected; otherwise
        ' it keeps its stored Index and the selection stays put. The row becomes NowXsfk in both
        ' cases.
        If UiSaleMode <> UiMode.Jz Then Exit Sub
        Dim oNewitem As New XsUi.SaleJzItem
        oNewitem.oXsFkItem = oXsFkItem
        If sMode = "SALE" Then
            oNewitem.FkIndex = XsSet.GetFkCount()
        Else
            oNewitem.FkIndex = oXsFkItem.Index
        End If
        oSaleView.Additem(oNewitem)
        If sMode = "SALE" Then
            oSaleView.SelectItem(oNewitem)
        End If
        XsSet.NowXsfk = oXsFkItem
    End Sub
    Public Sub SeekLsh(ByVal oLshSeek As LshSeekClass)
        ' A Nothing argument opens no dialog.
        If oLshSeek Is Nothing Then Exit Sub
        Dim oFrm As New XsUi.frmLshSeek
        oFrm.oLshSeek = oLshSeek
        oFrm.LoadLsh()
        oFrm.ShowDialog()
    End Sub
    Public Sub XsToXsFk()
        ' These checks mirror the UiSaleMode setter, which does the actual switch.
        If UiSaleMode = UiMode.Jz Then Exit Sub
        UiSaleMode = UiMode.Jz
    End Sub
    Public Sub XsFkToXs()
        If UiSaleMode = UiMode.Xs Then Exit Sub
        UiSaleMode = UiMode.Xs
    End Sub

    Public Sub BeginChange(ByVal sMode As String)

    End Sub
    Public Sub EndChange(ByVal sMode As String)
        ' Only "CHANGE" refreshes anything.
        If sMode <> "CHANGE" Then Exit Sub
        ' With no Cx items left, the right side goes back to ParaRight and the view's info line is
        ' blanked.
        If XsSet.Critical.Items.Count <= 0 Then
            UiRightMode = _RightMode.ParaRight
            oSaleView.ShowXx = ""
        End If
        oSaleView.ReDrawXjzk()
        oSaleView.oSaleTotal.ShowXj = XsSet.XsUse.Para.Xsxj.Value
        oSaleView.oSaleTotal.XjOk = XsSet.XjOk
        oSaleView.oSaleTotal.Xsje = XsSet.Hjje(HjMode.Xs)
        If XsSet.XsItems.Count <= 0 Then
            oSaleView.ClearMe()
            HideXjZk()
        End If
    End Sub
    Public Sub XsFkBeginChange(ByVal sMode As String)

    End Sub
    Public Sub XsFkEndChange(ByVal sMode As String)
    End Sub
    Public Sub AllStateEndChange(ByVal sMode As String)
        ' The view updates its rows first, then the current item is re-read from the selection.
        oSaleView.AllStateEndChange(sMode)
        XsSet.NowXs = oSaleView.GetXsItem
    End Sub
    Public Sub AllStateBeginChange(ByVal sMode As String)
    End Sub
    Public Sub AllStateEndDelete(ByVal sMode As String)
        ' Same order as AllStateEndChange: the view removes the states, then the current item is
        ' re-read.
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
        ' Works only in Jz mode. The IC card is dropped from the sale only when the card panel is
        ' not visible; a visible card panel keeps it.
        If UiSaleMode <> UiMode.Jz Then
            Exit Sub
        End If
        If oPcard.Visible = False Then
            XsSet.Xs_IC_Card = Nothing
        End If
        oSaleView.ClearXj()
        XsSet.NowXs = oSaleView.GetXsItem
    End Sub
    Public Sub XjZkBeginDeleteed(ByVal oDeleteXj As XsClass.XjZkItemInfo, ByVal sMode As String)
        ' The row is removed when the deletion begins; nothing more happens when it ends.
        oSaleView.RemoveXjzk(oDeleteXj)
    End Sub
    Public Sub XjZkEndDeleteed(ByVal oDeleteXj As XsClass.XjZkItemInfo, ByVal sMode As String)

    End Sub
    Public Sub XjZkBeginChange()

    End Sub
    Public Sub XjZkEndChange(ByVal oMode As String, ByVal oChangeXj As XsClass.XjZkItemInfo)
        ' "ADD", in any case, shows the Xj area before adding the row; other modes are ignored.
        If UCase(oMode) = "ADD" Then
            ShowXjZk()
            oSaleView.AddXjzk(oChangeXj)
        End If
    End Sub
    Public Sub CxShowAnyThing(ByVal sString As String)
    End Sub
    Public Sub CxShowAnyThingEnd(ByVal sString As String)
        ' Clears the status text once the Cx panel finishes showing.
        XsUse.DisplayText = ""

    End Sub
    Public Sub CxAddFirst()
    End Sub
    Public Sub CxAdded(ByVal oCx As CxCritical.Critical, ByVal iNow As Integer, ByVal iAll As Integer, ByVal dbIsOpened As Boolean)
    End Sub
    Public Sub CxShowEnd()
        ' Shows the Cx panel's current entry and clears the status text.
        oCxL.ShowNow()
        XsUse.DisplayText = ""
    End Sub
    Public Sub StartCx()
        ' Empties the Cx panel. The overload with arguments below passes the promotion selection
        ' on to XsSet.StartCx.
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
        ' With no Cx items the right side falls back to ParaRight; otherwise visibility is
        ' rechecked through CxDshow before oCxL recalculates.
        If XsSet.Critical.Items.Count <= 0 Then
            UiRightMode = _RightMode.ParaRight
        Else
            CxDshow(oCxL.dShow)
            oCxL.MakeCxslAfter()
        End If
    End Sub
    Public Sub StartCx(ByVal oCx As CxCritical.Critical, ByVal oCx0SelectEd As System.Collections.Generic.List(Of seaPosTableInfo.Cx0Selected), ByVal oCx1SelectEd As System.Collections.Generic.List(Of seaPosTableInfo.Cx1Selected))
        XsSet.StartCx(oCx, oCx0SelectEd, oCx1SelectEd)
    End Sub
    Public Sub CxFinish()
        UiRightMode = _RightMode.ParaRight
    End Sub

    Public Sub DoReports(ByVal sReportsId As String)
        ' Ids that are blank or spaces only are ignored, and every id is refused while
        ' XsSet.XsMode is Jz. UCase has no effect on digit ids. Branches without Exit Sub simply
        ' run to the end of the method.
        If sReportsId.Trim = "" Then Exit Sub
        If XsSet.XsMode = UiMode.Jz Then
            XsUse.DisplayText = "处于结账模式下,不允许使用F4功能"
            Exit Sub
        End If
        If UCase(sReportsId) = "50" Then
            recover_Apay_Dll(False)
            Exit Sub
        ElseIf UCase(sReportsId) = "555" Then
            show_Task_Job_Windows()
            Exit Sub
        ElseIf UCase(sReportsId) = "451" Then
            Tools.Make_Pd_XsShared()
            Exit Sub
        ElseIf UCase(sReportsId) = "04" Then
            ' "04" runs ZdJg(True) and then falls through to the end.
            XsSet.ZdJg(True)
        ElseIf UCase(sReportsId) = "13" Then
            XsSet.active_KarGo()
            Exit Sub
        ElseIf UCase(sReportsId) = "11" Then
            Dim oFrm As New frmshowNotifyText
            oFrm.showMode = frmshowNotifyText.E_Show_Mode.Help
            Call oFrm.ShowDialog()
            Exit Sub
        ElseIf UCase(sReportsId) = "7" Then
            ' Panel-style ids clear the search box through E_SetSrBox("") and then hand a fixed
            ' word to Para_Click.
            RaiseEvent E_SetSrBox("")
            Para_Click("QDT")
            Exit Sub
        ElseIf UCase(sReportsId) = "6" Then
            RaiseEvent E_SetSrBox("")
            Para_Click("VIPJFDH")
            Exit Sub
        ElseIf UCase(sReportsId) = "66" Then
            RaiseEvent E_SetSrBox("")
            Para_Click("VIPJFDH_DJ")
            Exit Sub
        ElseIf UCase(sReportsId) = "333" Then
            Dim _UpdateTools As New VerUpdateTools.VerUpdateTools()
            ' "333" needs the current version first; the "ERR:" result aborts with a message
            ' before the update copy.
            Dim ss2 As String = Tools.get_Seapos_ver()

            If ss2 = "ERR:" Then
                MsgBox("不能得到当前版本,准备升级失败!")
                Exit Sub
            End If

            _UpdateTools.Copy_Update_Rar_To_Can("seapos", ss2)
            Exit Sub
        ElseIf UCase(sReportsId) = "16" Then
            ' "16" and "15" are refused with a notice when the IC card type is "不启用".
            If XsUse.Para.ICCardType.Value = "不启用" Then
                ShowMU("IC卡", "没有启用IC不能使用此功能", "1", "1", "", System.Drawing.Color.Yellow)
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
                ShowMU("IC卡", "没有启用IC不能使用此功能", "1", "1", "", System.Drawing.Color.Yellow)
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
        ElseIf UCase(sReportsId) = "8" Then
            XsSet.Canc_3Pay()
            Exit Sub
        ElseIf UCase(sReportsId) = "9" Then
            RaiseEvent E_SetSrBox("")
            Para_Click("KQ")
            Exit Sub
        ElseIf UCase(sReportsId) = "1" Then
            XsSet.SeekVip("")
            Exit Sub
        ElseIf UCase(sReportsId) = "444" Then
            Try
                ' Any answer other than "Y" cancels. Exit Sub inside the Try still runs Finally,
                ' so the progress-form close call is made even when the form was never opened.
                If smartOneLight.GetMsg.YesNo("是否清理系统空间?", "NO", "系统提示") <> "Y" Then
                    Exit Sub
                End If
                Tools.ShowVipForm("清理空间", "正在释放系统空间....", "", False)
                If My.Computer.FileSystem.DirectoryExists(PPara.WcfDpath & "\EFDay") Then
                    My.Computer.FileSystem.DeleteDirectory(PPara.WcfDpath & "\EFDay", FileIO.DeleteDirectoryOption.DeleteAllContents)
                End If
            Catch ex As Exception
                smartOneLight.Tools.ShowErr(ex, "")
            Finally
                Tools.ShowVipForm("清理空间", "正在释放系统空间....", "", True)
            End Try
        ElseIf UCase(sReportsId) = "100" Then
            XsUse.DisplayText = "强制向服务器传送数据..."
            VposWcf.setCanSend()
        ElseIf UCase(sReportsId) = "777" Then
            ' "777" writes canSend=True into the [Send] section of DataChanged.Ini under the setup
            ' path.
            MicrocodeStrIoClass.GetS.WIni(XsUse.Para.WcfSetupPath & "\DataChanged.Ini", "Send", "canSend", "True")
            XsUse.DisplayText = "Set CanSend=True"
        ElseIf UCase(sReportsId) = "4343" Then
            Try
                ' "4343" deletes a file at a fixed path if it exists; errors are logged and shown.
                If My.Computer.FileSystem.FileExists("d:\AutoRun") Then
                    My.Computer.FileSystem.DeleteFile("d:\autoRun")
                End If
            Catch ex As Exception
                XsClass.XsSetInfo.WriteError(ex, "")
                MsgBox(ex.Message)
            End Try
        ElseIf UCase(sReportsId) = "4141" Then
            ' "4141" deletes the update folder when it exists, and the notice appears only after
            ' the delete succeeds.
            If My.Computer.FileSystem.DirectoryExists(PPara.WcfUpdatePath) Then
                Try
                    My.Computer.FileSystem.DeleteDirectory(PPara.WcfUpdatePath, FileIO.DeleteDirectoryOption.DeleteAllContents)
                    ShowMU("手动升级模式", "系统通知服务升级程序" & vbCrLf & " 如有新版本将自动升级!!", "1", "1", "", System.Drawing.Color.Red)
                Catch ex As Exception
                    XsClass.XsSetInfo.WriteError(ex, "")
                    MsgBox(ex.Message)
                End Try
            End If
        ElseIf UCase(sReportsId) = "123" Then
            RaiseEvent E_SetSrBox("")
            ' "123" needs at least one sale item and a current item; it then opens the product
            ' lookup for the current item's spno in the configured Scno.
            If XsSet.XsItems.Count <= 0 Then
                Exit Sub
            End If
            If XsSet.NowXs Is Nothing Then
                Exit Sub
            End If
            Dim oFrm As New frm_Seek_SpInfo
            Try
                oFrm.spno = XsSet.NowXs.Sc0.spno.value
                oFrm.Sc = XsUse.Para.Scno.Value
                oFrm.ShowDialog()
            Catch ex As Exception
                XsClass.XsSetInfo.WriteError(ex, "")
                MsgBox(ex.Message)
            Finally
                If Not oFrm Is Nothing Then
                    oFrm.Dispose()
                End If

            End Try
        ElseIf UCase(sReportsId) = "#####123!!!!!!!!!!!!!!" Then
            RaiseEvent E_SetSrBox("")
            If XsSet.XsItems.Count <= 0 Then
                Exit Sub
            End If
            If XsSet.NowXs Is Nothing Then
                Exit Sub
            End If
            Dim oFrm As New XsUi.frmSpxx
            Try
                oFrm.oSc0 = XsSet.NowXs.Sc0
                oFrm.ShowDialog()
            Catch ex As Exception
                XsClass.XsSetInfo.WriteError(ex, "")
                MsgBox(ex.Message)
            Finally
                If Not oFrm Is Nothing Then
                    oFrm.Dispose()
                End If
            End Try
        ElseIf UCase(sReportsId) = "22" Then
            RaiseEvent E_SetSrBox("")
            If XsUse.isTrue(XsUse.Para.Print.Value) = False Then
                MsgBox("已经禁止打印!!")
                Exit Sub
            End If
            XsSet.EscPrint.PrintBackFile()

        ElseIf UCase(sReportsId) = "321@@@!!!!~~~" Then
            RaiseEvent E_SetSrBox("")
            ' Builds one SpxxShow per sale item, in list order, and centres the form on _Parent.
            If XsSet.XsItems.Count <= 0 Then
                Exit Sub
            End If
            Dim oFrm As New XsUi.frmSpxxGrid
            Try
                oFrm.oScList = New List(Of seaPosTableInfo.SpxxShow)
                For Each oXs As XsClass.XsItemInfo In XsSet.XsItems
                    oFrm.oScList.Add(CovertSpxxShow(oXs.Sc0))
                Next
                oFrm.Top = (_Parent.Height - oFrm.Height) / 2
                oFrm.Left = (_Parent.Width - oFrm.Width) / 2
                oFrm.ShowDialog()
            Catch ex As Exception
                XsClass.XsSetInfo.WriteError(ex, "")
                MsgBox(ex.Message)
            Finally
                ' The list is cleared before the form is disposed.
                If Not oFrm.oScList Is Nothing Then
                    oFrm.oScList.Clear()
                End If
                If Not oFrm Is Nothing Then
                    oFrm.Dispose()
                End If
            End Try
        ElseIf UCase(sReportsId) = "111" Then
            Dim sRuning As String = "running"
            ' "111" reads state from the [Last] section of Ts.Ini, defaulting to "OK". "RUNNING"
            ' in any case blocks; otherwise LastTime is reset to 00:00:00.
            sRuning = MicrocodeStrIoClass.GetS.RIni(XsUse.Para.WcfSetupPath & "\Ts.Ini", "Last", "state", "OK")
            If UCase(sRuning) = "RUNNING" Then
                MsgBox("收款机正在更新数据...请稍后再试!")
                Exit Sub
            End If
            MicrocodeStrIoClass.GetS.WIni(XsUse.Para.WcfSetupPath & "\Ts.Ini", "Last", "LastTime", "00:00:00")
            MsgBox("已经设置下一次更新为：更新【本日】所有修改的商品!!")
        ElseIf UCase(sReportsId) = "000" Then
            Try
                ' Here only "N" cancels. The setup folder is created if missing before
                ' meGetAll.Ini is written.
                If MicrocodeStrIoClass.GetMsg.YesNo("全部下载数据!收款机可能在一段时间内变慢几秒钟,是否继续??" & vbCrLf & "如果网络不通!请不要使用此功能!!!", "NO", "系统提示") = "N" Then
                    Exit Sub
                End If
                If My.Computer.FileSystem.DirectoryExists(XsUse.Para.WcfSetupPath) = False Then
                    My.Computer.FileSystem.CreateDirectory(XsUse.Para.WcfSetupPath)
                End If
                MicrocodeStrIoClass.GetS.WIni(XsUse.Para.WcfSetupPath & "\meGetAll.Ini", "get", "whoe", "SeaPos")
            Catch ex As Exception
                XsClass.XsSetInfo.WriteError(ex, "")
                MsgBox("指令性重载数据...错误!!")
            End Try
        ElseIf UCase(sReportsId) = "000000" Then
            ' "000000" is skipped on Lite. Ts.Ini [last] MODE must equal "OK" (the default when
            ' absent) and AccData.Mdb must exist; only then is the file deleted.
            If meVer = AppVer.Lite Then Exit Sub
            If MicrocodeStrIoClass.GetMsg.YesNo("全部下载数据!收款机可能在几分钟内不能扫描商品,是否继续??" & vbCrLf & "如果网络不通!请不要使用此功能!!!", "NO", "系统提示") = "N" Then
                Exit Sub
            End If
            Try
                Dim sRuning As String = ""
                sRuning = MicrocodeStrIoClass.GetS.RIni(XsUse.Para.WcfSetupPath & "\Ts.Ini", "last", "MODE", "OK")

                If sRuning <> "OK" Then
                    MsgBox("服务正在下载信息.不能使用此功能,稍后再试!!->" & sRuning)
                    Exit Sub
                End If

                If My.Computer.FileSystem.FileExists(XsUse.Para.WcfDpath & "\AccData.Mdb") = False Then
                    MsgBox("数据库文件不存在,可能正在进行,强制性加载!!")
                    Exit Sub
                End If
                My.Computer.FileSystem.DeleteFile(XsUse.Para.WcfDpath & "\AccData.Mdb")
                XsUse.DisplayText = "已经清除本地数据库.并重新下载..."
            Catch ex As Exception
                XsClass.XsSetInfo.WriteError(ex, "")
                MsgBox("强制性加载数据出错!!请稍后再试")
            End Try

        ElseIf UCase(sReportsId) = "78" Then
            ' "78" opens the notice form only when the notify table exists and has rows.
            If XsSet.notifyAccept_WTab Is Nothing = True Then
                Exit Sub
            End If
            If XsSet.notifyAccept_WTab.Rows.Count <= 0 Then
                Exit Sub
            End If
            Dim oFrm As New frmShowNotify
            oFrm.ShowDialog()
        ElseIf UCase(sReportsId) = "991" Then
            ' Ids 991 to 995 pass their last digit to Show99Url.
            Show99Url("1")
        ElseIf UCase(sReportsId) = "992" Then
            Show99Url("2")
        ElseIf UCase(sReportsId) = "993" Then
            Show99Url("3")
        ElseIf UCase(sReportsId) = "994" Then
            Show99Url("4")
        ElseIf UCase(sReportsId) = "995" Then
            Show99Url("5")
        ElseIf UCase(sReportsId) = "999" Then
            RaiseEvent E_FixDb("强力修复...")
        ElseIf UCase(sReportsId) = "999999" Then
            Xs999999()
        End If

    End Sub
    Private Sub Show99Url(ByVal sId As String)
        ' The column name is "Para" plus the id, so "3" reads Para3 from the Gmpara row whose id
        ' is Online_Url; the zipped table that comes back is unzipped before use. sId only ever
        ' comes from fixed literals in DoReports.
        Dim sFiled As String = "Para"
        Try
            sFiled = "Para" & sId
            Tools.ShowVipForm("正在访问Internet...", "正在打开服务器的线上地址消息...." & sId, "", False)
            Dim oGetWcf As New GetWcfDataSet.AccWcfData(XsUse.Para.WcfSetupFile)
            Dim aZip() As Byte = oGetWcf.GetZipDataTable("select  top 1 " & sFiled & " from Gmpara where id='Online_Url'")
            Dim oTable As DataTable = ZipDbClass.DSClass.UnZipDataTable(aZip)

            ' An empty result shows a notice and exits; the first cell of the first row, after
            ' replPara, is shown in a maximized browser form.
            If oTable.Rows.Count <= 0 Then
                Tools.ShowVipFormFix("线上地址没有设置", "线上地址没有设置,无法打开网站", "", False)
                Exit Sub
            End If
            Dim sHtml As String = oTable.Rows(0)(0).ToString
            ' The inner Try shows browser errors on their own, so the outer handler sees only
            ' fetch and unzip errors.
            Try
                Dim oFrmWeb As New frmWebBrow
                oFrmWeb.sHtmlFile = Tools.replPara(sHtml)
                oFrmWeb.WindowState = FormWindowState.Maximized
                oFrmWeb.ShowDialog()
            Catch ex As Exception
                smartOneLight.Tools.ShowErr(ex, "")
            End Try

        Catch ex As Exception
            smartOneLight.Tools.ShowErr(ex, "")
        Finally
            ' Finally closes the progress form on every path, including the early exit for an
            ' empty table.
            Tools.ShowVipForm("显示详细...", "正在打开服务器的消息...." & sId, "", True)
        End Try
    End Sub
    Private Sub Xs999999()
        ' Continues only when the password dialog is not cancelled ("NO_PASS"), the entry equals
        ' the current date formatted yyyyMMdd, and the confirmation is not answered "N".
        Dim sPass As String = Tools.GetPassWord("GM密码", "*")
        If sPass = "NO_PASS" Then
            Exit Sub
        Else
            If sPass <> Format(Now(), "yyyyMMdd") Then
                Exit Sub
            End If
        End If
        Dim sInfo As String = ""
        sInfo = "这是强制修复销售数据库的方式有几点需要注意:" & vbCrLf
        sInfo = sInfo & "1.最好在【没有未上传】的销售数据时才能使用" & vbCrLf
        sInfo = sInfo & "2.如果存在未上传的数据依然要使用此功能,最好告知服务商!!" & vbCrLf
        sInfo = sInfo & "3.再次强调,在使用此功能之前请告知公司，或通知系统维护人员." & vbCrLf & vbCrLf
        sInfo = sInfo & "   是否使用此功能??."
        If MicrocodeStrIoClass.GetMsg.YesNo(sInfo & vbCrLf, "NO", "系统提示") = "N" Then
            Exit Sub
        End If
        ' Backups go into one folder per day under WcfPath\Xs999999, which is created when
        ' missing.
        Dim sMuluPath As String = XsUse.Para.WcfPath.Value & "\Xs999999\" & Format(Now, "yyyy-MM-dd")
        If My.Computer.FileSystem.DirectoryExists(sMuluPath) = False Then
            My.Computer.FileSystem.CreateDirectory(sMuluPath)
        End If
        Dim sXsFile As String = XsUse.Para.XsDataPath & "\Xs" & Replace(XsUse.Ny, "-", "") & ".Mdb"
        Dim sXsSharedFile As String = XsUse.Para.XsDataPath & "\XsShared.Mdb"
        Dim sBakupFile As String = sMuluPath & "\Xs" & Replace(XsUse.Ny, "-", "") & ".Mdb"
        Dim sBakupSharedFile As String = sMuluPath & "\XsShared.Mdb"
        Dim nFileNumber As Integer = 1
        Dim dCanCopy As Boolean = False
        ' Looks for the first free numeric suffix from 1 to 100, checked against the main backup
        ' name only; the shared backup takes the same suffix. For example, with suffixes 1 and 2
        ' already present, both new backups end in 3.
        For nFileNumber = 1 To 100
            If My.Computer.FileSystem.FileExists(sBakupFile & nFileNumber.ToString) = False Then
                sBakupFile = sBakupFile & nFileNumber.ToString
                sBakupSharedFile = sBakupSharedFile & nFileNumber.ToString
                dCanCopy = True
                Exit For
            End If
        Next
        If dCanCopy = False Then
            MsgBox("数据备份次数太多，今天已经超过99次!!,所以无法使用此功能")
            Exit Sub
        End If
        Dim bOK As Boolean = False
        Try
            ' Opens AccXs in mode 2 and then mode 1 and counts rows in xs, xsfk and XsState. If
            ' every query succeeds, bOK stays False and the files are left alone; any exception
            ' sets bOK True, which lets the repair go ahead.
            AccXs.SetMode(2)
            AccXs.Open()
            AccXs.RunOneOne("select count(*) from xs", "V")
            AccXs.RunOneOne("select count(*) from xsfk", "V")
            AccXs.RunOneOne("select count(*) from XsState", "V")
            AccXs.Close()
            AccXs.SetMode(1)
            AccXs.Open()
            AccXs.RunOneOne("select count(*) from xs", "V")
            AccXs.RunOneOne("select count(*) from xsfk", "V")
            AccXs.RunOneOne("select count(*) from XsState", "V")
            AccXs.Close()
            bOK = False
        Catch ex As Exception
            AccXs.Close()
            bOK = True
            XsUse.DisplayText = "可以修复"
            XsClass.XsSetInfo.WriteError(ex, "")
        End Try
        If bOK = False Then
            MsgBox("数据文件没有问题!!如果还是不能结账请联系维护人员!!")
            Exit Sub

        End If
        Try
            ' Both copies are made before either delete, so an exception during either copy leaves
            ' both originals in place. After success the user has to restart.
            My.Computer.FileSystem.CopyFile(sXsFile, sBakupFile)
            My.Computer.FileSystem.CopyFile(sXsSharedFile, sBakupSharedFile)
            My.Computer.FileSystem.DeleteFile(sXsFile)
            My.Computer.FileSystem.DeleteFile(sXsSharedFile)
            MsgBox("自动修复已经完成，必须退出系统重新进入才能正常使用!!")
        Catch ex As Exception
            MsgBox("自动修复数据没有成功!!请联系维护人员!!")
            XsUse.DisplayText = ex.Message
            XsClass.XsSetInfo.WriteError(ex, "")
        End Try
        Exit Sub
    End Sub

    Private Function CovertSpxxShow(ByVal oSc0 As seaPosTableInfo.sc0Info) As seaPosTableInfo.SpxxShow
        ' Copies each field's .value into a flat SpxxShow for the product grid.
        Dim oSpxx As New seaPosTableInfo.SpxxShow
        oSpxx.Spno = oSc0.spno.value
        oSpxx.longmc = oSc0.longmc.value
        oSpxx.spgg = oSc0.spgg.value
        oSpxx.dw = oSc0.dw.value
        oSpxx.flno = oSc0.flno.value
        oSpxx.mrcs = oSc0.mrcs.value
        oSpxx.gz = oSc0.gz.value
        oSpxx.lsj = oSc0.lsj.value
        oSpxx.jhj = oSc0.jhj.value
        oSpxx.pfj = oSc0.pfj.value
        oSpxx.hyj = oSc0.hyj.value
        oSpxx.psj = oSc0.psj.value
        Return oSpxx
    End Function
    Private Sub Para_Click(ByVal sMode As String)
        ' Dispatch is case-insensitive. PLATFORM and FRESH return without acting, so DoReports id
        ' "2" does nothing beyond clearing the search box, and unknown words are ignored.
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
                VipJfDh("")
            Case "VIPJFDH_DJ"
                VipJfDh_DJ("")
            Case "KQ"
                getKq()
            Case "PLATFORM"
                Return
            Case "FRESH"
                Return
            Case "QDT"
                Dim oFrm As New frmQdtSelect
                oFrm.ShowDialog()
                ' The QDT dialog is disposed once it closes.
                oFrm.Dispose()
            Case "QUICKSEEK"
                Tools.ShowSeekQuick(oTextBox)
        End Select

    End Sub

    ''' <summary>
    ''' Flag 1 is FLAG_ICC_FORCE_CONNECTION. A nonzero result from InternetCheckConnection means the
    ''' URL was reachable. An empty URL comes from a missing RemoteServer key. Where wininet cannot be
    ''' loaded (not Windows) the till counts as offline.
    ''' </summary>
    Public Function IfOnline(ByVal sRul As String) As Boolean
        Try
            ' Only DllNotFoundException is caught here, so other exceptions reach the caller;
            ' getKq calls this outside its Try.
            Return InternetCheckConnection(sRul, 1, 0) <> 0
        Catch ex As DllNotFoundException
            Return False
        End Try
    End Function
    Public Sub getKq()
        ' Element 2 of the card read is the employee id; an empty value shows a failure notice and
        ' nothing is written.
        Dim aKq() As String = Tools.GetVipCardId("KQ")
        If aKq(2) = "" Then
            ShowMU("打卡失败!", "未搜集到员工卡信息!!", "1", "1", "", System.Drawing.Color.Red)
            Exit Sub
        End If
        Dim sTsql As String = "insert into attendanceMd(ny,ask,askid,ctime,employeesid,chgdate,chgtime,chgmode,onlyid) "
        Dim sNowTime As String = Format(Now(), "HH:mm:ss")
        Dim sNy As String = Format(Now(), "yyyy-MM-dd")
        Dim sOnline As String = "N"
        Dim sOnline_Url As String = ""
        ' RemoteServer comes from the [Wcf] section of the setup file. The online result is stored
        ' as "Y" or "N" in chgmode and also picks the wording of the success notice.
        sOnline_Url = MicrocodeStrIoClass.GetS.RIni(XsUse.Para.WcfSetupFile, "Wcf", "RemoteServer", "")
        If IfOnline(sOnline_Url) = True Then
            sOnline = "Y"
        Else
            sOnline = "N"
        End If
        sTsql = sTsql & " values "
        ' Placeholders are replaced as plain text. ASKID and EID have single quotes doubled, so
        ' a'b becomes a''b; the date, time and Guid values come from Format and NewGuid.
        sTsql = sTsql & "('@NY@','S','@ASKID@','@CTIME@','@EID@','@CHGDATE@','@CHGTIME@','@CHGMODE@','@ONLYID@')"
        sTsql = Replace(sTsql, "@NY@", sNy)
        sTsql = Replace(sTsql, "@ASKID@", Replace(XsSet.XsUse.Sc, "'", "''"))
        sTsql = Replace(sTsql, "@CTIME@", sNowTime)
        sTsql = Replace(sTsql, "@EID@", Replace(aKq(2), "'", "''"))
        sTsql = Replace(sTsql, "@CHGDATE@", sNy)
        sTsql = Replace(sTsql, "@CHGTIME@", sNowTime)
        sTsql = Replace(sTsql, "@CHGMODE@", sOnline)
        sTsql = Replace(sTsql, "@ONLYID@", Guid.NewGuid().ToString)
        Try
            ' The same insert runs under AccXs mode 1 and then mode 2. A failure in the first
            ' skips the second and setCanSend, and the success notice appears only after all three
            ' steps.
            AccXs.SetMode(1)
            AccXs.RunSqlIud(sTsql)

            AccXs.SetMode(2)
            AccXs.RunSqlIud(sTsql)
            VposWcf.setCanSend()
            Dim sAddInfo As String = ""
            If sOnline = "Y" Then
                sAddInfo = "【在线采集】"
            Else
                sAddInfo = "【离线采集】"
            End If
            ShowMU("考勤打卡成功!!" & sAddInfo, "当前打卡时间:" & sNowTime, "1", "1", "", System.Drawing.Color.Yellow)
        Catch ex As Exception
            XsClass.XsSetInfo.WriteError(ex, "")
            MsgBox("考勤打卡错误!!" & vbCrLf & ex.Message)
        End Try
    End Sub
    Public Sub ShowSeekICVip(ByVal sBz As String, ByVal sShow As String, ByVal oIC As ICCard_APP.ICProperty, ByVal oXsSet As XsSetInfo)
        ' After the dialog closes, the method returns on cancel, a blank mode or id, or a missing
        ' IC card. Otherwise a VipICFillV2 result starting "OK:" gives a yellow success notice,
        ' and any other result is shown in red as it stands.
        Dim oFrm As New XsUi.frmSeekICVip
        oFrm.oXsSet = oXsSet
        oFrm.sBz = sBz
        oFrm._CancKey = Kproc.GetKeysById("QXXS")
        oFrm.sShow = sShow
        oFrm.oIC = oIC
        oFrm.ShowVipInfo()
        oFrm.ShowDialog()
        If oFrm.Canc Then Exit Sub
        If oFrm.sMode = "" Then Exit Sub
        If oFrm._Id = "" Then Exit Sub
        If oFrm.oIC Is Nothing Then Exit Sub
        Dim sResult As String = ""
        sResult = XsSet.VipICFillV2(oFrm.sMode, oIC, oFrm.sPass, oFrm.sValue)
        If Mid(sResult, 1, 3) = "OK:" Then
            ShowMU("操作成功!!", "成功!请重新查询会员信息确认操作!", "1", "1", "", System.Drawing.Color.Yellow)
        Else
            ShowMU("错误(Error)", sResult, "1", "1", "", System.Drawing.Color.Red)
        End If
    End Sub
    Public Sub ShowSeekVip(ByVal sBz As String, ByVal sShow As String, ByVal oCardItem As XsClass.XsCardItemInfo, ByVal oXsSet As XsSetInfo)
        ' Same flow as ShowSeekICVip, but for a card item, using VipFill with the dialog's ids,
        ' password, value and pay mode plus the card's dh value.
        Dim oFrm As New XsUi.frmSeekVip
        oFrm.oXsSet = oXsSet
        oFrm.sBz = sBz
        oFrm._CancKey = Kproc.GetKeysById("QXXS")
        oFrm.sShow = sShow
        oFrm.oCardItem = oCardItem
        oFrm.LoadColor()
        oFrm.ShowVipInfo()
        oFrm.ShowDialog()
        If oFrm.Canc = True Then Exit Sub
        If oFrm.sMode = "" Then Exit Sub
        If oFrm._Id = "" Then Exit Sub
        If oFrm.oCardItem Is Nothing Then Exit Sub
        Dim sResult As String = ""
        sResult = XsSet.VipFill(oFrm.sMode, oFrm._Id, oFrm._MingId, oFrm.sPass, oFrm.sValue, oFrm.p_pay_mode, "", oCardItem.Card.dh.value)
        If Mid(sResult, 1, 3) = "OK:" Then
            ShowMU("操作成功!!", "成功!请重新查询会员信息确认操作!", "1", "1", "", System.Drawing.Color.Yellow)
        Else
            ShowMU("错误(Error)", sResult, "1", "1", "", System.Drawing.Color.Red)
        End If
    End Sub

    Private Sub ShowMU(ByVal sTitle As String, ByVal sShow As String, ByVal nNow As String, ByVal nCs As String, ByVal sTempFile As String, ByVal cBcolor As System.Drawing.Color)
        ' The title gets a counter suffix, so "1" and "1" add "(第1/1次提醒)". Each "@/" becomes a
        ' line break, so "a@/b" shows on two lines. The form is modal and is disposed after it
        ' closes.
        Dim oFrm As New frmMustShowUpdate
        oFrm.sTitle = sTitle & "(第" & nNow.ToString & "/" & nCs & "次提醒)"
        oFrm.sShow = Replace(sShow, "@/", vbCrLf)
        oFrm.BackColor = cBcolor
        oFrm.ShowDialog()
        oFrm.Dispose()
    End Sub
    Public Sub Show_Hide_ICVip(ByVal oIC As ICCard_APP.ICProperty)
        ' Nothing hides the card panel and clears both card fields; an IC card otherwise replaces
        ' any ordinary card shown.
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
        ' Shows the first SaleCardItems entry. dMode controls visibility only when a card exists;
        ' with no cards the panel is always hidden.
        If XsSet.SaleCardItems.Count <= 0 Then
            oPcard.oCard = Nothing
            oPcard.oIC = Nothing
            oPcard.Visible = False
        Else
            oPcard.oIC = Nothing
            oPcard.oCard = XsSet.SaleCardItems(0)
            oPcard.ShowValue()
            oPcard.Visible = dMode
        End If

    End Sub
    Public Sub VipJfDh_DJ(Optional sVip_Id As String = "")
        Dim sPass As String = Tools.GetPassWord("请扫描积分兑换码!", "")
        ' Both "NO_PASS" and empty input stop before XsSet is called.
        If sPass = "NO_PASS" Then Exit Sub
        If sPass = "" Then
            Exit Sub
        End If
        Dim sReturn As String = XsSet.VipSubJfdh_Dj(sPass)
    End Sub

End Class
