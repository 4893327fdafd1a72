' Holds a goods list with a cost and receipt id, and builds a one-line summary from the first item
' and the item count.
Imports smartOne

Public Class LordaTro_Goods
    Property cost_price As Integer = 0
    Property receipt_id As String = "posprint1"
    Property goods_detail As List(Of LordaTro_Goods_Item) = New List(Of LordaTro_Goods_Item)

    Function get_Goods_Ms(sFirst As String) As String
        Dim sRes As String = "没有明细信息."
        ' An empty list returns the fixed no-details text; otherwise sFirst "Order", first item
        ' "Tea" and three items give "Order:Tea等共[3]种商品".
        If goods_detail.Count > 0 Then
            sRes = sFirst & ":" & goods_detail(0).goods_name & "等共[" & goods_detail.Count.ToString & "]种商品"
        End If
        Return sRes

    End Function

End Class

Public Class LordaTro_Goods_Item
    Property goods_id As String = ""
    Property wxpay_goods As String = ""
    Property goods_name As String = ""
    Property quantity As Integer = 0
    Property price As Integer = 0

End Class
