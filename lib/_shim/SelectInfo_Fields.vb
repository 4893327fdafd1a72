' Temporary: the fields the sale core reads and writes on helper B's selection classes; they belong in lib/seaPosTableInfo/SelectInfo.vb.
Namespace seaPosTableInfo
    Partial Public Class CanSelectInfo
        Public cxno As String = ""
        Public spno As String = ""
        Public longmc As String = ""
        Public sl As Decimal = 1
        Public jg As Decimal = 0
    End Class

    Partial Public Class Cx1Selected
        Public spno As String = ""
        Public sl As Decimal = 1
    End Class
End Namespace
