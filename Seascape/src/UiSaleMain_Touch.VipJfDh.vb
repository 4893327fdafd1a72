Partial Public Class UiSaleMain_Touch
    ''' <summary>积分兑换, 同 UiSaleMain.VipJfDh</summary>
    Public Sub VipJfDh(Optional ByVal sVipId As String = "")
        ' An empty sVipId makes JfDh prompt for the card; an empty result means the cashier
        ' cancelled, so nothing is shown.
        ShowJfDh(UiSaleMain.JfDh(sVipId, False))
    End Sub

    Public Sub VipJfDh_IC()
        ShowJfDh(UiSaleMain.JfDh("", True))
    End Sub

    Private Sub ShowJfDh(ByVal sResult As String)
        If sResult = "" Then Exit Sub
        ' Mid from position 4 drops the three-character "OK:" prefix and leaves the remaining
        ' points.
        If Mid(sResult, 1, 3) = "OK:" Then
            ShowMU("操作成功!!", "积分兑换成功!剩余:" & Mid(sResult, 4), "1", "1", "", Color.Yellow)
        Else
            ShowMU("错误(Error)", sResult, "1", "1", "", Color.Red)
        End If
    End Sub
End Class
