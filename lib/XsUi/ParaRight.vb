Imports XsClass

Namespace XsUi
    ''' <summary>
    ''' 销售界面右边: 收款机状态(门店、收款员、日期、流水号...), 日期提示, 功能按钮(E_ClickMode)
    ''' 和快捷销售按钮 frmQSV2(spgroup @SaleGroup 的分组, spgroupmx 的商品, spgroupmx2 的套餐成员; E_ClickXs).
    ''' </summary>
    Public Class ParaRight
        Inherits UserControl

        ''' <summary>快捷销售: 数量(输入框里的数, 没有为 1)和商品编码.</summary>
        Public Event E_ClickXs(ByVal nSl As Decimal, ByVal sSpno As String)
        ''' <summary>功能按钮: VIP, VIPFILL, VIPJFDH, VIPJFDH_DJ, IC_VIPFILL, IC_VIPJFDH, KQ, QUICKSEEK.</summary>
        Public Event E_ClickMode(ByVal sMode As String)

        ''' <summary>Lite 版(AppVer.Lite).</summary>
        Public _isLite As Boolean = False
        Public _Parent As Panel
        Public _ParentRight As Panel
        ''' <summary>销售输入框: 快捷销售的数量从这里取, 点击后焦点回到这里.</summary>
        Public _TextBox As TextBox
        Public Kpro As ProcInfoClass.ProcInfo
        Public Acc As DbFactory.DbFactory
        ''' <summary>最近一次 SetNyTs 的 s("OK"/"NO").</summary>
        Public _Ts As String = "OK"
        ''' <summary>快捷销售按钮区.</summary>
        Public ReadOnly frmQSV2 As New Panel With {.Dock = DockStyle.Fill, .Visible = False}

        Private ReadOnly labStatus As New Label With {.Dock = DockStyle.Top, .Height = 140, .ForeColor = Color.White, .BackColor = Color.DarkSlateBlue}
        Private ReadOnly labTs As New Label With {.Dock = DockStyle.Top, .Height = 30, .ForeColor = Color.Yellow, .BackColor = Color.Red, .TextAlign = ContentAlignment.MiddleCenter, .Visible = False}
        Private ReadOnly pGn As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True, .Visible = False}
        Private ReadOnly pGroup As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True}
        Private ReadOnly pSp As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True}
        Private ReadOnly oIcButtons As New List(Of Button)
        Private oUse As XsUseInfo
        Private bLsh As Boolean = True
        Private dGroup, dSp, dSon As DataTable

        Public Sub New()
            Me.BackColor = Color.WhiteSmoke
            frmQSV2.Controls.AddRange({pSp, pGroup})
            ' WinForms docks the highest index first, so labStatus is at the top, then labTs, then
            ' pGn, and frmQSV2 fills the rest.
            Me.Controls.AddRange({frmQSV2, pGn, labTs, labStatus})
            For Each a() As String In {({"会员卡", "VIP"}), ({"会员查询充值", "VIPFILL"}), ({"积分兑换", "VIPJFDH"}), ({"兑换码兑换", "VIPJFDH_DJ"}),
                                       ({"IC卡查询充值", "IC_VIPFILL"}), ({"IC卡积分兑换", "IC_VIPJFDH"}), ({"考勤打卡", "KQ"}), ({"快速查询", "QUICKSEEK"})}
                ' sMode is copied into a loop local so each button's lambda raises its own mode.
                Dim sMode As String = a(1)
                Dim b As New Button With {.Text = a(0), .Size = New Size(104, 36), .BackColor = Color.LightSteelBlue}
                AddHandler b.Click, Sub(s As Object, e As EventArgs)
                                        RaiseEvent E_ClickMode(sMode)
                                        FocusBox()
                                    End Sub
                ' The IC buttons are kept apart so SetValue can show or hide them together.
                If sMode.StartsWith("IC_") Then oIcButtons.Add(b)
                pGn.Controls.Add(b)
            Next
        End Sub

        Private Sub FocusBox()
            If _TextBox IsNot Nothing Then _TextBox.Focus()
        End Sub

        ''' <summary>显示收款机的状态; IC 卡按钮只在启用 IC 卡时显示.</summary>
        Public Sub SetValue(ByVal xsUse As XsUseInfo)
            oUse = xsUse
            If xsUse Is Nothing Then Exit Sub
            Dim p As ParaInfoClass.ParaInfo = xsUse.Para
            Dim s As String = "门店: " & xsUse.Sc & " " & p.Mc.Value & vbCrLf &
                "收款机: " & xsUse.Skj & "   机号: " & xsUse.Jqh & vbCrLf &
                "收款员: " & xsUse.Sky & " " & xsUse.SkyMc & vbCrLf &
                "销售日期: " & xsUse.Ny & vbCrLf
            ' bLsh is switched through lsh_Show_Hide, which redraws with the last XsUseInfo.
            If bLsh Then s &= "流水号: " & xsUse.Lsh & vbCrLf
            s &= "打印小票: " & If(xsUse.isTrue(p.Print.Value), "开", "关") & "   钱箱: " & If(xsUse.isTrue(p.Open.Value), "开", "关")
            labStatus.Text = s
            For Each b As Button In oIcButtons
                ' The setting must equal 不启用 exactly for the IC buttons to hide; any other value,
                ' including an empty one, shows them.
                b.Visible = p.ICCardType.Value <> "不启用"
            Next
        End Sub

        ''' <summary>日期提示: "NO" 显示 sMsg(到了结账时间、日期错误), "OK" 恢复正常显示.</summary>
        Public Sub SetNyTs(ByVal s As String, ByVal sMsg As String, ByVal xsUse As XsUseInfo)
            _Ts = s
            labTs.Text = sMsg
            ' UCase makes "no" show the warning too; any other value hides it.
            labTs.Visible = UCase(s) = "NO"
            SetValue(xsUse)
        End Sub

        ''' <summary>是否显示流水号(有的门店不显示).</summary>
        Public Property lsh_Show_Hide As Boolean
            Get
                Return bLsh
            End Get
            Set(ByVal value As Boolean)
                bLsh = value
                ' Before the first SetValue, oUse is Nothing and SetValue returns at once, so only
                ' the flag changes.
                SetValue(oUse)
            End Set
        End Property

        ''' <summary>显示功能按钮和快捷销售按钮(自助收款时不显示).</summary>
        Public Sub ShowClickPara()
            pGn.Visible = True
            frmQSV2.Visible = True
        End Sub

        ''' <summary>用这个控件(自助收款面板)盖住整个面板.</summary>
        Public Sub Add_Fill_Control(ByVal c As Control)
            c.Dock = DockStyle.Fill
            Me.Controls.Add(c)
            ' BringToFront puts the control first in the z-order, so it draws over the other
            ' children.
            c.BringToFront()
        End Sub

        ''' <summary>清掉快捷销售按钮(重新载入之前).</summary>
        Public Sub InitQuickSale()
            pGroup.Controls.Clear()
            pSp.Controls.Clear()
            dGroup = Nothing
            dSp = Nothing
            dSon = Nothing
        End Sub

        ''' <summary>t1 分组(id, mc, other1 颜色), t2 商品(parentid, meid, id 编码, mc, other1), t3 套餐成员(pid = meid, spno).</summary>
        Public Function setQuickSaleData(ByVal t1 As DataTable, ByVal t2 As DataTable, ByVal t3 As DataTable) As Boolean
            Try
                ' The old buttons and tables are cleared before the new ones are built, so a
                ' failed load leaves no stale buttons from the previous data.
                InitQuickSale()
                dGroup = t1
                dSp = t2
                dSon = t3
                For Each dr As DataRow In dGroup.Rows
                    Dim sId As String = dr("id").ToString
                    Dim b As New Button With {.Text = dr("mc").ToString, .Size = New Size(96, 34), .BackColor = ColorOf(dr("other1"), Color.Khaki)}
                    ' sId is a per-row local, so each group button shows its own group.
                    AddHandler b.Click, Sub(s As Object, e As EventArgs)
                                            ShowGroup(sId)
                                            FocusBox()
                                        End Sub
                    pGroup.Controls.Add(b)
                Next
                ' The first group's items are shown at once, so the item area is not empty after
                ' loading.
                If dGroup.Rows.Count > 0 Then ShowGroup(dGroup.Rows(0)("id").ToString)
                Return True
            Catch ex As Exception
                ' Any error, such as a missing column, is logged and returns False, with the
                ' buttons built up to that point left in place.
                XsSetInfo.WriteError(ex, "快捷销售按钮")
                Return False
            End Try
        End Function

        Private Sub ShowGroup(ByVal sId As String)
            pSp.Controls.Clear()
            If dSp Is Nothing Then Exit Sub
            For Each dr As DataRow In dSp.Rows
                ' Items are matched to a group by comparing parentid and id as text.
                If dr("parentid").ToString <> sId Then Continue For
                Dim oRow As DataRow = dr
                Dim b As New Button With {.Text = dr("mc").ToString, .Size = New Size(96, 48), .BackColor = ColorOf(dr("other1"), Color.White)}
                AddHandler b.Click, Sub(s As Object, e As EventArgs) SaleClick(oRow)
                pSp.Controls.Add(b)
            Next
        End Sub

        ''' <summary>卖这个按钮的商品; 有套餐成员时卖各成员.</summary>
        Private Sub SaleClick(ByVal dr As DataRow)
            Dim nSl As Decimal = 1
            If _TextBox IsNot Nothing AndAlso Dec(_TextBox.Text) > 0 Then
                nSl = Dec(_TextBox.Text)
                ' The box is cleared after use, so a typed quantity applies to one click only; 0,
                ' an empty box or unreadable text gives 1.
                _TextBox.Text = ""
            End If
            Dim aSon As New List(Of String)
            If dSon IsNot Nothing Then
                For Each ds As DataRow In dSon.Rows
                    ' Set members are matched by pid against the button's meid. With "3" typed and
                    ' members A and B, E_ClickXs is raised as (3, A) and then (3, B).
                    If ds("pid").ToString = dr("meid").ToString Then aSon.Add(ds("spno").ToString)
                Next
            End If
            ' A button without set members sells its own id as the item code.
            If aSon.Count = 0 Then aSon.Add(dr("id").ToString)
            For Each sSpno As String In aSon
                RaiseEvent E_ClickXs(nSl, sSpno)
            Next
            FocusBox()
        End Sub

        ''' <summary>other1 的颜色: 整数(ARGB)或颜色名; 都不是时用 cDefault.</summary>
        Private Shared Function ColorOf(ByVal o As Object, ByVal cDefault As Color) As Color
            ' DBNull is checked before ToString, so an empty cell gives "", which matches neither
            ' test and returns cDefault.
            Dim s As String = If(IsDBNull(o) OrElse o Is Nothing, "", o.ToString.Trim)
            Dim n As Integer
            ' The integer is read as 32-bit ARGB and the alpha is then forced to 255, so 255 gives
            ' opaque blue even though its own alpha byte is 0.
            If Integer.TryParse(s, n) Then Return Color.FromArgb(255, Color.FromArgb(n))
            Dim c As Color = Color.FromName(s)
            ' An unknown name gives a Color that is not a known colour, so it falls back to
            ' cDefault.
            Return If(c.IsKnownColor, c, cDefault)
        End Function
    End Class

    Public Class ParaRight_touch
        Inherits ParaRight

        Public Sub New()
            Me.Font = FontBig
        End Sub
    End Class

    ''' <summary>右边的信息面板(_RightMode.XxShow): 操作提示.</summary>
    Public Class XxShow
        Inherits UserControl

        Public Sub New()
            Me.BackColor = Color.Beige
            Me.Controls.Add(New Label With {.Dock = DockStyle.Fill, .Padding = New Padding(8),
                .Text = "信息模式" & vbCrLf & vbCrLf & "上下键: 选择销售行或付款" & vbCrLf & "双击销售行: 取消这一行" & vbCrLf &
                        "右键点击销售行: 退货" & vbCrLf & "双击小计行: 回到销售" & vbCrLf & "数字 + F4: 高级功能"})
        End Sub
    End Class
End Namespace
