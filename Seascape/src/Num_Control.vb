' A numeric touch keypad that either builds a number in its own label or types into an external
' TextBox through SendKeys, depending on isSendToTextBox. Every digit, "00" and dot button passes
' its text to ShowText, which either forwards it or validates and appends it to numValue. Enter
' raises OkClickBefore, which handlers can cancel, then sends an Enter key to oTextBox if one is
' set, then raises OkClick. Forwarding mode needs oTextBox assigned, or keys and Clear do nothing.
Imports System.Windows.Forms

Public Class Num_Control

    ''' <summary>
    ''' Target for forwarded keys and for the Enter key; when Nothing, forwarding-mode keys are
    ''' dropped and Enter only raises events.
    ''' </summary>
    Public oTextBox As TextBox = Nothing

    ''' <summary>
    '''  内部控件，软键盘。 半透明。方便建个透明的窗体显示数字
    ''' </summary>
    ''' <remarks></remarks>
    Private _isSendToTextBox As Boolean = False ' 是否发往 控件TextBox的。 这个是用在弹出窗中，直接改成发往 弹出窗中的NowTextBox的Textbox中。

#Region "事件定义"
    ''' <summary>
    ''' 返回按键
    ''' </summary>
    ''' <remarks></remarks>
    Public Event returnClick()
    ''' <summary>
    ''' 输入框 回车时，自动会发生。 
    ''' </summary>
    ''' <remarks></remarks>
    Public Event OkClick()


    ''' <summary>
    ''' 输入框， 回车确认前 ，这个事件。
    ''' </summary>
    ''' <param name="dCancelAfter"></param>
    ''' <remarks></remarks>
    Public Event OkClickBefore(ByRef dCancelAfter As Boolean)
#End Region


#Region "自定义属性"

    ''' <summary>
    ''' Setting true hides the label, since typed characters then appear in the TextBox instead.
    ''' </summary>
    Public Property isSendToTextBox() As Boolean
        Get
            Return _isSendToTextBox
        End Get
        Set(ByVal value As Boolean)
            _isSendToTextBox = value
            lab_Show.Visible = Not value
        End Set
    End Property
    ''' <summary>
    '''  键盘上显示的值。
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property numValue() As String
        Get
            Return lab_Show.Text
        End Get
        Set(ByVal value As String)
            lab_Show.Text = value
        End Set
    End Property

#End Region
    Private Sub butt_Return_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_Return.MouseUpOver
        RaiseEvent returnClick()
    End Sub


    Private Sub butt_Enter_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_Enter.MouseUpOver
        Dim dCancelAfter As Boolean = False
        ' A handler sets dCancelAfter to True to stop both the Enter keystroke and OkClick.
        RaiseEvent OkClickBefore(dCancelAfter)
        If (dCancelAfter) Then
            Return
        End If

        If Not (oTextBox Is Nothing) Then
            ' SendKeys goes to whichever control has focus, so the TextBox must be focused first;
            ' this runs in either mode.
            oTextBox.Focus()
            SendKeys.Send("{Enter}")
        End If

        RaiseEvent OkClick()
    End Sub

    Private Sub butt_Clear_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_Clear.MouseUpOver
        If (isSendToTextBox) Then
            If (oTextBox Is Nothing) Then
                Exit Sub
            End If
            ' Forwarding mode clears the TextBox directly rather than sending keys.
            oTextBox.Text = ""
        Else
            ClearData()
        End If
    End Sub

    Private Sub butt_BackSpace_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_BackSpace.MouseUpOver
        If (isSendToTextBox) Then
            ' "{BS}" is the SendKeys code for Backspace.
            ShowText("{BS}")
        Else
            If (numValue.Trim.Length > 0) Then
                ' Drops the last character of the trimmed value, e.g. "12.5" becomes "12.".
                numValue = Mid(numValue.Trim, 1, numValue.Trim.Length - 1)
            End If
        End If
    End Sub

    Public Sub ClearData()
        numValue = ""
    End Sub

    Private Sub ShowText(ByVal sText As String)
        If (isSendToTextBox) Then
            If (oTextBox Is Nothing) Then
                Exit Sub
            End If
            oTextBox.Focus()

            SendKeys.Send(sText)
        Else
            ' The check runs before appending, so a value can reach 13 characters, or 14 through
            ' "00".
            If (numValue.Length > 12) Then
                Exit Sub
            End If
            If (numValue + sText = ".") Then
                numValue = "0."
            Else
                ' Only appends if the result is still numeric, so a second dot is rejected: "1.5"
                ' plus "." gives "1.5.", which fails.
                If (IsNumeric(numValue + sText)) Then
                    numValue = numValue + sText
                End If
                ' Strips a leading zero from a whole number: "0" plus "7" gives "07", Val is 7, so
                ' the value becomes "7".
                If (Val(numValue) > 0 And Mid(numValue, 1, 1) = "0" And InStr(numValue, ".") = 0) Then
                    numValue = Val(numValue).ToString()
                End If

                ' Collapses repeated zeros without a dot: "0" plus "00" gives "000", Val is 0, so
                ' the value becomes "0".
                If (Val(numValue) = 0 And numValue.Length > 1 And InStr(numValue, ".") = 0) Then
                    numValue = "0"
                End If
            End If
        End If
    End Sub

    Private Sub butt_Num1_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_Num1.MouseUpOver
        ShowText("1")
    End Sub


    Private Sub butt_Num0_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_Num0.MouseUpOver
        ShowText("0")
    End Sub

    Private Sub butt_num00_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_num00.MouseUpOver
        ' Both zeros are sent or appended together and checked as one string.
        ShowText("00")
    End Sub

    Private Sub butt_numdot_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_numdot.MouseUpOver
        ShowText(".")
    End Sub
    Private Sub butt_Num2_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_Num2.MouseUpOver
        ShowText("2")
    End Sub

    Private Sub butt_num3_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_num3.MouseUpOver
        ShowText("3")
    End Sub

    Private Sub butt_num4_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_num4.MouseUpOver
        ShowText("4")
    End Sub

    Private Sub butt_Num5_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_Num5.MouseUpOver
        ShowText("5")
    End Sub
    Private Sub butt_num6_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_num6.MouseUpOver
        ShowText("6")
    End Sub

    Private Sub butt_num7_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_num7.MouseUpOver
        ShowText("7")
    End Sub

    Private Sub butt_num8_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_num8.MouseUpOver
        ShowText("8")
    End Sub

    Private Sub butt_num9_MouseUpOver(ByVal oItem As Sp_Touch_Item) Handles butt_num9.MouseUpOver
        ShowText("9")
    End Sub
End Class
