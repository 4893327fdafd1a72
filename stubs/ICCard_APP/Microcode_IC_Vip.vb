' Stand-in for the IC member-card reader library (4442 cards). There is no reader here: the card
' on the reader is the file Esc_Print.Tools.DevicePath\ICCard.Ini, which a person or a test writes;
' no file means no card. Its lines are "key=value" under [card]:
'   vipMid, vipMc            card number and holder's name
'   vipJe, vipJf             stored value and points (WriteIC_Vip writes these two back)
'   vipIf_Hy, vipIf_Dc, vipIf_Cash, Hy_info_ifJf, Hy_Info_ifHyj    Y or N
'   ICPassword               the card's write password; writing needs Microcode_IC_Vip.ICPassword to match
Imports System.IO

Namespace ICCard_APP
    Public Enum E_ICType
        Vip
    End Enum

    Public Class VipInfoClass
        Public vipMid As String = ""
        Public vipMc As String = ""
        ''' <summary>Stored value.</summary>
        Public vipJe As Decimal
        ''' <summary>Points.</summary>
        Public vipJf As Decimal
    End Class

    Public Class VipGmClass
        Public vipIf_Hy As Boolean
        Public vipIf_Dc As Boolean
        Public vipIf_Cash As Boolean
    End Class

    Public Class VipHyClass
        Public Hy_info_ifJf As Boolean
        Public Hy_Info_ifHyj As Boolean
    End Class

    Public Class ICProperty
        Public vipInfo As New VipInfoClass
        Public VipGm As New VipGmClass
        Public VipHy As New VipHyClass
    End Class

    Public Class ICReader
        Public port As Integer
    End Class

    Public Class Microcode_IC_Vip
        Public ICPassword As String = ""
        Public ICType As E_ICType = E_ICType.Vip
        Public IC As New ICReader

        Private ReadOnly Property CardFile As String
            Get
                Return Path.Combine(Esc_Print.Tools.DevicePath, "ICCard.Ini")
            End Get
        End Property

        ''' <summary>True while a card sits on the reader.</summary>
        Public Function checkIC_Ready() As Boolean
            Return File.Exists(CardFile)
        End Function

        ''' <summary>Reads the card on the reader into p; False without a card.</summary>
        Public Function InitIC_Vip(ByVal p As ICProperty) As Boolean
            If Not checkIC_Ready() Then Return False
            Dim oCard As Dictionary(Of String, String) = ReadCard()
            p.vipInfo.vipMid = GetValue(oCard, "vipMid")
            p.vipInfo.vipMc = GetValue(oCard, "vipMc")
            p.vipInfo.vipJe = CDec(Val(GetValue(oCard, "vipJe")))
            p.vipInfo.vipJf = CDec(Val(GetValue(oCard, "vipJf")))
            p.VipGm.vipIf_Hy = GetValue(oCard, "vipIf_Hy").ToUpper = "Y"
            p.VipGm.vipIf_Dc = GetValue(oCard, "vipIf_Dc").ToUpper = "Y"
            p.VipGm.vipIf_Cash = GetValue(oCard, "vipIf_Cash").ToUpper = "Y"
            p.VipHy.Hy_info_ifJf = GetValue(oCard, "Hy_info_ifJf").ToUpper = "Y"
            p.VipHy.Hy_Info_ifHyj = GetValue(oCard, "Hy_Info_ifHyj").ToUpper = "Y"
            Return True
        End Function

        ''' <summary>Writes p's stored value and points back to the card; False without a card or
        ''' when the password does not match the card's.</summary>
        Public Function WriteIC_Vip(ByVal p As ICProperty) As Boolean
            If Not checkIC_Ready() Then Return False
            If GetValue(ReadCard(), "ICPassword") <> ICPassword Then Return False
            Dim oLines As New List(Of String)(File.ReadAllLines(CardFile))
            SetLine(oLines, "vipJe", p.vipInfo.vipJe.ToString(Globalization.CultureInfo.InvariantCulture))
            SetLine(oLines, "vipJf", p.vipInfo.vipJf.ToString(Globalization.CultureInfo.InvariantCulture))
            File.WriteAllLines(CardFile, oLines.ToArray)
            Return True
        End Function

        ''' <summary>The stand-in holds no port open between reads.</summary>
        Public Sub ClosePort()
        End Sub

        Private Function ReadCard() As Dictionary(Of String, String)
            Dim oCard As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each sLine As String In File.ReadAllLines(CardFile)
                Dim n As Integer = sLine.IndexOf("="c)
                If n > 0 Then oCard(sLine.Substring(0, n).Trim) = sLine.Substring(n + 1).Trim
            Next
            Return oCard
        End Function

        Private Shared Function GetValue(ByVal oCard As Dictionary(Of String, String), ByVal sKey As String) As String
            If oCard.ContainsKey(sKey) Then Return oCard(sKey)
            Return ""
        End Function

        Private Shared Sub SetLine(ByVal oLines As List(Of String), ByVal sKey As String, ByVal sValue As String)
            For n As Integer = 0 To oLines.Count - 1
                If oLines(n).Trim.StartsWith(sKey & "=", StringComparison.OrdinalIgnoreCase) Then
                    oLines(n) = sKey & "=" & sValue
                    Exit Sub
                End If
            Next
            oLines.Add(sKey & "=" & sValue)
        End Sub
    End Class
End Namespace
