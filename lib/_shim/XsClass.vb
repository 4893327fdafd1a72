' Temporary: helper F's XsClass.XsSetInfo until it is on main (then this file goes).
Namespace XsClass
    Public Class XsSetInfo
    End Class
End Namespace
