Namespace XsClass
    ''' <summary>收款员(sky 表的一行)</summary>
    Public Class SkyCodeInfo
        Public Property Sc As String
        Public Property Skj As String
        Public Property SkyId As String
        Public Property Skymc As String
        ''' <summary>
        ''' The password is kept exactly as passed in; nothing in this class checks or transforms
        ''' it.
        ''' </summary>
        Public Property Password As String
        Public Property ChgDate As String
        Public Property Ms As String
        ''' <summary>"管理者" 为店长, 其余为收款员</summary>
        Public Property skyState As String

        ''' <summary>
        ''' Plain holder: each property is set from the argument in the same position, without any
        ''' checks.
        ''' </summary>
        Public Sub New(ByVal sSc As String, ByVal sSkj As String, ByVal sSkyId As String, ByVal sSkymc As String,
                       ByVal sPassword As String, ByVal sChgDate As String, ByVal sMs As String, ByVal sSkyState As String)
            Sc = sSc
            Skj = sSkj
            SkyId = sSkyId
            Skymc = sSkymc
            Password = sPassword
            ChgDate = sChgDate
            Ms = sMs
            skyState = sSkyState
        End Sub
    End Class
End Namespace
