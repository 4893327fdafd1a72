' Temporary: helper C's XsClass.XsUseInfo until it is on main.
Namespace XsClass
    Public Class XsUseInfo
        Public Property Text As String = ""
        Public Property Xssl As Decimal = 1
        Public Property Sc As String = ""
        Public Property Skj As String = ""
        Public Property Jqh As String = ""
        Public Property Sky As String = ""
        Public Property SkyMc As String = ""
        Public Property Ny As String = ""
        Public Property Lsh As String = ""
        Public Property SeekLsh As String = ""
        Public Property DisplayText As String = ""
        Public Property Para As New ParaInfoClass.ParaInfo
        Public Function isTrue(ByVal s As String) As Boolean
            Return UCase(s) = "Y"
        End Function
        Public Function isPrint() As Boolean
            Return isTrue(Para.Print.Value)
        End Function
        Public Function isOpenBox() As Boolean
            Return isTrue(Para.Open.Value)
        End Function
        Public Function isDisplay() As Boolean
            Return isTrue(Para.Ifshow.Value)
        End Function
    End Class
End Namespace
