Namespace seaPosTableInfo
    ''' <summary>表的一个字段: 值 value, 类型 mustType ("V" 文本, "N" 数值).</summary>
    Public Class InfoField
        Public ReadOnly name As String
        Public ReadOnly mustType As String
        Public value As Object

        Public Sub New(ByVal sName As String, ByVal sMustType As String)
            name = sName
            mustType = sMustType
            ' Only "V" starts as ""; any other type code starts as 0 and is treated as numeric.
            value = If(sMustType = "V", CObj(""), CObj(0))
        End Sub

        ''' <summary>SQL 常量: 文本加引号(引号成对), 数值用 Val, 非数值为 0.</summary>
        Public Function toSqlString() As String
            If mustType = "V" Then
                If value Is Nothing OrElse IsDBNull(value) Then Return "''"
                ' Single quotes are doubled, so a'b becomes 'a''b'.
                Return "'" & value.ToString.Replace("'", "''") & "'"
            End If
            ' Nothing, DBNull and non-numeric values such as "abc" all become 0.
            If value Is Nothing OrElse IsDBNull(value) OrElse Not IsNumeric(value) Then Return "0"
            ' The invariant culture keeps the decimal point as ".", so 12.5 is written as "12.5"
            ' whatever the system culture.
            Return Val(value.ToString).ToString(Globalization.CultureInfo.InvariantCulture)
        End Function
    End Class

    ''' <summary>一张表的字段(按声明顺序)与生成 Insert 语句.</summary>
    Public MustInherit Class TableInfo
        Private ReadOnly _TableName As String
        ''' <summary>
        ''' Filled in the order of the Add calls, which is the column order of the Insert.
        ''' </summary>
        Private ReadOnly oFields As New List(Of InfoField)

        Protected Sub New(ByVal sTableName As String)
            _TableName = sTableName
        End Sub

        Public ReadOnly Property TableName As String
            Get
                Return _TableName
            End Get
        End Property

        ''' <summary>
        ''' Called from the field initializers of subclasses. In VB these run after MyBase.New, so
        ''' oFields already exists.
        ''' </summary>
        Protected Function Add(ByVal sName As String, Optional ByVal sMustType As String = "V") As InfoField
            Dim oField As New InfoField(sName, sMustType)
            oFields.Add(oField)
            Return oField
        End Function

        Private Function GetField(ByVal sName As String) As InfoField
            ' Matches names without regard to case and returns the first match, or Nothing.
            Return oFields.Find(Function(o) String.Equals(o.name, sName, StringComparison.OrdinalIgnoreCase))
        End Function

        ''' <summary>chgdate, chgtime 设为当前日期时间.</summary>
        Public Sub SetDateTime()
            Dim oDate As InfoField = GetField("chgdate")
            Dim oTime As InfoField = GetField("chgtime")
            ' Only tables that declare these fields are changed. Both values are stored as text.
            If oDate IsNot Nothing Then oDate.value = Format(Date.Now, "yyyy-MM-dd")
            If oTime IsNot Nothing Then oTime.value = Format(Date.Now, "HH:mm:ss")
        End Sub

        ''' <summary>
        ''' Insert into 表 ([字段],...) Values (...): sNoInsert 里的字段不写; sOnlyidList 里字段的值连起来写入 onlyid.
        ''' dAutoOnlyid: onlyid 先取新的 Guid; dAutoChgDate: 先 SetDateTime.
        ''' </summary>
        Public Function InsertString(ByVal sOnlyidList As String, ByVal sNoInsert As String, Optional ByVal dAutoOnlyid As Boolean = True, Optional ByVal dAutoChgDate As Boolean = True) As String
            If dAutoChgDate Then SetDateTime()
            Dim oOnlyid As InfoField = GetField("onlyid")
            ' The Guid is set only if an onlyid field exists, and it is later replaced when
            ' sOnlyidList is not Nothing.
            If dAutoOnlyid AndAlso oOnlyid IsNot Nothing Then oOnlyid.value = Guid.NewGuid.ToString
            ' Nothing or "" splits to one empty entry, which matches no field.
            Dim aNoInsert() As String = If(sNoInsert, "").Split(","c).Select(Function(s) s.Trim).ToArray
            Dim aOnlyid() As String = If(sOnlyidList, "").Split(","c).Select(Function(s) s.Trim).ToArray
            Dim sOnlyidValue As String = ""
            For Each oField As InfoField In oFields
                ' Values are joined in field declaration order, not list order. For example,
                ' "lsh,ny" with ny "A" and lsh "7" gives "A7".
                If aOnlyid.Contains(oField.name, StringComparer.OrdinalIgnoreCase) AndAlso oField.value IsNot Nothing AndAlso Not IsDBNull(oField.value) Then
                    sOnlyidValue &= oField.value.ToString
                End If
            Next
            Dim sNames As New List(Of String)
            Dim sValues As New List(Of String)
            For Each oField As InfoField In oFields
                If aNoInsert.Contains(oField.name, StringComparer.OrdinalIgnoreCase) Then Continue For
                sNames.Add("[" & oField.name & "]")
                ' Any non-Nothing list replaces the Guid. Passing "" therefore writes '' as
                ' onlyid.
                If sOnlyidList IsNot Nothing AndAlso oField Is oOnlyid Then
                    ' Quotes are removed here, not doubled.
                    sValues.Add("'" & sOnlyidValue.Replace("'", "") & "'")
                Else
                    sValues.Add(oField.toSqlString)
                End If
            Next
            ' Field names are wrapped in brackets; the table name is not.
            Return "Insert into " & TableName & " (" & String.Join(",", sNames) & ") Values (" & String.Join(",", sValues) & ")"
        End Function
    End Class
End Namespace
