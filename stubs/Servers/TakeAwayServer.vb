' Stand-in for the take-away platform that the till polls (SaleMain.get_Push_info) and works (frm_Take_Away_Show):
' a POST of form fields, c = the command, to ParaSetup.Ini [push<n>] Address. It keeps its own orders, loaded from
' TakeAwayOrders.json at each start, and answers each command from them for the store no1: GET_PUSH_INFO the banner
' text ("" when nothing waits), GET_PUSH_ORDER_INFO the store's orders as a JSON table (a short text when there are
' none); MD_ACCEPT_ORDER, MD_CANC_ORDER, MD_ACCEPT_REFUND, MD_NOT_REFUND "OK" or why the order refuses it.
Imports System.Text
Imports Newtonsoft.Json

Public Class TakeAwayServer
    Private Class Item
        Public mc As String = ""
        Public sl, dj As Decimal
    End Class

    Private Class Order
        Public order_id, no1, order_type, ctime, name, phone, address, remark As String
        ''' <summary>未接单, 已接单 or 已取消.</summary>
        Public accept_order As String = "未接单"
        ''' <summary>The customer's refund request, "" when none waits.</summary>
        Public tk As String = ""
        Public items As New List(Of Item)
    End Class

    Private ReadOnly oCommands() As String = {"MD_ACCEPT_ORDER", "MD_CANC_ORDER", "MD_ACCEPT_REFUND", "MD_NOT_REFUND"}
    Private oOrders As List(Of Order)
    Private oListener As FormListener

    Public Sub Start(ByVal nPort As Integer)
        oOrders = JsonConvert.DeserializeObject(Of List(Of Order))(FormListener.Resource("TakeAwayOrders.json"))
        oListener = New FormListener(nPort, Function(sCall, p) Encoding.UTF8.GetBytes(Answer(p)))
    End Sub

    Public Sub [Stop]()
        oListener.Close()
    End Sub

    Private Function Answer(ByVal p As Dictionary(Of String, String)) As String
        Dim sC As String = FormListener.Field(p, "c")
        Dim sNo1 As String = FormListener.Field(p, "no1")
        Dim oMine As List(Of Order) = oOrders.FindAll(Function(o) o.no1 = sNo1)
        If FormListener.Field(p, "push_mode") <> "外卖" Then Return "不支持的推送方式【" & FormListener.Field(p, "push_mode") & "】"
        If sC = "GET_PUSH_INFO" Then
            Dim nNew As Integer = oMine.Where(Function(o) o.accept_order = "未接单").Count
            Dim nTk As Integer = oMine.Where(Function(o) o.tk <> "").Count
            If nNew + nTk = 0 Then Return ""
            Return ("外卖:" & If(nNew > 0, "新订单" & nNew & "笔 ", "") & If(nTk > 0, "退款申请" & nTk & "笔", "")).Trim
        End If
        If sC = "GET_PUSH_ORDER_INFO" Then
            If oMine.Count = 0 Then Return "没有外卖订单"
            Return JsonClass.JsonTools.object_To_Json(OrderTable(oMine))
        End If
        If Not oCommands.Contains(sC) Then Return "不支持的命令【" & sC & "】"
        Dim sId As String = FormListener.Field(p, "order_id")
        Dim oOrder As Order = oMine.Find(Function(o) o.order_id = sId)
        If oOrder Is Nothing Then Return "没有此订单【" & sId & "】"
        If sC = "MD_ACCEPT_ORDER" Then
            If oOrder.accept_order <> "未接单" Then Return "订单" & oOrder.accept_order
            oOrder.accept_order = "已接单"
        ElseIf sC = "MD_CANC_ORDER" Then
            If oOrder.accept_order = "已取消" Then Return "订单已取消"
            oOrder.accept_order = "已取消"
            oOrder.tk = ""
        Else
            If oOrder.tk = "" Then Return "此订单没有退款申请"
            oOrder.tk = ""
            If sC = "MD_ACCEPT_REFUND" Then oOrder.accept_order = "已取消"
        End If
        Return "OK"
    End Function

    ''' <summary>The orders as the till's list shows them: state, refund request, receipt text print_info, lines show1..show4.</summary>
    Private Shared Function OrderTable(ByVal oList As List(Of Order)) As DataTable
        Dim dt As New DataTable
        For Each s As String In "order_id order_type accept_order tk print_info show1 show2 show3 show4".Split(" "c)
            dt.Columns.Add(s)
        Next
        For Each o As Order In oList
            Dim nSl As Decimal = o.items.Sum(Function(i) i.sl)
            Dim nJe As Decimal = o.items.Sum(Function(i) i.sl * i.dj)
            Dim oLines As New List(Of String) From {"外卖" & o.order_type & " " & o.order_id, "下单时间:" & o.ctime, New String("-"c, 32)}
            oLines.AddRange(o.items.Select(Function(i) i.mc & " x" & i.sl.ToString("0.##") & "  " & (i.sl * i.dj).ToString("0.00")))
            oLines.AddRange({New String("-"c, 32), "共" & nSl.ToString("0.##") & "件  合计:" & nJe.ToString("0.00"), "顾客:" & o.name & " " & o.phone, "地址:" & o.address})
            If o.remark <> "" Then oLines.Add("备注:" & o.remark)
            dt.Rows.Add(o.order_id, o.order_type, o.accept_order, o.tk, String.Join(vbCrLf, oLines),
                        o.order_id & " " & o.ctime, o.name & " " & o.phone, o.address, "共" & nSl.ToString("0.##") & "件 " & nJe.ToString("0.00") & "元")
        Next
        Return dt
    End Function
End Class
