' Stand-in for the Esc_Print device library's switches, and the folder where the device
' stand-ins (Esc_Print, ICCard_APP, Aclas_Ps1_API) write what would reach a device and read what a
' device would report. A test points DevicePath at its own folder.
Imports System.IO
Imports System.Text.RegularExpressions

Namespace Esc_Print
    Public Class Tools
        ''' <summary>Receipts are printed at checkout; self-checkout turns this off.</summary>
        Public Shared isPrint As Boolean = True
        ''' <summary>Receipts are printed even while isPrint is off.</summary>
        Public Shared isForce_Print As Boolean = False

        Public Shared DevicePath As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Device")

        ''' <summary>Appends one sending to a device file: a head line, then the text with its
        ''' control characters written as &lt;1B&gt;.</summary>
        Friend Shared Sub WriteDevice(ByVal sFile As String, ByVal sHead As String, ByVal sText As String)
            Directory.CreateDirectory(DevicePath)
            Dim sShow As String = Regex.Replace(sText, "[\x00-\x08\x0B\x0C\x0E-\x1F]", Function(m) "<" & AscW(m.Value).ToString("X2") & ">")
            If Not sShow.EndsWith(vbLf) Then sShow &= vbCrLf
            File.AppendAllText(Path.Combine(DevicePath, sFile), "---- " & sHead & " " & Format(Now, "yyyy-MM-dd HH:mm:ss") & " ----" & vbCrLf & sShow, New System.Text.UTF8Encoding(False))
        End Sub

        ''' <summary>Fills a template (format: see PrintClass.vb): {field} through oField(table, field,
        ''' row), with table "" and row -1 outside a [loop table] ... [end] block.</summary>
        Friend Shared Function Render(ByVal aLines() As String, ByVal oField As Func(Of String, String, Integer, String), ByVal oCount As Func(Of String, Integer)) As String
            Dim sb As New System.Text.StringBuilder
            Dim n As Integer = 0
            While n < aLines.Length
                Dim sLine As String = aLines(n).Trim
                If sLine.StartsWith("[loop ", StringComparison.OrdinalIgnoreCase) AndAlso sLine.EndsWith("]") Then
                    Dim sTable As String = sLine.Substring(6, sLine.Length - 7).Trim
                    Dim oBlock As New List(Of String)
                    n += 1
                    While n < aLines.Length AndAlso Not aLines(n).Trim.Equals("[end]", StringComparison.OrdinalIgnoreCase)
                        oBlock.Add(aLines(n))
                        n += 1
                    End While
                    For nRow As Integer = 0 To oCount(sTable) - 1
                        For Each sBlock As String In oBlock
                            sb.Append(FillLine(sBlock, sTable, nRow, oField)).Append(vbCrLf)
                        Next
                    Next
                Else
                    sb.Append(FillLine(aLines(n), "", -1, oField)).Append(vbCrLf)
                End If
                n += 1
            End While
            Return sb.ToString
        End Function

        Private Shared Function FillLine(ByVal sLine As String, ByVal sTable As String, ByVal nRow As Integer, ByVal oField As Func(Of String, String, Integer, String)) As String
            Return Regex.Replace(sLine, "\{([^{}]+)\}", Function(m) oField(sTable, m.Groups(1).Value, nRow))
        End Function
    End Class
End Namespace
