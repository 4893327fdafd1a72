Imports System.Security.Cryptography
Imports System.Text

Namespace EnDe
    ''' <summary>
    ''' Stored passwords: AES-256-CBC with PKCS7 padding, key = SHA-256 of the UTF-8 key text, a random
    ''' 16-byte IV written before the cipher bytes; the whole as Base64. The text itself is UTF-8.
    ''' </summary>
    Public Class EnDe
        Public Shared Function EnAes(ByVal sPlain As String, ByVal sKey As String) As String
            Using oAes As Aes = NewAes(sKey)
                oAes.GenerateIV()
                Dim a() As Byte = Encoding.UTF8.GetBytes(sPlain)
                Dim aCipher() As Byte = oAes.CreateEncryptor().TransformFinalBlock(a, 0, a.Length)
                Return Convert.ToBase64String(oAes.IV.Concat(aCipher).ToArray())
            End Using
        End Function

        ''' <summary>The text EnAes wrote with the same key; "" for an empty cipher.</summary>
        Public Shared Function DeAes(ByVal sCipher As String, ByVal sKey As String) As String
            If sCipher = "" Then Return ""
            Dim a() As Byte = Convert.FromBase64String(sCipher)
            Using oAes As Aes = NewAes(sKey)
                oAes.IV = a.Take(16).ToArray()
                Return Encoding.UTF8.GetString(oAes.CreateDecryptor().TransformFinalBlock(a, 16, a.Length - 16))
            End Using
        End Function

        Private Shared Function NewAes(ByVal sKey As String) As Aes
            Dim oAes As Aes = Aes.Create()
            Using oSha As SHA256 = SHA256.Create()
                oAes.Key = oSha.ComputeHash(Encoding.UTF8.GetBytes(sKey))
            End Using
            Return oAes
        End Function
    End Class
End Namespace
