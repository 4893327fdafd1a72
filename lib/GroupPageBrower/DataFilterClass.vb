Namespace GroupPageBrower
    ''' <summary>
    ''' The filter of a PageController: FilterString is looked for (LIKE) in the FilterFields
    ''' columns ("*" or "" = every column), FilterString2 in FilterFields2; both must match.
    ''' </summary>
    Public Class DataFilterClass
        Public Property dT As DataTable = Nothing
        Public Property FilterFields As String = ""
        Public Property FilterFields2 As String = ""
        Public Property FilterString As String = ""
        Public Property FilterString2 As String = ""

        ''' <summary>The DataView.RowFilter for the two filters; "" when both strings are empty.</summary>
        Friend Function getRowFilter(ByVal dTab As DataTable) As String
            Dim sOne As String = getLikeFilter(getFields(FilterFields, dTab), FilterString)
            Dim sTwo As String = getLikeFilter(getFields(FilterFields2, dTab), FilterString2)
            If sOne = "" Then Return sTwo
            If sTwo = "" Then Return sOne
            Return sOne & " AND " & sTwo
        End Function

        Private Shared Function getFields(ByVal sFields As String, ByVal dTab As DataTable) As List(Of String)
            Dim oList As New List(Of String)
            If sFields Is Nothing OrElse sFields.Trim = "" OrElse sFields.Trim = "*" Then
                For Each oCol As DataColumn In dTab.Columns
                    oList.Add(oCol.ColumnName)
                Next
            Else
                For Each sField As String In sFields.Split(","c)
                    If dTab.Columns.Contains(sField.Trim) Then oList.Add(sField.Trim)
                Next
            End If
            Return oList
        End Function

        ''' <summary>
        ''' "(Convert([a],'System.String') LIKE '%text%' OR ...)": the text anywhere in any of the
        ''' fields, its quotes and LIKE wildcards taken literally. "" for an empty text.
        ''' </summary>
        Friend Shared Function getLikeFilter(ByVal oFields As IEnumerable(Of String), ByVal sText As String) As String
            If String.IsNullOrEmpty(sText) Then Return ""
            Dim sLike As New System.Text.StringBuilder
            For Each c As Char In sText
                Select Case c
                    Case "'"c : sLike.Append("''")
                    Case "*"c, "%"c, "["c, "]"c : sLike.Append("[" & c & "]")
                    Case Else : sLike.Append(c)
                End Select
            Next
            Dim sParts As New List(Of String)
            For Each sField As String In oFields
                sParts.Add("Convert([" & sField.Replace("]", "\]") & "], 'System.String') LIKE '%" & sLike.ToString & "%'")
            Next
            ' No field to look in: nothing matches.
            If sParts.Count = 0 Then Return "1 = 0"
            Return "(" & String.Join(" OR ", sParts) & ")"
        End Function
    End Class
End Namespace
