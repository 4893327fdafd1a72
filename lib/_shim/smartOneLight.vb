' Temporary: helper A's smartOneLight.Tools.RIni/WIni until they are on main (then this file goes).
Namespace smartOneLight
    Public Module Tools
        Public Function RIni(ByVal sFile As String, ByVal sSection As String, ByVal sKey As String, ByVal sDefault As String) As String
            If Not System.IO.File.Exists(sFile) Then Return sDefault
            Dim sNow As String = ""
            For Each sLine As String In System.IO.File.ReadAllLines(sFile, System.Text.Encoding.Default)
                Dim s As String = sLine.Trim
                If s.StartsWith("[") AndAlso s.EndsWith("]") Then
                    sNow = s.Substring(1, s.Length - 2).Trim
                ElseIf String.Equals(sNow, sSection, StringComparison.OrdinalIgnoreCase) AndAlso s.Contains("=") Then
                    If String.Equals(s.Substring(0, s.IndexOf("=")).Trim, sKey, StringComparison.OrdinalIgnoreCase) Then Return s.Substring(s.IndexOf("=") + 1).Trim
                End If
            Next
            Return sDefault
        End Function

        Public Sub WIni(ByVal sFile As String, ByVal sSection As String, ByVal sKey As String, ByVal sValue As String)
            Dim aLines As New List(Of String)
            If System.IO.File.Exists(sFile) Then aLines.AddRange(System.IO.File.ReadAllLines(sFile, System.Text.Encoding.Default))
            Dim sNow As String = "", nEnd As Integer = -1
            For i As Integer = 0 To aLines.Count - 1
                Dim s As String = aLines(i).Trim
                If s.StartsWith("[") AndAlso s.EndsWith("]") Then
                    sNow = s.Substring(1, s.Length - 2).Trim
                ElseIf String.Equals(sNow, sSection, StringComparison.OrdinalIgnoreCase) AndAlso s.Contains("=") Then
                    If String.Equals(s.Substring(0, s.IndexOf("=")).Trim, sKey, StringComparison.OrdinalIgnoreCase) Then
                        aLines(i) = sKey & "=" & sValue
                        System.IO.File.WriteAllLines(sFile, aLines, System.Text.Encoding.Default)
                        Return
                    End If
                End If
                If String.Equals(sNow, sSection, StringComparison.OrdinalIgnoreCase) AndAlso s <> "" Then nEnd = i
            Next
            If nEnd < 0 Then
                aLines.Add("[" & sSection & "]")
                nEnd = aLines.Count - 1
            End If
            aLines.Insert(nEnd + 1, sKey & "=" & sValue)
            System.IO.File.WriteAllLines(sFile, aLines, System.Text.Encoding.Default)
        End Sub
    End Module
End Namespace
