Namespace smartOneLight
    ''' <summary>A server's reply: r_code "OK" on success, else r_msg says why; the data; the k=v,k=v return parameters.</summary>
    <Serializable>
    Public Class r_class
        Public Property r_code As String = ""
        Public Property r_msg As String = ""
        Public Property tag_DataSet As DataSet
        Public Property tag_data As Object
        Public Property tag_data_1 As Object
        Public Property r_return_para As String = ""

        ''' <summary>Value of sKey in r_return_para, "" when absent.</summary>
        Public Function getValue(ByVal sKey As String) As String
            Return r_class_tools.get_r_return_para(r_return_para, sKey)
        End Function
    End Class

    ''' <summary>The k=v,k=v parameter strings that go with requests and replies.</summary>
    Public Class r_class_tools
        ''' <summary>Sets key sKey (any letter case) to sValue, adding it when absent.</summary>
        Public Shared Function set_r_return_para(ByVal sPara As String, ByVal sKey As String, ByVal sValue As String) As String
            Dim oList As New List(Of String)
            Dim bSet As Boolean = False
            For Each sOne As String In If(sPara, "").Split(","c)
                Dim sP As String = "", sV As String = ""
                Tools.GetPv(sOne, sP, sV)
                If String.Equals(sP, sKey, StringComparison.OrdinalIgnoreCase) Then
                    If Not bSet Then oList.Add(sKey & "=" & sValue)
                    bSet = True
                ElseIf sOne.Trim <> "" Then
                    oList.Add(sOne)
                End If
            Next
            If Not bSet Then oList.Add(sKey & "=" & sValue)
            Return String.Join(",", oList)
        End Function

        Friend Shared Function get_r_return_para(ByVal sPara As String, ByVal sKey As String) As String
            For Each sOne As String In If(sPara, "").Split(","c)
                Dim sP As String = "", sV As String = ""
                Tools.GetPv(sOne, sP, sV)
                If String.Equals(sP, sKey, StringComparison.OrdinalIgnoreCase) Then Return sV
            Next
            Return ""
        End Function
    End Class

    Public Class Remote_InterFace
        ''' <summary>Makes free text safe inside k=v,k=v: "," and "=" become their full-width forms.</summary>
        Public Shared Function ReplacePara(ByVal s As String) As String
            Return If(s, "").Replace(",", "，").Replace("=", "＝")
        End Function
    End Class
End Namespace
