Namespace TouchPro
    ''' <summary>
    ''' On-screen number pad: each key types into ObjMe; 退格 and 确定 send Backspace and Enter.
    ''' </summary>
    Public Class NumKey
        Inherits KeyPad

        Public Enum E_theme
            Num = 0
        End Enum

        Public Property theme As E_theme = E_theme.Num

        Public Sub New()
            MyBase.New({"7|8|9", "4|5|6", "1|2|3", "0|.|退格={BACKSPACE}", "确定={ENTER}"}, New Size(250, 308))
            Me.Font = New Font(Me.Font.FontFamily, 16.0!, FontStyle.Bold)
        End Sub
    End Class
End Namespace
