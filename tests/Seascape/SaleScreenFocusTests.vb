Imports System.IO
Imports System.Reflection
Imports Xunit

''' <summary>
''' The sale screens: a quick-sale tab leaves the keyboard in the input box; the touch window is usable again after its
''' quantity pad, and weighs a "P:" item.
''' </summary>
Public Class SaleScreenFocusTests
    <Fact>
    Public Sub Quick_sale_tab_gives_the_keyboard_back_to_the_input_box()
        Dim t1 As New DataTable, t2 As New DataTable
        ' t1 holds the tabs (id, mc, other1). t2 holds items whose parentid is a tab id, so item
        ' 200001 sits under tab 02.
        For Each c As String In {"id", "mc", "other1"} : t1.Columns.Add(c) : Next
        For Each c As String In {"parentid", "meid", "id", "mc", "other1"} : t2.Columns.Add(c) : Next
        t1.Rows.Add("01", "饮料", "")
        t1.Rows.Add("02", "食品", "")
        t2.Rows.Add("02", "m1", "200001", "薯片", "")
        Dim oBox As New TextBox
        ' _TextBox ties the panel to oBox, the box the keyboard should return to.
        Dim oPara As New XsUi.ParaRight With {._TextBox = oBox, .Dock = DockStyle.Fill}
        Using oForm As New Form
            oForm.Controls.AddRange({oPara, oBox})
            ' The form is shown first, because only a visible control can hold focus.
            oForm.Show()
            oPara.ShowClickPara()
            oPara.setQuickSaleData(t1, t2, Nothing)
            ' The 食品 tab button is found by its text among the buttons in frmQSV2's
            ' FlowLayoutPanels.
            Dim oTab As Button = oPara.frmQSV2.Controls.OfType(Of FlowLayoutPanel).SelectMany(Function(p) p.Controls.OfType(Of Button)).First(Function(b) b.Text = "食品")
            ' Focus goes to the tab itself before the click, so the assertion shows the click
            ' hands it back to oBox.
            oTab.Focus()
            oTab.PerformClick()
            Assert.True(oBox.Focused)
        End Using
    End Sub

    <Fact>
    Public Sub Touch_quantity_pad_leaves_the_sale_window_usable_after_it_closes()
        Const nAll As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        Using oHost As New Form
            Dim oList As New Seascape.touch_SpList(New TextBox)
            oHost.Controls.Add(oList)
            oHost.Show()
            ' frm_SN is the quantity pad form that the list holds.
            Dim oPad As Form = CType(GetType(Seascape.touch_SpList).GetField("frm_SN", nAll).GetValue(oList), Form)
            ' The pad's 返回, once it is up.
            AddHandler oPad.Shown, Sub() oPad.BeginInvoke(Sub() GetType(Seascape.frm_ShowNumControl).GetMethod("R_Click", nAll).Invoke(oPad, Nothing))
            ' The pad's Shown handler queues R_Click through BeginInvoke, so the pad closes after
            ' it has finished showing, and this call can then return.
            GetType(Seascape.touch_SpList).GetMethod("butt_Other_MouseUpOver", nAll).Invoke(oList, {Nothing})
            Assert.False(oPad.Visible)
            ' The host form must be enabled again once the pad is gone.
            Assert.True(oHost.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Touch_window_sells_a_weighed_item_by_the_weight_typed_in_the_weigh_dialog()
        ' The sale runs in the till's AppDomain. Weight 0.5 at price 8.80 gives 0.5 × 8.80 = 4.40.
        Assert.Equal("0.5×8.80=4.40", StartTests.InTill(Function(o As WeighProbe, sWindir As String) o.SellWeighed(sWindir, "300001", "0.5")))
    End Sub
End Class

''' <summary>Runs in the till's AppDomain: the touch sale window with a scale set up sells "P:code"; the weigh dialog gets sWeight.</summary>
Public Class WeighProbe
    Inherits MarshalByRefObject

    Public Function SellWeighed(ByVal sWindir As String, ByVal sCode As String, ByVal sWeight As String) As String
        ' windir is set before InitApplication runs, pointing it at the run folder's Windows
        ' directory.
        Environment.SetEnvironmentVariable("windir", sWindir)
        smartOneLight.Tools.Silent = True
        Dim oAsm As Assembly = Assembly.Load("Seascape")
        Dim tDim As Type = oAsm.GetType("Seascape.PublicDim")
        Const nAll As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static
        tDim.GetMethod("InitApplication", nAll).Invoke(Nothing, Nothing)
        ' A scale platform is set so that the "P:" code goes through the weigh dialog.
        CType(tDim.GetField("PPara", nAll).GetValue(Nothing), ParaInfoClass.ParaInfo).platform.Value = "顶尖PS1"
        Dim oSet As XsClass.XsSetInfo = CType(tDim.GetField("XsSet", nAll).GetValue(Nothing), XsClass.XsSetInfo)
        Using oTouch As Form = CType(oAsm.CreateInstance("Seascape.SaleMainTouch"), Form), oTimer As New Timer With {.Interval = 100}
            ' The timer polls every 100 ms for a frmPlat. It stops itself before typing, so the
            ' weight is entered and accepted only once.
            AddHandler oTimer.Tick, Sub()
                                        Dim oPlat As Form = Application.OpenForms.OfType(Of XsUi.frmPlat).FirstOrDefault
                                        If oPlat Is Nothing Then Exit Sub
                                        oTimer.Stop()
                                        oPlat.Controls.OfType(Of TextBox).First.Text = sWeight
                                        oPlat.AcceptButton.PerformClick()
                                    End Sub
            oTimer.Start()
            oSet.XsUse.Text = "P:" & sCode
            ' AddSp reads "P:" plus the code from XsUse.Text. The weigh dialog opens within this
            ' call.
            oSet.AddSp("销售", True, False, Nothing, Nothing, True, True)
        End Using
        Dim oXs As seaPosTableInfo.xsInfo = oSet.NowXs.Xs
        ' The quantity is shown with up to three decimals, and price and amount with two, giving
        ' "0.5×8.80=4.40".
        Return String.Format("{0:0.###}×{1:0.00}={2:0.00}", oXs.xssl.value, oXs.xsdj.value, oXs.xsje.value)
    End Function
End Class
