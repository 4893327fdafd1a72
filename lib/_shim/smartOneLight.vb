' Temporary: helper A's smartOneLight, MicrocodeShared and ZipDbClass until they are on main.
Namespace smartOneLight
    Public Module Tools
        Public Sub WriteError(ByVal ex As Exception, Optional ByVal sText As String = "")
        End Sub
    End Module
    Public Module MsgModule
        Public Class GetMsg
            Public Shared Function YesNo(ByVal sMsg As String, ByVal sDefault As String, ByVal sTitle As String) As String
                Return "N"
            End Function
        End Class
    End Module
    Public Class r_class_tools
        Public Shared Function set_r_return_para(ByVal sPara As String, ByVal sKey As String, ByVal sValue As String) As String
            Return sPara & If(sPara = "", "", ",") & sKey & "=" & sValue
        End Function
    End Class
    <Serializable()> Public Class r_class
        Public r_code As String = "", r_msg As String = ""
        Public tag_DataSet As DataSet
        Public tag_data As Object
        Public Function getValue(ByVal sKey As String) As String
            Return ""
        End Function
    End Class
End Namespace
Namespace MicrocodeShared
    Public Class MicrocodeStrIoClass
        Public Class GetS
            Public Shared Function RIni(ByVal sFile As String, ByVal sSection As String, ByVal sKey As String, ByVal sDefault As String) As String
                If Not System.IO.File.Exists(sFile) Then Return sDefault
                Dim a As List(Of String) = System.IO.File.ReadAllLines(sFile).ToList
                Dim i As Integer = a.IndexOf(sSection & "." & sKey)
                Return If(i < 0, sDefault, a(i + 1))
            End Function
            Public Shared Sub WIni(ByVal sFile As String, ByVal sSection As String, ByVal sKey As String, ByVal sValue As String)
                Dim a As New List(Of String)
                If System.IO.File.Exists(sFile) Then a.AddRange(System.IO.File.ReadAllLines(sFile))
                Dim i As Integer = a.IndexOf(sSection & "." & sKey)
                If i < 0 Then a.AddRange({sSection & "." & sKey, sValue}) Else a(i + 1) = sValue
                System.IO.File.WriteAllLines(sFile, a)
            End Sub
        End Class
    End Class
End Namespace
Namespace ZipDbClass
    Public Class DSClass
        Public Shared Function BytesToObject_NoZip(ByVal b As Byte()) As Object
            Return Nothing
        End Function
    End Class
End Namespace
Namespace GetWcfDataSet
    Public Class AccWcfData
        Implements IDisposable
        Public Sub New(ByVal sSetupFile As String)
        End Sub
        Public Function GetSeekZVip(ByVal sFunc As String, ByVal sSc As String, ByVal sJqh As String, ByVal sSky As String, ByVal sTitle As String, ByVal sArgs As String) As Byte()
            Return Nothing
        End Function
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace
