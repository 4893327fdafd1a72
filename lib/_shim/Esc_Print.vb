' Temporary: helper E's Esc_Print until it is on main.
Namespace Esc_Print
    Public Class PrintClass
        Public Enum E_device
            显示屏
            钱箱
            打印
            Net_port
        End Enum
        Public Delegate Function D_ReplFieldValue(ByVal sField As String, ByVal nRow As Integer) As String
        Public Delegate Function D_GetForNum(ByVal sTable As String) As Integer
        Public ReplFieldValue As D_ReplFieldValue
        Public GetForNum As D_GetForNum
        Public Function PrintOut() As Boolean
            Return True
        End Function
        Public Sub PrintBackFile()
        End Sub
    End Class
End Namespace
