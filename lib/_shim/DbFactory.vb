' Temporary: helper B's DbFactory until it is on main. The ParamArray forms are what the sale core asks of B.
Namespace DbFactory
    Public Class DbFactory
        Public Enum DbType
            Access
        End Enum
        Public Sub New(ByVal t As DbType)
        End Sub
        Public Sub MakeOtherPath(ByVal a As String, ByVal b As String, ByVal c As String, ByVal d As String)
        End Sub
        Public Sub SetMode(ByVal m As IAccSqliteInterFace.E_SetMode)
        End Sub
        Public Sub Close()
        End Sub
        Public Function CheckTableExist(ByVal s As String) As Boolean
            Return False
        End Function
        Public Function GetDataTable(ByVal sSql As String, ByVal sTableName As String, ByVal ParamArray oPara() As Object) As DataTable
            Return New DataTable(sTableName)
        End Function
        Public Function RunOneOne(ByVal sSql As String, ByVal sKind As String, ByVal ParamArray oPara() As Object) As String
            Return ""
        End Function
        Public Function RunSqlIud(ByVal sSql As String, ByVal ParamArray oPara() As Object) As String
            Return ""
        End Function
    End Class
End Namespace
Namespace IAccSqliteInterFace
    Public Enum E_SetMode
        CanSyc = 1
        CanNotSyc = 2
        [Select]
        XsShared
        Xs_Ny
        DataDb
    End Enum
End Namespace
