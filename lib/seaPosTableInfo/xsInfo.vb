Namespace seaPosTableInfo
    ''' <summary>销售明细表 xs 的一行(含收款员交班 C_S、日结 RJ 的标记行).</summary>
    Public Class xsInfo
        Inherits TableInfo
        Public Sub New()
            MyBase.New("xs")
        End Sub
        ''' <summary>
        ''' Declaration order is the column order of InsertString.
        ''' </summary>
        Public ny As InfoField = Add("ny")
        Public sc As InfoField = Add("sc")
        Public jqh As InfoField = Add("jqh")
        Public skj As InfoField = Add("skj")
        Public sky As InfoField = Add("sky")
        Public lsh As InfoField = Add("lsh")
        Public xsno As InfoField = Add("xsno")
        Public spno As InfoField = Add("spno")
        Public tm As InfoField = Add("tm")
        Public longmc As InfoField = Add("longmc")
        Public spgg As InfoField = Add("spgg")
        Public dw As InfoField = Add("dw")
        Public flno As InfoField = Add("flno")
        Public bz As InfoField = Add("bz")
        Public mc As InfoField = Add("mc")
        ''' <summary>
        ''' Price, quantity and amount fields are numeric. The other fields are quoted text.
        ''' </summary>
        Public xsdj As InfoField = Add("xsdj", "N")
        Public lsj As InfoField = Add("lsj", "N")
        Public xssl As InfoField = Add("xssl", "N")
        Public zkje As InfoField = Add("zkje", "N")
        Public xsje As InfoField = Add("xsje", "N")
        ''' <summary>
        ''' Text field that SetDateTime does not touch.
        ''' </summary>
        Public ctime As InfoField = Add("ctime")
        Public yyy As InfoField = Add("yyy")
        Public other1 As InfoField = Add("other1")
        ''' <summary>
        ''' Set by SetDateTime when InsertString is called with dAutoChgDate True.
        ''' </summary>
        Public chgdate As InfoField = Add("chgdate")
        Public chgtime As InfoField = Add("chgtime")
        ''' <summary>
        ''' Gets a new Guid in InsertString, unless an sOnlyidList that is not Nothing replaces it.
        ''' </summary>
        Public onlyid As InfoField = Add("onlyid")
    End Class
End Namespace
