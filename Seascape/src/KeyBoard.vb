' Implements an on-screen keyboard control whose touch buttons type into an assigned TextBox. Most
' keys go through sendGn, which focuses oTextBox and sends a SendKeys string. At load, buttons
' inside p_SpList and p_TouchGroup are wired to SendLGn, which builds that string from the
' button's name. NumLock and Caps Lock are toggled through the user32 keybd_event call, and Timer1
' polls both lock states while the control is visible to colour their buttons.
Imports System.Runtime.InteropServices

Public Class KeyBoard

    <DllImport("user32", CharSet:=CharSet.Ansi, SetLastError:=True, ExactSpelling:=True)> _
    Private Shared Sub keybd_event(ByVal bVk As Byte, ByVal bScan As Byte, ByVal dwFlags As Integer, ByVal dwExtraInfo As IntPtr)

    End Sub
    ''' <summary>
    ''' Flag values for keybd_event: zero marks a key press and &amp;H2 a key release, so a full
    ''' keystroke needs one call with each.
    ''' </summary>
    Private Const KEYEVENTF_KEYDOWN As Integer = &H0
    Private Const KEYEVENTF_KEYUP As Integer = &H2

#Region "委托事件"
    ''' <summary>
    ''' 按下回车键,执行事件回调
    ''' </summary>
    ''' <remarks></remarks>
    Public Event returnClick()
#End Region
    Private _oTextBox As TextBox = Nothing
    ''' <summary>
    ''' Setting the target also passes it to NC, so both refer to the same TextBox.
    ''' </summary>
    Public Property oTextBox As TextBox
        Get
            Return _oTextBox
        End Get
        Set(value As TextBox)
            _oTextBox = value
            NC.oTextBox = value
        End Set
    End Property
    ''' <summary>
    ''' The timer is stopped while the tick runs so ticks cannot pile up. When hidden, the method
    ''' returns with the timer left stopped, and VisibleChanged restarts it. Exceptions from the
    ''' lock checks are caught, so the timer still restarts.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        If Me.Visible = False Then
            Exit Sub
        End If
        Try
            If System.Windows.Forms.Control.IsKeyLocked(Keys.NumLock) = True Then
                butt_NumLk.isChecked = True
                butt_NumLk.ForeColor = Color.Lime
            Else
                butt_NumLk.isChecked = False
                butt_NumLk.ForeColor = Color.Black
            End If
            If System.Windows.Forms.Control.IsKeyLocked(Keys.Capital) = True Then
                butt_Caps.isChecked = True
                butt_Caps.ForeColor = Color.Lime
            Else
                butt_Caps.isChecked = False
                butt_Caps.ForeColor = Color.Black
            End If
        Catch ex As Exception

        End Try
        Timer1.Start()
    End Sub
    Private Sub KeyBoard_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Removing before adding keeps a single subscription even if Load runs again. LoadEvent
        ' uses the same pattern, and NC's returnClick is re-raised as this control's own event.
        RemoveHandler NC.returnClick, AddressOf E_returnClick
        AddHandler NC.returnClick, AddressOf E_returnClick
      
        LoadEvent()
       
    End Sub
    Private Sub KeyBoard_VisibleChanged(sender As Object, e As System.EventArgs) Handles MyBase.VisibleChanged
        If Me.Visible = True Then
            Timer1.Start()
        Else
            Timer1.Stop()
        End If
    End Sub
    Private Sub E_returnClick()
        RaiseEvent returnClick()
    End Sub
    Private Sub butt_Other_MouseUpOver(oItem As Sp_Touch_Item) Handles butt_Other.MouseUpOver
        sendGn("{Insert}")
    End Sub
    Private Sub butt_Esc_MouseUpOver(oItem As Sp_Touch_Item) Handles butt_Esc.MouseUpOver
        sendGn("{ESC}")

    End Sub
    ''' <summary>
    ''' Does nothing when no target is set. The TextBox is focused first because SendKeys types into
    ''' whichever control has focus.
    ''' </summary>
    Private Sub sendGn(sText As String)
        If oTextBox Is Nothing Then
            Exit Sub
        End If
        oTextBox.Focus()
        SendKeys.Send(sText)
    End Sub

    Private Sub butt_xyk_MouseUpOver(oItem As Sp_Touch_Item) Handles butt_xyk.MouseUpOver
        sendGn("+")

    End Sub

    Private Sub butt_Vip_MouseUpOver(oItem As Sp_Touch_Item) Handles butt_Vip.MouseUpOver
        sendGn("-")

    End Sub
    Private Sub LoadEvent()
        ' Only direct children whose type is exactly Sp_Touch_Item are wired; subclasses and
        ' nested controls are skipped.
        For Each o As Control In p_SpList.Controls
            If o.GetType Is GetType(Sp_Touch_Item) Then
                RemoveHandler DirectCast(o, Sp_Touch_Item).MouseUpOver, AddressOf SendLGn
                AddHandler DirectCast(o, Sp_Touch_Item).MouseUpOver, AddressOf SendLGn
            End If
        Next
        For Each o As Control In p_TouchGroup.Controls
            If o.GetType Is GetType(Sp_Touch_Item) Then
                RemoveHandler DirectCast(o, Sp_Touch_Item).MouseUpOver, AddressOf SendLGn
                AddHandler DirectCast(o, Sp_Touch_Item).MouseUpOver, AddressOf SendLGn
            End If
        Next
    End Sub
    Private Sub SendLGn(o As Sp_Touch_Item)
        ' The name, after Tools.ReplaceExp with "Butt_", is lowercased and wrapped in braces as a
        ' SendKeys key code. These buttons therefore need names that match SendKeys key names.
        Dim sTmp As String = Tools.ReplaceExp(o.Name, "Butt_", "")
        sendGn("{" & sTmp.ToLower() & "}")
    End Sub

    Private Sub butt_NumLk_MouseUpOver(oItem As Sp_Touch_Item) Handles butt_NumLk.MouseUpOver
        ' &H90 is the Windows virtual-key code for NumLock. Each branch sends a press and a
        ' release, which toggles the lock; the branches differ only in the extra-info value
        ' passed.
        If System.Windows.Forms.Control.IsKeyLocked(Keys.NumLock) = True Then
            keybd_event(&H90, 0, KEYEVENTF_KEYDOWN, IntPtr.Zero)
            keybd_event(&H90, 0, KEYEVENTF_KEYUP, IntPtr.Zero)
        Else
            keybd_event(&H90, 0, KEYEVENTF_KEYDOWN, New IntPtr(&H1))
            keybd_event(&H90, 0, KEYEVENTF_KEYUP, New IntPtr(&H1))
        End If

    End Sub

    Private Sub butt_Caps_MouseUpOver(oItem As Sp_Touch_Item) Handles butt_Caps.MouseUpOver
        ' Works like the NumLock handler, using &H14, the virtual-key code for Caps Lock.
        If System.Windows.Forms.Control.IsKeyLocked(Keys.Capital) = True Then
            keybd_event(&H14, 0, KEYEVENTF_KEYDOWN, IntPtr.Zero)
            keybd_event(&H14, 0, KEYEVENTF_KEYUP, IntPtr.Zero)
        Else
            keybd_event(&H14, 0, KEYEVENTF_KEYDOWN, New IntPtr(&H1))
            keybd_event(&H14, 0, KEYEVENTF_KEYUP, New IntPtr(&H1))
        End If
    End Sub
End Class
