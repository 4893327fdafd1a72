Imports System.IO
Imports System.Reflection
Imports IAccSqliteInterFace
Imports Xunit

''' <summary>Sale-screen jobs through the sale core and the till's own UiSaleMain, on SaleCoreTests' temporary till.</summary>
Public Class SaleJobsTests
    Implements IDisposable

    ''' <summary>
    ''' nAll takes in public and non-public static members, so PublicDim's globals and
    ''' UiSaleMain.JfDh are found whatever their access.
    ''' </summary>
    Private Const nAll As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static
    Private ReadOnly o As New SaleCoreTests
    Private ReadOnly aTill As Assembly = GetType(Seascape.UiSaleMain).Assembly
    ''' <summary>
    ''' XsSet and XsUse are static fields of PublicDim in the till's assembly, read and written
    ''' through reflection with a Nothing target.
    ''' </summary>
    Private ReadOnly oSetField As FieldInfo = aTill.GetType("Seascape.PublicDim").GetField("XsSet", nAll)
    Private ReadOnly oUseField As FieldInfo = aTill.GetType("Seascape.PublicDim").GetField("XsUse", nAll)
    ''' <summary>
    ''' Field initializers run before the constructor body, so this holds the till's XsUse from
    ''' before Sub New replaces it. Dispose puts it back.
    ''' </summary>
    Private ReadOnly oOldUse As Object = oUseField.GetValue(Nothing)

    ''' <summary>The till's globals (PublicDim.XsSet, XsUse) are the test's sale core.</summary>
    Public Sub New()
        ' The till's own code reads these globals, so UiSaleMain and FrmShow act on the same sale
        ' the test drives through o.
        oSetField.SetValue(Nothing, o.oSet)
        oUseField.SetValue(Nothing, o.oUse)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' XsSet is cleared rather than restored, XsUse gets its saved value back, and only then is
        ' the temporary till disposed.
        oSetField.SetValue(Nothing, Nothing)
        oUseField.SetValue(Nothing, oOldUse)
        o.Dispose()
    End Sub

    <Fact>
    Public Sub IC_card_that_allows_member_prices_pays_the_member_price()
        ' DevicePath is shared state, so it is saved here and restored in Finally, even when the
        ' assertion fails.
        Dim sOld As String = Esc_Print.Tools.DevicePath
        Try
            Esc_Print.Tools.DevicePath = o.sDir
            ' ICCard.Ini is written into o.sDir, the folder DevicePath now names, before the
            ' ICCard key is pressed.
            File.WriteAllLines(Path.Combine(o.sDir, "ICCard.Ini"), {"[card]", "vipMid=IC02", "vipJe=50", "Hy_Info_ifHyj=Y"})
            o.oUse.Para.ICCardType.Value = "4442"
            o.Sale("1001", 2)
            o.Key(o.oGm, "ICCard")
            ' Only the amount of the current payment entry is checked, after two of item 1001 were
            ' sold.
            Assert.Equal(6D, CDec(o.oSet.NowXsfk.Xsfk.fkje.value))
        Finally
            Esc_Print.Tools.DevicePath = sOld
        End Try
    End Sub

    <Fact>
    Public Sub Points_redemption_asks_for_the_cards_password()
        ' A head-office server is started on a free port, with its data file in the temporary
        ' folder.
        Dim oServer As New Servers.HeadOfficeServer With {.DataFile = Path.Combine(o.sDir, "HeadOffice.Mdb")}
        Dim nPort As Integer = HeadOfficeTests.FreePort()
        oServer.Start(nPort)
        o.oUse.Para.WcfSetupFile = Path.Combine(o.sDir, "WcfSetup.Ini")
        ' WcfSetup.Ini's RemoteServer points at the local server's port.
        smartOneLight.Tools.WIni(o.oUse.Para.WcfSetupFile, "Wcf", "RemoteServer", "http://127.0.0.1:" & nPort)
        ' The cashier types 10 points, then the card's password, in the till's input dialogs.
        Dim t As New Timer With {.Interval = 200}
        ' While JfDh waits in its dialogs, the timer fills each frmGetPassWord it finds. A dialog
        ' masked with "*" gets "1234", any other gets "10". Then the dialog is accepted. ToList
        ' copies the form list so that closing forms does not change the collection being looped.
        AddHandler t.Tick, Sub()
                               For Each f As XsUi.frmGetPassWord In Application.OpenForms.OfType(Of XsUi.frmGetPassWord).ToList
                                   f.Controls.OfType(Of TextBox).First.Text = If(f.Is_Password_char = "*", "1234", "10")
                                   f.AcceptButton.PerformClick()
                               Next
                           End Sub
        Try
            t.Start()
            ' JfDh is static and is invoked with card "8002" and False. The returned string is
            ' compared whole.
            Assert.Equal("OK:余额:20.00 积分:70", GetType(Seascape.UiSaleMain).GetMethod("JfDh", nAll).Invoke(Nothing, {"8002", False}))
        Finally
            ' The timer is disposed and the server stopped even when the assertion throws.
            t.Dispose()
            oServer.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub Past_sale_shows_its_payments_and_its_total()
        o.Sale("1001", 2)
        o.Key(o.oGm, "XJJZ", "10")
        ' JzOk finishes the cash sale of 10, and ClearMe then empties the screen, so the view
        ' below can only be filled by the recall.
        o.oSet.JzOk()
        o.oSet.ClearMe(True, False)
        Dim oUi As New Seascape.UiSaleMain(New Panel, New Panel, New Panel, New TextBox)
        ' JoinXsSetEvents wires the new UiSaleMain to the sale core, so the CKSLH recall of sale 1
        ' shows up in its oSaleView.
        aTill.GetType("Seascape.FrmShow").GetMethod("JoinXsSetEvents", nAll).Invoke(Nothing, {oUi})
        o.Key(o.oGm, "CKSLH", "1")
        Assert.Equal(10D, CDec(oUi.oSaleView.JzList.Single.oXsFkItem.Xsfk.fkje.value))
        Assert.Equal(7.1D, oUi.oSaleView.oSaleTotal.Xsje)
    End Sub

    <Fact>
    Public Sub Receipt_piece_count_is_the_sum_of_the_quantities()
        o.Sale("1001", 3)
        o.Sale("2001")
        ' ReplFieldValue with "sl" and -1 returns the receipt's piece count as text: 3 + 1 = 4.
        Assert.Equal("4", o.oSet.ReplFieldValue("sl", -1))
    End Sub

    <Fact>
    Public Sub Unsent_count_leaves_out_the_cashiers_login_marker()
        o.Sale("1001")
        o.Key(o.oGm, "XJJZ")
        o.oSet.JzOk()
        Dim oDb As New DbFactory.DbFactory(DbFactory.DbFactory.DbType.Access)
        oDb.MakeOtherPath(o.oUse.Para.WcfDpath, "AccData.Mdb", o.oUse.Para.XsDataPath, "")
        oDb.SetMode(E_SetMode.XsShared)
        ' The marker row in XsShared has bz "C_S" and spno "CHG_SKY" on the business date, beside
        ' the one real sale.
        Dim oMark As New seaPosTableInfo.xsInfo
        oMark.ny.value = o.oUse.Ny
        oMark.bz.value = "C_S"
        oMark.spno.value = "CHG_SKY"
        oDb.RunSqlIud(oMark.InsertString("onlyid", "", False, True))
        oDb.Close()
        Dim v As New VposWcfClass.VposWcfClass
        v.Para.WcfSetupPath = o.sDir
        v.Para.XsDataPath = o.oUse.Para.XsDataPath
        Dim sShow As String = ""
        ' ShowBott is replaced so that WriteCount's message is captured instead of shown.
        v.ShowBott = Sub(s, m) sShow = s
        v.WriteCount(1)
        ' Two rows exist, but only the sale is counted.
        Assert.Equal("未传销售:1单 上单1件", sShow)
    End Sub
End Class
