Imports Servers
Imports Xunit

''' <summary>The take-away platform stand-in, posted to as SaleMain.get_Push_info and frm_Take_Away_Show post.</summary>
Public Class TakeAwayTests
    Implements IDisposable

    ''' <summary>
    ''' The server runs in-process for the life of the test instance; sUrl is fixed in the
    ''' constructor once the free port is known.
    ''' </summary>
    Private ReadOnly oServer As New TakeAwayServer
    Private ReadOnly sUrl As String

    Public Sub New()
        Dim nPort As Integer = HeadOfficeTests.FreePort()
        oServer.Start(nPort)
        sUrl = "http://127.0.0.1:" & nPort & "/"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        oServer.Stop()
    End Sub

    ''' <summary>
    ''' Every post carries the same store, till, cashier, serial and form fields; order_id is added
    ''' only when one is given, so the GET_ commands go without it.
    ''' </summary>
    Private Function Post(ByVal sC As String, Optional ByVal sOrder As String = "") As String
        Dim p As New Dictionary(Of String, String) From {{"c", sC}, {"push_mode", "外卖"}, {"no1", "0001"}, {"ny", "2024-05-01"}, {"jqh", "01"}, {"sky", "0001"}, {"lsh", "1"}, {"form", "SALE_GM"}}
        If sOrder <> "" Then p.Add("order_id", sOrder)
        Return smartOneLight.Web_Tools.Post_Super(sUrl, p, Nothing, 10000)
    End Function

    <Fact>
    Public Sub Accepted_order_is_no_longer_pending()
        ' The summary counts new orders and refund requests: three orders in all, two of them new.
        ' Accepting one lowers the new count to one, and after refusing the refund and cancelling
        ' the last order the reply is empty.
        Assert.Equal("外卖:新订单2笔 退款申请1笔", Post("GET_PUSH_INFO"))
        Dim sJson As String = Post("GET_PUSH_ORDER_INFO")
        Assert.True(sJson.Length > 200)
        Dim dt As DataTable = CType(JsonClass.JsonTools.Json_To_Object_super(sJson, GetType(DataTable)), DataTable)
        Assert.Equal(3, dt.Rows.Count)
        Assert.Contains("共3件  合计:13.80", dt.Rows(0)("print_info").ToString)
        ' A second acceptance of the same order gets a different reply than "OK", and an unknown
        ' order id is named in the refusal.
        Assert.Equal("OK", Post("MD_ACCEPT_ORDER", "WM20240501001"))
        Assert.Equal("订单已接单", Post("MD_ACCEPT_ORDER", "WM20240501001"))
        Assert.Equal("没有此订单【WM20240501004】", Post("MD_ACCEPT_ORDER", "WM20240501004"))
        Assert.Equal("外卖:新订单1笔 退款申请1笔", Post("GET_PUSH_INFO"))
        Assert.Equal("OK", Post("MD_NOT_REFUND", "WM20240501003"))
        Assert.Equal("OK", Post("MD_CANC_ORDER", "WM20240501002"))
        Assert.Equal("", Post("GET_PUSH_INFO"))
    End Sub
End Class
