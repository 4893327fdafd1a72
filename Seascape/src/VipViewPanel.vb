''' <summary>
''' Fills the panel's labels and background from oIC or oCard, which the caller must set before
''' calling ShowValue. With an oIC set, the panel shows a blue card-number label, the name, and a
''' run-together string of Y/N flags for member, points, member price, discount and stored value.
''' With an oCard set, the card-number label turns green and the panel shows the group name and
''' business count. When Q_Z is "Z", the name comes from the card and the panel turns red; otherwise
''' the name comes from the group and the panel turns dark orange. When both are set, oCard's values
''' overwrite every shared label.
''' </summary>
Public Class VipViewPanel
    Public oIC As ICCard_APP.ICProperty = Nothing
    Public oCard As XsClass.XsCardItemInfo = Nothing

    Public Sub ShowValue()
        If oIC IsNot Nothing Then
            Dim v As String = ""
            labVipId.BackColor = Color.Blue
            labVipId.Text = "卡号:" & oIC.vipInfo.vipMid.Trim
            labMc.Text = "名称:" & oIC.vipInfo.vipMc.Trim
            If oIC.VipGm.vipIf_Hy Then v &= "会员:Y" Else v &= "会员:N"
            If oIC.VipHy.Hy_info_ifJf Then v &= "积分:Y" Else v &= "积分:N"
            If oIC.VipHy.Hy_Info_ifHyj Then v &= "会员价:Y" Else v &= "会员价:N"
            If oIC.VipGm.vipIf_Dc Then v &= "折扣:Y" Else v &= "折扣:N"
            If oIC.VipGm.vipIf_Cash Then v &= "储值:Y" Else v &= "储值:N"

            labGroup.Text = "IC 卡"
            labOther.Text = v
            Me.BackColor = Color.FromArgb(128, 128, 255)
        End If
        If oCard IsNot Nothing Then
            labVipId.Text = "卡号:" + oCard.Card.mid.value
            labVipId.BackColor = Color.Green
            If oCard.Q_Z = "Z" Then
                labMc.Text = "名称:" + oCard.Card.mc.value
                labGroup.Text = "类型:" & oCard.GetYwGroupName
                labOther.Text = "应有业务:" & oCard.Yw_lists.Count.ToString & "项"
                Me.BackColor = Color.Red
            Else
                labMc.Text = "名称:" + oCard.Yw_Group.name.value
                labGroup.Text = "类型:" & oCard.GetYwGroupName
                labOther.Text = "应有业务:" & oCard.Yw_lists.Count.ToString & "项"
                Me.BackColor = Color.DarkOrange
            End If
        End If

    End Sub

    Private Sub VipViewPanel_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
    End Sub
End Class
