' HTTP plumbing of the stand-in servers: a listener on 127.0.0.1 whose requests are POSTs of
' URL-encoded form fields (UTF-8) to /<call>; the server's own function computes each answer. An exception becomes
' HTTP 500 with its message as the body.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Threading

Public Class FormListener
    Public Delegate Function D_Answer(ByVal sCall As String, ByVal p As Dictionary(Of String, String)) As Byte()
    Public Delegate Function D_AnswerBody(ByVal sCall As String, ByVal sBody As String) As Byte()

    Private ReadOnly oListener As New HttpListener
    Private ReadOnly oAnswer As D_AnswerBody

    Public Sub New(ByVal nPort As Integer, ByVal oAnswer As D_Answer)
        Me.New(nPort, "/", Function(sCall As String, sBody As String) oAnswer(sCall, Fields(sBody)))
    End Sub

    ''' <summary>A server that reads the request body itself (the payment gateway's is not URL-encoded).</summary>
    Public Sub New(ByVal nPort As Integer, ByVal sPath As String, ByVal oAnswer As D_AnswerBody)
        Me.oAnswer = oAnswer
        oListener.Prefixes.Add("http://127.0.0.1:" & nPort & sPath)
        oListener.Start()
        Call New Thread(AddressOf Listen) With {.IsBackground = True}.Start()
    End Sub

    Public Sub Close()
        oListener.Close()
    End Sub

    Private Sub Listen()
        Do While oListener.IsListening
            Dim ctx As HttpListenerContext
            Try
                ctx = oListener.GetContext()
            Catch ex As Exception
                Exit Do
            End Try
            Dim a() As Byte
            Try
                Using r As New StreamReader(ctx.Request.InputStream, Encoding.UTF8)
                    a = oAnswer(ctx.Request.Url.Segments.Last.Trim("/"c), r.ReadToEnd())
                End Using
            Catch ex As Exception
                ctx.Response.StatusCode = 500
                a = Encoding.UTF8.GetBytes(ex.Message)
            End Try
            ctx.Response.OutputStream.Write(a, 0, a.Length)
            ctx.Response.Close()
        Loop
    End Sub

    Private Shared Function Fields(ByVal sBody As String) As Dictionary(Of String, String)
        Dim p As New Dictionary(Of String, String)
        For Each s As String In sBody.Split("&"c)
            Dim n As Integer = s.IndexOf("="c)
            If n > 0 Then p(WebUtility.UrlDecode(s.Substring(0, n))) = WebUtility.UrlDecode(s.Substring(n + 1))
        Next
        Return p
    End Function

    ''' <summary>The field's value, "" when absent.</summary>
    Public Shared Function Field(ByVal p As Dictionary(Of String, String), ByVal sName As String) As String
        Return If(p.ContainsKey(sName), p(sName), "")
    End Function

    ''' <summary>A data file shipped inside Servers.exe (UTF-8).</summary>
    Public Shared Function Resource(ByVal sName As String) As String
        Using r As New StreamReader(GetType(FormListener).Assembly.GetManifestResourceStream(sName), Encoding.UTF8)
            Return r.ReadToEnd()
        End Using
    End Function
End Class
