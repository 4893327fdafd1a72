Imports smartOneLight

Namespace MicrocodeShared
    Public Class MicrocodeStrIoClass
        ''' <summary>INI files and the small string and value rules of the program.</summary>
        Public Class GetS
            Public Shared Function RIni(ByVal sFile As String, ByVal sSection As String, ByVal sKey As String, ByVal sDefault As String) As String
                Return Tools.RIni(sFile, sSection, sKey, sDefault)
            End Function

            Public Shared Sub WIni(ByVal sFile As String, ByVal sSection As String, ByVal sKey As String, ByVal sValue As String)
                Tools.WIni(sFile, sSection, sKey, sValue)
            End Sub

            Public Shared Function AutoBh(ByVal sValue As String, ByVal sFill As String, ByVal nLen As Integer) As String
                Return Tools.AutoBh(sValue, sFill, nLen)
            End Function

            ''' <summary>"" for DBNull or Nothing, else the value.</summary>
            Public Shared Function CVT(ByVal o As Object) As Object
                Return If(IsDBNull(o) OrElse o Is Nothing, "", o)
            End Function

            ''' <summary>0 for a value that is not a number (DBNull, Nothing, text), else the value.</summary>
            Public Shared Function CNT(ByVal o As Object) As Object
                Return If(IsNumeric(o), o, 0)
            End Function

            Public Shared Function Getstring(ByVal s As String, ByVal n As Integer, ByVal sSep As String, ByVal sMode As String) As String
                Return StringHelper.Getstring(s, n, sSep, sMode)
            End Function

            ''' <summary>Number of sSep-separated fields, 0 for blank text.</summary>
            Public Shared Function GetAll(ByVal s As String, ByVal sSep As String) As Integer
                Return If(s.Trim = "", 0, Split(s, sSep).Length)
            End Function

            ''' <summary>Pads s with sFill to nLen characters: in front for sSide "Q", else behind.</summary>
            Public Shared Function BcString(ByVal s As String, ByVal nLen As Integer, ByVal sFill As String, ByVal sSide As String) As String
                Return If(UCase(sSide) = "Q", s.PadLeft(nLen, CChar(sFill)), s.PadRight(nLen, CChar(sFill)))
            End Function
        End Class

        ''' <summary>The Yes/No question, as smartOneLight.GetMsg (a property, so GetMsg.YesNo and GetMsg().YesNo both work).</summary>
        Public Class MsgClass
            Public Function YesNo(ByVal sMsg As String, ByVal sDefault As String, ByVal sTitle As String) As String
                Return smartOneLight.GetMsg.YesNo(sMsg, sDefault, sTitle)
            End Function
        End Class

        Public Shared ReadOnly Property GetMsg As New MsgClass

        Public Class Gdi
            ''' <summary>Picture of the screen rectangle (nMode unused).</summary>
            Public Shared Function DesktopImage(ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer, ByVal nMode As Integer) As Bitmap
                Dim b As New Bitmap(Math.Max(w, 1), Math.Max(h, 1))
                Using g As Graphics = Graphics.FromImage(b)
                    g.CopyFromScreen(x, y, 0, 0, b.Size)
                End Using
                Return b
            End Function
        End Class
    End Class
End Namespace
