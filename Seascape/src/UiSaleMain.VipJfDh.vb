Partial Public Class UiSaleMain
    ''' <summary>积分兑换(报表号 "6"): 扫会员卡, 输入兑换掉的积分, 由总部扣减</summary>
    Public Sub VipJfDh(Optional ByVal sVipId As String = "")
        ShowJfDh(JfDh(sVipId, False))
    End Sub

    ''' <summary>IC卡积分兑换(报表号 "16"): 从读卡器上的卡扣减积分</summary>
    Public Sub VipJfDh_IC()
        ShowJfDh(JfDh("", True))
    End Sub

    Private Sub ShowJfDh(ByVal sResult As String)
        If sResult = "" Then Exit Sub
        If Mid(sResult, 1, 3) = "OK:" Then
            ShowMU("操作成功!!", "积分兑换成功!剩余:" & Mid(sResult, 4), "1", "1", "", System.Drawing.Color.Yellow)
        Else
            ShowMU("错误(Error)", sResult, "1", "1", "", System.Drawing.Color.Red)
        End If
    End Sub

    ''' <summary>兑换方式 DH: 扣减积分; 返回 "OK:..." 或错误, 收款员取消时 ""</summary>
    Friend Shared Function JfDh(ByVal sVipId As String, ByVal dIC As Boolean) As String
        Dim sDh As String = ""
        If Not dIC AndAlso sVipId = "" Then
            Dim aCard() As String = Tools.GetVipCardId("VIPJFDH")
            If UCase(aCard(1)) = "DH" Then sDh = aCard(2) Else sVipId = aCard(2)
        End If
        If Not dIC AndAlso sVipId = "" AndAlso sDh = "" Then Return ""
        Dim sJf As String = Tools.GetPassWord("请输入兑换的积分!", "")
        If sJf = "NO_PASS" Or Val(sJf) <= 0 Then Return ""
        If dIC Then Return XsSet.VipICFillV2("DH", XsSet.Xs_IC_Card, "", sJf)
        ' The card's password, as the top-up dialog asks for it (empty for a card without one).
        Dim sPass As String = Tools.GetPassWord("请输入会员卡密码!", "*")
        If sPass = "NO_PASS" Then Return ""
        ' A card given by its phone (按电话查询) goes to the head office as dh.
        Return XsSet.VipFill("DH", sVipId, sVipId, sPass, sJf, "", "", sDh)
    End Function
End Class
