Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Text

Namespace GetWcfDataSet
    ''' <summary>
    ''' 总部服务器的客户端. 地址是设置文件(XsUse.Para.WcfSetupFile) [Wcf] RemoteServer.
    ''' 每个调用用 HTTP: POST 地址/调用名, 表单字段(UTF-8); 回答是调用的字节(ZipDbClass.DSClass 的格式),
    ''' 出错时是 HTTP 500 和错误文字. LongWcf 方式在 CreateLongWcfConnection 之后一直用同一个连接.
    ''' </summary>
    Public Class AccWcfData
        Implements IDisposable

        Public Enum SendMode
            Normal
            LongWcf
        End Enum

        ''' <summary>
        ''' The timeout is in milliseconds, so each request gets 30 seconds.
        ''' </summary>
        Private Const nTimeOut As Integer = 30000
        Private ReadOnly sServer As String
        Private ReadOnly oMode As SendMode
        ''' <summary>长连接的连接组名; 空为没有长连接.</summary>
        Private sGroup As String = ""

        Public Sub New(ByVal sSetupFile As String)
            Me.New(sSetupFile, SendMode.Normal)
        End Sub

        Public Sub New(ByVal sSetupFile As String, ByVal oSendMode As SendMode)
            ' A trailing "/" is trimmed so that Post's sServer & "/" & sCall never produces a
            ' double slash.
            sServer = smartOneLight.Tools.RIni(sSetupFile, "Wcf", "RemoteServer", "").TrimEnd("/"c)
            oMode = oSendMode
        End Sub

        ''' <summary>POST 字段(名, 值, 名, 值...)到调用 sCall, 返回回答的字节; 连接失败或服务器的错误抛出异常.</summary>
        Private Function Post(ByVal sCall As String, ByVal ParamArray aKv() As String) As Byte()
            ' An empty address fails here, before any request is built.
            If sServer = "" Then Throw New ApplicationException("没有设置总部服务器地址([Wcf] RemoteServer)")
            Dim oList As New List(Of String)
            ' aKv is read as name/value pairs, so a trailing unpaired name is ignored. A Nothing
            ' value is sent as "". For example, ("sql", "select 1") becomes the body
            ' "sql=select+1".
            For i As Integer = 0 To aKv.Length - 2 Step 2
                oList.Add(WebUtility.UrlEncode(aKv(i)) & "=" & WebUtility.UrlEncode(If(aKv(i + 1), "")))
            Next
            Dim aBody() As Byte = Encoding.UTF8.GetBytes(String.Join("&", oList))
            Dim oReq As HttpWebRequest = CType(WebRequest.Create(sServer & "/" & sCall), HttpWebRequest)
            oReq.Method = "POST"
            oReq.ContentType = "application/x-www-form-urlencoded; charset=utf-8"
            oReq.Timeout = nTimeOut
            ' Keep-alive is only used in LongWcf mode after CreateLongWcfConnection has set a
            ' group. The group name keeps these pooled connections apart, so KillLongWcfConnection
            ' can close exactly them. In every other case the connection closes after the call.
            oReq.KeepAlive = (oMode = SendMode.LongWcf AndAlso sGroup <> "")
            If oReq.KeepAlive Then oReq.ConnectionGroupName = sGroup
            ' The body has to be written fully before GetResponse sends the request.
            Using s As Stream = oReq.GetRequestStream()
                s.Write(aBody, 0, aBody.Length)
            End Using
            Try
                Using oResp As WebResponse = oReq.GetResponse(), ms As New MemoryStream
                    oResp.GetResponseStream().CopyTo(ms)
                    Return ms.ToArray()
                End Using
            Catch ex As WebException When ex.Response IsNot Nothing
                ' When the server answers with an error response, its body (for example the HTTP
                ' 500 error text) becomes the exception message, with the WebException kept as the
                ' inner exception. Failures with no response, such as a timeout, surface as the
                ' WebException itself.
                Using r As New StreamReader(ex.Response.GetResponseStream(), Encoding.UTF8)
                    Throw New ApplicationException(r.ReadToEnd(), ex)
                End Using
            End Try
        End Function

        ''' <summary>总部功能 sFunc, 参数 sArgs("k=v,k=v"); 回答是 r_class 的字节(BytesToObject_NoZip), 连接失败为 Nothing.</summary>
        Public Function GetSeekZVip(ByVal sFunc As String, ByVal sSc As String, ByVal sJqh As String, ByVal sSky As String, ByVal sTitle As String, ByVal sArgs As String) As Byte()
            ' Unlike the other calls, this one logs any failure and returns Nothing instead of
            ' throwing.
            Try
                Return Post("GetSeekZVip", "func", sFunc, "sc", sSc, "jqh", sJqh, "sky", sSky, "title", sTitle, "args", sArgs)
            Catch ex As Exception
                smartOneLight.Tools.WriteError(ex, "GetSeekZVip:" & sFunc & ":" & ex.Message)
                Return Nothing
            End Try
        End Function

        ''' <summary>在总部数据库查询, 结果表压缩(UnZipDataTable).</summary>
        Public Function GetZipDataTable(ByVal sSql As String) As Byte()
            Return Post("GetZipDataTable", "sql", sSql)
        End Function

        Public Function GetDataTableByBytes(ByVal sSql As String) As Byte()
            Return GetZipDataTable(sSql)
        End Function

        ''' <summary>以 ; 分隔的多条查询, 第 i 个结果表名为 sNames(i), 压缩(UnZipDataSet).</summary>
        Public Function GetZipDataSet(ByVal sSql As String, ByVal sNames() As String) As Byte()
            ' The names travel as one comma-separated field, so {"a","b"} is sent as "a,b".
            Return Post("GetZipDataSet", "sql", sSql, "names", String.Join(",", sNames))
        End Function

        ''' <summary>在总部执行 SQL(也可以是 exec 过程 '值',...), 成功返回 "OK".</summary>
        Public Function RunSql(ByVal sSql As String) As String
            ' The answer bytes are read as UTF-8 text, which is "OK" on success.
            Return Encoding.UTF8.GetString(Post("RunSql", "sql", sSql))
        End Function

        ''' <summary>
        ''' 即时盘点扫描: 编码(按编码长度补 0 的商品编码或条码)和数量. 回答一个字节 "N" 没有此商品、"K" 不允许盘点,
        ''' 否则是压缩的 name/value 表: 商品信息(已记入 pdinst), 表名 WSH 时是未审核的数量 WshSl(没有记入).
        ''' </summary>
        Public Function GetPdInstSpxx(ByVal sSpnoLen As String, ByVal sIfbc As String, ByVal sCode As String, ByVal sNy As String, ByVal sBz As String, ByVal sScno As String, ByVal sSkjno As String, ByVal sSky As String, ByVal nSl As Decimal) As Byte()
            ' The invariant culture always writes "." as the decimal separator, so 1.5 is never
            ' sent as "1,5".
            Return Post("GetPdInstSpxx", "spnolen", sSpnoLen, "ifbc", sIfbc, "code", sCode, "ny", sNy, "bz", sBz, "scno", sScno, "skjno", sSkjno, "sky", sSky, "sl", nSl.ToString(CultureInfo.InvariantCulture))
        End Function

        ''' <summary>建立长连接; "Y" 成功, 否则是错误文字.</summary>
        Public Function CreateLongWcfConnection() As String
            Try
                ' The group is set before Post so that the Connect request itself opens the first
                ' kept-alive connection of the new group.
                sGroup = Guid.NewGuid.ToString("N")
                Return Encoding.UTF8.GetString(Post("Connect"))
            Catch ex As Exception
                ' Clearing the group makes later calls use non-keep-alive requests again.
                sGroup = ""
                Return ex.Message
            End Try
        End Function

        Public Sub KillLongWcfConnection()
            If sGroup = "" Then Exit Sub
            ' This closes the pooled connections of this group at the server's service point.
            ' Other groups are not touched.
            ServicePointManager.FindServicePoint(New Uri(sServer)).CloseConnectionGroup(sGroup)
            sGroup = ""
        End Sub

        Public Sub CloseClient()
            KillLongWcfConnection()
        End Sub

        ''' <summary>
        ''' Dispose closes any long connection. A second call does nothing, because sGroup is
        ''' already empty.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            CloseClient()
        End Sub
    End Class
End Namespace
