Namespace seaPosTableInfo
    ''' <summary>门店商品表 sc0 的一行(商品信息).</summary>
    Public Class sc0Info
        Inherits TableInfo
        Public Sub New()
            ' The field initializers below run after this call, so each Add goes into the base
            ' list.
            MyBase.New("sc0")
        End Sub
        ''' <summary>
        ''' Declaration order is the column order of the Insert.
        ''' </summary>
        Public spno As InfoField = Add("spno")
        Public longmc As InfoField = Add("longmc")
        Public spgg As InfoField = Add("spgg")
        Public dw As InfoField = Add("dw")
        Public flno As InfoField = Add("flno")
        Public mrcs As InfoField = Add("mrcs")
        Public gz As InfoField = Add("gz")
        ''' <summary>
        ''' Price fields are numeric: written through Val and 0 when not a number.
        ''' </summary>
        Public lsj As InfoField = Add("lsj", "N")
        Public jhj As InfoField = Add("jhj", "N")
        Public pfj As InfoField = Add("pfj", "N")
        Public hyj As InfoField = Add("hyj", "N")
        Public psj As InfoField = Add("psj", "N")
    End Class

    ''' <summary>商品信息表格(XsUi.frmSpxxGrid)的一行.</summary>
    Public Class SpxxShow
        ''' <summary>
        ''' Plain properties for showing rows in the grid. They hold no InfoField and build no SQL.
        ''' </summary>
        Public Property Spno As String
        Public Property longmc As String
        Public Property spgg As String
        Public Property dw As String
        Public Property flno As String
        Public Property mrcs As String
        Public Property gz As String
        Public Property lsj As Decimal
        Public Property jhj As Decimal
        Public Property pfj As Decimal
        Public Property hyj As Decimal
        Public Property psj As Decimal
    End Class
End Namespace
