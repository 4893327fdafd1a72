Namespace TouchPro
    ''' <summary>
    ''' On-screen keyboard: each key types into ObjMe, the box the form points it at.
    ''' </summary>
    Public Class ControlKeyBoard
        Inherits KeyPad

        Public Sub New()
            MyBase.New({"1|2|3|4|5|6|7|8|9|0|退格={BACKSPACE}", "Q|W|E|R|T|Y|U|I|O|P|.",
                "A|S|D|F|G|H|J|K|L|确定={ENTER}", "Z|X|C|V|B|N|M|空格= "}, New Size(869, 163))
        End Sub
    End Class
End Namespace
