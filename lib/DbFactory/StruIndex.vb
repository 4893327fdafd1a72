Imports System.Data.Common
Imports MySqlConnector

Namespace DbFactory
    ''' <summary>
    ''' 表结构索引(XML): &lt;Stru_Index&gt;&lt;Table Name="xs"&gt;&lt;Field Name="ny" Type="T"/&gt;...
    ''' Type T = 文本(TEXT COLLATE NOCASE, 默认 ''), N = 数值(DECIMAL(14,4), 默认 0).
    ''' 服务器(MySqlConnection)上同样, 文本不分大小写(utf8mb4_general_ci), 语句经 Translate 成它的写法.
    ''' 按索引建立缺少的表, 给已有的表补上缺少的字段; 已有的字段和数据不动.
    ''' </summary>
    Friend Module StruIndex

        ''' <summary>
        ''' Every table is created or extended inside one transaction. Commit is only reached after
        ''' every statement has run. If one throws, the Using disposes the transaction without
        ''' committing it.
        ''' </summary>
        Public Sub ApplyStru(ByVal oConn As DbConnection, ByVal sStruFile As String)
            Dim oDoc As XDocument = XDocument.Load(sStruFile)
            Dim bMySql As Boolean = TypeOf oConn Is MySqlConnection
            ' The text column type differs by engine. Numeric columns use the same DECIMAL(14,4)
            ' DEFAULT 0 on both.
            Dim sText As String = If(bMySql, "TEXT CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci DEFAULT ''", "TEXT COLLATE NOCASE DEFAULT ''")
            Using oTran As DbTransaction = oConn.BeginTransaction()
                For Each oTable As XElement In oDoc.Root.Elements("Table")
                    Dim sTable As String = oTable.@Name
                    ' Existing column names compare without case, so an existing "NY" satisfies a
                    ' Field named "ny".
                    Dim oHave As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
                    Using oCmd As DbCommand = StruCmd(If(bMySql, "select column_name as name from information_schema.columns where table_schema=database() and table_name=@p0", "pragma table_info([" & sTable & "])"), oConn, oTran)
                        If bMySql Then DbFactory.AddParas(oCmd, {sTable})
                        Using oRead As DbDataReader = oCmd.ExecuteReader()
                            Do While oRead.Read()
                                oHave.Add(oRead("name").ToString)
                            Loop
                        End Using
                    End Using
                    Dim oFields As New List(Of String)
                    For Each oField As XElement In oTable.Elements("Field")
                        If Not oHave.Contains(oField.@Name) Then
                            ' Type "N" is numeric, and any other Type, or none, gets the text
                            ' definition.
                            oFields.Add("[" & oField.@Name & "] " & If(oField.@Type = "N", "DECIMAL(14,4) DEFAULT 0", sText))
                        End If
                    Next
                    Dim oSqls As New List(Of String)
                    ' When no columns were read, the table is taken as missing and created with
                    ' all fields. Otherwise each missing field is added with its own statement.
                    If oHave.Count = 0 Then
                        oSqls.Add("create table [" & sTable & "] (" & String.Join(",", oFields) & ")")
                    Else
                        For Each sField As String In oFields
                            oSqls.Add("alter table [" & sTable & "] add column " & sField)
                        Next
                    End If
                    For Each sSql As String In oSqls
                        ' The statements are written in bracket form. Translate turns [name] into
                        ' `name` for MySQL and leaves them unchanged for SQLite.
                        Using oCmd As DbCommand = StruCmd(Translate(sSql, bMySql), oConn, oTran)
                            oCmd.ExecuteNonQuery()
                        End Using
                    Next
                Next
                oTran.Commit()
            End Using
        End Sub

        Private Function StruCmd(ByVal sSql As String, ByVal oConn As DbConnection, ByVal oTran As DbTransaction) As DbCommand
            Dim oCmd As DbCommand = oConn.CreateCommand()
            oCmd.CommandText = sSql
            oCmd.Transaction = oTran
            Return oCmd
        End Function
    End Module
End Namespace
