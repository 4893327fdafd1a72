' Temporary: helper B's seaPosTableInfo until it is on main.
Namespace seaPosTableInfo
    Public Class ShimField
        Public Property value As Object = ""
    End Class
    Public Class xsInfo
        Public ny, sc, jqh, skj, sky, lsh, xsno, spno, tm, longmc, spgg, dw, flno, bz, mc, xsdj, lsj, xssl, zkje, xsje, ctime, yyy, other1, chgdate, chgtime, onlyid As New ShimField
    End Class
    Public Class sc0Info
        Public spno, bz, longmc, spgg, dw, flno, mrcs, gz, lsj, jhj, pfj, hyj, psj As New ShimField
    End Class
    Public Class CanSelectInfo
        Public cxno As String = "", spno As String = "", longmc As String = ""
        Public sl As Decimal, jg As Decimal
    End Class
    Public Class Cx0Selected
        Public cxno As String = "", spno As String = ""
        Public sl As Decimal
    End Class
    Public Class Cx1Selected
        Public cxno As String = "", spno As String = "", longmc As String = ""
        Public sl As Decimal, jg As Decimal
    End Class
End Namespace
