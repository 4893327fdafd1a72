Imports Mono.Data.Sqlite

Namespace DbFactory
    ''' <summary>
    ''' 表结构索引(XML): &lt;Stru_Index&gt;&lt;Table Name="xs"&gt;&lt;Field Name="ny" Type="T"/&gt;...
    ''' Type T = 文本(TEXT COLLATE NOCASE, 默认 ''), N = 数值(DECIMAL(14,4), 默认 0).
    ''' 按索引建立缺少的表, 给已有的表补上缺少的字段; 已有的字段和数据不动.
    ''' </summary>
    Friend Module StruIndex

        Public Sub ApplyStru(ByVal oConn As SqliteConnection, ByVal sStruFile As String)
            Dim oDoc As XDocument = XDocument.Load(sStruFile)
            Using oTran As SqliteTransaction = oConn.BeginTransaction()
                For Each oTable As XElement In oDoc.Root.Elements("Table")
                    Dim sTable As String = oTable.@Name
                    Dim oHave As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
                    Using oCmd As New SqliteCommand("pragma table_info([" & sTable & "])", oConn, oTran)
                        Using oRead As SqliteDataReader = oCmd.ExecuteReader()
                            Do While oRead.Read()
                                oHave.Add(oRead("name").ToString)
                            Loop
                        End Using
                    End Using
                    Dim oFields As New List(Of String)
                    For Each oField As XElement In oTable.Elements("Field")
                        If Not oHave.Contains(oField.@Name) Then
                            oFields.Add("[" & oField.@Name & "] " & If(oField.@Type = "N", "DECIMAL(14,4) DEFAULT 0", "TEXT COLLATE NOCASE DEFAULT ''"))
                        End If
                    Next
                    Dim oSqls As New List(Of String)
                    If oHave.Count = 0 Then
                        oSqls.Add("create table [" & sTable & "] (" & String.Join(",", oFields) & ")")
                    Else
                        For Each sField As String In oFields
                            oSqls.Add("alter table [" & sTable & "] add column " & sField)
                        Next
                    End If
                    For Each sSql As String In oSqls
                        Using oCmd As New SqliteCommand(sSql, oConn, oTran)
                            oCmd.ExecuteNonQuery()
                        End Using
                    Next
                Next
                oTran.Commit()
            End Using
        End Sub
    End Module
End Namespace
