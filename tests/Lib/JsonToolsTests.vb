Imports Xunit

Public Class JsonToolsTests
    Public Class Goods
        Public goods_name As String
        Public quantity As Integer
    End Class

    <Fact>
    Public Sub Json_round_trip_keeps_declared_names()
        Dim s As String = JsonClass.JsonTools.object_To_Json(New Goods With {.goods_name = "可乐+冰", .quantity = 2})
        ' Public fields are written under their declared names in declared order, with + and
        ' Chinese text left unescaped.
        Assert.Equal("{""goods_name"":""可乐+冰"",""quantity"":2}", s)
        Dim o As Goods = CType(JsonClass.JsonTools.Json_To_Object_super(s, GetType(Goods)), Goods)
        Assert.Equal(2, o.quantity)
    End Sub
End Class
