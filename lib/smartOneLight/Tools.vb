Imports System.IO
Imports System.Text

Namespace smartOneLight
    ''' <summary>Messages, logs, INI files and small string rules shared by the program's parts.</summary>
    Public Module Tools
        ''' <summary>Set by tests: messages go to the log and LastMsg, YesNo answers SilentYesNo.</summary>
        Public Silent As Boolean = False
        Public SilentYesNo As String = "Y"
        Public LastMsg As String = ""

        ''' <summary>The system ANSI code page of the program's text files (GBK where the default is UTF-8, as under Mono).</summary>
        Public ReadOnly AnsiEncoding As Encoding = If(Encoding.Default.CodePage = 65001, Encoding.GetEncoding(936), Encoding.Default)

        ''' <summary>Keeps the text in LastMsg; when Silent logs it and returns True (then nothing is shown).</summary>
        Friend Function Shown(ByVal sText As String) As Boolean
            LastMsg = sText
            If Silent Then WriteError(Nothing, sText)
            Return Silent
        End Function

        ''' <summary>Logs the exception and shows it.</summary>
        Public Sub ShowErr(ByVal ex As Exception, Optional ByVal sText As String = "")
            WriteError(ex, sText)
            LastMsg = sText & vbCrLf & ex.Message
            If Silent Then Exit Sub
            MessageBox.Show(LastMsg, "错误提示", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub

        Public Sub ShowMsg(ByVal sMsg As String, Optional ByVal sTitle As String = "")
            If Shown(sMsg) Then Exit Sub
            MessageBox.Show(sMsg, If(sTitle = "", "系统提示", sTitle), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub

        Public Sub ShowVipFormFix(ByVal sTitle As String, ByVal sShow As String, Optional ByVal sMode As String = "", Optional ByVal dClose As Boolean = False)
            If dClose OrElse Shown(sShow) Then Exit Sub
            MessageBox.Show(sShow, sTitle, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Sub

        ''' <summary>Appends to the day's error log: Log\yyyyMMdd\yyyyMMdd.Log beside the program.</summary>
        Public Sub WriteError(ByVal ex As Exception, Optional ByVal sText As String = "")
            Write_log_Err(ex, Format(Now, "yyyyMMdd"), sText, 0)
        End Sub

        ''' <summary>Appends to Log\yyyyMMdd\sLogName.Log; a file over nMaxSize bytes (0 = no cap) is moved to .bak first.</summary>
        Public Sub Write_log_Err(ByVal ex As Exception, ByVal sLogName As String, ByVal sText As String, ByVal nMaxSize As Long)
            Dim sPath As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Log", Format(Now, "yyyyMMdd"))
            Dim sFile As String = Path.Combine(sPath, sLogName & ".Log")
            Dim sInfo As String = "[" & Now.ToString("yyyy-MM-dd HH:mm:ss") & "]" & sText & vbCrLf
            Try
                Directory.CreateDirectory(sPath)
                If nMaxSize > 0 AndAlso File.Exists(sFile) AndAlso New FileInfo(sFile).Length > nMaxSize Then
                    File.Copy(sFile, sFile & ".bak", True)
                    File.Delete(sFile)
                End If
                If ex IsNot Nothing Then
                    sInfo &= "[错误源]" & ex.Source & vbCrLf & "[错误描述]" & ex.Message & vbCrLf & "[堆栈跟踪]" & ex.StackTrace & vbCrLf
                End If
                File.AppendAllText(sFile, sInfo, AnsiEncoding)
            Catch ex1 As Exception
                Debug.WriteLine(ex1.Message)
            End Try
        End Sub

        ''' <summary>Reads key sKey of [sSection] (names match in any letter case); sDefault when the file, section or key is missing.</summary>
        Public Function RIni(ByVal sFile As String, ByVal sSection As String, ByVal sKey As String, ByVal sDefault As String) As String
            If Not File.Exists(sFile) Then Return Trim(sDefault)
            Dim aLines() As String = File.ReadAllLines(sFile, AnsiEncoding)
            Dim n As Integer = FindIniKey(aLines, sSection, sKey)
            If n < 0 Then Return Trim(sDefault)
            Return aLines(n).Substring(aLines(n).IndexOf("="c) + 1).Trim
        End Function

        ''' <summary>Writes key sKey of [sSection], adding the file, section or key as needed.</summary>
        Public Sub WIni(ByVal sFile As String, ByVal sSection As String, ByVal sKey As String, ByVal sValue As String)
            Dim oLines As New List(Of String)
            If File.Exists(sFile) Then oLines.AddRange(File.ReadAllLines(sFile, AnsiEncoding))
            Dim n As Integer = FindIniKey(oLines.ToArray, sSection, sKey)
            If n >= 0 Then
                oLines(n) = sKey & "=" & sValue
            ElseIf n = -1 Then
                oLines.Add("[" & sSection & "]")
                oLines.Add(sKey & "=" & sValue)
            Else
                oLines.Insert(-n - 2, sKey & "=" & sValue)
            End If
            Dim sDir As String = Path.GetDirectoryName(sFile)
            If sDir <> "" Then Directory.CreateDirectory(sDir)
            File.WriteAllLines(sFile, oLines, AnsiEncoding)
        End Sub

        ''' <summary>Line of the key; -1 without the section; else -(n+2) where n is the line to insert the key at.</summary>
        Private Function FindIniKey(ByVal aLines() As String, ByVal sSection As String, ByVal sKey As String) As Integer
            Dim nEnd As Integer = -1
            Dim bIn As Boolean = False
            For i As Integer = 0 To aLines.Length - 1
                Dim s As String = aLines(i).Trim
                If s.StartsWith("[") AndAlso s.EndsWith("]") Then
                    If bIn Then Exit For
                    bIn = String.Equals(s.Substring(1, s.Length - 2).Trim, sSection, StringComparison.OrdinalIgnoreCase)
                    If bIn Then nEnd = i + 1
                ElseIf bIn AndAlso s <> "" Then
                    If s.Contains("=") AndAlso String.Equals(s.Substring(0, s.IndexOf("="c)).Trim, sKey, StringComparison.OrdinalIgnoreCase) Then Return i
                    nEnd = i + 1
                End If
            Next
            Return If(nEnd < 0, -1, -nEnd - 2)
        End Function

        ''' <summary>
        ''' Is store sSc in the list? Empty denies, "ALL" allows every store, "ALL_" matches only "ALL_";
        ''' a numeric code matches codes or inclusive ranges ("3,10-20"), another code must equal the list.
        ''' </summary>
        Public Function CheckScInList(ByVal sList As String, ByVal sSc As String) As Boolean
            If sList = "" Then Return False
            If UCase(sList) = "ALL" Then Return True
            If UCase(sSc) = "ALL_" Then Return UCase(sList) = "ALL_"
            If Not IsNumeric(sSc) Then Return UCase(sList) = UCase(sSc)
            For Each sOne As String In sList.Split(","c)
                Dim aRange() As String = sOne.Split("-"c)
                If Val(sSc) >= Val(aRange(0)) And Val(sSc) <= Val(aRange(aRange.Length - 1)) Then Return True
            Next
            Return False
        End Function

        ''' <summary>Left-pads sValue with sFill to nLen characters ("5" gives "05").</summary>
        Public Function AutoBh(ByVal sValue As String, ByVal sFill As String, ByVal nLen As Integer) As String
            Return sValue.PadLeft(nLen, CChar(sFill))
        End Function

        ''' <summary>Left-pads to nLen columns of a receipt, a Chinese character taking two.</summary>
        Public Function padLeftEx(ByVal sValue As String, ByVal nLen As Integer, ByVal sFill As String) As String
            Return StrDup(Math.Max(0, nLen - AnsiEncoding.GetByteCount(sValue)), CChar(sFill)) & sValue
        End Function

        ''' <summary>Splits sSource at the first sSplit into trimmed sP and sV; both "" without it.</summary>
        Public Sub GetPv(ByVal sSource As String, ByRef sP As String, ByRef sV As String, Optional ByVal sSplit As String = "=")
            Dim i As Integer = sSource.IndexOf(sSplit)
            If i < 0 Then
                sP = "" : sV = "" : Exit Sub
            End If
            sP = sSource.Substring(0, i).Trim
            sV = sSource.Substring(i + sSplit.Length).Trim
        End Sub
    End Module
End Namespace
