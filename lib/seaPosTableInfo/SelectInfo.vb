Namespace seaPosTableInfo
    ''' <summary>整单促销中可选的赠品/项目(XsUi.SelectGlobalZs 的选择结果).</summary>
    Public Class CanSelectInfo
        Public cxno As String = ""
        Public spno As String = ""
        Public longmc As String = ""
        ''' <summary>
        ''' Defaults to 1 when the selection does not set a quantity.
        ''' </summary>
        Public sl As Decimal = 1
        Public jg As Decimal = 0
    End Class

    ''' <summary>促销 cst0 中选中的项(XsSet.StartCx).</summary>
    Public Class Cx0Selected
    End Class

    ''' <summary>促销 cst1 中选中的项(XsSet.StartCx).</summary>
    Public Class Cx1Selected
        Public spno As String = ""
        ''' <summary>
        ''' Defaults to 1 when the selection does not set a quantity.
        ''' </summary>
        Public sl As Decimal = 1
    End Class

    ''' <summary>ShowTouchGroup_FL 引入(Imports), 未使用成员.</summary>
    Public Class SpCommInfoClass
    End Class
End Namespace
