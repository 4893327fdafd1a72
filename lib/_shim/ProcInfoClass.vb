' Temporary: helper C's ProcInfoClass until it is on main.
Namespace ProcInfoClass
    Public Class ProcItem
        Public Property Id As String = ""
        Public Property Key As System.Windows.Forms.Keys
    End Class
End Namespace
