' Temporary: helper E's ICCard_APP until it is on main.
Namespace ICCard_APP
    Public Enum E_ICType
        Vip
    End Enum
    Public Class VipInfoClass
        Public vipMid As String = "", vipMc As String = ""
        Public vipJe As Decimal, vipJf As Decimal
    End Class
    Public Class VipGmClass
        Public vipIf_Hy, vipIf_Dc, vipIf_Cash As Boolean
    End Class
    Public Class VipHyClass
        Public Hy_info_ifJf, Hy_Info_ifHyj As Boolean
    End Class
    Public Class ICProperty
        Public vipInfo As New VipInfoClass
        Public VipGm As New VipGmClass
        Public VipHy As New VipHyClass
    End Class
    Public Class ICPort
        Public port As Integer
    End Class
    Public Class Microcode_IC_Vip
        Public ICPassword As String = ""
        Public ICType As E_ICType
        Public IC As New ICPort
        Public Function InitIC_Vip(ByVal p As ICProperty) As Boolean
            Return False
        End Function
        Public Function WriteIC_Vip(ByVal p As ICProperty) As Boolean
            Return False
        End Function
        Public Sub ClosePort()
        End Sub
    End Class
End Namespace
