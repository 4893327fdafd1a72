' A touch panel of function buttons for the sales screen. Each button either passes a code string
' to UiSaleMain.DoReports, or writes a value into the bound TextBox and sends it a keystroke that
' is looked up by key name. NC is the shared numeric entry. Its numValue supplies the value typed
' by the user, and its TextBox and returnClick event are tied to this panel. On load, buttons are
' disabled according to key and device settings. Each time the panel is shown, the toggle buttons
' and the six Gz slot buttons are refreshed from the settings and the slot files.
Imports Microsoft.VisualBasic
Imports System
Imports System.Windows.Forms
Imports MicrocodeShared.MicrocodeStrIoClass

Partial Class Gn_List

    ''' <summary>
    ''' Raised after a Gz slot action, and also relayed whenever NC raises its own returnClick.
    ''' </summary>
    Public Event returnClick()

    Public Sub ClearData()
        NC.ClearData()
    End Sub
    Private _oTextBox As TextBox = Nothing
    ''' <summary>
    ''' The setter also hands the box to NC, so the panel and the numeric entry both target the same
    ''' TextBox.
    ''' </summary>
    Public Property oTextBox() As TextBox
        Get
            Return _oTextBox
        End Get
        Set(ByVal value As TextBox)
            _oTextBox = value
            NC.oTextBox = _oTextBox
        End Set
    End Property
    ''' <summary>
    ''' Relays NC.returnClick outward; it is subscribed in Gn_List_Load.
    ''' </summary>
    Private Sub ReturnClickSub()
        RaiseEvent returnClick()
    End Sub
    Private Sub butt_DoReport_MouseUpOver(ByVal oItem As Seascape.Sp_Touch_Item) Handles butt_DoReport.MouseUpOver
        ' The typed number is used as the report code, then the entry is cleared so the next press
        ' starts empty.
        UiSaleMain.DoReports(NC.numValue)
        NC.numValue = ""
    End Sub

    Private Sub butt_GetAll_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_GetAll.MouseUpOver
        UiSaleMain.DoReports("000")
    End Sub

    Private Sub butt_FixXs_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_BmFw.MouseUpOver
        ' Using disposes the dialog once it closes.
        Using obj_qsdt As New frmQdtSelect
            obj_qsdt.ShowDialog()
        End Using
    End Sub

    Private Sub butt_GetToday_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_GetToday.MouseUpOver
        UiSaleMain.DoReports("111")
    End Sub

    ''' <summary>
    ''' Assigned by the owner; the handlers call it without checking for Nothing.
    ''' </summary>
    Public UiSaleMain As UiSaleMain_Touch
    Private Sub butt_QT_Openbox_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_QT_Openbox.MouseUpOver
        startGn(oItem)
    End Sub

    Private Sub startGn(ByVal oItem As Sp_Touch_Item)
        If oItem Is Nothing Then Return '没有设置指令，直接退出
        ' The key name comes from the control name with its "butt_" prefix removed, e.g. butt_XSTH
        ' gives "XSTH".
        Dim sGnName As String = Tools.ReplaceExp(oItem.Name, "butt_", "")
        If sGnName.Trim = "" Then
            Exit Sub
        End If
        ' The current entry value becomes the text that is sent along with the keystroke.
        SendGn(NC.numValue, sGnName)
    End Sub
    '发送指令
    Private Sub SendGn(ByVal sJe As String, Optional ByVal sJzBz As String = "XJJZ")
        ' Without a bound TextBox nothing is sent, and no message is shown.
        If oTextBox Is Nothing Then Exit Sub
        oTextBox.Text = ""
        Dim sG As String = Tools.GetKeys(sJzBz)
        ' If no key sequence is configured for the name, the box is left empty and a message is
        ' shown instead.
        If sG = "" Then
            MsgBox("无法找到按键设置!")
            Exit Sub
        End If
        oTextBox.Text = sJe
        ' Focus is needed because SendKeys delivers keys to the active control.
        oTextBox.Focus()
        SendKeys.Send(sG)
        ' Lets the message loop handle the sent keys before callers such as RunGz reread the slot
        ' files.
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub setDisableGn()
        ' Only direct children of p_SpPage are checked, and the exact-type test skips any subclass
        ' of Sp_Touch_Item.
        For Each ctl As Control In p_SpPage.Controls
            If ctl.GetType Is GetType(Sp_Touch_Item) Then
                Dim sKeyName As String = Tools.ReplaceExp(ctl.Name, "butt_", "")
                If Tools.getKeyDisabled(sKeyName) Then ctl.Enabled = False
            End If
        Next
    End Sub

    Private Sub butt_XSTH_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_XSTH.MouseUpOver
        startGn(oItem)
    End Sub

    Private Sub butt_CopyXp_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_CopyXp.MouseUpOver
        UiSaleMain.DoReports("22")
    End Sub

    Private Sub butt_CKSLH_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_CKSLH.MouseUpOver
        ' Val returns 0 for an empty or non-numeric entry, so such presses are ignored; "3"
        ' passes.
        If Val(NC.numValue) <= 0 Then Exit Sub
        startGn(oItem)
        NC.numValue = ""

    End Sub

    Private Sub Gn_List_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Removing the handler before adding it keeps a repeated Load from subscribing twice.
        RemoveHandler NC.returnClick, AddressOf ReturnClickSub
        AddHandler NC.returnClick, AddressOf ReturnClickSub
        setDisableGn()
        ' A device that is off in the settings at load time keeps its toggle button disabled, and
        ' ShowClose3 skips that button.
        If Not PublicDim.XsUse.isPrint() Then butt_ClosePrint.Enabled = False

        If Not PublicDim.XsUse.isDisplay() Then butt_CloseDisplay.Enabled = False

        If Not PublicDim.XsUse.isOpenBox() Then butt_CloseOpenBox.Enabled = False

        ' Any value other than that literal enables the button.
        If PublicDim.XsUse.Para.ICCardType.Value = "不启用" Then butt_ICjfdh.Enabled = False Else butt_ICjfdh.Enabled = True

    End Sub

    Private Sub butt_ICjfdh_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_ICjfdh.MouseUpOver
        UiSaleMain.DoReports("16")
    End Sub

    Private Sub butt_VipJfdh_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_VipJfdh.MouseUpOver
        UiSaleMain.DoReports("6")
    End Sub

    Private Sub Gn_List_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' The refresh runs on every show, because settings and slot files can change while the
        ' panel is hidden.
        If Me.Visible Then
            ShowClose3()
            LoadXsGz()
        End If
    End Sub


    Private Sub ShowClose3()
        If butt_ClosePrint.Enabled Then
            If PublicDim.XsUse.isPrint() Then
                ' Tag records which action the button would take. The label text depends on the
                ' current setting.
                butt_ClosePrint.showtext = "关闭打印小票" & vbCrLf & "(暂时)"
                butt_ClosePrint.Tag = "Close"
            Else
                butt_ClosePrint.showtext = "打开打印小票"
                butt_ClosePrint.Tag = "Open"
            End If
            ' This final assignment decides isChecked, so checked always mirrors the current
            ' setting.
            butt_ClosePrint.isChecked = PublicDim.XsUse.isPrint()
        End If
        If butt_CloseOpenBox.Enabled Then
            If PublicDim.XsUse.isOpenBox() Then
                butt_CloseOpenBox.showtext = "关闭开钱箱" & vbCrLf & "(暂时)"
                butt_CloseOpenBox.Tag = "Close"
                butt_CloseOpenBox.isChecked = False
            Else
                butt_CloseOpenBox.showtext = "打开开钱箱"
                butt_CloseOpenBox.isChecked = True
                butt_CloseOpenBox.Tag = "Open"
            End If
            ' This overrides the values set in the branches above, e.g. isOpenBox() True leaves
            ' the button checked.
            butt_CloseOpenBox.isChecked = PublicDim.XsUse.isOpenBox()
        End If
        If butt_CloseDisplay.Enabled Then
            If PublicDim.XsUse.isDisplay() Then
                butt_CloseDisplay.showtext = "关闭顾客显示" & vbCrLf & "(暂时)"
                butt_CloseDisplay.Tag = "Close"
                butt_CloseDisplay.isChecked = False
            Else
                butt_CloseDisplay.showtext = "打开顾客显示"
                butt_CloseDisplay.Tag = "Open"
                butt_CloseDisplay.isChecked = True
            End If
            butt_CloseDisplay.isChecked = PublicDim.XsUse.isDisplay()
        End If
    End Sub

    Private Sub butt_ClosePrint_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_ClosePrint.MouseUpOver
        ' Flips between Y and N, and any value other than "Y" becomes "Y". ShowClose3 then
        ' relabels the buttons.
        If PublicDim.XsUse.Para.Print.Value = "Y" Then
            PublicDim.XsUse.Para.Print.Value = "N"
        Else
            PublicDim.XsUse.Para.Print.Value = "Y"
        End If
        ShowClose3()
    End Sub

    Private Sub butt_CloseOpenBox_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_CloseOpenBox.MouseUpOver
        If PublicDim.XsUse.Para.Open.Value = "Y" Then
            PublicDim.XsUse.Para.Open.Value = "N"
        Else
            PublicDim.XsUse.Para.Open.Value = "Y"
        End If
        ShowClose3()
    End Sub

    Private Sub butt_CloseDisplay_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_CloseDisplay.MouseUpOver
        If PublicDim.XsUse.Para.Ifshow.Value = "Y" Then
            PublicDim.XsUse.Para.Ifshow.Value = "N"
        Else
            PublicDim.XsUse.Para.Ifshow.Value = "Y"
        End If
        ShowClose3()
    End Sub

    Private Sub butt_SeekQuick_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_SeekQuick.MouseUpOver
        ' Sends INSERT directly to the box, without a key-setting lookup.
        If oTextBox Is Nothing Then Exit Sub
        oTextBox.Text = ""
        oTextBox.Focus()
        SendKeys.Send("{INSERT}")
    End Sub


    Private Sub LoadXsGz()
        getXsGz("1", butt_Gz1)
        getXsGz("2", butt_Gz2)
        getXsGz("3", butt_Gz3)
        getXsGz("4", butt_Gz4)
        getXsGz("5", butt_Gz5)
        getXsGz("6", butt_Gz6)
    End Sub

    Private Sub getXsGz(ByVal sId As String, ByVal oGzButton As Sp_Touch_Item)
        ' Slot files are read from <XsGzPath>\<id>.XsGz.
        Dim sPath As String = PublicDim.XsSet.XsUse.Para.XsGzPath.Value
        Dim sGzName As String = sId & ".XsGz"
        Dim sDisplay As String = sId & "#"
        Dim s As String = ""
        If My.Computer.FileSystem.FileExists(sPath & "\" & sGzName) Then
            ' Builds text such as "2#<ChgDate> <ChgTime>(品种:5)(金额:<XsJe>)". Empty keys fall back
            ' to "" or "0".
            s = GetS.RIni(sPath & "\" & sGzName, "PARA", "ChgDate", "")
            sDisplay &= s

            s = GetS.RIni(sPath & "\" & sGzName, "PARA", "ChgTime", "")
            sDisplay &= " " & s
            s = GetS.RIni(sPath & "\" & sGzName, "PARA", "XsCount", "0")
            sDisplay &= "(品种:" & s & ")"
            s = GetS.RIni(sPath & "\" & sGzName, "PARA", "XsJe", "0")
            sDisplay &= "(金额:" & s & ")"
            ' isChecked marks the slot as occupied; the click handlers use it to choose between
            ' RunHf and RunGz.
            oGzButton.isChecked = True
        Else
            ' For a missing file the text becomes e.g. "3# [空]".
            sDisplay = sId + "# [空]"
            oGzButton.isChecked = False
        End If

        oGzButton.showtext = sDisplay
    End Sub

    Private Sub butt_Gz1_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_Gz1.MouseUpOver
        ' An occupied slot sends the QT_HFGZ key and an empty slot sends QT_GZ, with the slot id
        ' as the text in both cases.
        If oItem.isChecked Then
            RunHf("1")
        Else
            RunGz("1")
        End If

    End Sub

    Private Sub RunGz(ByVal sId As String)
        SendGn(sId, "QT_GZ")
        ' Reloads the slot labels so the button's checked state matches the file after the
        ' keystroke is handled.
        LoadXsGz()
        RaiseEvent returnClick()
    End Sub
    Private Sub RunHf(ByVal sId As String)
        SendGn(sId, "QT_HFGZ")
        LoadXsGz()
        RaiseEvent returnClick()
    End Sub
    Private Sub butt_Gz2_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_Gz2.MouseUpOver
        If oItem.isChecked Then
            RunHf("2")
        Else
            RunGz("2")
        End If
    End Sub

    Private Sub butt_Gz3_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_Gz3.MouseUpOver
        If oItem.isChecked Then
            RunHf("3")
        Else
            RunGz("3")
        End If
    End Sub

    Private Sub butt_Gz4_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_Gz4.MouseUpOver
        If oItem.isChecked Then
            RunHf("4")
        Else
            RunGz("4")
        End If
    End Sub

    Private Sub butt_Gz5_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_Gz5.MouseUpOver
        If oItem.isChecked Then
            RunHf("5")
        Else
            RunGz("5")
        End If
    End Sub

    Private Sub butt_Gz6_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_Gz6.MouseUpOver
        If oItem.isChecked Then
            RunHf("6")
        Else
            RunGz("6")
        End If
    End Sub

    Private Sub butt_JZMore_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_PrintHelp.MouseUpOver
        UiSaleMain.DoReports("11")
    End Sub

    Private Sub butt_Kq_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_Kq.MouseUpOver
        ' Forwards to the sales screen with no value from NC.
        UiSaleMain.getKq()
    End Sub
End Class
