' Shared helpers for a payment client: they build request parameters and XML bodies, POST them
' over HTTPS with an optional client certificate, map gateway reply codes to result strings, and
' write dated log files. Callers build a parameter list with MPara, then get a sorted
' "key=value&…" string from GSginString or an XML body from get_Post_Xml, and send it with
' PostUrlData. The reply is interpreted through get_Return_Pay_Over or get_Return_Reverse_Over.
' The module keeps no state between calls except the log files on disk, which all logging goes
' through.
Option Explicit On
Imports System.Reflection
Imports System.Security.Cryptography
Imports System.Text
Imports System.IO
Imports System.Net
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Imports Microsoft.Win32
Imports System.Collections.Generic

Public Module LordaTro_Tools
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hwnd As IntPtr, ByVal wMsg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Boolean
    Public Const WM_SYSCOMMAND As Int32 = &H112
    Public Const SC_MOVE As Int32 = &HF010
    Public Const HTCAPTION As Int32 = 2
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    Public Enum E_Get_Id_Mode
        得到支付条码
        得到订单号
        得到金额
        得到退货码
        支付失败继续查询
    End Enum
    ''' <summary>
    ''' Releases mouse capture, then sends WM_SYSCOMMAND with SC_MOVE + HTCAPTION (&amp;HF012), so
    ''' Windows starts a mouse-driven move of the window. Capture must be released first or the
    ''' system move does not begin.
    ''' </summary>
    Public Sub DropForm_No_Title(ByVal ptr_Handle As IntPtr)
        ReleaseCapture()
        SendMessage(ptr_Handle, WM_SYSCOMMAND, SC_MOVE + HTCAPTION, 0)
    End Sub
    ''' <summary>
    ''' Compares retcode case-insensitively against known micropay type strings and returns that
    ''' channel's display name, or an empty string when none match.
    ''' </summary>
    Function get_Pay_Type_mc(oReturn As LordaTro_Return) As String
        Select Case UCase(oReturn.retcode)
            Case UCase("pay.weixin.micropay")
                Return "微信支付"
            Case UCase("pay.alipay.micropay")
                Return "支付宝"
            Case UCase("pay.jdpay.micropay")
                Return "京东支付"
            Case UCase("pay.qq.micropay")
                Return "QQ钱包"
            Case UCase("pay.shiming.micropay")
                Return "会员卡支付"
            Case UCase("pay.unionpay.micropay")
                Return "银联支付"
            Case UCase("pay.bestpay.micropay")
                Return "翼支付"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Order matters: a non-SUCCESS retcode reports retmsg before trxstatus is looked at; only
    ''' retcode "SUCCESS" together with trxstatus "0000" yields "OK".
    ''' </summary>
    Public Function get_Return_Reverse_Over(oReturn As LordaTro_Return) As String
        If (oReturn.retcode <> "SUCCESS") Then
            Return oReturn.retmsg
        End If
        If (oReturn.trxstatus <> "0000") Then
            Return oReturn.errmsg
        End If
        Return "OK"
    End Function
    ''' <summary>
    ''' Keeps the list order as given, unlike GSginString. An empty list yields "&lt;xml&gt;" &amp;
    ''' vbCrLf &amp; "&lt;/xml&gt;".
    ''' </summary>
    Public Function get_Post_Xml(ByVal sOParaList As List(Of LordaTro_Pay_Post_KeyValue_Class)) As String
        Dim s As String
        s = "<xml>" & vbCrLf
        For Each oKeyValue As LordaTro_Pay_Post_KeyValue_Class In sOParaList
            s = s & oKeyValue.getXMLString
        Next
        s = s & "</xml>"
        Return s
    End Function
    Public Function MPara(ByVal sKey As String, ByVal sValue As String, Optional isCDATA As Boolean = False) As LordaTro_Pay_Post_KeyValue_Class
        Dim s As New LordaTro_Pay_Post_KeyValue_Class
        s.key = sKey
        s.value = sValue
        s.isCDATA = isCDATA
        Return s
    End Function
    ''' <summary>
    ''' Uses VB's "&lt;" on strings, so the result follows the project's Option Compare setting.
    ''' Equal keys return False in both directions.
    ''' </summary>
    Public Function SortLordaTroPara(ByVal oPara1 As LordaTro_Pay_Post_KeyValue_Class, ByVal oPara2 As LordaTro_Pay_Post_KeyValue_Class) As Boolean
        If (oPara1.key < oPara2.key) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Builds the string of sorted key/value pairs from a copy of the list, so the caller's list
    ''' keeps its order and contents.
    ''' </summary>
    Public Function GSginString(ByVal sOParaList As List(Of LordaTro_Pay_Post_KeyValue_Class)) As String
        Dim oPList As List(Of LordaTro_Pay_Post_KeyValue_Class)
        oPList = sOParaList.ToList
        ' Turns the Boolean "less than" test into the -1/1/0 result that List.Sort expects. Equal
        ' keys give 0, and List.Sort does not keep their relative order.
        oPList.Sort(Function(oA As LordaTro_Pay_Post_KeyValue_Class, oB As LordaTro_Pay_Post_KeyValue_Class) If(SortLordaTroPara(oA, oB), -1, If(SortLordaTroPara(oB, oA), 1, 0)))
        Dim s As String
        s = ""
        For Each oPara As LordaTro_Pay_Post_KeyValue_Class In oPList
            s = s & oPara.getParaString & "&"
        Next
        ' Drops the trailing "&": with keys "b" and "a", the loop gives "a…&b…&" and this leaves
        ' "a…&b…". An empty list returns "".
        If (s.Length > 0) Then
            s = Mid(s, 1, s.Length - 1)
        End If
        oPList.Clear()
        Return s
    End Function
    ''' <summary>
    ''' Accepts a server certificate only when the TLS check found no policy errors.
    ''' </summary>
    Private Function ValidateServerCertificate(ByVal sender As Object, ByVal certificate As X509Certificates.X509Certificate, ByVal chain As X509Certificates.X509Chain, ByVal osslPolicyErrors As Net.Security.SslPolicyErrors) As Boolean
        Return osslPolicyErrors = Net.Security.SslPolicyErrors.None
    End Function
    ''' <summary>
    ''' Returns the UTF-8 response body, or "ERR:GetResponse-&gt;" plus the message when sending or
    ''' reading fails. nTimeOut is in milliseconds.
    ''' </summary>
    Public Function PostUrlData(ByVal sUrl As String, sData As String, dUseCert As Boolean, Optional nTimeOut As Integer = 20000, Optional dUse_owener_cert As Boolean = False) As String
        Dim Request As HttpWebRequest = WebRequest.Create(sUrl)
        Request.Method = "POST"
        Dim byteArr() As Byte = Encoding.UTF8.GetBytes(sData)
        Request.Timeout = nTimeOut
        Request.ContentType = "application/x-www-form-urlencoded"
        Request.KeepAlive = False
        WriteLog("是否使用证书--->" & dUseCert.ToString)
        ' Certificate loading runs before the Try block, so a missing file or wrong password
        ' throws to the caller instead of returning an "ERR:" string.
        If (dUseCert = True) Then
            Dim sDirName As String = Path.GetFullPath(System.AppDomain.CurrentDomain.SetupInformation.ApplicationBase & "\Cert")
            Dim sCertFileName As String = sDirName & "\my_cert.p12"
            Dim sOwenerCertName As String = "C:\WeiXin_Cert\Use_this_cert.p12"
            Dim sCertPwd As String = "<CERT_PASSWORD>"
            If (My.Computer.FileSystem.DirectoryExists(sDirName) = False) Then
                My.Computer.FileSystem.CreateDirectory(sDirName)
            End If
            WriteLog("是否使用私有证书--->" & dUse_owener_cert.ToString)
            ' The alternate certificate and its password replace the default only when that file
            ' exists. Otherwise the default file under the application's Cert folder is used.
            If (dUse_owener_cert = True) Then
                WriteLog("使用私有证书--->" & sOwenerCertName)
                If (My.Computer.FileSystem.FileExists(sOwenerCertName) = True) Then
                    sCertFileName = sOwenerCertName
                    sCertPwd = "<OWNER_CERT_PASSWORD>"
                End If
            End If
            Dim certificate As New X509Certificates.X509Certificate2(sCertFileName, sCertPwd)
            Request.ClientCertificates.Add(certificate)
        End If
        Request.AllowAutoRedirect = True
        Request.ContentLength = byteArr.Length
        Dim requestStream As Stream = Nothing
        Dim response As HttpWebResponse = Nothing
        Dim sReader As StreamReader = Nothing
        Dim sHtml As String = ""
        Try
            requestStream = Request.GetRequestStream()
            requestStream.Write(byteArr, 0, byteArr.Length)
            requestStream.Close()
            response = Request.GetResponse()
            ' requestStream is reused for the response stream, so the Finally block disposes the
            ' response stream through that variable.
            requestStream = response.GetResponseStream()
            sReader = New StreamReader(requestStream, Encoding.UTF8)
            sHtml = sReader.ReadToEnd()
            Return sHtml
        Catch ex As Exception
            WriteLog(ex.Message)
            Return "ERR:GetResponse->" & ex.Message
        Finally
            If Not Request Is Nothing Then
                Request = Nothing
            End If
            If Not sReader Is Nothing Then
                sReader.Dispose()
                sReader.Close()
            End If
            If Not requestStream Is Nothing Then
                requestStream.Dispose()
                requestStream.Close()
            End If
            If Not response Is Nothing Then
                response.Close()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Appends to a per-day file under the application base folder. Any failure, including one in
    ''' directory creation, is swallowed, so logging never throws to callers.
    ''' </summary>
    Public Sub WriteLog(ByVal sText As String)
        Dim sFileStr As String = ""
        Dim blnFile2 As StreamWriter = Nothing
        Dim ai1 = ""
        Dim apptype As String = "" : apptype = "APP"
        Try
            sFileStr = System.AppDomain.CurrentDomain.SetupInformation.ApplicationBase & "WeiXin_Return\" & Format(DateTime.Now, "yyyyMMdd") & "\" & Format(DateTime.Now, "yyyyMMdd") & "_AliPay.Log"
            If System.IO.Directory.Exists(System.AppDomain.CurrentDomain.SetupInformation.ApplicationBase & "WeiXin_Return\" & Format(DateTime.Now, "yyyyMMdd")) = False Then
                System.IO.Directory.CreateDirectory(System.AppDomain.CurrentDomain.SetupInformation.ApplicationBase & "WeiXin_Return\" & Format(DateTime.Now, "yyyyMMdd"))
            End If
            ' apptype is always "APP", so the file is always opened for append.
            If apptype = "APP" Then
                blnFile2 = New StreamWriter(sFileStr, True, System.Text.Encoding.Default)
            Else
                blnFile2 = New StreamWriter(sFileStr, False, System.Text.Encoding.Default)
            End If
            ' WriteLine adds its own line break after vbCrLf, which leaves a blank line between
            ' entries.
            blnFile2.WriteLine(sText & vbCrLf)
        Catch ex As Exception
            Exit Sub
        Finally
            If Not blnFile2 Is Nothing Then
                blnFile2.Close()
                blnFile2.Dispose()
                blnFile2 = Nothing
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Returns the value of the first pair whose name matches sPropertyName case-insensitively. For
    ''' example, "a=1,b=2" with "B" gives "2". Empty input or no match gives sDefaultValue.
    ''' </summary>
    Public Function getPropertyValue_User(ByVal sCheckString As String, ByVal sPropertyName As String, Optional ByVal sSplitMorePropoerty As String = ",", Optional ByVal sSplitBz As String = "=", Optional sDefaultValue As String = "") As String
        If (sCheckString = "") Then
            Return sDefaultValue
        End If
        Dim iv() As String = sCheckString.Split(sSplitMorePropoerty)
        Dim P As String = ""
        Dim v As String = ""
        For Each ss As String In iv
            GetPv(ss, P, v, sSplitBz)
            If UCase(P) = UCase(sPropertyName) Then
                Return v
            End If
        Next
        Return sDefaultValue
    End Function
    ''' <summary>
    ''' Splits on the first separator only. "b = 2" gives i = 2, sP = Mid(s,1,2).Trim = "b" and sV =
    ''' Mid(s,4,…).Trim = "2", and "k=a=b" gives value "a=b". With no separator, both outputs are
    ''' set to "".
    ''' </summary>
    Public Sub GetPv(ByVal sString As String, ByRef sP As String, ByRef sV As String, Optional sSplit As String = "=")
        Dim i As Int16 = 0
        i = sString.IndexOf(sSplit)
        If i <= -1 Then
            sV = "" : sP = "" : Exit Sub
        End If
        sP = Mid(sString, 1, i).Trim
        ' Mid is 1-based, so i + 2 is the first character after a one-character separator. A
        ' longer separator would leave its tail in the value.
        sV = Mid(sString, i + 2, sString.Length - i).Trim
        If sV Is Nothing Then
            sV = ""
        End If
    End Sub
    ''' <summary>
    ''' Looks up a public instance property by name, ignoring case, and silently does nothing when
    ''' none exists. SetValue does no conversion, so a value of the wrong type throws.
    ''' </summary>
    Public Sub set_Property_Value(ByVal oObject As Object, ByVal sName As String, ByVal oValue As Object)
        Dim oProperty As PropertyInfo = Nothing
        oProperty = oObject.GetType().GetProperty(sName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
        If oProperty Is Nothing Then
            Exit Sub
        End If
        oProperty.SetValue(oObject, oValue, Nothing)
    End Sub
    ''' <summary>
    ''' Only values containing "![CDATA[" are changed, and those come back as a String. For example,
    ''' "&lt;![CDATA[abc]]&gt;" becomes "abc".
    ''' </summary>
    Public Function reMove_Cdata(ByVal sString As Object) As Object
        If (sString.ToString.Contains("![CDATA[") = False) Then
            Return sString
        End If
        Dim s As String
        s = sString
        s = Replace(s, "![CDATA[", "")
        s = Replace(s, "]]", "")
        ' Removes every "<" and ">" anywhere in the value, not just the ones around the CDATA
        ' section.
        s = Replace(s, "<", "")
        s = Replace(s, ">", "")
        Return s
    End Function
    '--是否微信
    Public Function is_WeiXin_Num(ByVal sString As String) As Boolean
        ' Returns True exactly when the text has no "![CDATA[" marker.
        If (sString.ToString.Contains("![CDATA[") = False) Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Writes timestamped entries to a per-day file under the LordaTro folder, rotating the file
    ''' first once it reaches 1,024,000 bytes. Errors are swallowed, as in WriteLog.
    ''' </summary>
    Public Sub WriteTLPay(ByVal sText As String)
        Dim sFileStr As String = ""
        Dim blnFile2 As StreamWriter = Nothing
        Try
            sFileStr = System.AppDomain.CurrentDomain.SetupInformation.ApplicationBase & "LordaTro\" & Format(DateTime.Now, "yyyyMMdd") & "\" & Format(DateTime.Now, "yyyyMMdd") & "_WeiXinPay.Log"
            ' Rotation runs before the directory check. That is harmless, because
            ' check_log_Size_and_Rename returns at once when the file does not exist.
            check_log_Size_and_Rename(sFileStr, 1024000)
            If System.IO.Directory.Exists(System.AppDomain.CurrentDomain.SetupInformation.ApplicationBase & "LordaTro\" & Format(DateTime.Now, "yyyyMMdd")) = False Then
                System.IO.Directory.CreateDirectory(System.AppDomain.CurrentDomain.SetupInformation.ApplicationBase & "LordaTro\" & Format(DateTime.Now, "yyyyMMdd"))
            End If
            If True Then
                blnFile2 = New StreamWriter(sFileStr, True, System.Text.Encoding.Default)
            Else
                blnFile2 = New StreamWriter(sFileStr, False, System.Text.Encoding.Default)
            End If
            blnFile2.WriteLine(DateTime.Now.ToString & ":" & sText & vbCrLf)
        Catch ex As Exception
            Exit Sub
        Finally
            If Not blnFile2 Is Nothing Then
                blnFile2.Close()
                blnFile2.Dispose()
                blnFile2 = Nothing
            End If
        End Try
    End Sub
    ''' <summary>
    ''' The default threshold is 1.5 * 1024 * 1000 = 1,536,000 bytes, but WriteTLPay passes its own
    ''' value. Smaller files are left in place.
    ''' </summary>
    Private Sub check_log_Size_and_Rename(ByVal sFile As String, Optional nSize As Long = 1.5 * 1024 * 1000)
        If My.Computer.FileSystem.FileExists(sFile) = False Then
            Exit Sub
        End If
        Dim oFile As FileInfo = Nothing
        Dim dFileSize As Long = 0
        oFile = New FileInfo(sFile)
        Dim rs As Boolean = oFile.Exists
        If oFile.Exists = False Then
            Exit Sub
        End If
        dFileSize = oFile.Length
        Dim sFileName As String = IO.Path.GetFileNameWithoutExtension(sFile)
        ' RenameFile takes only a new file name, so the file stays in the same folder. A file
        ' renamed at 14:05:09 gets "_140509.log" added after its base name.
        Dim sNewName As String = sFileName & "_" & Format(Now, "HHmmss") & ".log"
        If dFileSize >= nSize Then
            Try
                ' A failed rename, for example from a name clash within the same second, is
                ' ignored, and logging continues into the oversized file.
                My.Computer.FileSystem.RenameFile(sFile, sNewName)
                oFile = Nothing
            Catch ex As Exception
                oFile = Nothing
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Shows the message in a modal frm_TL_Message, so the call blocks until the user closes it.
    ''' oAlignment sets the alignment of the form's lab_Show label.
    ''' </summary>
    Public Sub showMessage(ByVal sMessage As String, Optional ByVal icon As frm_TL_Message.Message_Icon = frm_TL_Message.Message_Icon.Info, Optional ByVal sTitle As String = "系统提示", Optional ByVal oAlignment As System.Drawing.ContentAlignment = Drawing.ContentAlignment.MiddleCenter)
        Dim oMsg As New frm_TL_Message
        oMsg.title = sTitle
        oMsg.message = sMessage
        oMsg.mess_icon = icon
        With oMsg
            .lab_Show.TextAlign = oAlignment
            .ShowDialog()
        End With
    End Sub
    'sMode={SEEK:查询,PAY:支付}
    Public Function get_Return_Pay_Over(sMode As String, oReturn As LordaTro_Return) As String
        ' A Nothing reply gives an error string instead of throwing.
        If (oReturn Is Nothing = True) Then
            Return "返回结果错误!Nothing"
        End If
        ' SEEK checks run in a fixed order: full success, then retcode failure, then the
        ' "2008"/"2000" statuses that mean the user is still paying, then the 3000–3999 failure
        ' range. Anything else returns errmsg.
        If (UCase(sMode) = "SEEK") Then
            If (oReturn.retcode = "SUCCESS" And UCase(oReturn.trxstatus) = "0000") Then
                Return "OK"
            End If
            If (oReturn.retcode <> "SUCCESS") Then
                Return "订单失败!" & oReturn.retmsg
            End If
            If (UCase(oReturn.trxstatus) = "2008" Or UCase(oReturn.trxstatus) = "2000") Then
                Return "USERPAYING"
            End If
            ' trxstatus is compared as text, so "3045" falls in the range and gets the "FL:"
            ' prefix that marks a definite failure.
            If (UCase(oReturn.trxstatus) >= "3000" And UCase(oReturn.trxstatus) <= "3999") Then
                Return "FL:" & oReturn.errmsg
            End If
            Return oReturn.errmsg
        End If
        ' PAY mode has no 3000–3999 check, so those statuses return errmsg without the "FL:"
        ' prefix.
        If (UCase(sMode) = "PAY") Then
            If (oReturn.retcode = "SUCCESS" And UCase(oReturn.trxstatus) = "0000") Then
                Return "OK"
            End If
            If (oReturn.retcode <> "SUCCESS") Then
                Return "订单失败!" & oReturn.retmsg
            End If
            If (UCase(oReturn.trxstatus) = "2008" Or UCase(oReturn.trxstatus) = "2000") Then
                Return "USERPAYING"
            End If
            '"2008"(需要查询)
            Return oReturn.errmsg
        End If
        ' Any mode other than SEEK or PAY, in any letter case, ends up here.
        Return "类型不明确->get_Return_Pay_Over.Mode"
    End Function
End Module
