' Runs a touch panel for taking payment. Each amount or payment-method button calls SendQuickXjjz,
' which writes the amount into the shared text box, focuses it and sends that payment code's
' configured keys through SendKeys. When auto-print is checked, it also sends Enter. On load, the
' buttons are enabled or disabled per payment code, and NC's returnClick is forwarded as this
' control's own event. oTextBox must be assigned before any button is pressed, since every handler
' uses it.
Imports System.Windows.Forms

Public Class JZ_List

    ''' <summary>
    ''' 将存储计算结果的账务文本框公开
    ''' </summary>
    ''' <remarks></remarks>
    Event returnClick()
    ''' <summary>
    ''' Clearing is delegated entirely to NC.
    ''' </summary>
    Public Sub ClearData()
        NC.ClearData()
    End Sub

    Private _oTextBox As TextBox = Nothing
    Public Property oTextBox() As TextBox
        Get
            Return _oTextBox
        End Get
        Set(ByVal value As TextBox)
            _oTextBox = value
            ' NC gets the same box, so keypad input and the payment keys both land in one text
            ' box.
            NC.oTextBox = _oTextBox
        End Set
    End Property

#Region "左方单件列表"


#End Region

Private Sub butt_50_MouseUpOver(ByVal oItem As Seascape.Sp_Touch_Item) Handles butt_50.MouseUpOver
    SendQuickXjjz("50")
End Sub

'此函数处理秒杀界面上的各个收钱按钮。
Private Sub SendQuickXjjz(ByVal sJe As String, Optional ByVal sJzBz As String = "XJJZ")
    ' The box is emptied first, so it stays empty when the self-mode exit or a missing key setting
    ' stops the sale.
    oTextBox.Text = ""
    If XsSet.NoXs = True Then
        ' When XsSet.NoXs is set and the mode is SelfMode, no keys are sent and the amount is not
        ' written; returnClick is raised instead.
        If XsSet.XsMode = XsClass.XsSetInfo.UiMode.SelfMode Then
            RaiseEvent returnClick()
            Exit Sub
        End If
    End If

    Dim Keys As String = GetKeys(sJzBz)
    ' An empty result from GetKeys means no key sequence is configured for this payment code.
    If Keys = "" Then
        MsgBox("无法找到按键设置!")
    Else
        oTextBox.Text = sJe
        oTextBox.Focus()
        SendKeys.Send(Keys)
        ' DoEvents lets the sent keys be processed before the optional Enter that follows.
        Application.DoEvents()
        If che_AutoPrint.isChecked Then
          
            oTextBox.Focus()
            SendKeys.Send("{Enter}")
        End If
        
    End If
End Sub
    

   

''' <summary>
''' Sends Enter to the text box with no amount or payment code.
''' </summary>
Private Sub butt_Enter_MouseUpOver(ByVal oItem As Seascape.Sp_Touch_Item)
    oTextBox.Focus()
    SendKeys.Send("{enter}")
End Sub

Private Sub butt_10_MouseUpOver(ByVal oItem As Seascape.Sp_Touch_Item) Handles butt_10.MouseUpOver
    SendQuickXjjz("10")
End Sub

Private Sub butt_1_MouseUpOver(ByVal oItem As Seascape.Sp_Touch_Item) Handles butt_1.MouseUpOver
    SendQuickXjjz("1")
End Sub

Private Sub butt_2_MouseUpOver(ByVal oItem As Seascape.Sp_Touch_Item) Handles butt_2.MouseUpOver
    SendQuickXjjz("2")
End Sub

Private Sub butt_3_MouseUpOver(ByVal oItem As Seascape.Sp_Touch_Item) Handles butt_3.MouseUpOver
    SendQuickXjjz("3")
End Sub

Private Sub butt_5_MouseUpOver(ByVal oItem As Seascape.Sp_Touch_Item) Handles butt_5.MouseUpOver
    SendQuickXjjz("5")
End Sub

Private Sub butt_15_MouseUpOver(ByVal oItem As Seascape.Sp_Touch_Item) Handles butt_15.MouseUpOver
    SendQuickXjjz("15")
End Sub

Private Sub butt_20_MouseUpOver(ByVal oItem As Seascape.Sp_Touch_Item) Handles butt_20.MouseUpOver
    SendQuickXjjz("20")
End Sub

Private Sub butt_100_MouseUpOver(ByVal oItem As Seascape.Sp_Touch_Item) Handles butt_100.MouseUpOver
    SendQuickXjjz("100")
End Sub

Private Sub butt_Xj_MouseUpOver(ByVal oItem As Seascape.Sp_Touch_Item) Handles butt_Xj.MouseUpOver
    ' Cash uses the amount typed on NC's keypad and the default XJJZ code.
    SendQuickXjjz(NC.numValue.ToString) '原来的XJJZ，现金结账，现在改为，默认就是现金结账
End Sub

Private Sub butt_xyk_MouseUpOver(ByVal oItem As Seascape.Sp_Touch_Item) Handles butt_xyk.MouseUpOver
    SendQuickXjjz(NC.numValue.ToString, "XYKJZ")
End Sub

Private Sub butt_Vip_MouseUpOver(ByVal oItem As Seascape.Sp_Touch_Item) Handles butt_Vip.MouseUpOver
    ' Member and IC card payments send an empty amount and rely only on their key sequences.
    SendQuickXjjz("", "HYKJZ")
End Sub

Private Sub butt_IC_MouseUpOver(ByVal oItem As Seascape.Sp_Touch_Item) Handles butt_IC.MouseUpOver
    SendQuickXjjz("", "ICCard")
End Sub

Private Sub butt_Zp_MouseUpOver(ByVal oItem As Seascape.Sp_Touch_Item) Handles butt_Zp.MouseUpOver
    SendQuickXjjz(NC.numValue.ToString, "ZPJZ")
End Sub

Private Sub butt_Other_MouseUpOver(ByVal oItem As Seascape.Sp_Touch_Item) Handles butt_Other.MouseUpOver
    SendQuickXjjz(NC.numValue.ToString, "JZOwn1")
End Sub

Private Sub JZ_List_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' Removing the handler before adding it keeps a repeated Load from subscribing twice.
    RemoveHandler NC.returnClick, AddressOf ReturnClickSub
    AddHandler NC.returnClick, AddressOf ReturnClickSub
    Dim rData As Boolean = False

    rData = getKeyDisabled("XJJZ")
    ' A disabled XJJZ key turns off the whole p_TouchGroup, as well as butt_Xj.
    p_TouchGroup.Enabled = Not rData
    butt_Xj.Enabled = Not rData

    rData = getKeyDisabled("XYKJZ")
    butt_xyk.Enabled = Not rData

    rData = getKeyDisabled("HYKJZ")
    butt_Vip.Enabled = Not rData

    rData = getKeyDisabled("ICCard")
    butt_IC.Enabled = Not rData

    rData = getKeyDisabled("ZPJZ")
    butt_Zp.Enabled = Not rData

    rData = getKeyDisabled("JZOwn1")
    butt_Other.Enabled = Not rData

End Sub

Private Sub ReturnClickSub()
    RaiseEvent returnClick()
End Sub

Private Sub che_AutoPrint_MouseUpOver(ByVal oItem As Seascape.Sp_Touch_Item) Handles che_AutoPrint.MouseUpOver
        Me.che_AutoPrint.isChecked = Not Me.che_AutoPrint.isChecked
End Sub

Private Sub NC_OkClickBefore(ByRef dCancelAfter As Boolean) Handles NC.OkClickBefore
    ' NC's OK button follows the cash path with the keypad value, and the ByRef flag is set to
    ' True for NC to read once this handler returns.
    SendQuickXjjz(NC.numValue.ToString)
    dCancelAfter = True
End Sub

Private Sub butt_Alipay_MouseUpOver(ByVal oItem As Seascape.Sp_Touch_Item) Handles butt_Alipay.MouseUpOver
    ' Alipay sends F8 directly, so it skips GetKeys, the self-mode check and clearing the box.
    oTextBox.Focus()
    SendKeys.Send("{F8}")
    Application.DoEvents()
End Sub
End Class
