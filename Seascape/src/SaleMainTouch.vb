Imports XsClass
Imports smartOneLight
Imports smartOneLight.Tools

''' <summary>
''' 餐饮(触摸屏)收款界面: 左边是销售清单(UiSaleMain_Touch), 右边上方是参数面板, 下方是点单(touch_SpList);
''' 底部是输入框、提示和切换功能/优惠/结账/键盘面板的按钮(面板按返回回到点单).
''' </summary>
Public Class SaleMainTouch
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sale-list controller created in New over PMain, PPara and PRight. The panels' UiSaleMain
    ''' fields and several event handlers rely on it.
    ''' </summary>
    Private UisaleMain As UiSaleMain_Touch
    ''' <summary>
    ''' The one input box shared by all panels. Its trimmed text is the argument for Enter and for
    ''' function keys, and ProcessCmdKey and ShowPanel keep the focus on it.
    ''' </summary>
    Private WithEvents labm As New TextBox
    Private WithEvents oSpList As touch_SpList
    Private WithEvents oGn As New Gn_List
    Private WithEvents oYh As New Yh_List
    Private WithEvents oJz As New JZ_List
    Private WithEvents oKey As New KeyBoard
    Private labXx As New Label
    ''' <summary>会员卡/IC卡信息(UiSaleMain_Touch.oPcard), 有卡时显示在参数面板上方</summary>
    Private pCard As New VipViewPanel With {.Dock = DockStyle.Top, .Visible = False}
    Private PTouch As New Panel
    ''' <summary>
    ''' Reentrancy flag for labm_KeyDown. A KeyDown that arrives while the previous one is still
    ''' being handled is dropped, and Finally clears the flag even after an error.
    ''' </summary>
    Private isRun As Boolean = False
    ''' <summary>
    ''' Created and opened on the first weighed item, then reused for every later weighing while the
    ''' form lives.
    ''' </summary>
    Private oScale As Aclas_Ps1_API.I_PC_Aclas

    Public Sub New()
        Dim PMain As New Panel With {.Dock = DockStyle.Fill}
        Dim PRight As New Panel With {.Dock = DockStyle.Right, .Width = 640}
        Dim PPara As New Panel With {.Dock = DockStyle.Top, .Height = 150}
        Dim PBott As New Panel With {.Dock = DockStyle.Bottom, .Height = 48}
        Dim PButt As New FlowLayoutPanel With {.Dock = DockStyle.Right, .Width = 640}
        Me.Text = "餐饮收款"
        Me.ClientSize = New Size(1280, 880)
        Me.FormBorderStyle = FormBorderStyle.None
        Me.WindowState = FormWindowState.Maximized
        PTouch.Dock = DockStyle.Fill
        labm.Dock = DockStyle.Left
        labm.Width = 260
        labm.Font = New Font(labm.Font.FontFamily, 18)
        labXx.Dock = DockStyle.Fill
        labXx.TextAlign = ContentAlignment.MiddleLeft
        ' Controls added last are docked first. pCard therefore sits at the very top, PPara sits
        ' below it, and PTouch fills what remains.
        PRight.Controls.AddRange({PTouch, PPara, pCard})
        ' Same docking order: labm takes the left 260 points, PButt takes the right 640, and labXx
        ' fills the middle.
        PBott.Controls.AddRange({labXx, PButt, labm})
        ' PBott and PRight are docked before PMain, so the sale list fills only the area they
        ' leave.
        Me.Controls.AddRange({PMain, PRight, PBott})

        oSpList = New touch_SpList(labm)
        oSpList.Kpro = Kproc
        oSpList.Sc = XsUse.Sc
        Dim aPanel() As Control = {oSpList, oGn, oYh, oJz, oKey}
        Dim aText() As String = {"点单", "功能", "优惠", "结账", "键盘"}
        For i As Integer = 0 To aPanel.Length - 1
            aPanel(i).Dock = DockStyle.Fill
            PTouch.Controls.Add(aPanel(i))
            ' The button's Tag carries its panel, so the one shared lambda can show the right
            ' panel without per-button code.
            Dim oButt As New Button With {.Text = aText(i), .Tag = aPanel(i), .Size = New Size(120, 42), .TabStop = False}
            AddHandler oButt.Click, Sub(sender As Object, e As EventArgs) ShowPanel(sender.Tag)
            PButt.Controls.Add(oButt)
        Next
        ' 点单的 oTextBox 留空: 点商品引发 ClickSale; 其它面板把数和功能键送到输入框
        oGn.oTextBox = labm
        oYh.oTextBox = labm
        oJz.oTextBox = labm
        oKey.oTextBox = labm
        ' Start on the ordering panel. ShowPanel also moves the focus to labm.
        ShowPanel(oSpList)

        UisaleMain = New UiSaleMain_Touch(PMain, PPara, PRight, labm)
        UisaleMain.oPcard = pCard
        oGn.UiSaleMain = UisaleMain
        oYh.UiSaleMain = UisaleMain
        AddHandler UisaleMain.iG_Click, Sub() labm.Focus()
        ' XsSet gets its callbacks from this form: global selection goes to UisaleMain, and
        ' weighed items go to GetWeight.
        AddHandler UisaleMain.E_FixDb, AddressOf SaleMain.FixDb
        AddHandler UisaleMain.E_SetSrBox, Sub(sText As String) labm.Text = sText
        AddHandler XsUse.ShowSrXx, Sub(sText As String, oMode As XsUseInfo.ShowMode) labXx.Text = sText
        SaleMain.SetXsSet()
        SaleMain.SetXsSetDelegate(XsSet)
        FrmShow.JoinXsSetEvents(UisaleMain)
        XsSet.GetGlobalSelect = AddressOf UisaleMain.GetGlobalSelect
        XsSet.GetPlatformValue = AddressOf GetWeight
    End Sub

    ''' <summary>称重商品("P:编码", 快速查询的称重): 称重窗口读电子秤(参数 platform)或输入重量; 不启用电子秤时不卖</summary>
    Private Function GetWeight(ByVal dr As DataRow) As DZCdata
        ' "不启用" returns Nothing, so no weight and no sale for the item.
        If PPara.platform.Value = "不启用" Then Return Nothing
        If oScale Is Nothing Then
            oScale = Aclas_Ps1_API.Tools.getAclasByType(PPara.platform.Value)
            oScale.CreateComm()
            ' Port text such as "com3" is upper-cased and stripped of "COM", which gives 3. For
            ' baud, only the first comma field counts, so "9600,n,8,1" gives 9600.
            oScale.ComPro = Val(Replace(UCase(PPara.platformPort.Value), "COM", ""))
            oScale.iBaud = Val(PPara.platformBaudRate.Value.Split(",")(0))
            oScale.OpenPort()
        End If
        Using frm As New XsUi.frmPlat With {.Pform = oScale, .Spno = dr("spno").ToString, .Longmc = dr("longmc").ToString, .Lsj = Val(dr("lsj").ToString)}
            ' The unit price is sent to the scale before the weighing dialog opens.
            oScale.setPrice(frm.Lsj)
            frm.ShowDialog()
            ' An empty OkString means the dialog was cancelled. Otherwise it is "amount;quantity",
            ' so "12.50;1.25" gives nJe 12.5 and nSl 1.25.
            If frm.OkString = "" Then Return Nothing
            Return New DZCdata With {.nJe = Val(frm.OkString.Split(";")(0)), .nSl = Val(frm.OkString.Split(";")(1))}
        End Using
    End Function

    ''' <summary>在点单的位置显示一个面板(功能、优惠、结账、键盘), 其它隐藏</summary>
    Private Sub ShowPanel(ByVal oShow As Control)
        ' All five panels are children of PTouch, and exactly the one passed in stays visible.
        For Each oPanel As Control In PTouch.Controls
            oPanel.Visible = oPanel Is oShow
        Next
        labm.Focus()
    End Sub

    ''' <summary>
    ''' Return on any of the four other panels goes back to ordering.
    ''' </summary>
    Private Sub Panel_returnClick() Handles oGn.returnClick, oYh.returnClick, oJz.returnClick, oKey.returnClick
        ShowPanel(oSpList)
    End Sub

    ''' <summary>点单: 商品按钮的编码按当前数量(数量按钮设置的 XsUse.Xssl)销售</summary>
    Private Sub oSpList_ClickSale(ByVal nSl As Decimal, ByVal sSpno As String) Handles oSpList.ClickSale
        AddSp(sSpno)
        labm.Focus()
    End Sub

    Private Sub AddSp(ByVal sSpno As String)
        ' An empty code does nothing, so Enter on an empty box is harmless.
        If sSpno = "" Then Exit Sub
        ' An unregistered copy is checked before adding. With RegSaleCount 20 and 20 lines already
        ' in the list, the next code is refused.
        If PublicDim.isReg = False AndAlso UisaleMain.count() >= PublicDim.RegSaleCount Then
            MsgBox("非授权版本!最多限制销售【" & PublicDim.RegSaleCount.ToString & "】个品种!!")
            Exit Sub
        End If
        ' XsSet.AddSp reads the code from XsUse.Text. The database connection is closed after
        ' every sale.
        XsUse.Text = sSpno
        XsSet.AddSp("销售", True, False, Nothing, Nothing, True, True)
        Acc.Close()
    End Sub

    Public Sub hideJzForm()
        If UisaleMain.oJzok.Visible Then UisaleMain.oJzok.Visible = False
    End Sub

    ''' <summary>
    ''' Every command key moves the focus to labm first, so labm_KeyDown sees it, and then normal
    ''' key processing continues.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        labm.Focus()
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub labm_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles labm.KeyDown
        ' Runs even when the flag drops the key, so any key hides the checkout-confirm panel.
        hideJzForm()
        If isRun Then Exit Sub
        Try
            isRun = True
            ' In this mode, every key except the cancel key is left unhandled.
            If XsSet.sMode <> "SALE" Then
                ' 查看流水(挂账)状态: 只有取消键回到销售
                If e.KeyCode = Kproc.GetKeysById("QXXS") Then
                    UisaleMain.ReSetSMode("SALE")
                    XsSet.ClearMe(True, True)
                    XsUse.DisplayText = "恢复到正常销售模式!"
                    Done(e)
                End If
            ElseIf e.KeyCode = Keys.Up Then
                UisaleMain.MoveUp(True)
                Done(e)
            ElseIf e.KeyCode = Keys.Down Then
                UisaleMain.MoveNext(True)
                Done(e)
            ElseIf XsSet.XsMode = XsSetInfo.UiMode.Sale Then
                SaleKeyDown(e)
            Else
                JzKeyDown(e)
            End If
        Catch ex As Exception
            WriteError(ex)
            MsgBox(ex.Message)
        Finally
            isRun = False
        End Try
    End Sub

    Private Sub SaleKeyDown(ByVal e As KeyEventArgs)
        ' Leaving needs a Yes and, if XsUse.Para.Out is set, the exit password. The sale is then
        ' cleared and Me.Owner activated, so the form must have been shown with an owner.
        If e.KeyCode = Keys.Escape Then
            If GetMsg.YesNo("是否退出本界面??", "NO", "系统提示") = "N" Then Exit Sub
            If Not Tools.GetPasswordIfOk(XsUse.Para.Out.Value, "请输入界面退出密码") Then Exit Sub
            XsSet.ClearMe(True, True)
            Me.Hide()
            Me.Owner.Activate()
        ElseIf e.KeyCode = Keys.Enter Then
            AddSp(labm.Text.Trim)
            Done(e)
        ElseIf e.KeyCode = Keys.Insert Then
            e.Handled = True
            Tools.ShowSeekQuick(labm)
        Else
            RunKey(e, True)
        End If
    End Sub

    ''' <summary>结账状态: 确认键(参数 [JZ] 结账确认按键)结账, 其它功能键只有 Proc_Gm(付款、取消)</summary>
    Private Sub JzKeyDown(ByVal e As KeyEventArgs)
        ' Enter stays the key when the ini entry is missing or is not a Keys name.
        Dim iKey As Keys = Keys.Enter
        Try
            ' Read on every key press, so a change to the setup file takes effect without a
            ' restart.
            iKey = [Enum].Parse(GetType(Keys), RIni(XsUse.Para.WcfParaSetupFile, "JZ", "结账确认按键", "Enter"))
        Catch ex As Exception
            XsUse.DisplayText = "设置结账确认键失败,使用默认回车确认"
        End Try
        If e.KeyCode = iKey Then
            XsSet.JzOk()
            Acc.Close()
            Done(e)
            ' Goes back to ordering only if JzOk left checkout mode.
            If XsSet.XsMode = XsSetInfo.UiMode.Sale Then ShowPanel(oSpList)
        ElseIf e.KeyCode = Keys.Escape Then
            ' Escape is only reported and not marked handled.
            XsUse.DisplayText = "处于结账模式!不允许退出"
        Else
            RunKey(e, False)
        End If
    End Sub

    ''' <summary>功能键: 输入框的内容是参数; 销售状态五类功能都处理, 结账状态只有 Proc_Gm</summary>
    Private Sub RunKey(ByVal e As KeyEventArgs, ByVal dAll As Boolean)
        XsUse.Text = labm.Text.Trim
        XsSet.NowProcItem = Kproc.GetItemByKey(e.KeyCode)
        ' A key with no function bound is not marked handled and goes on to the text box.
        If XsSet.NowProcItem Is Nothing Then Exit Sub
        If UCase(XsSet.NowProcItem.Id) = "ALIPAY" Then recover_Apay_Dll(True)
        CallMeSf(XsSet.NowProcItem, dAll)
        ' A function may queue SonProcItem as a follow-up. It runs through the same groups and is
        ' cleared, so it runs once.
        CallMeSf(XsSet.SonProcItem, dAll)
        XsSet.SonProcItem = Nothing
        ' The argument is cleared so the next key does not reuse it.
        XsUse.Text = ""
        Done(e)
    End Sub

    ''' <summary>
    ''' Proc_Gm always runs first. With dAll False (checkout), nothing else runs.
    ''' </summary>
    Private Sub CallMeSf(ByVal oItem As ProcInfoClass.ProcItem, ByVal dAll As Boolean)
        Proc_Gm.CallMeSf(oItem)
        If Not dAll Then Exit Sub
        Proc_Qt.CallMeSf(oItem)
        Proc_ZkXj.CallMeSf(oItem)
        Proc_ZkQt.CallMeSf(oItem)
        Proc_Zkdp.CallMeSf(oItem)
    End Sub

    ''' <summary>
    ''' Clears the box and suppresses the key press, so the handled key never reaches the TextBox as
    ''' a character.
    ''' </summary>
    Private Sub Done(ByVal e As KeyEventArgs)
        labm.Text = ""
        e.Handled = True
        e.SuppressKeyPress = True
    End Sub

    ''' <summary>
    ''' Each PublicDim.Load call runs before the SaleMain.set call that uses its data. DoEvents lets
    ''' the progress form paint before the blocking loads, and Finally disposes it even after an
    ''' error.
    ''' </summary>
    Public Sub SetMemoryDataAll()
        Dim frm As New frmRunning
        Try
            frm.sm.Text = "安装促销数据..."
            frm.Show()
            Application.DoEvents()
            PublicDim.LoadCxZdyData()
            SaleMain.setCxSpGroup()
            PublicDim.LoadCxData()
            SaleMain.setCxData()
            PublicDim.LoadXjcxData()
            SaleMain.setXjcxData()
            PublicDim.LoadcstTimeData()
            PublicDim.LoadNotifyAccept_WData()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            frm.Dispose()
        End Try
    End Sub

    Private Sub SaleMainTouch_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            ' Without a sales date, the input box is disabled, so no key reaches the sale
            ' handlers.
            labm.Enabled = XsUse.Ny.Trim <> ""
            If Not labm.Enabled Then MsgBox("没有初始化销售日期!!不允许销售！！")
            UisaleMain.oParaShow.SetValue(XsUse)
            ' 点单按钮每次显示时重读(触摸按钮可能在菜单里改过), 回到原来的分类和页
            ShowPanel(oSpList)
            ' The ordering buttons are reread on every show, and the list returns to the
            ' remembered category and page.
            oSpList.rememberOld()
            oSpList.GotoPage(True)
            ' The send-message and heartbeat timers run only while this form is visible.
            VposWcf.tmrShowSendXx.Start()
            VposWcf.tmrHeart.Start()
        Else
            VposWcf.tmrShowSendXx.Stop()
            VposWcf.tmrHeart.Stop()
        End If
        UisaleMain.MainVisible(Me.Visible)
    End Sub
End Class
