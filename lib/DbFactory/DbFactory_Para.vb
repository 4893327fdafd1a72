' The parameter form: values bound in order as @p0, @p1, ... (the sale core's own SQL).
Imports System.Data.Common

Namespace DbFactory
    Partial Public Class DbFactory
        Public Function GetDataTable(ByVal sSql As String, ByVal sTableName As String, ByVal ParamArray oPara() As Object) As DataTable
            Return Fill(CmdPara(sSql, oPara), sTableName)
        End Function

        ''' <summary>
        ''' Returns the affected row count as text, for example "3". The command is disposed once it
        ''' has run.
        ''' </summary>
        Public Function RunSqlIud(ByVal sSql As String, ByVal ParamArray oPara() As Object) As String
            Using oCmd As DbCommand = CmdPara(sSql, oPara)
                Return oCmd.ExecuteNonQuery().ToString
            End Using
        End Function

        Private Function CmdPara(ByVal sSql As String, ByVal oPara() As Object) As DbCommand
            Dim oCmd As DbCommand = Cmd(sSql)
            AddParas(oCmd, oPara)
            Return oCmd
        End Function

        Friend Shared Sub AddParas(ByVal oCmd As DbCommand, ByVal oPara() As Object)
            For i As Integer = 0 To oPara.Length - 1
                Dim oOne As DbParameter = oCmd.CreateParameter()
                oOne.ParameterName = "@p" & i.ToString
                oOne.Value = oPara(i)
                oCmd.Parameters.Add(oOne)
            Next
        End Sub
    End Class
End Namespace
