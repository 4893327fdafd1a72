' Temporary: helper C's ParaInfoClass until it is on main.
Namespace ParaInfoClass
    Public Class ParaItem
        Public Property Value As String = ""
    End Class
    Public Class ParaInfo
        Public Scno, XsGzPath, Print, Open, Ifshow, ICCardPort, ICCardPassword, ICCardType, WcfPath As New ParaItem
        Public Property WcfSetupFile As String = ""
        Public Property WcfSetupPath As String = ""
        Public Property WcfParaSetupFile As String = ""
        Public Property WcfDpath As String = ""
        Public Property XsDataPath As String = ""
    End Class
End Namespace
