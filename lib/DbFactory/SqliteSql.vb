Imports System.Text

Namespace DbFactory
    ''' <summary>
    ''' 把程序里的 SQL 改成 SQLite 能执行的写法, 只改 SQLite 没有的部分, 字符串常量不动:
    ''' SELECT TOP n → 该层查询末尾 LIMIT n; isnull( → ifnull(; insert 表 → insert into 表;
    ''' delete 表 → delete from 表. 批处理按 ; 拆开.
    ''' 服务器(bMySql, MariaDB/MySQL)同样翻译, 另把 [名称] 写成 `名称`, limit a,-1 写成 limit a,最大行数.
    ''' </summary>
    Friend Module SqliteSql

        ''' <summary>切成记号: '常量'、"名称"、[名称]、单词、连续空白, 其余每个字符一个记号.</summary>
        Private Function Tokens(ByVal sSql As String) As List(Of String)
            ' Whatever is not a quoted run, whitespace or a word becomes a one-character token,
            ' because n stays at i + 1. This is what lets Translate and SplitBatch match "(", ")",
            ' ";", "," and "-" as whole tokens.
            Dim oList As New List(Of String)
            Dim i As Integer = 0
            Do While i < sSql.Length
                Dim c As Char = sSql(i)
                Dim n As Integer = i + 1
                If c = "'"c OrElse c = """"c OrElse c = "["c OrElse c = "`"c Then
                    Dim cEnd As Char = If(c = "["c, "]"c, c)
                    ' The scan looks at the character just passed. A doubled closing quote such as
                    ' 'it''s' stays inside one token, but a doubled "]" does not. An unclosed
                    ' quote runs to the end of the text.
                    Do While n < sSql.Length
                        n += 1
                        If sSql(n - 1) = cEnd Then
                            ' 常量里的两个引号是一个引号
                            If n < sSql.Length AndAlso sSql(n) = cEnd AndAlso c <> "["c Then n += 1 Else Exit Do
                        End If
                    Loop
                ElseIf Char.IsWhiteSpace(c) Then
                    Do While n < sSql.Length AndAlso Char.IsWhiteSpace(sSql(n)) : n += 1 : Loop
                ElseIf IsWordChar(c) Then
                    Do While n < sSql.Length AndAlso IsWordChar(sSql(n)) : n += 1 : Loop
                End If
                oList.Add(sSql.Substring(i, n - i))
                i = n
            Loop
            Return oList
        End Function

        Private Function IsWordChar(ByVal c As Char) As Boolean
            ' "@", "$" and "#" count as word characters, so a placeholder like @p0 stays a single
            ' token.
            Return Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "@"c OrElse c = "$"c OrElse c = "#"c
        End Function

        ''' <summary>下一个非空白记号的位置, 没有则为 -1.</summary>
        Private Function NextToken(ByVal oList As List(Of String), ByVal i As Integer) As Integer
            For n As Integer = i + 1 To oList.Count - 1
                If oList(n).Trim <> "" Then Return n
            Next
            Return -1
        End Function

        Private Function TokenAt(ByVal oList As List(Of String), ByVal i As Integer) As String
            ' An index of -1, which NextToken returns when no token is left, reads as "". This way
            ' comparisons past the end simply fail.
            If i < 0 Then Return ""
            Return oList(i).ToLowerInvariant
        End Function

        ''' <summary>
        ''' oLimit keeps one pending LIMIT clause for each parenthesis level. The bottom entry
        ''' belongs to the statement itself. sPrev holds the lowercased last non-blank token and
        ''' starts as ";" so that the first statement counts as a statement start.
        ''' </summary>
        Public Function Translate(ByVal sSql As String, Optional ByVal bMySql As Boolean = False) As String
            Dim oList As List(Of String) = Tokens(sSql)
            Dim oLimit As New Stack(Of String)
            Dim sb As New StringBuilder
            Dim sPrev As String = ";"
            oLimit.Push("")
            Dim i As Integer = 0
            Do While i < oList.Count
                Dim s As String = oList(i)
                Dim u As String = s.ToLowerInvariant
                Dim nNext As Integer = NextToken(oList, i)
                Dim sNext As String = TokenAt(oList, nNext)
                If u = "(" Then
                    oLimit.Push("")
                ElseIf u = ")" AndAlso oLimit.Count > 1 Then
                    sb.Append(oLimit.Pop())
                ElseIf u = ";" Then
                    ' The statement's limit goes before the ";", and the stack is reset for the
                    ' next statement.
                    sb.Append(oLimit.Pop())
                    oLimit.Clear()
                    oLimit.Push("")
                ElseIf u = "top" AndAlso (sPrev = "select" OrElse sPrev = "distinct") AndAlso sNext <> "" AndAlso sNext.All(AddressOf Char.IsDigit) Then
                    oLimit.Pop()
                    oLimit.Push(" limit " & sNext)
                    i = nNext + 1
                    sPrev = sNext
                    Continue Do
                ElseIf u = "isnull" AndAlso sNext = "(" Then
                    s = "ifnull"
                ElseIf sPrev = ";" AndAlso u = "insert" AndAlso sNext <> "into" Then
                    s &= " into"
                ElseIf sPrev = ";" AndAlso u = "delete" AndAlso sNext <> "from" Then
                    s &= " from"
                ElseIf bMySql AndAlso s.StartsWith("[") Then
                    s = "`" & s.Trim("["c, "]"c) & "`"
                ElseIf bMySql AndAlso u = "limit" Then
                    ' limit a,-1: SQLite 不限行数, MariaDB 写成最大的行数
                    Dim nComma As Integer = If(nNext < 0, -1, NextToken(oList, nNext))
                    Dim nMinus As Integer = If(nComma < 0, -1, NextToken(oList, nComma))
                    ' Here nNext is the offset, nComma the ",", nMinus the "-", and the token
                    ' after it "1". The later tokens are rewritten in oList before the loop
                    ' reaches them. So "limit 10,-1" comes out as "limit 10,18446744073709551615",
                    ' the largest unsigned 64-bit value.
                    If TokenAt(oList, nComma) = "," AndAlso TokenAt(oList, nMinus) = "-" AndAlso TokenAt(oList, NextToken(oList, nMinus)) = "1" Then
                        oList(NextToken(oList, nMinus)) = "18446744073709551615"
                        oList(nMinus) = ""
                    End If
                End If
                sb.Append(s)
                If s.Trim <> "" Then sPrev = u
                i += 1
            Loop
            ' Last() on a Stack is its bottom entry, because a Stack enumerates from the top. That
            ' entry is the statement-level limit, and it closes the final statement.
            sb.Append(oLimit.Last())
            Return sb.ToString
        End Function

        ''' <summary>按 ; 拆开批处理(字符串常量里的 ; 不算), 去掉空语句.</summary>
        Public Function SplitBatch(ByVal sSql As String) As List(Of String)
            Dim oList As New List(Of String)
            Dim sb As New StringBuilder
            ' Quoted runs are single tokens, so a ";" inside a literal or name never splits. The
            ' ";" itself is dropped, and pieces that are only whitespace are skipped.
            For Each s As String In Tokens(sSql)
                If s = ";" Then
                    If sb.ToString.Trim <> "" Then oList.Add(sb.ToString)
                    sb.Clear()
                Else
                    sb.Append(s)
                End If
            Next
            If sb.ToString.Trim <> "" Then oList.Add(sb.ToString)
            Return oList
        End Function
    End Module
End Namespace
