Namespace TowScreenSet
    ''' <summary>双屏: 给顾客看的第二个窗口, 显示当前销售的商品、合计和结账结果.</summary>
    Public Module TowScreenTools
        ''' <summary>
        ''' The one customer window shared by the module. frmTow creates it on demand, and
        ''' CloseFrmTow sets it back to Nothing. setSale and setXsOk check this field directly, so
        ''' they can tell whether a window exists without creating one.
        ''' </summary>
        Private _frmTow As frmTowScreen = Nothing

        ''' <summary>第二屏窗口(还没有时新建, 不显示)</summary>
        Public ReadOnly Property frmTow As frmTowScreen
            Get
                ' A form that has been closed is disposed, so a fresh form is built instead of
                ' reusing it. The new form is only created here, not shown.
                If _frmTow Is Nothing OrElse _frmTow.IsDisposed Then _frmTow = New frmTowScreen
                Return _frmTow
            End Get
        End Property

        ''' <summary>打开第二屏; 有第二个显示器时放在第二个显示器上并最大化</summary>
        Public Sub showFrmTow(ByVal sCodsPath As String, ByVal sSeaPath As String)
            Dim f As frmTowScreen = frmTow
            ' The second entry of Screen.AllScreens is treated as the second monitor. With a
            ' single monitor the form keeps its default start position and its 800×600 size.
            If Screen.AllScreens.Length > 1 Then
                ' Location is applied only when the start position is Manual, so this must be set
                ' before Show.
                f.StartPosition = FormStartPosition.Manual
                f.Location = Screen.AllScreens(1).Bounds.Location
                f.WindowState = FormWindowState.Maximized
            End If
            f.Show()
        End Sub

        Public Sub CloseFrmTow()
            ' If no window was ever created, there is nothing to close.
            If _frmTow Is Nothing Then Exit Sub
            _frmTow.Close()
            ' Clearing the field turns later setSale and setXsOk calls into no-ops until
            ' showFrmTow runs again.
            _frmTow = Nothing
        End Sub

        ''' <summary>把当前销售的商品和合计显示到第二屏(第二屏没打开时不做什么)</summary>
        Public Sub setSale(ByVal s As String, ByVal oSet As XsClass.XsSetInfo, ByVal nXsje As Decimal)
            ' Only a window that exists and is visible gets updated. This call never creates or
            ' shows the window.
            If _frmTow Is Nothing OrElse Not _frmTow.Visible Then Exit Sub
            _frmTow.ShowSale(s, oSet, nXsje)
        End Sub

        ''' <summary>结账后显示应收、实收和找零</summary>
        Public Sub setXsOk(ByVal sXsje As String, ByVal sSkje As String, ByVal sZqje As String)
            If _frmTow Is Nothing OrElse Not _frmTow.Visible Then Exit Sub
            _frmTow.ShowXsOk(sXsje, sSkje, sZqje)
        End Sub
    End Module

    ''' <summary>
    ''' The customer-facing form has a title label at the top, a details list of sale lines in the
    ''' middle and a total label at the bottom.
    ''' </summary>
    Public Class frmTowScreen
        Inherits Form

        Private labTitle As New Label
        Private lvSale As New ListView
        Private labTotal As New Label

        Public Sub New()
            Text = "顾客显示"
            BackColor = Color.Black
            Size = New Size(800, 600)
            labTitle.Dock = DockStyle.Top
            labTitle.Height = 60
            labTitle.Font = New Font("微软雅黑", 24)
            labTitle.ForeColor = Color.White
            labTitle.Text = "欢迎光临"
            labTotal.Dock = DockStyle.Bottom
            labTotal.Height = 90
            labTotal.Font = New Font("微软雅黑", 28, FontStyle.Bold)
            labTotal.ForeColor = Color.Lime
            lvSale.Dock = DockStyle.Fill
            lvSale.View = View.Details
            lvSale.Font = New Font("微软雅黑", 16)
            lvSale.Columns.Add("品名", 360)
            lvSale.Columns.Add("数量", 120)
            lvSale.Columns.Add("单价", 140)
            lvSale.Columns.Add("金额", 140)
            ' In WinForms the control added first is docked last, so the list fills only the space
            ' left between the top and bottom labels.
            Controls.Add(lvSale)
            Controls.Add(labTitle)
            Controls.Add(labTotal)
        End Sub

        ''' <summary>商品行(oSet.XsItems 的 Xs 行)和合计</summary>
        Public Sub ShowSale(ByVal s As String, ByVal oSet As Object, ByVal nXsje As Decimal)
            ' The list is rebuilt on every call, so it always mirrors oSet.XsItems exactly, in the
            ' same order.
            lvSale.Items.Clear()
            If oSet IsNot Nothing Then
                ' oSet is typed Object, so XsItems and the Xs fields are late-bound and resolved
                ' at run time. Each item needs Xs.longmc, xssl, xsdj and xsje, each with a value.
                For Each oXs As Object In oSet.XsItems
                    lvSale.Items.Add(New ListViewItem(New String() {oXs.Xs.longmc.value.ToString, oXs.Xs.xssl.value.ToString,
                                                                    oXs.Xs.xsdj.value.ToString, oXs.Xs.xsje.value.ToString}))
                Next
            End If
            ' An empty title falls back to the welcome text.
            labTitle.Text = If(s = "", "欢迎光临", s)
            ' For example, nXsje 12.5 is shown as "合计: 12.50".
            labTotal.Text = "合计: " & Format(nXsje, "0.00")
        End Sub

        ''' <summary>
        ''' The three amounts arrive as ready-made strings. The sale list is left as it is.
        ''' </summary>
        Public Sub ShowXsOk(ByVal sXsje As String, ByVal sSkje As String, ByVal sZqje As String)
            labTitle.Text = "谢谢惠顾"
            labTotal.Text = "应收:" & sXsje & "  实收:" & sSkje & "  找零:" & sZqje
        End Sub
    End Class
End Namespace
