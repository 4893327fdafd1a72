' The parameter form: values bound in order as @p0, @p1, ... (the sale core's own SQL).
Imports Mono.Data.Sqlite

Namespace DbFactory
    Partial Public Class DbFactory
        Public Function GetDataTable(ByVal sSql As String, ByVal sTableName As String, ByVal ParamArray oPara() As Object) As DataTable
            Dim dt As New DataTable(sTableName)
            Using oCmd As SqliteCommand = CmdPara(sSql, oPara), oAda As New SqliteDataAdapter(oCmd)
                oAda.Fill(dt)
            End Using
            Return dt
        End Function

        Public Function RunSqlIud(ByVal sSql As String, ByVal ParamArray oPara() As Object) As String
            Using oCmd As SqliteCommand = CmdPara(sSql, oPara)
                Return oCmd.ExecuteNonQuery().ToString
            End Using
        End Function

        Private Function CmdPara(ByVal sSql As String, ByVal oPara() As Object) As SqliteCommand
            Dim oCmd As SqliteCommand = Cmd(sSql)
            For i As Integer = 0 To oPara.Length - 1
                oCmd.Parameters.Add(New SqliteParameter("@p" & i.ToString, oPara(i)))
            Next
            Return oCmd
        End Function
    End Class
End Namespace
