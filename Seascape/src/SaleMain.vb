Option Explicit On

Imports System
Imports System.IO
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Timers
Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.Data
Imports XsUi

Imports XsClass
Imports smartOneLight
Imports smartOneLight.Tools
Imports seaPosTableInfo
Imports VposWcfClass
Imports MyResource
Imports Proc_Sf
Imports Aclas_Ps1_API
Imports MicrocodeShared
Imports MicrocodeShared.MicrocodeStrIoClass
Imports ProcInfoClass
Imports TowScreenSet.TowScreenTools
Imports DogRock
Imports Y_UI


''' <summary>
''' Main sales screen. Every key reaching the input box labm goes through MeKeyDown, which picks
''' SaleKeyDown or JzKeyDown from XsSet.XsMode. Timers drive the clock, checkout reminders, push
''' polling and scale polling. Showing and hiding the form starts and stops those timers.
''' </summary>
Public Class SaleMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Bound to a new frm_Get_3Space_Input when SaleMain is constructed.
    ''' </summary>
    Dim frm_input As New frm_Get_3Space_Input
    ''' <summary>
    ''' Stays True until SaleMain_Load has started T_push. SaleMain_VisibleChanged restarts the push
    ''' timer only once this is False, so the first showing relies on Load to start it.
    ''' </summary>
    Private d_push_first_Run As Boolean = True
    ''' <summary>
    ''' Set True whenever the form hides or closePlatform runs, and cleared when the form is shown
    ''' again. get_Push_info checks it after stopping T_push, so a tick already queued does no
    ''' network work while the screen is away.
    ''' </summary>
    Private d_Stop_Push As Boolean = False
    ''' <summary>
    ''' Initialised to True here.
    ''' </summary>
    Private dKeyOver As Boolean = True
    ''' <summary>
    ''' Filled with today's date on every activation. Ttime_Tick returns before refreshing the
    ''' sync-config version label while this is still empty.
    ''' </summary>
    Private sPrevDate As String = ""

    ''' <summary>
    ''' One DZCdata instance is reused for every scale reading. Each call to getPlatformValueBySpxx
    ''' or getPlatformValueByKey overwrites its nSl and nJe before handing it on.
    ''' </summary>
    Private oDzcData As New DZCdata
    ''' <summary>
    ''' The quick keypad form toggled by labKey_Click. It is kept for the form's lifetime and hidden
    ''' rather than disposed.
    ''' </summary>
    Private frmSl As New frmQuickSl
    ''' <summary>
    ''' Created on demand by Show_Self_Sale_Para. It stays Nothing until then, which chg_Self_Main
    ''' checks before using it.
    ''' </summary>
    Private Self_Sale_ As Self_Sale
    Private UisaleMain As UiSaleMain
    Private KeyMessage As New WindowKeys
    ''' <summary>
    ''' Last text passed to ShowSrXx. ShowSrxxBmV2 and ShowSrxxBm read it.
    ''' </summary>
    Private _Srxx As String = ""
    ''' <summary>
    ''' Display mode that came with _Srxx. ShowSrxxBm picks its background colour from it.
    ''' </summary>
    Private _ShowMode As XsClass.XsUseInfo.ShowMode = XsUseInfo.ShowMode.Srxx
    ''' <summary>
    ''' When True, the next unhandled key in SaleKeyDown empties labm before its text is used, and
    ''' the flag is cleared.
    ''' </summary>
    Private isDisPlay As Boolean = False
    ''' <summary>
    ''' When True, labm_KeyPress swallows the next character and resets the flag. A key already
    ''' consumed as a function therefore does not also type into the input box.
    ''' </summary>
    Private isProcOk As Boolean = False
    ''' <summary>
    ''' Re-entrancy guard for MeKeyDown, so a second key arriving while a handler runs (for example
    ''' during DoEvents or a modal dialog) is dropped.
    ''' </summary>
    Private isRun As Boolean = False
    ''' <summary>
    ''' Blocks CheckMessage from starting again on a later clock tick while its browser dialogs are
    ''' still open.
    ''' </summary>
    Private isShowWeb As Boolean = False

    ''' <summary>
    ''' Last non-"R" mode given to ShowtmrDataXx. TimerStop_Tick uses "STOP" or "NOSEND" to choose
    ''' which flash to run.
    ''' </summary>
    Private _StopMode As String = "STOP"
    ''' <summary>
    ''' Serial scanner port. It is created only when Para.ini names a ScanerPort.
    ''' </summary>
    Private axcom As MSCommLib.MSComm
    ''' <summary>
    ''' A System.Timers.Timer, so Elapsed runs on a thread-pool thread. T_push_Elapsed must
    ''' therefore marshal to the UI thread before touching controls.
    ''' </summary>
    Private T_push As New System.Timers.Timer


    ''' <summary>
    ''' Scale device. setPlatform creates it lazily the first time the scale is enabled, and it is
    ''' kept afterwards.
    ''' </summary>
    Private aPlatform As I_PC_Aclas

    ''' <summary>
    ''' Background colour alternated by TimerStop_Tick in NOSEND mode. It is re-randomised each time
    ''' the flash starts.
    ''' </summary>
    Public FlashColor As Color = Color.DarkMagenta

    ''' <summary>
    ''' Signature used to marshal the modal web-message dialog onto the UI thread through Invoke.
    ''' </summary>
    Delegate Sub D_S_WebMessage(ByVal sHtmlFile As String, ByVal sOther As String)
    Public ShowWebMess As D_S_WebMessage = AddressOf ShowWebMessageForm

    ''' <summary>
    ''' Lets the thread-pool push timer run get_Push_info on the UI thread.
    ''' </summary>
    Private Delegate Sub D_TW_Show_get_Push_info()
    Private TW_Show_get_Push_info As D_TW_Show_get_Push_info = AddressOf get_Push_info

    ''' <summary>
    ''' Lets status text coming from VposWcf callbacks be written to labels on the UI thread.
    ''' </summary>
    Delegate Sub D_S_tmrDataXx(ByVal sString As String, ByVal sMode As String)
    Private S_tmrDataXx As D_S_tmrDataXx = AddressOf ShowtmrDataXx

    ''' <summary>
    ''' Set while showUpdateTs has an update dialog open, so an overlapping call returns without
    ''' opening a second one.
    ''' </summary>
    Private dUpdateShow As Boolean = False


    ''' <summary>
    ''' Opens the SonItemKey dialog only when Kproc reports the current procedure item as a parent.
    ''' The dialog shares this form's XsSet and Kproc and is disposed once it closes.
    ''' </summary>
    Private Sub ShowZkDp()
        If Not Kproc.CheckIfParent(XsSet.NowProcItem) Then Exit Sub

        Dim frmzk As New SonItemKey
        frmzk.XsSet = XsSet
        frmzk.Kproc = Kproc
        frmzk.ShowDialog()
        If Not frmzk Is Nothing Then
            frmzk.Dispose()
            frmzk = Nothing
        End If


    End Sub
    Private Sub ShowZkQt()

    End Sub
    Private Sub ShowZkXj()
    End Sub
    Private Sub ShowQt()

    End Sub
    ''' <summary>
    ''' Invoke runs ShowWebMessageForm on the UI thread and blocks the caller until the modal
    ''' browser closes. CheckMessage therefore shows its files one after another.
    ''' </summary>
    Private Sub ShowWebMessage(ByVal sHtmlFile As String, ByVal sOther As String)

        Me.Invoke(ShowWebMess, New Object() {sHtmlFile, sOther})

    End Sub
    Private Sub ShowWebMessageForm(ByVal sHtmlFile As String, ByVal sOther As String)
        Dim MFrm As New frmWebBrow
        MFrm.sHtmlFile = sHtmlFile
        MFrm.ShowDialog()
    End Sub
    ''' <summary>
    ''' Points the print, customer-display and cash-drawer ESC objects at the given sale context.
    ''' Their field replacement and number lookup then resolve against that XsSetInfo. It must run
    ''' after SetXsSet has assigned those objects.
    ''' </summary>
    Public Shared Sub SetXsSetDelegate(ByVal oXsSet As XsSetInfo)

        PublicDim.oEscPrint.ReplFieldValue = AddressOf oXsSet.ReplFieldValue
        PublicDim.oEscDisPlay.ReplFieldValue = AddressOf oXsSet.ReplFieldValue
        PublicDim.oEscOpenBox.ReplFieldValue = AddressOf oXsSet.ReplFieldValue

        PublicDim.oEscPrint.GetForNum = AddressOf oXsSet.GetForNum
        PublicDim.oEscDisPlay.GetForNum = AddressOf oXsSet.GetForNum
        PublicDim.oEscOpenBox.GetForNum = AddressOf oXsSet.GetForNum

    End Sub
    ''' <summary>
    ''' Attaches the shared sale context to the current user, the account connections and the three
    ''' ESC output objects. XsUse is cleared first and then reassigned.
    ''' </summary>
    Public Shared Sub SetXsSet()


        XsSet.XsUse = Nothing
        XsSet.XsUse = XsUse
        XsSet.SetAcc(Acc, AccXs)
        XsSet.EscDisPlay = oEscDisPlay
        XsSet.EscOpenBox = oEscOpenBox
        XsSet.EscPrint = oEscPrint


    End Sub

    ''' <summary>
    ''' On-screen function keys enter the same path as the physical keyboard. The key is combined
    ''' with whatever modifiers are held, so holding Ctrl while touching F10 reaches the Ctrl+F10
    ''' branch of SaleKeyDown.
    ''' </summary>
    Private Sub TouchGn(ByVal sId As String, ByVal sKey As String, ByVal oKey As System.Windows.Forms.Keys)

        Dim e As New KeyEventArgs(oKey Or Control.ModifierKeys)
        MeKeyDown(e)


    End Sub
    Public Sub sale_IG_Click()
        set_Show_INput()

    End Sub
    ''' <summary>
    ''' Brings back the top input panel and leaves an empty, focused input box. This is the state
    ''' most key branches return to.
    ''' </summary>
    Private Sub set_Show_INput()
        PTop.Visible = True
        labm.Text = ""
        labm.Focus()
    End Sub
    Private Sub showMust(ByVal sText As String)
        Dim MFrm As New frmMustShow
        MFrm.sShow = sText
        MFrm.ShowDialog()

    End Sub
    ''' <summary>
    ''' On the 蓝海版 edition the notice is spoken instead of shown. Otherwise a dialog titled with the
    ''' reminder count appears, with every "@/" in the text turned into a line break. For example
    ''' nNow "2" and nCs "5" give the title 第2/5次提醒.
    ''' </summary>
    Private Shared Sub ShowUpdate(ByVal sTitle As String, ByVal sShow As String, ByVal nNow As String, ByVal nCs As String, ByVal sTempFile As String)

        If PublicDim.meVer = XsSetInfo.AppVer.蓝海版 Then
            XsSetInfo.Say("有新版本升级," & sShow, 1)
        Else
            Dim MFrm As New frmMustShowUpdate
            MFrm.sTitle = "第" & nNow.ToString & "/" & nCs & "次提醒"
            MFrm.sShow = Replace(sShow, "@/", vbCrLf)
            MFrm.ShowDialog()
        End If

    End Sub
    Dim showUpdateNow As d_showUpdate
    ''' <summary>
    ''' Shows a reminder only while the form is visible, no other reminder is open, and the current
    ''' count does not exceed the limit (both compared with Val). For example nNow "6" with nCs "5"
    ''' shows nothing. The count is written to sTempFile\sTitle.Ini only after the blocking Invoke
    ''' returns, meaning once the dialog has been closed.
    ''' </summary>
    Private Sub showUpdateTs(ByVal sTitle As String, ByVal sShow As String, ByVal nNow As String, ByVal nCs As String, ByVal sTempFile As String)

        If Not Me.Visible Then Exit Sub
        If dUpdateShow Then Exit Sub
        If Val(nNow) <= Val(nCs) Then
            dUpdateShow = True
            showUpdateNow = New d_showUpdate(AddressOf ShowUpdate)
            Me.Invoke(showUpdateNow, New Object() {sTitle, sShow, nNow, nCs, sTempFile})


            dUpdateShow = False
            GetS.WIni(sTempFile & "\" & sTitle & ".Ini", "RunMode", "CsNow", nNow)
        End If


    End Sub
    ''' <summary>
    ''' Unconditional variant with the count fixed at 1 of 1 and no file written.
    ''' </summary>
    Private Sub showUpdateTsNew(ByVal sXx As String)

        If Not Me.Visible Then Exit Sub
        showUpdateNow = New d_showUpdate(AddressOf ShowUpdate)
        Me.Invoke(showUpdateNow, New String() {"升级提示", sXx, 1, 1, ""})


    End Sub

    Private Delegate Sub d_showUpdate(ByVal sTitle As String, ByVal sShow As String, ByVal nNow As String, ByVal nCs As String, ByVal sTempFile As String)

    Private Sub SetSpeed(ByVal sMode As String, ByVal sValue As String)

        labSpeed.Text = sValue


    End Sub
    Private Sub SetTextBox(ByVal sText As String)

        labm.Text = sText

    End Sub
    Private Sub ClearData()

    End Sub

    ''' <summary>
    ''' paneKey turns black while the form has focus and red when it loses it, giving the cashier a
    ''' visible keyboard-focus cue.
    ''' </summary>
    Private Sub SaleMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        paneKey.BackColor = Color.Black
        sPrevDate = Format(Date.Now, "yyyy-MM-dd")
    End Sub

    Private Sub SaleMain_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate

        paneKey.BackColor = Color.Red


    End Sub
    Public Sub hideJzForm()
        If UisaleMain.oJzok.Visible Then
            UisaleMain.oJzok.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Runs before control-level key handling. Any command key therefore pulls focus back to labm
    ''' and hides the checkout-complete panel. Tab returns False without reaching the base
    ''' processing.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        labm.Focus()

        If UisaleMain.oJzok.Visible Then
            UisaleMain.oJzok.Visible = False
        End If
        If keyData = System.Windows.Forms.Keys.Tab Then Return False

        Return MyBase.ProcessCmdKey(msg, keyData)

    End Function
    ''' <summary>
    ''' Single entry point for key handling from labm, touch keys and ProcessCmdKey paths.
    ''' Exceptions are logged and shown so one failing key does not break the screen. Finally always
    ''' clears isRun, even on error, so the next key is accepted.
    ''' </summary>
    Private Sub MeKeyDown(e As KeyEventArgs)
        hideJzForm()
        If isRun Then Exit Sub
        Try
            isRun = True
            If XsSet.XsMode = XsSetInfo.UiMode.普通收款模式 Then
                SaleKeyDown(e)
            Else
                JzKeyDown(e)

            End If
        Catch EX As Exception

            WriteError(EX)
            MsgBox(EX.Message)

        Finally
            isRun = False
            ' A window the key opened and closed (running, 清理空间) leaves the keyboard to the main menu under Mono.
            If Me.Visible AndAlso Form.ActiveForm IsNot Me Then Me.Activate()
        End Try


    End Sub
    ''' <summary>
    ''' Shared by the W key and the sale view's title click. It does nothing unless the sale view is
    ''' currently showing push information.
    ''' </summary>
    Public Sub show_Push_Windows()
        If Not UisaleMain.oSaleView.is_push_Showing() Then Exit Sub
        Dim frm As New frm_Take_Away_Show
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Text that is_Public_Do accepts is treated as a command line, never as a barcode. Backspace
    ''' reopens the input panel, Enter runs it through Run_Public_Do under "T_Sale", and every other
    ''' key returns early. These checks therefore come before any function-key handling.
    ''' </summary>
    Private Sub SaleKeyDown(e As KeyEventArgs)
        If e.KeyCode = System.Windows.Forms.Keys.Back And is_Public_Do(labm.Text) Then
            set_Show_INput()
            Exit Sub

        ElseIf is_Public_Do(labm.Text) Then
            PTop.Visible = False

            Application.DoEvents()

        End If

        If e.KeyCode = System.Windows.Forms.Keys.Space Then
            Exit Sub
        End If

        If e.KeyCode = System.Windows.Forms.Keys.Enter And is_Public_Do(labm.Text) Then
            Try
                XsSet.Run_Public_Do("T_Sale", labm.Text)


            Catch ex As Exception
                ' A failing public command is only logged, and the input panel is still reset
                ' afterwards.
                smartOneLight.Tools.WriteError(ex, "PUBLIC_DO")
            End Try

            set_Show_INput()
            Exit Sub
        End If
        If is_Public_Do(labm.Text) Then Exit Sub
        If PTop.Visible = False Then set_Show_INput()


        Dim iKey As Integer

        ' QXXS names a configurable key in Kproc. Alt plus that key clears the whole sale after a
        ' confirmation that defaults to YES.
        iKey = Kproc.GetKeysById("QXXS")
        If e.Alt And e.KeyCode = iKey Then
            If GetMsg.YesNo("是否全部清除??", "YES", "系统提示") = "N" Then Exit Sub
            XsSet.ClearMe(True, True)
            e.Handled = True
            Me.Activate()
            Exit Sub
        End If
        ' W shows the push window but does not return, so the key continues into the branches
        ' below.
        If e.KeyCode = Keys.W Then show_Push_Windows()
        If e.KeyCode = Keys.Insert Then
            e.Handled = True
            Tools.ShowSeekQuick(labm)
        End If
        ' F6 clears the input and calls VOU_Get. isProcOk makes labm_KeyPress drop the character
        ' that follows.
        If e.KeyCode = Keys.F6 Then
            e.Handled = True
            XsUse.Text = ""
            labm.Text = ""
            isProcOk = True

            XsSet.VOU_Get()
            labm.Focus()
            Exit Sub


        End If
        ' F7 needs an existing current sale line. Only the first 15 characters of the entered
        ' requirement are stored in other1, so a 20-character entry keeps its first 15.
        If e.KeyCode = Keys.F7 Then
            If XsSet.NowXs Is Nothing Then
                XsUse.DisplayText = "请销售商品再进行【顾客需求设置】。"
                e.Handled = True
                labm.Text = ""
                Exit Sub
            End If
            Dim kw As String = getKw()
            If kw.Trim = "" Then Exit Sub
            XsSet.NowXs.Xs.other1.value = Mid(kw, 1, 15)
            UisaleMain.oSaleView.ReSetItemShow()
        End If
        ' Ctrl+Alt+Shift+Q closes the second-screen form. Ctrl+Alt+Shift+T opens it, but only when
        ' isTowScreen is "Y".
        If e.Control And e.Alt And e.Shift And e.KeyCode = Keys.Q Then
            CloseFrmTow()
            Me.Activate()
            Exit Sub

        End If
        If e.Control And e.Alt And e.Shift And e.KeyCode = Keys.T Then
            If XsUse.Para.isTowScreen.Value = "Y" Then
                showFrmTow(PPara.WcfPath.Value, sSea_Path)
                Me.Activate()
                Exit Sub
            End If


        End If

        If e.KeyCode = Keys.Home Then
            UisaleMain.SetRightMode(XsSetInfo._RightMode.信息模式)
        ElseIf e.KeyCode >= Keys.D0 And e.KeyCode <= Keys.D9 Then

            isProcOk = False
        ElseIf e.KeyCode >= Keys.NumPad0 And e.KeyCode <= Keys.NumPad9 Then
            isProcOk = False
        ElseIf e.KeyCode = Keys.Escape Then
            If GetMsg.YesNo("是否退出本界面??", "NO", "系统提示") = "N" Then Exit Sub
            If Not getPasswordIfOk(XsUse.Para.Out.Value, "请输入界面退出密码") Then Exit Sub
            XsSet.ClearMe(True, True)
            Me.Hide()
            setSale("", XsSet, UisaleMain.oSaleView.oSaleTotal.Xsje)
            Me.Owner.Activate()
        ElseIf e.KeyCode = Keys.Enter Then

            If labm.Text.Trim = "" Then
                labm.Text = ""
                Exit Sub
            End If
            Dim Skey As String = labm.Text.Trim
            labm.Text = ""
            Application.DoEvents()
            XsUse.Text = Skey
            ' A card held by XsSet is dropped when the card panel is not visible, so an earlier
            ' card does not carry over to this sale line.
            If Not pCard.Visible Then
                If Not XsSet.Xs_IC_Card Is Nothing Then
                    XsSet.Xs_IC_Card = Nothing
                End If
            End If
            ' Unregistered copies refuse a new line once the sale already has RegSaleCount items.
            ' With a count of 2 and two lines on the ticket, the third Enter is rejected.
            If PublicDim.isReg = False Then
                If UisaleMain.oSaleView.ISaleI.Items.Count >= PublicDim.RegSaleCount Then
                    MsgBox("非授权版本!最多限制销售【" & PublicDim.RegSaleCount.ToString & "】个品种!!")
                    Exit Sub
                End If
            End If

            isProcOk = False
            XsSet.AddSp("销售", True, False, Nothing, Nothing, True, True)

            ' Both account connections are closed after each added item, and the subtotal rounding
            ' check runs before the second screen is refreshed.
            Acc.Close()
            Acc.CloseAdox()
            SetXjQL()
            If XsUse.Para.isTowScreen.Value = "Y" Then
                setSale("", XsSet, UisaleMain.oSaleView.oSaleTotal.Xsje)

            End If

        ElseIf e.KeyCode = Keys.Home Then
            UisaleMain.CxMoveUp()
        ElseIf e.KeyCode = Keys.End Then
            UisaleMain.CxMoveNext()
        ElseIf e.KeyCode = Keys.Up Then
            UisaleMain.MoveUp(True)
            setSale("", XsSet, UisaleMain.oSaleView.oSaleTotal.Xsje)

        ElseIf e.KeyCode = Keys.Down Then

            UisaleMain.MoveNext(True)
            setSale("", XsSet, UisaleMain.oSaleView.oSaleTotal.Xsje)

        ElseIf e.Control And e.KeyCode = Keys.F10 Then
            labm.Text = ""
            XsSet.OtherM1_Update()
        ElseIf e.Control And e.KeyCode = Keys.F11 Then
            labm.Text = ""
            XsSet.Old4442_Update()
        Else
            ' F4 with the typed code 888 reloads all cached sale data, and with 1111 shows the
            ' price-table counts. Any other text falls through to normal key mapping.
            If e.KeyCode = Keys.F4 Then


                If labm.Text = "888" Then

                    labm.Text = ""
                    SetMemoryDataAll()
                    Exit Sub


                End If

                If labm.Text = "1111" Then
                    labm.Text = ""
                    checkOff()
                    Exit Sub


                End If

            End If
            If isDisPlay Then
                labm.Text = ""
                isDisPlay = False
            End If
            ' Any other key: the typed text becomes XsUse.Text so the mapped function can read it,
            ' and the second screen is refreshed before dispatch.
            XsUse.Text = labm.Text.Trim
            setSale("", XsSet, UisaleMain.oSaleView.oSaleTotal.Xsje)

            ' In this mode a plain letter key is swallowed. Keys.A turns into "A", which the
            ' string contains, whereas names such as "F1" or "Up" do not occur in it.
            If meVer = 2 Then
                If "abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLMNOPQRSTUVWXYZ".Contains(e.KeyCode.ToString) Then
                    e.Handled = True
                    Exit Sub
                End If
            End If
            ' Kproc maps the key to a procedure item, and the item is passed to all five handlers
            ' in turn. If the first pass leaves a SonProcItem, that item goes through the same
            ' five handlers.
            XsSet.NowProcItem = Kproc.GetItemByKey(e.KeyCode)

            If Not XsSet.NowProcItem Is Nothing Then
                ' The id match is case-insensitive, and recover_Apay_Dll(True) runs before any
                ' handler sees the Alipay item.
                If UCase(XsSet.NowProcItem.Id) = UCase("Alipay") Then recover_Apay_Dll(True)
                Proc_Gm.CallMeSf(XsSet.NowProcItem)
                Proc_Qt.CallMeSf(XsSet.NowProcItem)
                Proc_ZkXj.CallMeSf(XsSet.NowProcItem)
                Proc_ZkQt.CallMeSf(XsSet.NowProcItem)
                Proc_Zkdp.CallMeSf(XsSet.NowProcItem)
                If Not XsSet.SonProcItem Is Nothing Then
                    Proc_Gm.CallMeSf(XsSet.SonProcItem)
                    Proc_Qt.CallMeSf(XsSet.SonProcItem)
                    Proc_ZkXj.CallMeSf(XsSet.SonProcItem)
                    Proc_ZkQt.CallMeSf(XsSet.SonProcItem)
                    Proc_Zkdp.CallMeSf(XsSet.SonProcItem)
                End If


                ' After dispatch the sub-item is reset, the box cleared, and isProcOk set so the
                ' key's character is not typed into labm. The subtotal rounding check runs before
                ' the second screen is updated.
                labm.Text = ""
                XsSet.SonProcItem = Nothing
                isProcOk = True
                SetXjQL()
                setSale("", XsSet, UisaleMain.oSaleView.oSaleTotal.Xsje)

                labm.Focus()
                e.Handled = True

            End If
        End If

    End Sub
    ''' <summary>
    ''' Applies the subtotal rounding (XJQL) automatically. It only runs for stores listed under
    ''' [autoQl] autoQl_Md and when P_XjQl is "Y". A subtotal of 12.37 truncates to 12.3, differs,
    ''' and triggers XjQl; 12.30 is left alone. An existing XJQL line stops it, so the rounding is
    ''' added at most once per sale.
    ''' </summary>
    Public Sub SetXjQL()

        Dim sMdlist As String = GetS.RIni(XsUse.Para.WcfParaSetupFile, "autoQl", "autoQl_Md", "")
        If sMdlist.Trim = "" Then Exit Sub
        If Not CheckStrInList(sMdlist, XsUse.Sc, 4) Then Exit Sub
        If P_XjQl <> "Y" Then Exit Sub
        Dim XjHj As Decimal = XsSet.Hjje(XsSetInfo.HjMode.子项)
        Dim xjHj2 As Decimal = System.Math.Truncate(XjHj * 10) / 10
        If XjHj = xjHj2 Then Exit Sub
        Dim od As XjZkItemInfo
        For Each od In XsSet.XjZkItems
            If UCase(od.XjZk.spno.value) = "XJQL" Then Exit Sub
        Next
        XsSet.XjQl()

    End Sub
    ''' <summary>
    ''' Key handling while the checkout panel is active. The confirm key comes from the JZ section
    ''' of the setup file and is parsed as a Keys name, for example "F12". A name that fails to
    ''' parse, including a wrong-case one with this default case-sensitive Parse, leaves Enter in
    ''' place and shows a warning.
    ''' </summary>
    Private Sub JzKeyDown(e As KeyEventArgs)
        isProcOk = False

        Dim skey As String = smartOneLight.Tools.RIni(XsUse.Para.WcfParaSetupFile, "JZ", "结账确认按键", "Enter")
        Dim iKey As Keys = Keys.Enter
        Try
            iKey = [Enum].Parse(GetType(Keys), skey)
        Catch ex As Exception
            XsUse.DisplayText = "设置结账确认键失败,使用默认回车确认"
        End Try
        ' The confirm key completes the checkout and closes the account connections. It then sends
        ' sale, paid and change amounts to the second screen, with errors logged and shown instead
        ' of leaving the key handler.
        If e.KeyCode = iKey Then


            e.Handled = True
            Try
                XsSet.JzOk()
                Acc.Close()
                Acc.CloseAdox()
                XsUse.Text = ""
                labm.Text = ""
                setXsOk(UisaleMain.oJzok.XsjeString, UisaleMain.oJzok.SkjeString, UisaleMain.oJzok.ZqjeStringTowScreen)
                isProcOk = True
            Catch ex As Exception
                WriteError(ex)
                MsgBox(ex.Message)
            End Try

            Exit Sub

        End If
        If e.Control And e.KeyCode = Keys.F11 Then
            labm.Text = ""
            XsSet.Old4442_Update()
            Exit Sub
        End If


        ' Up and Down move through payment lines only when there is at least one.
        If e.KeyCode = Keys.Up Then
            If XsSet.XsFkItems.Count <= 0 Then Exit Sub
            UisaleMain.MoveUp(True)


        ElseIf e.KeyCode = Keys.Down Then
            If XsSet.XsFkItems.Count <= 0 Then Exit Sub
            UisaleMain.MoveNext(True)

        Else
            ' Outside SALE mode every key is swallowed. Only the QXXS key leaves that mode,
            ' restoring SALE, clearing the sale and returning the right pane to information mode.
            If XsSet.sMode <> "SALE" Then
                e.Handled = True
                If e.KeyCode = Kproc.GetKeysById("QXXS") Then

                    UisaleMain.ReSetSMode("SALE")
                    XsSet.ClearMe(True, True)

                    UisaleMain.UiRightMode = XsSetInfo._RightMode.信息模式


                    XsUse.DisplayText = "恢复到正常销售模式!"

                End If
                Exit Sub
            End If
            ' Escape is refused during checkout, so the screen cannot be left with a payment half
            ' done.
            If e.KeyCode = Keys.Escape Then
                XsUse.DisplayText = "处于结账模式!不允许退出"
                Exit Sub
            ElseIf e.KeyCode = Keys.F6 Then
                e.Handled = True
                XsUse.Text = ""
                labm.Text = ""
                isProcOk = True

                XsSet.VOU_Get()
                labm.Focus()
                Exit Sub
            End If

            ' Checkout dispatches mapped function keys through Proc_Gm only, unlike the five
            ' handlers used in sale mode.
            e.Handled = True

            XsUse.Text = labm.Text.Trim
            XsSet.NowProcItem = Kproc.GetItemByKey(e.KeyCode)

            If Not XsSet.NowProcItem Is Nothing Then
                Proc_Gm.CallMeSf(XsSet.NowProcItem)
                If Not XsSet.SonProcItem Is Nothing Then
                    Proc_Gm.CallMeSf(XsSet.SonProcItem)
                End If

                XsSet.SonProcItem = Nothing


                XsUse.Text = ""
                labm.Text = ""
                isProcOk = True
                labm.Focus()
                Exit Sub
            End If
            ' Empty and non-numeric entries are dropped, and numeric ones are cleared too. Every
            ' path here leaves labm empty.
            If labm.Text = "" Then
                XsUse.Text = ""
                labm.Text = ""
                e.Handled = True
                isProcOk = True
                labm.Focus()
                Exit Sub
            End If
            If Not IsNumeric(labm.Text) Then
                XsUse.Text = ""
                labm.Text = ""
                e.Handled = True
                isProcOk = True
                labm.Focus()
                Exit Sub
            End If

            XsUse.Text = ""
            labm.Text = ""

        End If

        Exit Sub

    End Sub
    Private Sub MeKeyUP(e As KeyEventArgs)
    End Sub
    Private Sub ShowXX(ByVal sXX As String)
        Dim sRr As String
        If Mid(sXX.Trim, 1, 1) = "/" Then
            sRr = Mid(sXX.Trim, 2, sXX.Trim.Length)
        Else
            sRr = sXX
        End If

    End Sub

    ''' <summary>
    ''' One-second style housekeeping. It updates the clock, mail badge, checkout reminder,
    ''' data-change flash and web messages, plus the receipt template and sync-config version
    ''' labels. Any error is logged so the timer keeps running.
    ''' </summary>
    Private Sub Ttime_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ttime.Tick
        Try
            labT.Text = "计算机时间:" & Format(Date.Now, "yyyy-MM-dd HH:mm:ss")

            checkNotify()

            ShowJzTs()

            ShowVer_ChgSp()

            CheckMessage()
            Dim sPodVer As String = ""

            sPodVer = Server_POD.Check_POD()
            lab_Pod_Ver.Text = "小票版本:" & sPodVer


            If sPrevDate.Trim = "" Then Exit Sub
            Dim sNowDate As String = Format(Date.Now, "yyyy-MM-dd")
            If Not sPrevDate = sNowDate Then
                sPrevDate = Format(Date.Now, "yyyy-MM-dd")
            End If
            Dim sVerNow As String = smartOneLight.Tools.RIni(XsUse.Para.WcfParaSetupFile, "Ver", "Ver", "")
            If sVerNow.Trim = "" Then sVerNow = "(无配置文件版本号)"
            lab_Cods_Ver.Text = "同步器配置版本号:" & sVerNow


        Catch ex As Exception
            WriteError(ex, "Ttime")
        End Try


    End Sub
    ''' <summary>
    ''' Both dates use yyyy-MM-dd and compare correctly as text. The time is compared to Rjts as
    ''' text too, so Rjts must use the same HH:mm:ss form. A past business date after the reminder
    ''' time warns about checkout, and a future business date warns of a wrong date.
    ''' </summary>
    Private Sub ShowJzTs()
        Dim sTm As String = Format(Date.Now, "HH:mm:ss")
        Dim sDt As String = Format(Date.Now, "yyyy-MM-dd")
        Dim sShow As Boolean = False
        Dim sShow2 As String = "请注意,到了结账时间"
        If XsUse.Ny < sDt And sTm > XsUse.Para.Rjts.Value Then
            sShow = True
        End If
        If XsUse.Ny > sDt Then
            sShow = True
            sShow2 = "请注意,日期错误!!"
        End If
        ' While a warning applies, _Ts alternates between OK and NO on each tick to make it flash.
        ' Once the warning stops, it is set back to OK a single time.
        If sShow Then
            If UisaleMain.oParaShow._Ts = "OK" Then
                UisaleMain.oParaShow.SetNyTs("NO", sShow2, XsUse)
            Else
                UisaleMain.oParaShow.SetNyTs("OK", sShow2, XsUse)

            End If

        Else
            If Not UisaleMain.oParaShow._Ts = "OK" Then
                UisaleMain.oParaShow.SetNyTs("OK", sShow2, XsUse)

            End If

        End If

    End Sub
    ''' <summary>
    ''' Shows any file in d:\WebMessage other than .ini and .exe files in a modal browser, once per
    ''' batch. The SEE/ME flag in Show.ini is set to OK after the loop, so the files reappear only
    ''' after that flag is reset.
    ''' </summary>
    Private Sub CheckMessage()
        If Not Me.Visible Then Exit Sub
        If isShowWeb Then Exit Sub
        Dim sWebFile As String
        If Not My.Computer.FileSystem.DirectoryExists("d:\WebMessage") Then Return

        sWebFile = ""
        sWebFile = GetS.RIni("d:\WebMessage\Show.ini", "SEE", "ME", "NO")
        If sWebFile <> "OK" Then
            Dim p As String() = Directory.GetFiles("d:\WebMessage")
            If p.Length <= 0 Then Exit Sub
            Dim s As String = ""
            For Each sLine As String In p
                s = Path.GetExtension(sLine)

                If Not (UCase(s) = ".INI" Or UCase(s) = ".EXE") Then
                    isShowWeb = True
                    Try
                        ShowWebMessage(sLine, "")
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If


            Next
            isShowWeb = False
            GetS.WIni("d:\WebMessage\Show.ini", "SEE", "ME", "OK")


        End If
        Return


    End Sub

    ''' <summary>
    ''' InitData needs the panels created by InitializeComponent, so it must stay after that call.
    ''' </summary>
    Public Sub New()
        ' 该调用是 Windows 窗体设计器所必需的。
        Me.InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化。
        InitData()


    End Sub

    Private Sub LabTimer_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles LabTimer.Paint


    End Sub

    ''' <summary>
    ''' Stops the scale and push timers so no tick fires into a closing form.
    ''' </summary>
    Private Sub SaleMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        closePlatform(True)

    End Sub
    Private Sub SetRegInfo()
        If PublicDim.isReg Then
            labShowtmrData.Text = "注册用户:【" & PPara.Mc.Value & "】正版无限制"
        Else
            labShowtmrData.Text = "试用版用户:【" & PPara.Mc.Value & "】"
        End If

    End Sub
    ''' <summary>
    ''' Self-service buttons: PRINTXP prints report 22. ALIPAY and HYKJZ first speak a scan prompt,
    ''' then they and every other id are looked up in Kproc and sent to Proc_Gm.
    ''' </summary>
    Private Sub Self_Sale_Gn(ByVal sGn As String, ByVal sOther As String)
        If sGn = "PRINTXP" Then
            UisaleMain.DoReports("22")
        Else
            If sGn = "ALIPAY" Then
                XsSetInfo.Say("请在扫描窗口,扫描您的支付码!", 1)
            End If
            If sGn = "HYKJZ" Then
                XsSetInfo.Say("请扫描你的会员码", 1)
            End If
            Proc_Gm.CallMeSf(Kproc.GetItemById(sGn))
        End If


    End Sub

    ''' <summary>建立销售界面(UiSaleMain), 并接上它、销售场景与销售现场的回调</summary>
    Private Sub InitData()
        ' UiSaleMain takes ownership of the layout panels and the input box.
        UisaleMain = New UiSaleMain(PMain, PRightMid, PRight, labm)
        UisaleMain.oPcard = pCard
        AddHandler UisaleMain.iG_Click, AddressOf sale_IG_Click
        AddHandler UisaleMain.E_FixDb, AddressOf FixDb
        AddHandler UisaleMain.E_SetSrBox, AddressOf SetTextBox
        AddHandler XsUse.ShowSrXx, AddressOf ShowSrXx
        ' SetXsSet must run before SetXsSetDelegate, which reads the ESC objects it assigns.
        SetXsSet()
        SetXsSetDelegate(XsSet)
        FrmShow.JoinXsSetEvents(UisaleMain)
        FrmShow.JoinXsSetEvents(Me)
        XsSet.GetGlobalSelect = AddressOf UisaleMain.GetGlobalSelect
        XsSet.GetPlatformValue = AddressOf getPlatformValueBySpxx
        ' VposWcf calls these back when remote data arrives, so each reload method must accept
        ' calls from outside the UI thread.
        VposWcf.ShowBott = AddressOf ShowBott
        VposWcf.ReLoadCX = AddressOf ReLoadCX
        VposWcf.ReLoadXjcx = AddressOf ReLoadXjcx
        VposWcf.ReLoadQuickSale = AddressOf ReLoadQuickSale
        VposWcf.ReLoadNotify = AddressOf ReLoadNotify
        VposWcf.ReLoadcstTime = AddressOf ReLoadcstTime
        VposWcf.ReloadCxSpGroup = AddressOf ReloadCxSpGroup
    End Sub

    ''' <summary>串口扫描枪: Para.ini [App] ScanerPort (如 COM3; 空 = 键盘口扫描枪), 读到的条码送入输入框</summary>
    Private Sub setComScaner()
        ' The port number is taken from the fourth character on, so COM3 gives 3. Settings default
        ' to 9600,n,8,1.
        Dim sPort As String = RIni(PPara.ParaFile, "App", "ScanerPort", "")
        If sPort = "" Then Exit Sub
        axcom = New MSCommLib.MSComm
        axcom.CommPort = Val(Mid(sPort, 4))
        axcom.Settings = RIni(PPara.ParaFile, "App", "ScanerSettings", "9600,n,8,1")
        ' Every 200 ms whatever the port has buffered is typed into the focused control, normally
        ' labm, as if it came from the keyboard.
        Dim oTimer As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler oTimer.Tick, Sub() SendComDataToAx()
        oTimer.Start()
    End Sub

    Private Sub SaleMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim push_Section As String = PublicDim.get_Take_Away_Push_Section
        Me.Ttime.Enabled = True
        Dim d_push_ms As Integer = 10000
        ' The push poll interval is read in milliseconds with 10000 as the default, and zero or
        ' negative values fall back to 10000.
        d_push_ms = Val(smartOneLight.Tools.RIni(XsUse.Para.WcfParaSetupFile, "push" & push_Section, "检测轮训毫秒", "10000"))
        If d_push_ms <= 0 Then d_push_ms = 10000
        ' Removing before adding keeps exactly one Title_Click subscription even if this code runs
        ' again.
        RemoveHandler UisaleMain.oSaleView.Title_Click, AddressOf Me.show_Push_Windows
        AddHandler UisaleMain.oSaleView.Title_Click, AddressOf Me.show_Push_Windows

        setComScaner()

        If meVer = XsSetInfo.AppVer.黎明版 Then
            labXs.Text = "【黎明版 " & Application.ProductVersion.ToString & " 】"
            SetRegInfo()
        Else
            labShowtmrData.Text = "远程数据更新提示."

        End If
        ' In this mode printing is off, the keypad panel is disabled and the self-service panel is
        ' installed, and a ready message naming store, device and date is spoken. Otherwise the
        ' quick-sale panel is shown and printing enabled.
        If meVer = 2 Then
            Show_Self_Sale_Para()
            Esc_Print.Tools.isPrint = False
            Esc_Print.Tools.isForce_Print = False
            paneKey.Enabled = False
            XsSetInfo.Say("自助收款机准备就绪,门店:" & XsUse.Sc & ",设备号:" & XsUse.Skj & ",结账日期:" & XsUse.Ny, 1)
        Else
            Hide_Show_Para()
            UisaleMain.oParaShow.ShowClickPara()
            Esc_Print.Tools.isPrint = True
            Esc_Print.Tools.isForce_Print = False

        End If
        ' Stores that use the local takeaway source are polled every 3 seconds, and all others at
        ' the configured interval.
        If Can_Use_Cods_TakeAway(XsUse.Sc) Then
            T_push.Interval = 3000
        Else
            T_push.Interval = d_push_ms
        End If
        RemoveHandler T_push.Elapsed, AddressOf T_push_Elapsed
        AddHandler T_push.Elapsed, AddressOf T_push_Elapsed

        T_push.Start()
        d_push_first_Run = False
    End Sub
    ''' <summary>
    ''' Stores listed under 界面控制/不显示流水号的门店 (default 9999) have the serial number hidden. The setting
    ''' goes to the first ParaRight found in PRightMid.
    ''' </summary>
    Private Sub Hide_Show_Para()
        Dim sMdlist As String = ""
        Dim lsh_Show_Hide As Boolean = True

        sMdlist = smartOneLight.Tools.RIni(XsUse.Para.WcfParaSetupFile, "界面控制", "不显示流水号的门店", "9999")
        If sMdlist <> "" Then
            If smartOneLight.Tools.CheckScInList(sMdlist, XsUse.Sc) Then
                lsh_Show_Hide = False
            End If

        End If

        For Each lab As Control In PRightMid.Controls
            If lab.GetType Is GetType(ParaRight) Then
                CType(lab, ParaRight).lsh_Show_Hide = lsh_Show_Hide
                Exit Sub
            End If
        Next

    End Sub
    ''' <summary>
    ''' The self-service panel is docked into the first ParaRight, and that panel's serial number is
    ''' hidden.
    ''' </summary>
    Private Sub Show_Self_Sale_Para()
        Self_Sale_ = New Self_Sale

        Self_Sale_.Dock = DockStyle.Fill
        RemoveHandler Self_Sale_.GN_Click, AddressOf Self_Sale_Gn
        AddHandler Self_Sale_.GN_Click, AddressOf Self_Sale_Gn
        For Each lab As Control In PRightMid.Controls
            If lab.GetType Is GetType(ParaRight) Then
                CType(lab, ParaRight).lsh_Show_Hide = False
                CType(lab, ParaRight).Add_Fill_Control(Self_Sale_)
                Exit Sub
            End If


        Next
    End Sub
    ''' <summary>
    ''' A Sale_Logo.Png one folder above the application base overrides the built-in logo resource.
    ''' </summary>
    Private Sub Load_Sale_Logo()
        Dim sSaleLogoPath As String
        sSaleLogoPath = Path.GetFullPath(System.AppDomain.CurrentDomain.SetupInformation.ApplicationBase & "..\")
        If My.Computer.FileSystem.FileExists(sSaleLogoPath & "\Sale_Logo.Png") Then

            Pic.Image = ImageTools.loadImageFromFile(sSaleLogoPath & "\Sale_Logo.Png")
        Else
            Pic.Image = My.Resources.Sale_Logo

        End If

    End Sub
    ''' <summary>
    ''' VisibleChanged can fire before InitData has built UisaleMain, hence the guard.
    ''' </summary>
    Private Sub SaleMain_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If UisaleMain Is Nothing Then Exit Sub
        If Me.Visible Then

            labm.Enabled = True
            ' Without a business date the input box is disabled, so no sale can be keyed.
            If XsUse.Ny.Trim = "" Then
                labm.Enabled = False
                MsgBox("没有初始化销售日期!!不允许销售！！")

            End If


            UisaleMain.oParaShow.SetValue(XsUse)
            Ttime.Start()
            RemoveHandler UisaleMain.oSaleView.Title_Click, AddressOf Me.show_Push_Windows
            AddHandler UisaleMain.oSaleView.Title_Click, AddressOf Me.show_Push_Windows
            ' Showing restarts the status and heartbeat timers, the scale and the clock. It forces
            ' a registration check and refreshes the version labels.
            VposWcf.tmrShowSendXx.Start()
            VposWcf.tmrHeart.Start()
            setPlatform()
            ReLoadReg(False)
            showAppVer()
            Hide_Show_Para()
            ' The push timer is restarted here only after the first load, because SaleMain_Load
            ' starts it the first time.
            If Not d_push_first_Run Then
                UisaleMain.oSaleView.Hide_Push_Info()
                d_Stop_Push = False

                T_push.Start()

            End If


        Else
            ' Hiding stops every timer and the scale so nothing updates an invisible form.
            VposWcf.tmrShowSendXx.Stop()
            VposWcf.tmrHeart.Stop()
            Ttime.Stop()


            d_Stop_Push = True

            T_push.Stop()
            closePlatform(False)
        End If
        UisaleMain.MainVisible(Me.Visible)


    End Sub

    ''' <summary>
    ''' Digits, numpad digits and the decimal key only clear isProcOk and are typed normally.
    ''' Ctrl+Up switches between the main and self-service layouts. Every other key goes to
    ''' MeKeyDown.
    ''' </summary>
    Private Sub labm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles labm.KeyDown
        hideJzForm()
        isProcOk = False
        If e.KeyCode >= Keys.D0 And e.KeyCode <= Keys.D9 Then

            isProcOk = False
        ElseIf e.KeyCode >= Keys.NumPad0 And e.KeyCode <= Keys.NumPad9 Then
            isProcOk = False
        ElseIf e.KeyCode = Keys.Decimal Then

            isProcOk = False

        ElseIf e.KeyCode = Keys.Up And e.Control Then
            e.Handled = True
            chg_Self_Main()
            Exit Sub
        Else

            MeKeyDown(e)
        End If

    End Sub
    ''' <summary>
    ''' Requires both isTowScreen and chg_SelfSale_Mode to be "Y", and is unavailable when oldVer is
    ''' 蓝海版. Each call flips meVer between oldVer and 蓝海版 and brings the matching panel to the
    ''' front.
    ''' </summary>
    Private Sub chg_Self_Main()
        Dim myLeft As Integer
        Dim myTop As Integer

        If Not XsUse.Para.isTowScreen.Value = "Y" Or Not XsUse.Para.chg_SelfSale_Mode.Value = "Y" Then
            Exit Sub
        End If

        If oldVer = XsSetInfo.AppVer.蓝海版 Then Exit Sub

        myTop = Me.Top
        myLeft = Me.Left
        If meVer = oldVer Then
            frmSl.Visible = False
            UisaleMain.oParaShow.frmQSV2.Visible = False
            meVer = XsSetInfo.AppVer.蓝海版
            If Self_Sale_ Is Nothing Then Show_Self_Sale_Para()
            Me.Self_Sale_.BringToFront()
            paneKey.Enabled = False
        Else
            meVer = oldVer
            UisaleMain.oParaShow.ShowClickPara()
            Self_Sale_.SendToBack()
            paneKey.Enabled = True
        End If

        ' Positions can only be changed on normal-state windows, so each window is restored first.
        ' This form and its owner then swap places with frmTow, and all are maximised again on
        ' their new screens.
        Me.WindowState = FormWindowState.Normal
        Me.Owner.WindowState = FormWindowState.Normal

        TowScreenSet.TowScreenTools.frmTow.WindowState = FormWindowState.Normal
        Me.Top = TowScreenSet.TowScreenTools.frmTow.Top
        Me.Left = TowScreenSet.TowScreenTools.frmTow.Left


        Me.Owner.Top = Me.Top
        Me.Owner.Left = Me.Left

        TowScreenSet.TowScreenTools.frmTow.Top = myTop
        TowScreenSet.TowScreenTools.frmTow.Left = myLeft

        Me.Owner.WindowState = FormWindowState.Maximized

        Me.WindowState = FormWindowState.Maximized
        Me.BringToFront()
        TowScreenSet.TowScreenTools.frmTow.WindowState = FormWindowState.Maximized
        TowScreenSet.TowScreenTools.frmTow.BringToFront()
        labm.Focus()
        labm.SelectAll()


    End Sub
    ''' <summary>
    ''' Works with isProcOk: a key already handled as a function has its character swallowed here so
    ''' it never reaches the text box.
    ''' </summary>
    Private Sub labm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles labm.KeyPress
        If isProcOk Then
            e.Handled = True
            isProcOk = False
        End If
    End Sub
    Private Sub showDebugText(ByVal sText As String, ByVal oMode As XsUseInfo.ShowMode)
        If Not labSpeed.Visible Then labSpeed.Visible = True
        labSpeed.Text = sText

    End Sub
    ''' <summary>
    ''' Stores every message, but only the Srxx and 输液 modes put the text on labMessage.
    ''' </summary>
    Private Sub ShowSrXx(ByVal sText As String, ByVal oMode As XsUseInfo.ShowMode)
        _Srxx = sText
        _ShowMode = oMode
        If oMode = XsUseInfo.ShowMode.Srxx Then
            ShowSrxxBmV2()

        End If
        If oMode = XsUseInfo.ShowMode.输液 Then
            ShowSrxxBmV2()
        End If

    End Sub


    Private Sub ShowSrxxDh(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs)
        Exit Sub


    End Sub

    ''' <summary>
    ''' Zoom effect used by ShowSrxxBm. With DataSpeed 2, three steps move the offset to -6 and grow
    ''' the size by 12, then three more steps return both to 0. A final draw at zero follows.
    ''' Nothing is drawn unless iT is 1.
    ''' </summary>
    Public Sub ShowDh(ByVal iT As Short)
        Dim sAdd As Short = 0
        Dim sAdd2 As Short = 0
        Dim wAdd As Short = 0
        Dim wAdd2 As Short = 0
        Dim nTime As Short
        nTime = Val(XsUse.Para.DataSpeed.Value)
        Dim i As Integer

        For i = 0 To nTime
            sAdd -= 2
            sAdd2 -= 2
            wAdd += 4
            wAdd2 += 4

            If iT = 1 Then
                ShowSrxxBm(sAdd, sAdd2, wAdd, wAdd2)
            End If

        Next
        For i = 0 To nTime
            sAdd += 2
            sAdd2 += 2
            wAdd -= 4
            wAdd2 -= 4

            If iT = 1 Then
                ShowSrxxBm(sAdd, sAdd2, wAdd, wAdd2)
            End If

        Next
        If iT = 1 Then
            ShowSrxxBm(0, 0, 0, 0)
        End If
    End Sub
    ''' <summary>
    ''' Mode "R" writes to labShowtmrData. Other modes write to labXs: STOP and NOSEND start
    ''' TimerStop once with a new random flash colour, and any other mode stops the flash and
    ''' restores white on dark grey.
    ''' </summary>
    Private Sub ShowtmrDataXx(ByVal sString As String, ByVal sMode As String)

        If Not Me.Visible Then Exit Sub

        If UCase(sMode) = "R" Then
            Try
                labShowtmrData.Text = sString
            Catch ex As Exception
                WriteError(ex, "ShowtmrDataXx:saleMain:labshowTimrdata")
            End Try

        Else
            Try
                _StopMode = sMode
                labXs.Text = sString
                Select Case UCase(sMode)
                    Case "STOP", "NOSEND"
                        If Not TimerStop.Enabled Then

                            TimerStop.Start()
                            FlashColor = Tools.getRmdColor()
                        End If
                    Case Else
                        If TimerStop.Enabled Then
                            TimerStop.Stop()
                            labXs.ForeColor = Color.White

                            labXs.BackColor = Color.FromArgb(64, 64, 64)

                        End If
                End Select

            Catch ex As Exception
                WriteError(ex, "ShowtmrDataXx:saleMain:labshowTimrdata:STOP...")
            End Try


            Exit Sub


        End If

    End Sub
    ''' <summary>
    ''' Callback from VposWcf, marshalled onto the UI thread and skipped while hidden. Any exception
    ''' is ignored so a status update never fails the caller.
    ''' </summary>
    Public Sub ShowBott(ByVal sString As String, ByVal sMode As String)
        Try


            If Me.Visible Then

                Me.Invoke(S_tmrDataXx, New Object() {sString, sMode})
            End If
        Catch ex As Exception

        End Try


    End Sub
    Private Sub ShowSrxxBmV2()
        labMessage.Text = _Srxx

    End Sub

    ''' <summary>
    ''' Renders _Srxx as halo text into a bitmap the size of labm and paints it straight onto labm's
    ''' surface. The drawing is not retained, so the next repaint of labm replaces it. Every GDI
    ''' object is disposed in Finally, including on error.
    ''' </summary>
    Private Sub ShowSrxxBm(ByVal xAdd As Short, ByVal yAdd As Short, ByVal wAdd As Short, ByVal hAdd As Short)

        Dim bm32 As Bitmap = Nothing
        Dim bmRgb24 As Bitmap
        bmRgb24 = New Bitmap(labm.Width, labm.Height)
        Dim g As Graphics = Graphics.FromImage(bmRgb24)


        Dim bgBrush As New SolidBrush(Color.FromArgb(80, Color.Red))

        Dim textColor As Color = Color.White

        Dim fontSize As Short = 30
        Dim drawFont As Font = New Font("黑体", fontSize, FontStyle.Bold)

        Dim b2 As New SolidBrush(Color.FromArgb(255, Color.Red))

        Try


            g.Clear(Color.Black)
            If _Srxx.Trim <> "" Then




                If _ShowMode = XsUseInfo.ShowMode.输液 Then
                    bgBrush.Color = Color.FromArgb(180, Color.DarkGray)
                    textColor = Color.White

                Else
                    bgBrush.Color = Color.FromArgb(50, Color.White)
                    textColor = Color.White

                End If

                g.FillRectangle(bgBrush, 0, 0, bmRgb24.Width, bmRgb24.Width)

                bm32 = halotextV2(g, Me.ClientSize, _Srxx, drawFont, Color.FromArgb(60, 0, 0, 0), textColor, 3, 2)
                g.DrawImage(bm32, 0 + xAdd, 0 + yAdd - 5, bm32.Width + wAdd, bm32.Height + hAdd)


            End If

            labm.CreateGraphics.DrawImage(bmRgb24, 0, 0)
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            If Not drawFont Is Nothing Then drawFont.Dispose()
            If Not bm32 Is Nothing Then bm32.Dispose()
            If Not g Is Nothing Then g.Dispose()
            If Not bgBrush Is Nothing Then bgBrush.Dispose()
            If Not bmRgb24 Is Nothing Then bmRgb24.Dispose()
            If Not b2 Is Nothing Then b2.Dispose()

        End Try
    End Sub

    ''' <summary>
    ''' On 蓝海版 the keypad needs a password equal to today's date as yyyyMMdd, and NO_PASS means the
    ''' prompt was cancelled. Each call toggles the keypad: it hides it, or embeds it non-topmost,
    ''' bound to labm and Kproc.
    ''' </summary>
    Private Sub labKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labKey.Click, labKey2.Click, paneKey.Click
        Try
            If meVer = XsSetInfo.AppVer.蓝海版 Then
                Dim sKeyPass As String = getPassWord("请输入键盘密码", "*")
                If sKeyPass = "NO_PASS" Then Exit Sub
                If Not sKeyPass = Format(Date.Now, "yyyyMMdd") Then
                    showVipFormFix("密码检测", "密码输入错误", "", False)
                    Exit Sub
                End If


            End If

            labm.Focus()
            If frmSl.Visible Then
                frmSl.Hide()
                Exit Sub
            End If

            frmSl.SetText("")

            frmSl.TopLevel = False
            frmSl.TopMost = False
            frmSl.SetObject(labm)
            frmSl.Kpro = Kproc
            ' The keypad is placed according to whether the quick-sale view is visible.
            If UisaleMain.oParaShow.frmQSV2.Visible Then
                frmSl.SetTop_Left("让")

            Else
                frmSl.SetTop_Left("收")
            End If
            frmSl.Show()
        Catch ex As Exception
            smartOneLight.Tools.ShowErr(ex, "")
        End Try


    End Sub

    Private Sub labCanc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Proc_Gm.CallMeSf(Kproc.GetItemById("QXXS"))


    End Sub

    Private Sub labTh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Proc_Gm.CallMeSf(Kproc.GetItemById("XSTH"))


    End Sub

    ''' <summary>
    ''' A double click on the left half speaks a prompt and sends ESC. ESC goes through the normal
    ''' Escape branch, so the confirmation and exit password still apply.
    ''' </summary>
    Private Sub Pic_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Pic.MouseDoubleClick
        If e.X <= Pic.Width / 2 Then
            XsSetInfo.Say("是否退出收款系统?", 1)
            SendKeys.Send("{ESC}")

        End If

    End Sub

    ''' <summary>
    ''' Reloads all cached data in dependency order: logo, quick-sale tables, promotion groups,
    ''' promotions, subtotal promotions, timed prices, then notices. isRun is cleared because this
    ''' is reached from inside MeKeyDown. A failure stops the remaining steps but the progress form
    ''' is always disposed.
    ''' </summary>
    Public Sub SetMemoryDataAll()
        Dim frm As New frmRunning
        Try
            isRun = False
            frm.sm.Text = "正在加载销售Logo"
            frm.Show()
            Application.DoEvents()
            Load_Sale_Logo()
            frm.sm.Text = "加载离线数据..."
            frm.Show()
            Application.DoEvents()

            frm.sm.Text = "安装触摸屏数据..."
            Application.DoEvents()

            PublicDim.LoadQuickData()

            InitQuickSale()
            setCxSpGroup()
            setQuickSaleData()

            frm.sm.Text = "安装促销数据..."
            Application.DoEvents()
            PublicDim.LoadCxData()
            setCxData()
            frm.sm.Text = "安装小计促销数据..."
            Application.DoEvents()
            PublicDim.LoadXjcxData()
            setXjcxData()

            frm.sm.Text = "安装[时效价格]数据..."
            Application.DoEvents()
            PublicDim.LoadcstTimeData()


            frm.sm.Text = "安装[远程消息]数据..."
            Application.DoEvents()
            PublicDim.LoadNotifyAccept_WData()

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            If Not frm Is Nothing Then
                frm.Dispose()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Returns False without applying when no promotion group table is loaded.
    ''' </summary>
    Friend Shared Function setCxSpGroup() As Boolean
        If PublicDim.dCxZdy Is Nothing Then Exit Function

        If XsSet.GlobalSale.SetCxSpGroupDataTableV2(PublicDim.dCxZdy) Then
            Return True

        Else
            Return False

        End If
    End Function


    ''' <summary>
    ''' Needs the first two quick-sale tables, and the third is passed on as is. A missing table
    ''' returns False.
    ''' </summary>
    Private Function setQuickSaleData() As Boolean
        If PublicDim.dQuickSale1 Is Nothing Or _
            PublicDim.dQuickSale2 Is Nothing Then
            Exit Function
        End If
        If UisaleMain.oParaShow.setQuickSaleData(PublicDim.dQuickSale1, PublicDim.dQuickSale2, PublicDim.dQuickSale3) Then
            Return True

        Else
            Return False

        End If
    End Function
    ''' <summary>
    ''' Needs both promotion tables. The product table is passed alongside for the lookup.
    ''' </summary>
    Friend Shared Function setCxData() As Boolean
        If PublicDim.dCx1 Is Nothing Or _
            PublicDim.dCx2 Is Nothing Then
            Exit Function
        End If
        If XsSet.Critical.SetDataTableV2(PublicDim.dCx1, PublicDim.dCx2, PublicDim.dSp) Then
            Return True

        Else
            Return False

        End If
    End Function
    Friend Shared Function setXjcxData() As Boolean
        If PublicDim.dXjcx1 Is Nothing Or _
            PublicDim.dXjcx2 Is Nothing Then
            Exit Function
        End If
        If XsSet.GlobalSale.SetDataTableV2(PublicDim.dXjcx1, PublicDim.dXjcx2) Then
            Return True

        Else
            Return False

        End If
    End Function

    Private Sub InitQuickSale()
        UisaleMain.oParaShow.InitQuickSale()
    End Sub
    ''' <summary>
    ''' Reload callbacks from VposWcf: each one loads from storage, applies the data, and shows
    ''' sText in the status label when visible. On error it shows the message and returns False.
    ''' </summary>
    Public Function ReloadCxSpGroup(ByVal sText As String) As Boolean
        Dim ris As Boolean = False
        Try
            PublicDim.LoadCxZdyData()

            ris = setCxSpGroup()
            Return ris

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return False

    End Function
    Public Function ReLoadcstTime(ByVal sText As String) As Boolean
        Dim ris As Boolean = False
        Try
            PublicDim.LoadcstTimeData()
            If Me.Visible Then

                Me.Invoke(S_tmrDataXx, New Object() {sText, "R"})
            End If

            Return True

        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns True without reloading anything.
    ''' </summary>
    Public Function ReLoadQuickSale(ByVal sText As String) As Boolean
        Return True


    End Function
    ''' <summary>
    ''' The mail icon and count show only when the notice table has rows. For 3 rows the label reads
    ''' 【3】78+F4查看.
    ''' </summary>
    Private Sub checkNotify()
        Dim nRowCount As Integer

        If XsSet.notifyAccept_WTab Is Nothing Then
            pic_Mail.Visible = False
            lab_Mail.Visible = False
            Exit Sub
        End If

        If XsSet.notifyAccept_WTab.Rows.Count <= 0 Then
            pic_Mail.Visible = False
            lab_Mail.Visible = False


        Else
            nRowCount = XsSet.notifyAccept_WTab.Rows.Count
            lab_Mail.Text = "【" & nRowCount.ToString & "】78+F4查看"
            pic_Mail.Visible = True
            lab_Mail.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Reloads notices and then reapplies the promotion tables. The returned value is setCxData's
    ''' result.
    ''' </summary>
    Public Function ReLoadNotify(ByVal sText As String) As Boolean
        Dim ris As Boolean = False
        Try
            PublicDim.LoadNotifyAccept_WData()

            ris = setCxData()
            If Me.Visible Then

                Me.Invoke(S_tmrDataXx, New Object() {sText, "R"})
            End If
            Return ris

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return False
    End Function

    Public Function ReLoadCX(ByVal sText As String) As Boolean
        Dim ris As Boolean = False
        Try
            PublicDim.LoadCxData()

            ris = setCxData()
            If Me.Visible Then

                Me.Invoke(S_tmrDataXx, New Object() {sText, "R"})
            End If
            Return ris

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return False
    End Function
    Public Function ReLoadXjcx(ByVal sText As String) As Boolean
        Dim ris As Boolean = False
        Try
            PublicDim.LoadXjcxData()

            ris = setXjcxData()
            If Me.Visible Then

                Me.Invoke(S_tmrDataXx, New Object() {sText, "R"})
            End If
            Return ris

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Shown by F4 after typing 1111. It compares the in-memory price table summary with the row
    ''' counts of cst0 and cst1 in the AccData database.
    ''' </summary>
    Private Sub checkOff()
        Dim sKc As String = ""
        Dim sKc2 As String = ""
        Dim nCount As Integer = 0

        Try
            sKc = XsSet.Critical.valueOfTable
            Acc.SetMode(IAccSqliteInterFace.E_SetMode.AccData)
            nCount = Val(Acc.RunOneOne("select count(*) from cst0", "N"))
            sKc2 = "cst0(ACC):" & nCount.ToString
            Acc.SetMode(IAccSqliteInterFace.E_SetMode.AccData)
            nCount = Val(Acc.RunOneOne("select count(*) from cst1", "N"))
            sKc2 = sKc2 & "cst1(ACC):" & nCount.ToString


            MsgBox(sKc & vbCrLf & sKc2)
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
        sKc2 = ""



    End Sub

    ''' <summary>
    ''' Shared, so it can run without a form instance. It refuses while the database is in use and
    ''' asks with a NO default. Sync is paused and services stopped before compacting. "强力修复..."
    ''' uses Compact_Big and anything else Compact_MDB, always in the order xsShared, Xs, AccData.
    ''' </summary>
    Public Shared Sub FixDb(ByVal sInfo As String)
        If DataBaseIsUse() Then
            MsgBox("数据库正在使用中.请稍后再试...")
            Exit Sub
        End If
        If GetMsg.YesNo("是否修复数据库???", "NO", "系统提示") = "N" Then Exit Sub
        Try

            VposWcf.P_Stop = True
            ShowVipForm("强力修复", "正在停止服务...", "", False)
            _StopServices()
            If sInfo = "强力修复..." Then
                ShowVipForm("强力修复", "正在强力修复共享数据库(xsShared)...请稍后...", "", False)
                Acc.SetMode(IAccSqliteInterFace.E_SetMode.xsShared)

                Acc.Compact_Big()
                ReshowText("强力修复", "正在强力修复销售数据库(Xs)...请稍后...")
                Acc.SetMode(IAccSqliteInterFace.E_SetMode.Xs)

                Acc.Compact_Big()
                ReshowText("强力修复", "正在强力修复商品信息数据库(AccData)...请稍后...")
                Acc.SetMode(IAccSqliteInterFace.E_SetMode.AccData)

                Acc.Compact_Big()

            Else
                ShowVipForm("修复", "正在修复共享数据库(xsShared)...请稍后...", "", False)
                Acc.SetMode(IAccSqliteInterFace.E_SetMode.xsShared)

                Acc.Compact_MDB()
                ReshowText("修复", "正在修复销售数据库(Xs)...请稍后...")
                Acc.SetMode(IAccSqliteInterFace.E_SetMode.Xs)

                Acc.Compact_MDB()
                ReshowText("修复", "正在修复商品信息数据库(AccData)...请稍后...")
                Acc.SetMode(IAccSqliteInterFace.E_SetMode.AccData)

                Acc.Compact_MDB()


            End If

        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        Finally
            VposWcf.P_Stop = False
            _StartServices()
            ShowVipForm("工具", "正在修复数据库...请稍后...", "", True)
        End Try
        ShowUpdate("修复", "数据库修复完毕！如果问题没有解决请致电【示例软件服务部】", "1", "1", "")


    End Sub

    ''' <summary>
    ''' Clicking the status label opens FrmStop_Run, except on the 黎明版 edition.
    ''' </summary>
    Private Sub labXs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labXs.Click
        If PublicDim.meVer = XsSetInfo.AppVer.黎明版 Then Exit Sub
        Dim frm As New FrmStop_Run
        frm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Scale polling (and push polling) stop first so the timer does not read the port while the
    ''' weighing dialog uses it. The item's price is sent to the scale, and setPlatform restarts
    ''' polling afterwards.
    ''' </summary>
    Private Function showPlatForm(ByVal dSpDataRow As DataRow) As String

        closePlatform(False)


        Dim frm As New frmPlat
        frm.Pform = aPlatform
        frm.Spno = dSpDataRow("spno").ToString
        frm.Longmc = dSpDataRow("longmc").ToString
        frm.Lsj = Val(dSpDataRow("lsj").ToString)
        Dim sPri As Boolean = aPlatform.setPrice(Convert.ToDouble(frm.Lsj.ToString))

        frm.ShowDialog()

        setPlatform()

        Dim sRis As String = frm.OkString
        If Not frm.IsDisposed Then Call frm.Dispose()
        Return sRis
    End Function

    ''' <summary>
    ''' The dialog returns amount;weight. "12.5;0.834" gives nJe 12.5 and nSl 0.834, and an amount
    ''' of 0 is stored as -1. Zero weight or empty text return Nothing. A Nothing result means no
    ''' reading and shows the port number.
    ''' </summary>
    Private Function getPlatformValueBySpxx(ByVal dSpDrow As DataRow) As DZCdata


        If PPara.platform.Value = "不启用" Then Return Nothing
        Dim xx As String
        xx = showPlatForm(dSpDrow)
        If xx Is Nothing Then
            MsgBox("未能得到称信息->" + aPlatform.ComPro.ToString)
            XsUse.DisplayText = "未能得到称信息"
            Return Nothing
        End If
        If xx.Trim = "" Then Return Nothing

        Dim Str As String = ""
        Dim nSl As Decimal = 0
        Dim nJe As Decimal = 0
        nJe = Val(xx.Split(";")(0))
        nSl = Val(xx.Split(";")(1))
        If Not nSl = 0 Then
            Str = Str & "K:N"
            Str = Str & "W:" + nSl.ToString
            Str = Str & "J:" + nJe.ToString
            oDzcData.nSl = nSl
            If nJe = 0 Then
                oDzcData.nJe = -1
            Else
                oDzcData.nJe = nJe

            End If

            XsUse.DisplayText = Str
            Return oDzcData
        End If
        XsUse.DisplayText = "不能得到称重商品信息!!"
        Return Nothing
    End Function

    ''' <summary>
    ''' A key pressed on the scale becomes a sale line. The key is resolved to a code through
    ''' getACLAS and the weight fills nSl, with nJe -1. The same registration item limit as Enter
    ''' applies. On success the line's unit price is sent back to the scale.
    ''' </summary>
    Private Sub getPlatformValueByKey(ByVal iKey As Byte, ByVal sW As Decimal)

        If Not XsUse.isTrue(PPara.platformgetSpByKey.Value) Then Exit Sub

        If PublicDim.isReg = False Then
            If UisaleMain.oSaleView.ISaleI.Items.Count >= PublicDim.RegSaleCount Then
                MsgBox("非授权版本!最多限制销售【" & PublicDim.RegSaleCount.ToString & "】个品种!!")
                Exit Sub
            End If
        End If

        Dim sKey As String = getACLAS(iKey)
        XsUse.Text = sKey
        oDzcData.nSl = sW
        oDzcData.nJe = -1

        Dim sRis As String = ""
        If UisaleMain.oJzok.Visible Then
            UisaleMain.oJzok.Visible = False

        End If
        sRis = XsSet.AddSp("散销", True, False, Nothing, oDzcData, True, True)

        If sRis = "OK" Then
            aPlatform.setPrice(Val(XsSet.NowXs.Xs.xsdj.value.ToString))



        End If

    End Sub
    Private Function getACLAS(ByVal iKey As Byte) As String

        Dim sId As String = iKey
        If iKey < 10 Then
            sId = "0" & iKey.ToString
        End If
        Dim sQry As String
        Dim sRis As String = ""
        If myDbType = DbFactory.DbFactory.DbType.mysql Then
            sQry = "select mc from spgroup where bz='@ACLAS' and id='" & sId & "' limit 0,1"
        Else

            sQry = "select top 1 mc from spgroup where bz='@ACLAS' and id='" & sId & "'"
        End If
        sRis = Acc.RunOneOne(sQry, "V")
        If sRis = "" Then Return iKey.ToString
        Return sRis


    End Function
    ''' <summary>
    ''' "不启用" disables the scale. The device is created once: COM4 becomes port 4, and the baud is
    ''' the first comma field, so 9600,n,8,1 gives 9600.
    ''' </summary>
    Public Sub setPlatform()
        If PPara.platform.Value = "不启用" Then Exit Sub
        If aPlatform Is Nothing Then
            aPlatform = Aclas_Ps1_API.Tools.getAclasByType(PPara.platform.Value)
            aPlatform.CreateComm()
            aPlatform.ComPro = Val(Replace(UCase(PPara.platformPort.Value), "COM", ""))
            aPlatform.iBaud = Val(PPara.platformBaudRate.Value.ToString.Split(",")(0))
            aPlatform.OpenPort()
        End If

        Try
            If Not XsUse.isTrue(PPara.platformgetSpByKey.Value) Then
                Exit Sub
            End If
            ' The wait time is in seconds, with 1.5 used when unset or not positive, giving a 1500
            ' ms poll.
            Dim dTime As Double = Val(PPara.platform_waitKeyTime.Value.ToString)
            If dTime <= 0 Then dTime = 1.5
            dTime = dTime * 1000
            TPlatform.Interval = dTime
            If Not aPlatform Is Nothing Then
                TPlatform.Start()

            Else
                TPlatform.Start()
            End If
            Exit Sub
        Catch EX As Exception
            MsgBox("打开电子称出错!!" & vbCrLf & EX.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Loops until each timer reports disabled, and marks push as stopped so a queued push tick
    ''' returns early.
    ''' </summary>
    Private Sub closePlatform(Optional ByVal disClose As Boolean = False)


        While TPlatform.Enabled
            TPlatform.Stop()

        End While
        d_Stop_Push = True

        While T_push.Enabled
            T_push.Stop()

        End While
    End Sub


    Private Sub SendComDataToAx()

        SendKeys.Send(axcom.Input)

    End Sub

    ''' <summary>
    ''' Focus is forced back so scanner and keyboard input always land in labm.
    ''' </summary>
    Private Sub labm_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles labm.Leave
        Try

            labm.Focus()

        Catch ex As Exception
            WriteError(ex, "重获焦点出错!!")
        End Try
    End Sub

    ''' <summary>
    ''' STOP flashes the text blue and white on dark grey. NOSEND flashes the background between
    ''' FlashColor and dark grey with white text.
    ''' </summary>
    Private Sub TimerStop_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerStop.Tick
        Try
            If UCase(_StopMode) = "STOP" Then
                labXs.BackColor = Color.FromArgb(64, 64, 64)
                If labXs.ForeColor = Color.Blue Then
                    labXs.ForeColor = Color.White
                Else
                    labXs.ForeColor = Color.Blue
                End If


            End If
            If UCase(_StopMode) = "NOSEND" Then
                labXs.ForeColor = Color.White

                If labXs.BackColor = FlashColor Then
                    labXs.BackColor = Color.FromArgb(64, 64, 64)
                Else
                    labXs.BackColor = FlashColor
                End If

            End If
        Catch ex As Exception

            WriteError(ex, "TimerStop Timer:")
        End Try
    End Sub

    ''' <summary>
    ''' Only the 黎明版 edition checks. Random.Next(1, 70) returns 1 to 69, so a routine call checks
    ''' only on 15 or 33, about 2 calls in 69. Passing False forces 15 and therefore a check. Only a
    ''' failed random check lowers RegSaleCount to 2.
    ''' </summary>
    Private Sub ReLoadReg(Optional ByVal dIsRand As Boolean = True)
        If PublicDim.meVer <> XsSetInfo.AppVer.黎明版 Then Exit Sub
        Dim iRanmTime As Integer = 0
        Dim m As New Random
        iRanmTime = m.Next(1, 70)
        m = Nothing
        If Not dIsRand Then iRanmTime = 15
        If iRanmTime = 15 Or iRanmTime = 33 Then
            Dim sm As String = Dog.CheckR1Ok()
            If sm = "OK" Then

                PublicDim.isReg = True
            Else
                If dIsRand Then
                    PublicDim.RegSaleCount = 2

                End If

                PublicDim.isReg = False

            End If
            SetRegInfo()
        End If

    End Sub

    Private Sub showAppVer()

        ' This local oldVer is a string and hides the edition value of the same name used by
        ' chg_Self_Main.
        Dim oldVer As String
        Dim sWcfPath As String
        Dim sCodsPath As String


        sWcfPath = XsUse.Para.WcfPath.Value & "\MWCFhostService.exe"
        sCodsPath = My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & ".exe"
        Dim cods_Ver As String = ""
        oldVer = smartOneLight.Tools.RIni(XsUse.Para.WcfParaSetupFile, "Ver", "Ver", "")
        If oldVer.Trim = "" Then oldVer = "(无配置文件版本号)"
        lab_Cods_Ver.Text = "同步器配置版本号:" & oldVer
        ' 蓝海版 and 微码版 list the main program and sync service versions. Other editions list the
        ' main program and the registration code, or 非注册用户 when it is blank.
        If meVer = XsSetInfo.AppVer.蓝海版 Or meVer = XsSetInfo.AppVer.微码版 Then
            cods_Ver = GetFileVerV2(sCodsPath, "主程序") & " " & getDbtype("Main")
            labVer.Text = "主程序:" + cods_Ver & vbCrLf & _
             "同步器:" + GetFileVerV2(sWcfPath, "同步器") & " " & getDbtype("Cods")
        Else


            labVer.Text = "主程序:" & GetFileVerV2(sCodsPath, "主程序") & " " & getDbtype("Main") & vbCrLf & _
      "注册码:" + IIf(Dog.meHid.Trim = "", "非注册用户", Dog.meHid)


        End If


    End Sub
    ''' <summary>
    ''' D:\SpInfo\MarkChange.Ini signals changed product data. While Tables is set, each tick
    ''' flashes labVer and bumps Cs. With chgMarkCs 3 and Cs 1, ticks show 1/3, 2/3 and 3/3, and the
    ''' next tick clears the flag. The spoken notice is given only at count 1.
    ''' </summary>
    Private Sub ShowVer_ChgSp()
        Dim sVersion As String
        Dim Nchg As Integer
        Dim dire As String = "D:\SpInfo"
        Dim sFiledire As String = dire & "\MarkChange.Ini"
        If Not My.Computer.FileSystem.DirectoryExists(dire) Then
            My.Computer.FileSystem.CreateDirectory(dire)
        End If

        sVersion = GetS.RIni(sFiledire, "Change", "Tables", "")
        Nchg = Val(GetS.RIni(sFiledire, "Change", "Cs", "0"))
        ReLoadReg()

        If sVersion.Trim = "" Then


            ' With no pending change the version text is restored once. The 主程序 check stops it
            ' from being redrawn on every tick.
            If Not labVer.Text.Contains("主程序") Then
                labVer.BackColor = Color.Black
                labVer.ForeColor = Color.Lime
                showAppVer()
            End If


        Else
            If Val(Nchg) > Val(XsUse.Para.chgMarkCs.Value) Then
                GetS.WIni(sFiledire, "Change", "Tables", "")
                GetS.WIni(sFiledire, "Change", "Cs", "0")

            Else
                If labVer.BackColor = Color.Red Then
                    labVer.BackColor = Color.Transparent

                Else
                    labVer.BackColor = Color.Red

                End If
                If Val(Nchg) = 1 Then XsSetInfo.Say("有商品信息更改,请知悉", 1)
                labVer.ForeColor = Color.White
                labVer.Text = "有数据更新:" & sVersion & vbCrLf & Nchg.ToString & "/" & XsUse.Para.chgMarkCs.Value
                GetS.WIni(sFiledire, "Change", "Cs", (Val(Nchg) + 1).ToString)
            End If
        End If
    End Sub
    ''' <summary>
    ''' access databases are tagged (C) and every other type (S).
    ''' </summary>
    Private Function getDbtype(ByVal sBz As String) As String
        If myDbType = DbFactory.DbFactory.DbType.access Then
            Return "(C)"
        Else
            Return "(S)"

        End If

    End Function
    ''' <summary>
    ''' Returns the product version followed by the file's last-write date. A missing file gives
    ''' "(未安装" plus the name, and any error gives "(...)".
    ''' </summary>
    Private Function GetFileVerV2(ByVal sFile As String, ByVal sName As String) As String

        Try
            If My.Computer.FileSystem.FileExists(sFile) Then
                Dim fi As New IO.FileInfo(sFile)
                Dim fv As FileVersionInfo = FileVersionInfo.GetVersionInfo(sFile)
                Dim sDate As String = Format(fi.LastWriteTime, "yyyy-MM-dd")
                Return fv.ProductVersion.ToString & " " & sDate
            Else
                Return "(未安装" & sName & ")"
            End If
        Catch ex As Exception
            WriteError(ex)
            Return "(...)"
        End Try

    End Function

    ''' <summary>
    ''' The timer stays stopped while the scale is read so slow reads cannot pile up ticks. Finally
    ''' restarts it even when the read fails.
    ''' </summary>
    Private Sub TPlatform_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TPlatform.Tick
        If Not XsUse.isTrue(PPara.platformgetSpByKey.Value) Then
            TPlatform.Stop()
            Exit Sub

        End If

        If aPlatform Is Nothing Then
            TPlatform.Stop()
            Exit Sub
        End If

        Try
            TPlatform.Stop()
            getPlatFormDataByKey()
        Catch EX As Exception
            MsgBox("得到数据:" & EX.Message)
        Finally
            TPlatform.Start()
        End Try





    End Sub
    ''' <summary>
    ''' The scale reports key;weight with zero-based keys. "4;0.512" becomes key 5 with weight
    ''' 0.512. Readings with no separator or zero weight are ignored.
    ''' </summary>
    Private Sub getPlatFormDataByKey()
        Dim nKey As Byte
        Dim nWeight As Decimal
        Dim sKeyWeight As String = aPlatform.GetKeyAndWeight

        If sKeyWeight Is Nothing Then Exit Sub
        If sKeyWeight.Trim = "" Then Exit Sub
        Dim xx() As String = sKeyWeight.Split(";")
        If xx.Length < 2 Then Exit Sub
        nKey = Val(xx(0))
        nWeight = Val(xx(1))
        If nKey >= 255 Then Exit Sub
        If nKey < 0 Then Exit Sub
        If nWeight = 0 Then Exit Sub
        getPlatformValueByKey(nKey + 1, nWeight)


    End Sub

    Private Sub pic_Mail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic_Mail.Click, lab_Mail.Click
        Dim frm As New frmShowNotify

        frm.ShowDialog()
    End Sub


    ''' <summary>
    ''' Push is off when the address is empty or contains 停用, STOP or NG, and the push info is
    ''' hidden in that case. Otherwise it needs the machine online and the configured check host
    ''' reachable.
    ''' </summary>
    Private Function check_Start_Push_Timer() As Boolean
        Dim sUrl As String = ""

        Dim push_Address As String = ""
        Dim push_Section As String = PublicDim.get_Take_Away_Push_Section
        sUrl = smartOneLight.Tools.RIni(XsUse.Para.WcfParaSetupFile, "push" & push_Section, "address", "")
        push_Address = smartOneLight.Tools.RIni(XsUse.Para.WcfParaSetupFile, "push" & push_Section, "online_check_rul", "www.baidu.com")
        If sUrl = "" Or sUrl.Contains("停用") Or sUrl.Contains("STOP") Or sUrl.Contains("NG") Then
            UisaleMain.oSaleView.Hide_Push_Info()
            Return False
        End If

        If Not smartOneLight.Net.is_Online() Then
            Return False

        End If


        If Not smartOneLight.Net.IfOnline(push_Address) Then
            Return False

        End If

        Return True
    End Function
    ''' <summary>
    ''' Stores using the local takeaway source read it directly. Others post a GET_PUSH_INFO form
    ''' with store, date, machine, cashier and serial number. The timeout defaults to 3000 ms, and
    ''' non-positive values also become 3000.
    ''' </summary>
    Private Sub get_Push_info()

        If PublicDim.Can_Use_Cods_TakeAway(XsUse.Sc) Then
            Dim sPushInfo As String = PublicDim.Get_Cods_Take_Away_Info
            If sPushInfo = "" Then
                UisaleMain.oSaleView.Hide_Push_Info()
            Else
                UisaleMain.oSaleView.Set_Push_Info(sPushInfo)
                UisaleMain.oSaleView.Show_Push_Info()

            End If
            Exit Sub
        End If
        Dim post_Url As String = ""

        Dim post_Timeout As String = ""
        Dim push_Section As String = PublicDim.get_Take_Away_Push_Section

        Dim list As Dictionary(Of String, String) = New Dictionary(Of String, String)()
        Dim push_mode As String = ""
        Dim responsePostStr As String = ""
        Try
            ' The timer is stopped for the duration of the post so a slow response cannot overlap
            ' the next poll. Every exit from the Try block passes through Finally, which starts it
            ' again.
            T_push.Stop()
            If d_Stop_Push Then Exit Sub

            If Not check_Start_Push_Timer() Then Exit Sub

            post_Url = smartOneLight.Tools.RIni(XsUse.Para.WcfParaSetupFile, "push" & push_Section, "Address", "")
            If post_Url = "" Then
                UisaleMain.oSaleView.Hide_Push_Info()
                Exit Sub
            End If
            post_Timeout = Val(smartOneLight.Tools.RIni(XsUse.Para.WcfParaSetupFile, "push" & push_Section, "post_timeout", "3000"))
            If post_Timeout <= 0 Then post_Timeout = 3000
            list.Add("c", "GET_PUSH_INFO")
            list.Add("push_mode", "外卖")
            list.Add("no1", XsUse.Sc)
            list.Add("ny", XsUse.Ny)
            list.Add("jqh", XsUse.Jqh)
            list.Add("sky", XsUse.Sky)
            list.Add("lsh", XsUse.Lsh)
            list.Add("form", "Sale")

            list.Add("info", smartOneLight.NetTools.getClientInfo("", "", "|"))

            responsePostStr = smartOneLight.Web_Tools.Post_Super(post_Url, list, Nothing, post_Timeout)

            ' An empty response hides the push info. Any other text is shown as is.
            If responsePostStr = "" Then
                UisaleMain.oSaleView.Hide_Push_Info()
                Exit Sub
            End If
            UisaleMain.oSaleView.Set_Push_Info(responsePostStr)
            UisaleMain.oSaleView.Show_Push_Info()


        Catch ex As Exception
            WriteError(ex, "PUSH" & push_Section & XsUse.Sc)
        Finally
            T_push.Start()
        End Try
    End Sub
    ''' <summary>
    ''' The 蓝海版 edition stops push polling for good. Otherwise Invoke blocks this pool thread until
    ''' get_Push_info finishes on the UI thread.
    ''' </summary>
    Private Sub T_push_Elapsed(sender As Object, e As System.Timers.ElapsedEventArgs)
        If meVer = XsSetInfo.AppVer.蓝海版 Then
            T_push.Stop()
            Exit Sub
        End If
        Me.Invoke(TW_Show_get_Push_info)


    End Sub

    ''' <summary>
    ''' Double-clicking the message line gives the cashier a fresh, focused input box.
    ''' </summary>
    Private Sub labMessage_DoubleClick(sender As Object, e As System.EventArgs) Handles labMessage.DoubleClick

        set_Show_INput()
    End Sub
End Class
