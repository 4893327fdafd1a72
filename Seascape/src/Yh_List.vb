' Turns touch-button presses into keystrokes sent to a shared text box. A button's name, without
' its "butt_" prefix, picks a key setting through getKeys. A value is then put in oTextBox: the
' number typed into NC, or the quick button's own name. SendKeys fires the key. Load forwards NC's
' returnClick to this control's own event, disables buttons that getKeyDisabled reports, and hooks
' up the quick-discount buttons. oTextBox must be set before any button is pressed, since SendGn
' writes to it without a check.
Imports XsClass

Public Class Yh_List
    Public Event returnClick()
    Public UiSaleMain As UiSaleMain_Touch
    Public Sub ClearData()
        ' Resets NC and puts the scope toggle back to IsOne, the same state the IsOne button sets.
        NC.ClearData()

        butt_IsOne.isChecked = True
        butt_IsAll.isChecked = False
    End Sub

    Dim _oTextBox As TextBox = Nothing
    Public Property oTextBox() As TextBox
        Get
            Return _oTextBox
        End Get
        Set(ByVal value As TextBox)
            _oTextBox = value
            ' NC gets the same box, so both write into one target.
            NC.oTextBox = _oTextBox
        End Set
    End Property
    Private Sub butt_IsOne_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_IsOne.MouseUpOver
        ' IsOne and IsAll act as a pair: exactly one is checked after either is pressed.
        butt_IsOne.isChecked = True
        butt_IsAll.isChecked = False
    End Sub
    Private Sub butt_IsAll_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_IsAll.MouseUpOver
        butt_IsOne.isChecked = False
        butt_IsAll.isChecked = True
    End Sub

    Private Sub Yh_List_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Removing before adding keeps a single subscription if Load runs again, so returnClick is
        ' not raised twice per click.
        RemoveHandler NC.returnClick, AddressOf ReturnClickSub
        AddHandler NC.returnClick, AddressOf ReturnClickSub
        setDisableGn()
        AddQuickEnevt()
    End Sub
    Private Sub ReturnClickSub()
        RaiseEvent returnClick()
    End Sub

    Private Sub setDisableGn()
        ' ZKQT_ZS is checked on its own because the loop below only covers p_GnList.
        If getKeyDisabled("ZKQT_ZS") Then
            butt_ZKQT_ZS.Enabled = False
        End If
        Dim pCrtl As Control
        For Each pCrtl In p_GnList.Controls
            ' This is an exact type match, so controls derived from Sp_Touch_Item are skipped. The
            ' key name is the button name without "butt_", e.g. butt_ZKDP_DJE is looked up as
            ' ZKDP_DJE.
            If pCrtl.GetType() Is GetType(Sp_Touch_Item) Then
                Dim ItemName As String = ReplaceExp(pCrtl.Name, "butt_", "")
                If getKeyDisabled(ItemName) Then
                    pCrtl.Enabled = False
                End If
            End If
        Next
    End Sub
    Private Sub SendGn(ByVal sJe As String, Optional ByVal sJzBz As String = "XJJZ")
        ' Cleared before any exit, so every early return below leaves the box empty.
        oTextBox.Text = ""
        ' With NoXs set and SimulationSingle mode, no key is sent and the panel only raises
        ' returnClick.
        If PublicDim.XsSet.NoXs Then
            If PublicDim.XsSet.XsMode = XsClass.XsSetInfo.UiMode.SimulationSingle Then
                RaiseEvent returnClick()
                Exit Sub
            End If
        End If
        ' sJzBz falls back to XJJZ when the caller gives no key name.
        Dim jzzdkey As String = getKeys(sJzBz)
        If jzzdkey = "" Then
            MsgBox("无法找到按键设置!")
            Exit Sub
        End If
        oTextBox.Text = sJe
        ' SendKeys goes to the focused control, so Focus must come first. DoEvents lets the
        ' keystroke be handled before returnClick is raised.
        oTextBox.Focus()
        SendKeys.Send(jzzdkey)
        System.Windows.Forms.Application.DoEvents()
        If che_AutoReturn.isChecked Then RaiseEvent returnClick()
    End Sub
    Private Sub che_AutoReturn_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles che_AutoReturn.MouseUpOver
        che_AutoReturn.isChecked = Not che_AutoReturn.isChecked
    End Sub
    Private Sub Gn_MouseUpOver(ByVal oItem As Sp_Touch_Item)
        startGn(oItem)
    End Sub
    Private Sub startGn(ByVal oItem As Sp_Touch_Item)
        If oItem Is Nothing Then Exit Sub
        Dim FUNname As String = ReplaceExp(oItem.Name, "butt_", "")
        If FUNname.Trim = "" Then Exit Sub
        ' The number typed into NC is the value sent, with the button's key.
        SendGn(NC.numValue, FUNname)
    End Sub

    Private Sub butt_ZKDP_DBFB_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_ZKDP_DBFB.MouseUpOver
        ' Zero, negative or non-numeric entries are ignored, since Val gives 0 for text it cannot
        ' read.
        If Val(NC.numValue) <= 0 Then Exit Sub
        reSetZk()
        startGn(oItem)
    End Sub
    Private Sub reSetZk()
        ' A one-digit entry is read as tens: "8" becomes "80", while "85" stays as it is. The
        ' callers' Val check rules out an empty entry here.
        If NC.numValue.Trim.Length > 1 Then Exit Sub
        NC.numValue += "0"
    End Sub
    Private Sub butt_ZKDP_DJE_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_ZKDP_DJE.MouseUpOver
        If Val(NC.numValue) <= 0 Then Exit Sub
        startGn(oItem)
    End Sub
    Private Sub butt_ZKDP_ZDJG_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_ZKDP_ZDJG.MouseUpOver
        If Val(NC.numValue) <= 0 Then Exit Sub
        startGn(oItem)
    End Sub
    Private Sub butt_ZKDP_ZDJE_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_ZKDP_ZDJE.MouseUpOver
        If Val(NC.numValue) <= 0 Then Exit Sub
        startGn(oItem)
    End Sub
    Private Sub ZKDP_ZDJESL_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles ZKDP_ZDJESL.MouseUpOver
        If Val(NC.numValue) <= 0 Then Exit Sub
        startGn(oItem)
    End Sub
    Private Sub butt_ZKDP_DP0_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_ZKDP_DP0.MouseUpOver
        ' No Val check here, so an empty or zero entry is still sent.
        startGn(oItem)
    End Sub
    Private Sub butt_ZKDP_DPPFJ_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_ZKDP_DPPFJ.MouseUpOver
        startGn(oItem)
    End Sub

    Private Sub butt_ZKXJ_XJBFB_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_ZKXJ_XJBFB.MouseUpOver
        If Val(NC.numValue) <= 0 Then Exit Sub
        reSetZk()
        startGn(oItem)
    End Sub
    Private Sub butt_ZKXJ_XJJE_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_ZKXJ_XJJE.MouseUpOver
        If Val(NC.numValue) <= 0 Then Exit Sub
        startGn(oItem)
    End Sub
    Private Sub butt_ZKXJ_XJ0_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_ZKXJ_XJ0.MouseUpOver
        startGn(oItem)
    End Sub
    Private Sub butt_ZKXJ_CANCXj_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_ZKXJ_CANCXj.MouseUpOver
        startGn(oItem)
    End Sub
    Private Sub butt_Zs_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_ZKQT_ZS.MouseUpOver
        startGn(oItem)
    End Sub
#Region "快速折扣"
    Private Sub QuickZk_MouseUpOver(ByVal oItem As Sp_Touch_Item)
        QuickZk(oItem)
    End Sub
    Private Sub QuickZk(ByVal oItem As Sp_Touch_Item)
        If oItem Is Nothing Then Exit Sub
        ' The quick button's own name is the value sent, so a button named butt_X sends X. It
        ' skips reSetZk and the Val check that the manual percent buttons use.
        Dim FUNname As String = ReplaceExp(oItem.Name, "butt_", "")
        ' IsOne routes the value through the ZKDP_DBFB key, otherwise through ZKXJ_XJBFB.
        If butt_IsOne.isChecked Then
            SendGn(FUNname, "ZKDP_DBFB")
        Else
            SendGn(FUNname, "ZKXJ_XJBFB")
        End If
    End Sub
    Private Sub AddQuickEnevt()
        Dim pCrtl As Control
        For Each pCrtl In p_TouchGroup.Controls
            If pCrtl.GetType() Is GetType(Sp_Touch_Item) Then
                ' The scope toggles and ZKQT_ZS keep their own handlers. Every other Sp_Touch_Item
                ' in p_TouchGroup becomes a quick button, and remove-then-add keeps one handler
                ' each.
                Select Case UCase(pCrtl.Name)
                    Case UCase("butt_IsOne"), UCase("butt_IsAll"), UCase("butt_ZKQT_ZS")
                    Case Else
                        RemoveHandler CType(pCrtl, Sp_Touch_Item).MouseUpOver, AddressOf QuickZk
                        AddHandler CType(pCrtl, Sp_Touch_Item).MouseUpOver, AddressOf QuickZk
                End Select
            End If
        Next

    End Sub
#End Region


End Class
