Imports XsClass

Namespace XsUi
    ''' <summary>
    ''' 会员卡查询和充值: 显示卡的资料, 收款员选择充值方式(储值 JE, 积分 JF, 次数 CS)、输入数值、
    ''' 密码和付款方式, 确定后调用者用 sMode、_Id、_MingId、sPass、sValue、p_pay_mode 充值. 取消: Canc.
    ''' </summary>
    Public Class frmSeekVip
        Inherits Form

        ''' <summary>
        ''' Never read or written by the code of this class.
        ''' </summary>
        Public oXsSet As XsSetInfo
        Public sBz As String = ""
        ''' <summary>
        ''' Key code compared with each key in OnKeyDown. Zero turns the extra cancel key off.
        ''' Closing this way leaves Canc True, so the caller sees a cancel.
        ''' </summary>
        Public _CancKey As Integer
        ''' <summary>
        ''' Heading text for labInfo. ShowVipInfo puts it above the card lines, and shows it alone
        ''' when no card is loaded.
        ''' </summary>
        Public sShow As String = ""
        ''' <summary>
        ''' Set by the caller before LoadColor and ShowVipInfo. When it is Nothing, LoadColor leaves
        ''' the colour as it is and CardId returns "".
        ''' </summary>
        Public oCardItem As XsCardItemInfo
        ''' <summary>
        ''' Only OkClick sets this to False. Closing by the cancel button, the window box or
        ''' _CancKey keeps it True.
        ''' </summary>
        Public Canc As Boolean = True
        ''' <summary>
        ''' Filled by OkClick from the position of the cmbMode selection, so it is "JE", "JF" or
        ''' "CS".
        ''' </summary>
        Public sMode As String = ""
        Public _Id As String = ""
        ''' <summary>
        ''' OkClick always copies _Id into this field, so the two are equal after a confirm.
        ''' </summary>
        Public _MingId As String = ""
        Public sPass As String = ""
        ''' <summary>
        ''' The trimmed text as typed, not the parsed number. OkClick only checks that Dec gives a
        ''' value above zero.
        ''' </summary>
        Public sValue As String = ""
        ''' <summary>充值的付款方式: "CASH" 现金, "3PAY" 扫码支付.</summary>
        Public p_pay_mode As String = "CASH"

        Protected ReadOnly labInfo As Label
        ''' <summary>
        ''' The item order must match the code array {"JE","JF","CS"} in OkClick, because the
        ''' selected index picks the code.
        ''' </summary>
        Protected ReadOnly cmbMode As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(110, 176), .Width = 200}
        ''' <summary>
        ''' Selected index 1 maps to "3PAY" and any other index maps to "CASH". The items are added
        ''' in the constructor.
        ''' </summary>
        Protected ReadOnly cmbPay As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(110, 244), .Width = 200}
        ''' <summary>
        ''' Protected, like cmbPay, so the IC subclass can hide the pay label and list together.
        ''' </summary>
        Protected ReadOnly labPay As Label
        Private ReadOnly txtValue As TextBox
        Private ReadOnly txtPass As TextBox

        ''' <summary>
        ''' Builds a fixed layout by absolute position. The base constructor runs before a subclass
        ''' constructor, so SetModes here is later replaced by the subclass list.
        ''' </summary>
        Public Sub New()
            SetDialog(Me, "会员查询/充值", 440, 340)
            labInfo = NewLabel(Me, "", 16, 10, 408, 156)
            labInfo.TextAlign = ContentAlignment.TopLeft
            labInfo.BorderStyle = BorderStyle.FixedSingle
            NewLabel(Me, "充值方式", 16, 176, 90)
            Me.Controls.Add(cmbMode)
            NewLabel(Me, "充值数", 16, 210, 90)
            txtValue = NewText(Me, 110, 210, 200)
            labPay = NewLabel(Me, "付款方式", 16, 244, 90)
            Me.Controls.Add(cmbPay)
            cmbPay.Items.AddRange({"现金", "扫码支付"})
            cmbPay.SelectedIndex = 0
            NewLabel(Me, "密码", 16, 276, 90)
            txtPass = NewText(Me, 110, 276, 200)
            txtPass.PasswordChar = "*"c
            ' Enter runs OkClick through AcceptButton. Esc closes through CancelButton and leaves
            ' Canc True.
            Me.AcceptButton = NewButton(Me, "确定", 324, 200, Sub(s As Object, e As EventArgs) OkClick())
            Me.CancelButton = NewButton(Me, "取消", 324, 250, Sub(s As Object, e As EventArgs) Me.Close())
            SetModes({"储值充值", "积分充值", "次数充值"})
        End Sub

        ''' <summary>
        ''' Replaces the choices and selects the first one. An empty array would make setting
        ''' SelectedIndex to 0 throw.
        ''' </summary>
        Protected Sub SetModes(ByVal aModes() As String)
            cmbMode.Items.Clear()
            cmbMode.Items.AddRange(aModes)
            cmbMode.SelectedIndex = 0
        End Sub

        ''' <summary>会员卡的颜色: 本人卡(Q_Z "Z")红色, 团体卡橙色.</summary>
        Public Sub LoadColor()
            If oCardItem Is Nothing Then Exit Sub
            ' Q_Z "Z" gives MistyRose. Any other value gives Moccasin.
            labInfo.BackColor = If(oCardItem.Q_Z = "Z", Color.MistyRose, Color.Moccasin)
        End Sub

        ''' <summary>
        ''' Overridable so the IC form can show its own card data. For non-"Z" cards the name line
        ''' shows the group name, not c.mc.
        ''' </summary>
        Public Overridable Sub ShowVipInfo()
            If oCardItem Is Nothing Then
                labInfo.Text = sShow
                Exit Sub
            End If
            Dim c As VipCardRow = oCardItem.Card
            labInfo.Text = sShow & vbCrLf & vbCrLf & "卡号: " & c.mid.value.ToString & "   电话: " & c.dh.value.ToString & vbCrLf &
                "名称: " & If(oCardItem.Q_Z = "Z", c.mc.value.ToString, oCardItem.Yw_Group.name.value.ToString) & vbCrLf &
                "类型: " & oCardItem.GetYwGroupName & "   应有业务: " & oCardItem.Yw_lists.Count.ToString & "项" & vbCrLf &
                "余额: " & Je(Dec(c.je.value)) & "   积分: " & Sl(Dec(c.jf.value))
        End Sub

        ''' <summary>
        ''' OkClick reads the card number through this function. The subclass override can therefore
        ''' take it from oIC instead of oCardItem.
        ''' </summary>
        Protected Overridable Function CardId() As String
            If oCardItem Is Nothing Then Return ""
            Return oCardItem.Card.mid.value.ToString
        End Function

        Private Sub OkClick()
            ' Empty text, zero and negative values are rejected. The window stays open and Canc
            ' and the result fields are left unchanged.
            If Dec(txtValue.Text) <= 0 Then
                smartOneLight.Tools.ShowMsg("请输入充值数")
                txtValue.Focus()
                Exit Sub
            End If
            ' Example: choosing "积分充值" (index 1) gives "JF". The IC form lists only two modes, so
            ' "CS" cannot be chosen there.
            sMode = {"JE", "JF", "CS"}(cmbMode.SelectedIndex)
            _Id = CardId()
            _MingId = _Id
            sValue = txtValue.Text.Trim
            sPass = txtPass.Text
            ' In the IC form cmbPay is hidden but stays at index 0, so the result is always
            ' "CASH".
            p_pay_mode = If(cmbPay.SelectedIndex = 1, "3PAY", "CASH")
            ' Canc is set before Close so the caller sees a confirm when ShowDialog returns.
            Canc = False
            Me.Close()
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            ' Closes without touching Canc. _CancKey = 0 skips the check even for a KeyCode of 0.
            If e.KeyCode = _CancKey AndAlso _CancKey <> 0 Then Me.Close()
        End Sub
    End Class

    ''' <summary>IC 卡查询和充值: 储值(JE)或积分(JF), 调用者写卡(VipICFillV2).</summary>
    Public Class frmSeekICVip
        Inherits frmSeekVip

        ''' <summary>
        ''' Card data for this form. ShowVipInfo and CardId read it instead of oCardItem.
        ''' </summary>
        Public oIC As ICCard_APP.ICProperty

        Public Sub New()
            Me.Text = "IC卡查询/充值"
            ' Runs after the base constructor has filled three modes. It leaves two, so sMode can
            ' only be "JE" or "JF".
            SetModes({"储值充值", "积分充值"})
            labPay.Visible = False
            cmbPay.Visible = False
        End Sub

        Public Overrides Sub ShowVipInfo()
            If oIC Is Nothing Then
                labInfo.Text = sShow
                Exit Sub
            End If
            Dim v As ICCard_APP.VipInfoClass = oIC.vipInfo
            ' The colour is set here because LoadColor only reads oCardItem, which this form does
            ' not use.
            labInfo.BackColor = Color.Lavender
            labInfo.Text = sShow & vbCrLf & vbCrLf & "卡号: " & v.vipMid & vbCrLf & "名称: " & v.vipMc & vbCrLf &
                "余额: " & Je(v.vipJe) & "   积分: " & Sl(v.vipJf) & vbCrLf &
                "会员价: " & If(oIC.VipHy.Hy_Info_ifHyj, "Y", "N") & "  积分: " & If(oIC.VipHy.Hy_info_ifJf, "Y", "N") & "  储值: " & If(oIC.VipGm.vipIf_Cash, "Y", "N")
        End Sub

        Protected Overrides Function CardId() As String
            ' With no IC card, _Id and _MingId become "" after a confirm.
            If oIC Is Nothing Then Return ""
            Return oIC.vipInfo.vipMid
        End Function
    End Class

    ''' <summary>刷卡: 会员卡或员工卡(MMM "KQ" 考勤), 按卡号或电话查询; 取消时 _Id 为 "".</summary>
    Public Class frmScanVip
        Inherits Form

        ''' <summary>
        ''' Pressing this key clears _Id and closes the form, so the caller reads it the same way as
        ''' a cancel.
        ''' </summary>
        Public _CancKey As Integer
        ''' <summary>销售的模式, 例如 "KQ" 考勤打卡、"HYKJZ" 会员卡结账.</summary>
        Public MMM As String = ""
        Public Para As ParaInfoClass.ParaInfo
        ''' <summary>
        ''' Stays "" on cancel. OkClick can also leave it "" when the box is empty, so the caller
        ''' cannot tell the two apart.
        ''' </summary>
        Public _Id As String = ""

        Private ReadOnly labTitle As Label
        Private ReadOnly txtId As TextBox
        ''' <summary>
        ''' Only this radio button is kept in a field, because GetSeekMode reads just its Checked
        ''' state. Both buttons share the form, so only one can be checked at a time.
        ''' </summary>
        Private ReadOnly rdoDh As New RadioButton With {.Text = "按电话查询", .Location = New Point(220, 96), .AutoSize = True}

        Public Sub New()
            SetDialog(Me, "刷卡", 400, 190)
            labTitle = NewLabel(Me, "请刷会员卡或输入卡号", 20, 14, 360, 30)
            labTitle.Font = FontBig
            txtId = NewText(Me, 20, 56, 360)
            txtId.Font = FontBig
            ' Checked by default, so GetSeekMode returns "MID" unless the user picks the phone
            ' option.
            Me.Controls.Add(New RadioButton With {.Text = "按卡号查询", .Location = New Point(20, 96), .AutoSize = True, .Checked = True})
            Me.Controls.Add(rdoDh)
            Me.AcceptButton = NewButton(Me, "确定", 80, 136, Sub(s As Object, e As EventArgs) OkClick())
            Me.CancelButton = NewButton(Me, "取消", 220, 136, Sub(s As Object, e As EventArgs) Me.Close())
        End Sub

        Public Sub LoadColor()
            Me.BackColor = Color.AliceBlue
            labTitle.ForeColor = Color.Navy
        End Sub

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            MyBase.OnLoad(e)
            ' MMM is read when the form loads, so the caller must set it before showing the form.
            ' UCase makes "kq" match too.
            If UCase(MMM) = "KQ" Then
                Me.Text = "考勤打卡"
                labTitle.Text = "请刷员工卡"
                ' With the phone option hidden, the card-number button stays checked and the
                ' search mode stays "MID".
                rdoDh.Visible = False
            End If
        End Sub

        ''' <summary>"MID" 按卡号, "DH" 按电话.</summary>
        Public Function GetSeekMode() As String
            Return If(rdoDh.Checked, "DH", "MID")
        End Function

        Private Sub OkClick()
            ' Only leading and trailing spaces are removed. The mode is read separately through
            ' GetSeekMode.
            _Id = txtId.Text.Trim
            Me.Close()
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.KeyCode = _CancKey AndAlso _CancKey <> 0 Then
                _Id = ""
                Me.Close()
            End If
        End Sub
    End Class
End Namespace
