Imports System.IO
Imports System.Net
Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Imports System.Text

Namespace smartOneLight
    Public Class Net
        ''' <summary>Has this machine a working network connection?</summary>
        Public Shared Function is_Online() As Boolean
            Return NetworkInterface.GetIsNetworkAvailable()
        End Function

        ''' <summary>Can a TCP connection be opened to the host (a URL, or host[:port], port 80 by default) within 3 seconds?</summary>
        Public Shared Function IfOnline(ByVal sAddress As String) As Boolean
            Try
                Dim oUri As New Uri(If(sAddress.Contains("://"), sAddress, "http://" & sAddress))
                Using oTcp As New TcpClient
                    Return oTcp.ConnectAsync(oUri.Host, oUri.Port).Wait(3000) AndAlso oTcp.Connected
                End Using
            Catch ex As Exception
                Return False
            End Try
        End Function
    End Class

    Public Class NetTools
        ''' <summary>This machine's name, user, IPv4 addresses and MAC address joined by sSep, after s1 and s2 when given.</summary>
        Public Shared Function getClientInfo(ByVal s1 As String, ByVal s2 As String, ByVal sSep As String) As String
            Dim oList As New List(Of String)
            If s1 <> "" Then oList.Add(s1)
            If s2 <> "" Then oList.Add(s2)
            oList.Add(Environment.MachineName)
            oList.Add(Environment.UserName)
            Try
                oList.Add(String.Join(",", From a In Dns.GetHostAddresses(Dns.GetHostName()) Where a.AddressFamily = AddressFamily.InterNetwork Select s = a.ToString()))
            Catch ex As Exception
                oList.Add("")
            End Try
            oList.Add((From n In NetworkInterface.GetAllNetworkInterfaces() Where n.NetworkInterfaceType <> NetworkInterfaceType.Loopback Select s = n.GetPhysicalAddress().ToString()).FirstOrDefault)
            Return String.Join(sSep, oList)
        End Function
    End Class

    Public Class Web_Tools
        ''' <summary>POSTs the fields as a UTF-8 form (with the headers when given) and returns the reply body.</summary>
        Public Shared Function Post_Super(ByVal sUrl As String, ByVal oParas As Dictionary(Of String, String), ByVal oHeaders As Dictionary(Of String, String), ByVal nTimeOut As Integer) As String
            Dim aBody() As Byte = Encoding.UTF8.GetBytes(String.Join("&", From p In oParas Select WebUtility.UrlEncode(p.Key) & "=" & WebUtility.UrlEncode(p.Value)))
            Dim oReq As HttpWebRequest = CType(WebRequest.Create(sUrl), HttpWebRequest)
            oReq.Method = "POST"
            oReq.ContentType = "application/x-www-form-urlencoded; charset=utf-8"
            oReq.Timeout = nTimeOut
            If oHeaders IsNot Nothing Then
                For Each h In oHeaders
                    oReq.Headers(h.Key) = h.Value
                Next
            End If
            Using s As Stream = oReq.GetRequestStream()
                s.Write(aBody, 0, aBody.Length)
            End Using
            Using oResp As WebResponse = oReq.GetResponse(), r As New StreamReader(oResp.GetResponseStream(), Encoding.UTF8)
                Return r.ReadToEnd()
            End Using
        End Function
    End Class
End Namespace
