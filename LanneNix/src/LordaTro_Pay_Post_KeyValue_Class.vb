''' <summary>
''' Holds one key/value pair and renders it as an XML element, wrapping the value in CDATA when
''' isCDATA is set, or as a key=value fragment.
''' </summary>
Public Class LordaTro_Pay_Post_KeyValue_Class
    Property key As String = ""
    Property value As String = ""
    Property isCDATA As Boolean = False
    Public Function getXMLString() As String
        
        Dim return_string As String = "" 

        If Not isCDATA Then
            return_string = "<{0}>{1}</{0}>"
            return_string = String.Format(return_string, key,value)
        Else
            ' Key "a" and value "1<2" give <a><![CDATA[1<2]]></a>.
            return_string = "<{0}><![CDATA[{1}]]></{0}>"
            return_string = String.Format(return_string, key, value)
        End If
        Return return_string
    End Function
    Public Function getParaString() As String
        Return key & "=" & value
    End Function
End Class
