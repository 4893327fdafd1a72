Imports XsClass

Namespace XsUi
    ''' <summary>输入密码或扫描一个码; 取消时 sPassWord 为 "NO_PASS".</summary>
    Public Class frmGetPassWord
        Inherits Form

        ''' <summary>
        ''' The sentinel stays when the form closes any way other than OK, so callers can tell a
        ''' cancel from an empty entry: OK on an empty box gives "".
        ''' </summary>
        Public sPassWord As String = "NO_PASS"
        Private ReadOnly labTitle As Label
        Private ReadOnly txtPass As TextBox

        Public Sub New()
            SetDialog(Me, "请输入", 380, 150)
            labTitle = NewLabel(Me, "", 20, 12, 340, 30)
            txtPass = NewText(Me, 20, 48, 340)
            txtPass.Font = FontBig
            txtPass.PasswordChar = "*"c
            Me.AcceptButton = NewButton(Me, "确定", 70, 98, Sub(s As Object, e As EventArgs) OkClick())
            Me.CancelButton = NewButton(Me, "取消", 210, 98, Sub(s As Object, e As EventArgs) Me.Close())
        End Sub

        ''' <summary>输入显示的字符: "*" 密码, "" 明文(扫描码).</summary>
        Public Property Is_Password_char As String
            Get
                ' Chr(0) is the TextBox value for no masking, so plain text reads back as "".
                Return If(txtPass.PasswordChar = Chr(0), "", txtPass.PasswordChar.ToString)
            End Get
            Set(ByVal value As String)
                ' Only the first character is used, so "**" masks with "*"; Nothing or "" turns
                ' masking off for scanned codes.
                txtPass.PasswordChar = If(String.IsNullOrEmpty(value), Chr(0), value(0))
            End Set
        End Property

        Public Sub SetValue(ByVal sTitle As String)
            labTitle.Text = sTitle
            Me.Text = sTitle
        End Sub

        Private Sub OkClick()
            sPassWord = txtPass.Text
            Me.Close()
        End Sub
    End Class

    ''' <summary>本机当天的流水号(流水号、时间、金额); 回车或双击打开这一单查看.</summary>
    Public Class frmLshSeek
        Inherits Form

        Public oLshSeek As LshSeekClass
        Private ReadOnly grid As DataGridView

        Public Sub New()
            SetDialog(Me, "流水号查询", 460, 420)
            grid = NewGrid(Me)
            grid.SetBounds(10, 10, 440, 350)
            Me.AcceptButton = NewButton(Me, "查看", 110, 372, Sub(s As Object, e As EventArgs) OpenLsh())
            Me.CancelButton = NewButton(Me, "关闭", 250, 372, Sub(s As Object, e As EventArgs) Me.Close())
            AddHandler grid.CellDoubleClick, Sub(s As Object, e As DataGridViewCellEventArgs) OpenLsh()
        End Sub

        Public Sub LoadLsh()
            If oLshSeek Is Nothing OrElse oLshSeek.LshTab Is Nothing Then Exit Sub
            Me.Text = "流水号查询 " & oLshSeek.Ny & " 机号:" & oLshSeek.Jqh
            grid.DataSource = oLshSeek.LshTab
            ' Only columns present in LshTab are renamed; any other column keeps its field name as
            ' the header.
            For Each a() As String In {({"lsh", "流水号"}), ({"ctime", "时间"}), ({"xsje", "金额"})}
                If grid.Columns.Contains(a(0)) Then grid.Columns(a(0)).HeaderText = a(1)
            Next
        End Sub

        ''' <summary>关闭后把选中的流水号调出来查看(销售界面进入查看流水状态).</summary>
        Private Sub OpenLsh()
            If grid.CurrentRow Is Nothing Then Exit Sub
            ' The grid's row must have an "lsh" column, because the value is read by that name
            ' from the current row.
            Dim sLsh As String = grid.CurrentRow.Cells("lsh").Value.ToString
            ' The dialog is closed before the sale screen switches to the chosen receipt, so the
            ' history view opens after this form is gone.
            Me.Close()
            If XsSetInfo.NowXsSet IsNot Nothing Then XsSetInfo.NowXsSet.SeekLshXs(sLsh)
        End Sub
    End Class

    ''' <summary>全场赠送: 收款员勾选赠品(最多 NowCx 的 sl 件, 0 不限); 取消时 oCx1SelectEd 为 Nothing.</summary>
    Public Class SelectGlobalZs
        Inherits Form

        Public CancKey As Integer
        Public oCx As GlobalSaleItem
        Public oCx1SelectEd As List(Of seaPosTableInfo.CanSelectInfo) = Nothing
        Private ReadOnly labTitle As Label
        Private ReadOnly lst As New CheckedListBox With {.Location = New Point(16, 50), .Size = New Size(388, 200), .CheckOnClick = True}

        Public Sub New()
            SetDialog(Me, "全场赠送", 420, 310)
            labTitle = NewLabel(Me, "", 16, 10, 388, 34)
            labTitle.ForeColor = Color.DarkRed
            Me.Controls.Add(lst)
            Me.AcceptButton = NewButton(Me, "确定", 90, 262, Sub(s As Object, e As EventArgs) OkClick())
            Me.CancelButton = NewButton(Me, "不要赠品", 230, 262, Sub(s As Object, e As EventArgs) Me.Close())
        End Sub

        Private Function MaxCount() As Integer
            If oCx Is Nothing OrElse oCx.NowCx Is Nothing Then Return 0
            ' CInt rounds to even at .5, so an sl of 2.5 allows 2 gifts, and a missing NowCx gives
            ' 0, which means no limit.
            Return CInt(Dec(oCx.NowCx("sl")))
        End Function

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            MyBase.OnLoad(e)
            If oCx Is Nothing Then Exit Sub
            ' The limit hint is added only when MaxCount is above zero.
            labTitle.Text = If(oCx.NowCx Is Nothing, "", oCx.NowCx("mc").ToString) & If(MaxCount() > 0, "  (最多选 " & MaxCount().ToString & " 件)", "")
            For Each o As seaPosTableInfo.CanSelectInfo In oCx.CanSelectItems
                lst.Items.Add(o.spno & " " & o.longmc & "  × " & Sl(o.sl) & "  价 " & Je(o.jg))
            Next
        End Sub

        Private Sub OkClick()
            ' When too many items are checked, the message is shown and the dialog stays open,
            ' with oCx1SelectEd still Nothing.
            If MaxCount() > 0 AndAlso lst.CheckedIndices.Count > MaxCount() Then
                smartOneLight.Tools.ShowMsg("最多选择 " & MaxCount().ToString & " 件赠品")
                Exit Sub
            End If
            oCx1SelectEd = New List(Of seaPosTableInfo.CanSelectInfo)
            For Each n As Integer In lst.CheckedIndices
                ' Index n is used directly on CanSelectItems, which holds because OnLoad adds one
                ' list row per item, in the same order.
                oCx1SelectEd.Add(oCx.CanSelectItems(n))
            Next
            Me.Close()
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            ' The CancKey <> 0 test keeps an unset key from matching; the 不要赠品 button is the other
            ' way to close without a choice.
            If e.KeyCode = CancKey AndAlso CancKey <> 0 Then Me.Close()
        End Sub
    End Class

    ''' <summary>商品资料字段的中文名(frmSpxx, frmSpxxGrid).</summary>
    Friend Module SpxxNames
        ''' <summary>
        ''' The row order here is the row order in frmSpxx, and each first entry must match a member
        ''' name on sc0Info and a column name in the SpxxShow grid.
        ''' </summary>
        Friend ReadOnly Names As String()() = {({"spno", "编码"}), ({"longmc", "名称"}), ({"spgg", "规格"}), ({"dw", "单位"}), ({"flno", "类别"}),
            ({"mrcs", "厂商"}), ({"gz", "柜组"}), ({"lsj", "零售价"}), ({"jhj", "进货价"}), ({"pfj", "批发价"}), ({"hyj", "会员价"}), ({"psj", "配送价"})}
    End Module

    ''' <summary>当前销售行的商品资料.</summary>
    Public Class frmSpxx
        Inherits Form

        Public oSc0 As seaPosTableInfo.sc0Info
        Private ReadOnly grid As DataGridView

        Public Sub New()
            SetDialog(Me, "商品资料", 360, 380)
            grid = NewGrid(Me)
            grid.SetBounds(10, 10, 340, 320)
            grid.Columns.Add("xm", "项目")
            grid.Columns.Add("nr", "内容")
            Me.CancelButton = NewButton(Me, "关闭", 130, 340, Sub(s As Object, e As EventArgs) Me.Close())
        End Sub

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            MyBase.OnLoad(e)
            If oSc0 Is Nothing Then Exit Sub
            For Each a() As String In Names
                ' CallByName reads the member named in Names late-bound, so each name must exist
                ' on sc0Info and return an InfoField, or the load fails at run time.
                Dim o As seaPosTableInfo.InfoField = CallByName(oSc0, a(0), CallType.Get)
                grid.Rows.Add(a(1), o.value.ToString)
            Next
        End Sub
    End Class

    ''' <summary>本单全部商品的资料表.</summary>
    Public Class frmSpxxGrid
        Inherits Form

        Public oScList As List(Of seaPosTableInfo.SpxxShow)
        Private ReadOnly grid As DataGridView

        Public Sub New()
            SetDialog(Me, "商品资料", 760, 400)
            grid = NewGrid(Me)
            grid.SetBounds(10, 10, 740, 340)
            Me.CancelButton = NewButton(Me, "关闭", 330, 358, Sub(s As Object, e As EventArgs) Me.Close())
            ' With StartPosition Manual, the form opens at whatever Location the caller sets
            ' before showing it.
            Me.StartPosition = FormStartPosition.Manual
        End Sub

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            MyBase.OnLoad(e)
            ' The grid builds one column per public property of SpxxShow; only columns whose names
            ' appear in Names get a Chinese header.
            grid.DataSource = oScList
            For Each a() As String In Names
                If grid.Columns.Contains(a(0)) Then grid.Columns(a(0)).HeaderText = a(1)
            Next
        End Sub
    End Class

    ''' <summary>选择日期的窗口; 工具模块引入(Imports), 没有用到它的成员.</summary>
    Public Class frmGetDate
        Inherits Form
    End Class

    ''' <summary>
    ''' 上级功能键(例如 ZKDP)的下级功能: 点击或按它的键选一个, 放在 XsSet.SonProcItem(销售界面随后执行); 取消为 Nothing.
    ''' </summary>
    Public Class SonItemKey
        Inherits Form

        Public XsSet As XsSetInfo
        Public Kproc As ProcInfoClass.ProcInfo
        Private ReadOnly oSons As New List(Of ProcInfoClass.ProcItem)

        Public Sub New()
            SetDialog(Me, "请选择", 300, 60)
        End Sub

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            MyBase.OnLoad(e)
            If XsSet Is Nothing OrElse Kproc Is Nothing OrElse XsSet.NowProcItem Is Nothing Then Exit Sub
            ' Cleared first, so a cancel or a close without a choice leaves SonProcItem as Nothing
            ' for the sale screen.
            XsSet.SonProcItem = Nothing
            Me.Text = XsSet.NowProcItem.Ms
            ' Disabled sub-functions get no button and cannot be picked by key either, since
            ' OnKeyDown searches the same oSons list.
            oSons.AddRange(Kproc.GetSonItems(XsSet.NowProcItem.Id).FindAll(Function(o) Not o.Disabled))
            For i As Integer = 0 To oSons.Count - 1
                Dim oItem As ProcInfoClass.ProcItem = oSons(i)
                ' oItem is declared inside the loop, so each lambda keeps its own item. Buttons
                ' stand 40 pixels apart: with 3 items they sit at 10, 50 and 90, the cancel button
                ' at 130, and the client height is 54 + 120 = 174.
                NewButton(Me, oItem.Ms & "  [" & oItem.Key.ToString & "]", 10, 10 + i * 40, Sub(s As Object, a As EventArgs) Choose(oItem), 280)
            Next
            Me.CancelButton = NewButton(Me, "取消", 10, 10 + oSons.Count * 40, Sub(s As Object, a As EventArgs) Me.Close(), 280)
            Me.ClientSize = New Size(300, 54 + oSons.Count * 40)
        End Sub

        Private Sub Choose(ByVal oItem As ProcInfoClass.ProcItem)
            XsSet.SonProcItem = oItem
            Me.Close()
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            ' When two items share a key, the first in oSons is chosen.
            Dim oItem As ProcInfoClass.ProcItem = oSons.Find(Function(o) o.Key = e.KeyCode)
            If oItem IsNot Nothing Then Choose(oItem)
        End Sub
    End Class

    ''' <summary>
    ''' 称重: 读秤(Pform.GetKeyAndWeight 的 "键;重量")或输入重量, 金额 = 重量 × 单价;
    ''' 确定后 OkString 为 "金额;重量", 取消为 "".
    ''' </summary>
    Public Class frmPlat
        Inherits Form

        Public Pform As Aclas_Ps1_API.I_PC_Aclas
        Public Spno As String = ""
        Public Longmc As String = ""
        Public Lsj As Decimal
        Public OkString As String = ""
        Private ReadOnly labSp As Label
        Private ReadOnly labJe As Label
        Private ReadOnly txtSl As TextBox
        ''' <summary>
        ''' Every 300 ms the Tick handler reads the scale while the form is open; OnFormClosed stops
        ''' it so no tick runs after closing.
        ''' </summary>
        Private ReadOnly oTimer As New Timer With {.Interval = 300}

        Public Sub New()
            SetDialog(Me, "称重", 380, 210)
            labSp = NewLabel(Me, "", 20, 12, 340, 50)
            NewLabel(Me, "重量", 20, 70, 70)
            txtSl = NewText(Me, 90, 70, 150)
            txtSl.Font = FontBig
            labJe = NewLabel(Me, "", 20, 110, 340, 30)
            labJe.Font = FontBig
            Me.AcceptButton = NewButton(Me, "确定", 70, 160, Sub(s As Object, e As EventArgs) OkClick())
            Me.CancelButton = NewButton(Me, "取消", 210, 160, Sub(s As Object, e As EventArgs) Me.Close())
            AddHandler txtSl.TextChanged, Sub(s As Object, e As EventArgs) ShowJe()
            AddHandler oTimer.Tick, Sub(s As Object, e As EventArgs) ReadScale()
        End Sub

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            MyBase.OnLoad(e)
            labSp.Text = Spno & " " & Longmc & vbCrLf & "单价: " & Je(Lsj)
            ShowJe()
            ' Without a scale the timer never starts and the weight is typed by hand.
            If Pform IsNot Nothing Then oTimer.Start()
        End Sub

        Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
            oTimer.Stop()
            MyBase.OnFormClosed(e)
        End Sub

        Private Sub ReadScale()
            Dim s As String = Pform.GetKeyAndWeight()
            If s Is Nothing OrElse Not s.Contains(";") Then Exit Sub
            ' The text after the first ";" is taken as the weight, so "K01;1.235" gives "1.235".
            ' Setting txtSl.Text raises TextChanged, which refreshes the amount, and each reading
            ' overwrites any typed weight.
            txtSl.Text = s.Split(";"c)(1).Trim
        End Sub

        Private Function JeOf(ByVal nSl As Decimal) As Decimal
            ' Rounding to 2 decimals away from zero: a weight of 0.125 at a price of 1 gives 0.13
            ' rather than the banker's 0.12.
            Return Math.Round(nSl * Lsj, 2, MidpointRounding.AwayFromZero)
        End Function

        Private Sub ShowJe()
            labJe.Text = "金额: " & Je(JeOf(Dec(txtSl.Text)))
        End Sub

        Private Sub OkClick()
            Dim nSl As Decimal = Dec(txtSl.Text)
            ' A zero, negative or unreadable weight leaves the form open and OkString empty.
            If nSl <= 0 Then Exit Sub
            ' The amount is computed again from the same weight, so the amount and weight in
            ' OkString always agree with each other.
            OkString = Je(JeOf(nSl)) & ";" & Sl(nSl)
            Me.Close()
        End Sub
    End Class
End Namespace
