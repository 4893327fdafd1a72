' Stand-in for the scan-code payment gateway (a billing service) that LanneNix.LordaTro_Pay posts to.
' It keeps its own orders, checks each request's sign as LanneNix builds it, and answers unpaid: a pay
' is pending (2008) and its first query refuses it (3999). Only a test's own call, SetPaid, makes a pay paid.
' A reply's trxcode names its transaction: scanqrpay for a pay (also when queried), refund or cancel.
Imports System.Security.Cryptography
Imports System.Text

Public Class GatewayServer
    ''' <summary>The merchants it knows: cusid and secret key.</summary>
    Public Shared ReadOnly Merchants As New Dictionary(Of String, String) From {{"990000000000001", "LANNENIX-TEST-KEY"}}

    Private Class Order
        Public cusid, appid, trxid, reqsn, trxcode As String
        Public trxamt As Integer
        Public trxstatus As String = "2008"
        Public bRefunded As Boolean
    End Class

    Private ReadOnly oOrders As New List(Of Order)
    Private ReadOnly oPaid As New HashSet(Of String)
    Private oListener As FormListener
    Private nTrx As Integer = 0

    Public Sub Start(ByVal nPort As Integer)
        oListener = New FormListener(nPort, "/apiweb/unitorder/", AddressOf Reply)
    End Sub

    Public Sub [Stop]()
        oListener.Close()
    End Sub

    ''' <summary>A test's own call: the pay with order number sReqsn is paid from its next query on.</summary>
    Public Sub SetPaid(ByVal sReqsn As String)
        SyncLock oOrders
            oPaid.Add(sReqsn)
        End SyncLock
    End Sub

    ''' <summary>The reply is JSON, also for a refused request.</summary>
    Private Function Reply(ByVal sOp As String, ByVal sBody As String) As Byte()
        Dim sReply As String
        Try
            SyncLock oOrders
                sReply = JsonClass.JsonTools.object_To_Json(Answer(sOp, sBody))
            End SyncLock
        Catch ex As Exception
            sReply = JsonClass.JsonTools.object_To_Json(New Dictionary(Of String, String) From {{"retcode", "FAIL"}, {"retmsg", ex.Message}})
        End Try
        Return Encoding.UTF8.GetBytes(sReply)
    End Function

    ''' <summary>The body is k=v pairs joined by "&amp;", not URL-encoded: split at "&amp;" and the first "=".</summary>
    Private Function Answer(ByVal sOp As String, ByVal sBody As String) As Dictionary(Of String, String)
        Dim p As New Dictionary(Of String, String)
        For Each s As String In sBody.Split("&"c)
            If s.Contains("=") Then p(s.Substring(0, s.IndexOf("="c))) = s.Substring(s.IndexOf("="c) + 1)
        Next
        Dim sKey As String = Nothing
        If Not p.ContainsKey("sign") OrElse Not Merchants.TryGetValue(Field(p, "cusid"), sKey) OrElse Not String.Equals(Sign(p, sKey), p("sign"), StringComparison.OrdinalIgnoreCase) Then
            Return New Dictionary(Of String, String) From {{"retcode", "FAIL"}, {"retmsg", "签名验证失败"}}
        End If
        Dim o As Order
        Select Case sOp
            Case "scanqrpay"
                nTrx += 1
                o = New Order With {.trxcode = sOp, .cusid = p("cusid"), .appid = p("appid"), .reqsn = p("reqsn"), .trxamt = CInt(p("trxamt")), .trxid = Now.ToString("yyMMddHHmmss") & nTrx.ToString("0000")}
                oOrders.Add(o)
                Return Reply(o, o.trxid, o.reqsn, "交易处理中,请查询交易", sKey)
            Case "query"
                o = oOrders.Find(Function(x) (p.ContainsKey("reqsn") AndAlso x.reqsn = p("reqsn")) OrElse (p.ContainsKey("trxid") AndAlso x.trxid = p("trxid")))
                If o Is Nothing Then Return Reply(New Order With {.trxcode = sOp, .cusid = p("cusid"), .appid = p("appid"), .trxstatus = "1001"}, "", Field(p, "reqsn"), "交易不存在", sKey)
                If Status(o) = "2008" Then o.trxstatus = "3999"
                Return Reply(o, o.trxid, o.reqsn, If(o.trxstatus = "3999", "交易失败:用户未支付", ""), sKey)
            Case "refund", "cancel"
                o = oOrders.Find(Function(x) x.trxid = Field(p, "oldtrxid"))
                If o Is Nothing OrElse Status(o) <> "0000" OrElse o.bRefunded Then
                    Return Reply(New Order With {.trxcode = sOp, .cusid = p("cusid"), .appid = p("appid"), .trxstatus = "3999"}, "", Field(p, "reqsn"), "原交易不存在、未支付或已退款", sKey)
                End If
                o.bRefunded = True
                nTrx += 1
                Return Reply(New Order With {.trxcode = sOp, .cusid = o.cusid, .appid = o.appid, .trxamt = CInt(p("trxamt")), .trxstatus = "0000"}, Now.ToString("yyMMddHHmmss") & nTrx.ToString("0000"), Field(p, "reqsn"), "", sKey)
        End Select
        Return New Dictionary(Of String, String) From {{"retcode", "FAIL"}, {"retmsg", "不支持的交易:" & sOp}}
    End Function

    Private Function Status(ByVal o As Order) As String
        If oPaid.Contains(o.reqsn) Then o.trxstatus = "0000"
        Return o.trxstatus
    End Function

    Private Shared Function Field(ByVal p As Dictionary(Of String, String), ByVal sName As String) As String
        Return If(p.ContainsKey(sName), p(sName), "")
    End Function

    Private Shared Function Reply(ByVal o As Order, ByVal sTrxid As String, ByVal sReqsn As String, ByVal sErrmsg As String, ByVal sKey As String) As Dictionary(Of String, String)
        Dim r As New Dictionary(Of String, String) From {{"retcode", "SUCCESS"}, {"trxcode", o.trxcode}, {"cusid", o.cusid}, {"appid", o.appid}, {"trxid", sTrxid}, {"reqsn", sReqsn},
            {"trxstatus", o.trxstatus}, {"errmsg", sErrmsg}, {"trxamt", o.trxamt.ToString}, {"initamt", o.trxamt.ToString}, {"fee", "0"},
            {"fintime", If(o.trxstatus = "0000", Now.ToString("yyyyMMddHHmmss"), "")}, {"randomstr", Guid.NewGuid.ToString("N")}}
        r("sign") = Sign(r, sKey)
        Return r
    End Function

    ''' <summary>MD5 (upper-case hex) of every field but sign, with key=secret, sorted by name, "k=v" joined by "&amp;".</summary>
    Private Shared Function Sign(ByVal p As Dictionary(Of String, String), ByVal sKey As String) As String
        Dim oList As List(Of KeyValuePair(Of String, String)) = p.Where(Function(x) x.Key <> "sign").ToList
        oList.Add(New KeyValuePair(Of String, String)("key", sKey))
        oList.Sort(Function(a, b) String.CompareOrdinal(a.Key, b.Key))
        Using oMd5 As MD5 = MD5.Create()
            Return BitConverter.ToString(oMd5.ComputeHash(Encoding.UTF8.GetBytes(String.Join("&", oList.Select(Function(x) x.Key & "=" & x.Value))))).Replace("-", "")
        End Using
    End Function
End Class
