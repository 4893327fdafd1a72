Imports System.Security.Cryptography
Imports System.Text

Namespace smartOneLight
    Public Class StringHelper
        Private Shared oRnd As New Random

        ''' <summary>Field n (from 1) of s split by sSep; an empty or missing field gives "" ("V"), "0" ("N") or "9999-12-01" ("D").</summary>
        Public Shared Function Getstring(ByVal s As String, ByVal n As Integer, ByVal sSep As String, ByVal sMode As String) As String
            Dim a() As String = Split(s, sSep)
            Dim sOne As String = If(n >= 1 AndAlso n <= a.Length, a(n - 1), "")
            If sOne <> "" Then Return sOne
            Select Case sMode
                Case "N" : Return "0"
                Case "D" : Return "9999-12-01"
            End Select
            Return ""
        End Function

        ''' <summary>nLen random characters: digits for nMode 0, else letters and digits.</summary>
        Public Shared Function getRndString(ByVal nLen As Integer, ByVal nMode As Integer) As String
            Dim sChars As String = If(nMode = 0, "0123456789", "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz")
            Dim sb As New StringBuilder
            SyncLock oRnd
                For i As Integer = 1 To nLen
                    sb.Append(sChars(oRnd.Next(sChars.Length)))
                Next
            End SyncLock
            Return sb.ToString
        End Function

        Public Shared Function getRndNumber(ByVal nLen As Integer, ByVal nMode As Integer) As String
            Return getRndString(nLen, 0)
        End Function

        ''' <summary>MD5 of the UTF-8 text as 32 upper-case hex digits.</summary>
        Public Shared Function getMD5(ByVal s As String) As String
            Using oMd5 As MD5 = MD5.Create()
                Return BitConverter.ToString(oMd5.ComputeHash(Encoding.UTF8.GetBytes(s))).Replace("-", "")
            End Using
        End Function
    End Class
End Namespace
