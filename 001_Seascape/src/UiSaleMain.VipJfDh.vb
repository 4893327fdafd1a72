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
        If Not dIC AndAlso sVipId = "" Then sVipId = Tools.GetVipCardId("VIPJFDH")(2)
        If Not dIC AndAlso sVipId = "" Then Return ""
        Dim sJf As String = Tools.GetPassWord("请输入兑换的积分!", "")
        If sJf = "NO_PASS" Or Val(sJf) <= 0 Then Return ""
        If dIC Then Return XsSet.VipICFillV2("DH", XsSet.Xs_IC_Card, "", sJf)
        Return XsSet.VipFill("DH", sVipId, sVipId, "", sJf, "", "", "")
    End Function
End Class
