Imports System.IO
Imports Xunit
Imports XsClass
Imports XsClass.XsSetInfo
Imports IAccSqliteInterFace

''' <summary>The sale rules through XsSetInfo and the Proc_Sf key handlers, on a temporary database made through DbFactory.</summary>
Public Class SaleCoreTests
    Implements IDisposable

    ''' <summary>
    ''' Each xUnit test gets a new instance, so every test builds its own temporary folder,
    ''' databases and sale state, and Dispose deletes them.
    ''' </summary>
    Friend ReadOnly sDir As String = Path.Combine(Path.GetTempPath(), "SaleCoreTests_" & Guid.NewGuid.ToString("N"))
    Friend ReadOnly oUse As New XsUseInfo
    Friend ReadOnly oSet As New XsSetInfo
    Private ReadOnly oAcc As DbFactory.DbFactory
    Private ReadOnly oAccXs As DbFactory.DbFactory
    Friend ReadOnly oGm As New Proc_Sf.GM_Proc_SF
    Private ReadOnly oQt As New Proc_Sf.QT_Proc_SF
    Private ReadOnly oZkdp As New Proc_Sf.ZKDP_Proc_SF
    Private ReadOnly oZkXj As New Proc_Sf.ZKXJ_Proc_SF

    Public Sub New()
        oUse.Sc = "01"
        oUse.Jqh = "1"
        oUse.Skj = "1"
        oUse.Sky = "0001"
        oUse.SkyMc = "张三"
        oUse.Ny = "2024-05-01"
        oUse.Para.Scno.Value = "01"
        oUse.Para.XsGzPath.Value = sDir & "\Gz"
        oUse.Para.WcfSetupPath = sDir
        oUse.Para.WcfDpath = sDir & "\Data"
        oUse.Para.XsDataPath = sDir & "\XsData"
        ' Two factories open the same files: oAcc serves the item master and oAccXs is handed to
        ' XsSetInfo for the sales files.
        oAcc = NewDb()
        oAccXs = NewDb()
        oSet.XsUse = oUse
        oSet.SetAcc(oAcc, oAccXs)
        oAcc.SetMode(E_SetMode.Main)
        ' Two items are seeded: 1001 (bz 6901, lsj 3.55, flno 01) and 2001 (bz 6902, lsj 10, flno
        ' 02). The tests' totals are built from these prices.
        oAcc.RunSqlIud("insert into sc0 (no1,spno,bz,longmc,lsj,hyj,pfj,flno) values ('01','1001','6901','可乐',3.55,3,2.8,'01')")
        oAcc.RunSqlIud("insert into sc0 (no1,spno,bz,longmc,lsj,hyj,pfj,flno) values ('01','2001','6902','薯片',10,0,8,'02')")
    End Sub

    Private Function NewDb() As DbFactory.DbFactory
        Dim o As New DbFactory.DbFactory(DbFactory.DbFactory.DbType.Access)
        o.Stru_Index_File = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..\..\..\Seascape\setup\Stru_Index\SendXs_Stru_Index.Xml")
        ' The sales file name keeps the dashes of Ny, and DbFactory drops them in the full path,
        ' as its own tests show.
        o.MakeOtherPath(oUse.Para.WcfDpath, "AccData.Mdb", oUse.Para.XsDataPath, "Xs" & oUse.Ny & ".Mdb")
        Return o
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        oAcc.Close()
        oAccXs.Close()
        If Directory.Exists(sDir) Then Directory.Delete(sDir, True)
    End Sub

    ''' <summary>
    ''' Text stands for what was keyed before the key with id sId is pressed.
    ''' </summary>
    Friend Sub Key(ByVal oProc As Proc_Sf.Proc_SF, ByVal sId As String, Optional ByVal sText As String = "")
        oUse.Text = sText
        oProc.CallMeSf(New ProcInfoClass.ProcItem With {.Id = sId})
    End Sub

    ''' <summary>
    ''' sCode is matched against spno or bz, so "6901" finds item 1001, while an unknown code
    ''' answers "NO".
    ''' </summary>
    Friend Function Sale(ByVal sCode As String, Optional ByVal nSl As Decimal = 1) As String
        oUse.Text = sCode
        oUse.Xssl = nSl
        Return oSet.AddSp("销售", True, False, Nothing, Nothing, True, True)
    End Function

    ''' <summary>
    ''' Every column is left typed as String, and each row's values fill the columns in order.
    ''' </summary>
    Private Shared Function Table(ByVal sCols As String, ByVal ParamArray aRows()() As Object) As DataTable
        Dim dt As New DataTable
        For Each s As String In sCols.Split(" "c)
            dt.Columns.Add(s)
        Next
        For Each a As Object() In aRows
            dt.Rows.Add(a)
        Next
        Return dt
    End Function

    <Fact>
    Public Sub Totals_with_an_item_discount_and_a_bill_discount()
        Dim oAdded As New List(Of XsItemInfo)
        AddHandler oSet.E_AddXsItem, Sub(o) oAdded.Add(o)
        Assert.Equal("OK", Sale("6901", 2))
        Assert.Equal("OK", Sale("2001"))
        Assert.Equal("NO", Sale("9999"))
        Assert.Equal(2, oAdded.Count)
        ' The asserted totals trace as follows. 2 × 3.55 + 10 = 17.10. The discount of 8 fits the
        ' last-sold 2001 line going from 10 to 8, giving 15.10 for the items. The bill's 1 more
        ' leaves 14.10 due, with 3 off in all.
        Key(oZkdp, "ZKDP_DBFB", "8")
        Key(oZkXj, "ZKXJ_XJJE", "1")
        Assert.Equal(15.1D, oSet.Hjje(HjMode.子项))
        Assert.Equal(14.1D, oSet.Hjje(HjMode.应收金额))
        Assert.Equal(3D, oSet.Hjje(HjMode.折扣金额))
        ' Cancelling the 6901 line leaves 8 less the bill's 1, which is 7.
        oSet.NowXs = oSet.XsItems(0)
        Key(oGm, "QXXS")
        Assert.Equal(1, oSet.XsItems.Count)
        Assert.Equal(7D, oSet.Hjje(HjMode.Xs))
    End Sub

    <Fact>
    Public Sub Round_off_drops_the_cents_of_the_amount_due()
        Sale("1001", 3)
        Assert.Equal(10.65D, oSet.Hjje(HjMode.Xs))
        ' 10.65 is rounded down to 10.6 by an XJQL line. The next sale of 10 then gives 20.6.
        oSet.XjQl()
        Assert.Equal("XJQL", oSet.XjZkItems(0).XjZk.spno.value)
        Assert.Equal(10.6D, oSet.Hjje(HjMode.Xs))
        Sale("2001")
        Assert.Equal(20.6D, oSet.Hjje(HjMode.Xs))
    End Sub

    <Fact>
    Public Sub Time_limited_price_and_promotions_price_the_item()
        Dim sToday As String = Format(Date.Now, "yyyy-MM-dd")
        ' Today's time-limited price puts 1001 at 3.2 instead of 3.55.
        oSet.cstTimeTab = Table("mdz ny1 ny2 t1 t2 spnomarkbz spno jemode je", New Object() {"01", sToday, sToday, "", "", "SP", "1001", "JG", "3.2"})
        ' C1 prices class 02 (item 2001) at 7.5. C2 gives one 2001 for two 1001. C3 ended in 2000
        ' and is ignored, so 1001 stays at 3.2.
        oSet.Critical.SetDataTableV2(
            Table("cxno mc mdz ny1 ny2 t1 t2 cxlx sl zk", New Object() {"C1", "薯片特价", "", "", "", "", "", "TJ", "0", "0"}, New Object() {"C2", "买二赠一", "", "", "", "", "", "MZ", "2", "0"},
                  New Object() {"C3", "过期", "", "", "2000-01-01", "", "", "TJ", "0", "0"}),
            Table("cxno bz spnomarkbz spno jg sl", New Object() {"C1", "TJ", "FL", "02", "7.5", "0"}, New Object() {"C2", "TJ", "SP", "1001", "0", "0"},
                  New Object() {"C2", "ZS", "SP", "2001", "0", "1"}, New Object() {"C3", "TJ", "SP", "1001", "1", "0"}), New DataTable)
        Sale("1001")
        Sale("2001")
        Assert.Equal(3.2D, oSet.XsItems(0).Xs.xsdj.value)
        Assert.Equal(7.5D, oSet.XsItems(1).Xs.xsdj.value)
        Dim oMz As CxCritical.Critical = oSet.Critical.Items.Find(Function(o) o.Cxno = "C2")
        ' One 1001 is below C2's count of 2, so C2 can't be chosen until a second 1001 is sold.
        Assert.False(oMz.CanSelect)
        Sale("1001")
        Assert.True(oMz.CanSelect)
        ' Starting C2 adds the 2001 gift at 0 and uses up the offer: 3.2 + 7.5 + 3.2 + 0 = 13.9.
        oSet.StartCx(oMz, Nothing, Nothing)
        Assert.Equal(4, oSet.XsItems.Count)
        Assert.Equal(0D, oSet.XsItems(3).Xs.xsje.value)
        Assert.False(oMz.CanSelect)
        Assert.Equal(13.9D, oSet.Hjje(HjMode.Xs))
    End Sub

    <Fact>
    Public Sub Subtotal_promotions_take_off_and_add_the_chosen_gift_until_checkout_is_left()
        ' G1 takes 3 off a subtotal of 20. G2 gives one 1001 for 10 spent on class 02.
        oSet.GlobalSale.SetDataTableV2(
            Table("cxno mc mdz ny1 ny2 t1 t2 cxlx je je2 sl", New Object() {"G1", "满20减3", "", "", "", "", "", "MJ", "20", "3", "0"}, New Object() {"G2", "满10赠", "01", "", "", "", "", "MZ", "10", "0", "1"}),
            Table("cxno bz spnomarkbz spno jg sl", New Object() {"G2", "TJ", "FL", "02", "0", "0"}, New Object() {"G2", "ZS", "SP", "1001", "0", "1"}))
        ' Every selectable offer is taken, and GlobalJz runs when the sale moves to checkout.
        oSet.GetGlobalSelect = Function(o) o.CanSelectItems
        AddHandler oSet.E_XsToXsFk, Sub() oSet.GlobalSale.GlobalJz()
        ' Two 2001 make 20, which meets both offers.
        Sale("2001", 2)
        Key(oGm, "JZMORE")
        ' Checkout adds the gift line and an XJCX line, so the total is 20 − 3 = 17.
        Assert.Equal(2, oSet.XsItems.Count)
        Assert.Equal("XJCX", oSet.XjZkItems(0).XjZk.spno.value)
        Assert.Equal(17D, oSet.Hjje(HjMode.Xs))
        ' Pressing JZMORE again returns to sale mode and removes the gift and the discount,
        ' leaving 20.
        Key(oGm, "JZMORE")
        Assert.Equal(UiMode.Xs, oSet.XsMode)
        Assert.Equal(1, oSet.XsItems.Count)
        Assert.Equal(20D, oSet.Hjje(HjMode.Xs))
    End Sub

    <Fact>
    Public Sub Hold_and_recall_round_trip()
        Dim sLoad As String = ""
        AddHandler oSet.E_LoadXsAll, Sub(s) sLoad = s
        Sale("1001", 2)
        Sale("2001")
        Key(oZkdp, "ZKDP_DJE", "1.5")
        Key(oZkXj, "ZKXJ_XJBFB", "90")
        Dim nXs As Decimal = oSet.Hjje(HjMode.Xs)
        ' Holding to slot 3 writes Gz\3.XsGz with both lines and clears the sale.
        Key(oQt, "QT_GZ", "3")
        Assert.Equal(0, oSet.XsItems.Count)
        Assert.Equal("2", MicrocodeShared.MicrocodeStrIoClass.GetS.RIni(sDir & "\Gz\3.XsGz", "PARA", "XsCount", "0"))
        ' Recalling slot 3 raises E_LoadXsAll with "GZ", brings back both lines, the total and the
        ' item discount's state, and deletes the file.
        Key(oQt, "QT_HFGZ", "3")
        Assert.Equal("GZ", sLoad)
        Assert.Equal(2, oSet.XsItems.Count)
        Assert.Equal(nXs, oSet.Hjje(HjMode.Xs))
        Assert.Contains(oSet.XsItems(1).State.M_State, Function(o) o.Mc = "单品优惠1.50")
        Assert.False(File.Exists(sDir & "\Gz\3.XsGz"))
    End Sub

    <Fact>
    Public Sub Checkout_is_refused_while_unpaid_then_saves_what_the_reports_read()
        Dim sOk As String = ""
        AddHandler oSet.E_JzOk, Sub(s) sOk = s
        Sale("1001", 2)
        Sale("2001")
        ' After XSTH and XSBZ 3, the 2001 added below shows in the reports as returns of -10 and a
        ' net quantity of 2 for 2001.
        Key(oGm, "XSTH")
        Key(oGm, "XSBZ", "3")
        oUse.Text = "2001"
        oSet.AddSp("销售", True, False, Nothing, Nothing, True, True)
        Key(oZkXj, "ZKXJ_XJJE", "0.1")
        Key(oGm, "XYKJZ", "20")
        ' The 20 on card leaves part of the sale unpaid, so the screen stays in checkout mode and
        ' JzOk does not complete.
        Assert.Equal(UiMode.Jz, oSet.XsMode)
        oSet.JzOk()
        Assert.Equal("", sOk)
        ' The 10 cash covers the rest: the 27 due is 20 on card plus 7 cash after change.
        Key(oGm, "XJJZ", "10")
        oSet.JzOk()
        Assert.Equal("OK", sOk)
        oAccXs.SetMode(E_SetMode.DataDb)
        Dim sWhere As String = " where ny='2024-05-01' and jqh='1' and sky='0001' "
        Dim ds As DataSet = oAccXs.getDataSet("select sum(xsje) from xs " & sWhere & " and spno<>'Bccard';" &
            "select sum(xsje) from xs " & sWhere & " and spno<>'Bccard' and xssl<0;select sum(zkje) from xs " & sWhere & " and spno<>'Bccard';" &
            "select fkfs,sum(fkje-zqje) as je from xsfk " & sWhere & " group by fkfs;select lsh from xs " & sWhere & " group by lsh", "xsje", "thje", "zkje", "fkfs", "lsh")
        ' xsje is 27 after the 0.1 bill discount, returns are -10, and everything falls under the
        ' one ticket 1.
        Assert.Equal(27D, CDec(ds.Tables("xsje").Rows(0)(0)))
        Assert.Equal(-10D, CDec(ds.Tables("thje").Rows(0)(0)))
        Assert.Equal(0.1D, CDec(ds.Tables("zkje").Rows(0)(0)))
        Assert.Equal(7D, CDec(ds.Tables("fkfs").Select("fkfs='现金'")(0)("je")))
        Assert.Equal(20D, CDec(ds.Tables("fkfs").Select("fkfs='信用卡'")(0)("je")))
        Assert.Equal("1", ds.Tables("lsh").Rows(0)(0))
        Dim dSp As DataTable = oAccXs.GetDataTable("select spno,longmc,spgg,dw,tm as bz,xsdj,lsj,total(xssl) as xssl,total(zkje) as zkje ,total(xsje) as xsje from Xs where ny='2024-05-01' and sc='01' and jqh='1' and spno<>'CHG_SKY' group by spno,longmc,spgg,dw, bz,xsdj,lsj order by spno", "Table")
        Assert.Equal("6901", dSp.Rows(0)("bz"))
        Assert.Equal(2D, CDec(dSp.Rows(1)("xssl")))
        oAccXs.SetMode(E_SetMode.XsShared)
        ' XsShared records ticket 1 as OK, and the next ticket number becomes 2.
        Assert.Equal("1", oAccXs.RunOneOne("select count(*) from XsState where lsh='1' and state='OK'", "N"))
        Assert.Equal("2", oUse.Lsh)
        oSet.ClearMe(True, False)
        ' CKSLH 1 reloads ticket 1 in mode LS, with three lines and two payment rows.
        Key(oGm, "CKSLH", "1")
        Assert.Equal("LS", oSet.sMode)
        Assert.Equal(3, oSet.XsItems.Count)
        Assert.Equal(2, oSet.GetFkCount())
    End Sub

    <Fact>
    Public Sub Scan_pay_records_the_payment_line_only_when_the_gateway_says_paid()
        ' Apay.dll is loaded as its own copy of LanneNix, so Gate sets the gateway setting in that
        ' copy.
        Dim oApay As Reflection.Assembly = Reflection.Assembly.LoadFrom(Path.Combine(AppDomain.CurrentDomain.SetupInformation.ApplicationBase, "Apay.dll"))
        Dim oGate As Servers.GatewayServer = GatewayStandIn.Gate(oApay)
        oUse.Para.WcfParaSetupFile = sDir & "\ParaSetup.Ini"
        ' The Apay section of ParaSetup.Ini supplies the gateway credentials that the pay reads.
        For Each a As String() In {({"cusid", "990000000000001"}), ({"appid", "00000001"}), ({"key", "LANNENIX-TEST-KEY"})}
            smartOneLight.Tools.WIni(oUse.Para.WcfParaSetupFile, "Apay", a(0), a(1))
        Next
        ' The scanned auth code is returned in place of a prompt.
        oSet.GetPassWord = Function(sTitle As String, sChar As String) "134500000000000001"
        Sale("1001")
        ' The first Alipay goes unpaid, so no payment line is recorded.
        Key(oGm, "Alipay")
        Assert.Equal(0, oSet.GetFkCount())
        ' The customer pays this time: the wait form queries its order number at once, so the test marks that
        ' number (reqsn) paid as the pay passes on to the gateway.
        Dim oSettings As Object = oApay.GetType("LanneNix.My.MySettings").GetProperty("Default").GetValue(Nothing)
        Dim sGate As String = oSettings("TL_Api_Url")
        ' The relay on port 18083 marks the reqsn of each scanqrpay body paid, then passes the
        ' body on to the gateway server's address.
        Dim oRelay As New Servers.FormListener(18083, "/apiweb/unitorder/",
            Function(sCall As String, sBody As String)
                If sCall = "scanqrpay" Then oGate.SetPaid(sBody.Split("&"c).First(Function(s) s.StartsWith("reqsn=")).Substring(6))
                Using oWeb As New Net.WebClient
                    Return oWeb.UploadData(sGate & sCall, Text.Encoding.UTF8.GetBytes(sBody))
                End Using
            End Function)
        Try
            ' The setting points at the relay only for this pay. Finally restores it and closes
            ' the relay even if the pay throws.
            oSettings("TL_Api_Url") = "http://127.0.0.1:18083/apiweb/unitorder/"
            Key(oGm, "Alipay")
        Finally
            oSettings("TL_Api_Url") = sGate
            oRelay.Close()
        End Try
        Assert.Equal(1, oSet.GetFkCount())
        Assert.Equal("ALIPAY", oSet.NowXsfk.Xsfk.fkno.value)
        ' The paid line carries ALIPAY, the sale's 3.55 and a non-empty kh.
        Assert.Equal(3.55D, CDec(oSet.NowXsfk.Xsfk.fkje.value))
        Assert.NotEqual("", oSet.NowXsfk.Xsfk.kh.value.ToString)
    End Sub

    <Fact>
    Public Sub IC_card_top_up_is_reported_and_a_sale_paid_by_the_card_earns_points()
        ' DevicePath is moved into the temporary folder, where the card file is read, and restored
        ' in Finally.
        Dim sOld As String = Esc_Print.Tools.DevicePath
        Try
            Esc_Print.Tools.DevicePath = sDir & "\Device"
            Directory.CreateDirectory(Esc_Print.Tools.DevicePath)
            Dim sCard As String = Esc_Print.Tools.DevicePath & "\ICCard.Ini"
            ' The card starts with a balance of 50 and 5 points.
            File.WriteAllLines(sCard, {"[card]", "vipMid=IC01", "vipMc=李四", "vipJe=50", "vipJf=5", "Hy_info_ifJf=Y", "ICPassword=123"})
            oUse.Para.ICCardType.Value = "4442"
            oUse.Para.ICCardPassword.Value = "123"
            Dim oIC As ICCard_APP.ICProperty = Nothing
            AddHandler oSet.E_ShowSeekICVip, Sub(sBz, sShow, o, oXs) oIC = o
            oSet.SeekICVip()
            ' A top-up of 20 makes 70.00, and the fill table then reports card IC01 with 20.
            Assert.Equal("OK:70.00", oSet.VipICFillV2("JE", oIC, "", "20"))
            Dim dFill As DataTable = oSet.getFilldataTable("2024-05-01", "SKJ", "JE", "1", "0001")
            Assert.Equal("IC01", dFill.Rows(0)("Mid"))
            Assert.Equal(20D, CDec(dFill.Rows(0)("bcje")))
            Sale("2001")
            Key(oGm, "ICCard", "")
            ' Paying the sale of 10 by card leaves a balance of 60, and the points rise from 5 to
            ' 15, up by the 10 spent.
            oSet.JzOk()
            Dim oNow As New ICCard_APP.ICProperty
            Assert.True(New ICCard_APP.Microcode_IC_Vip().InitIC_Vip(oNow))
            Assert.Equal(60D, oNow.vipInfo.vipJe)
            Assert.Equal(15D, oNow.vipInfo.vipJf)
        Finally
            Esc_Print.Tools.DevicePath = sOld
        End Try
    End Sub
End Class
