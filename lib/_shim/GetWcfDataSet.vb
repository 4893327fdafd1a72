' Temporary: the head-office client's two members the sale core calls, until issue 9 writes lib/GetWcfDataSet.
Namespace GetWcfDataSet
    Public Class AccWcfData
        Implements IDisposable
        Public Sub New(ByVal sSetupFile As String)
        End Sub
        Public Function GetSeekZVip(ByVal sFunc As String, ByVal sSc As String, ByVal sJqh As String, ByVal sSky As String, ByVal sTitle As String, ByVal sArgs As String) As Byte()
            Return Nothing
        End Function
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace
