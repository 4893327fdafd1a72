Imports System.IO
Imports System.Reflection
Imports Xunit

''' <summary>
''' Sale-screen jobs in the till's own AppDomain, in a run folder laid out as StartTests does, with scripts/start's
''' business date: the start, the login form's loading and the sale window that menu 1 opens (FrmShow.StartXs).
''' </summary>
Public Class SaleScreenJobsTests
    Private Shared Function InTill(Of T)(ByVal fJob As Func(Of SaleScreenProbe, T)) As T
        Return StartTests.InTill(Function(o As SaleScreenProbe, sWindir As String)
                                     o.Open(sWindir)
                                     Try
                                         Return fJob(o)
                                     Finally
                                         o.Close()
                                     End Try
                                 End Function, Sub(sPara) smartOneLight.Tools.WIni(sPara, "XsUse", "Ny", Format(Date.Today, "yyyy-MM-dd")))
    End Function

    <Fact>
    Public Sub Upgrade_reads_the_version_of_the_program_file()
        Dim a() As String = InTill(Function(o) o.Version())
        Assert.Equal(a(1), a(0))
    End Sub

    <Fact>
    Public Sub Attendance_punch_without_wininet_is_recorded_offline()
        Assert.Equal({"E001 N", "E001 N"}, InTill(Function(o) o.Punch("E001")))
    End Sub

    <Fact>
    Public Sub Ctrl_Up_swaps_to_the_self_checkout_panel_and_back()
        Assert.Equal({"蓝海版 True", "Normal False"}, InTill(Function(o) o.SwapSelf()))
    End Sub

    <Fact>
    Public Sub Enter_confirms_the_checkout_when_the_set_confirm_key_is_no_key_name()
        Assert.Equal("0 0", InTill(Function(o) o.CashSale("Bad")))
    End Sub

    <Fact>
    Public Sub Help_and_key_packages_take_the_newest_marked_file()
        Dim sDir As String = Path.Combine(Path.GetTempPath(), "SeascapePod" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(sDir)
        Try
            For Each s As String In {"(使用)a.txt", "(USE)b.txt", "(当前)c.txt"}
                File.WriteAllText(Path.Combine(sDir, s), s)
            Next
            ' The newest is the one the folder lists last.
            Dim aFiles() As String = Directory.GetFiles(sDir)
            For i As Integer = 0 To 2
                File.SetLastWriteTime(aFiles(i), Now.AddDays(i - 3))
            Next
            Assert.Equal(aFiles(2), Seascape.Server_POD.get_Use_File(sDir))
        Finally
            Directory.Delete(sDir, True)
        End Try
    End Sub
End Class

''' <summary>Runs in the till's AppDomain: the start's steps up to the open sale window, then one job on it.</summary>
Public Class SaleScreenProbe
    Inherits StartProbe
    Private tDim As Type
    Private oSale As Form

    Public Sub Open(ByVal sWindir As String)
        Dim oLogin As Form = Start(sWindir)
        tDim = GetType(Seascape.SaleMain).Assembly.GetType("Seascape.PublicDim")
        GetType(Seascape.SaleMain).Assembly.GetType("Seascape.FrmShow").GetMethod("StartXs").Invoke(Nothing, {oLogin})
        Application.DoEvents()
        oSale = CType(tDim.GetField("FrmXs").GetValue(Nothing), Form)
    End Sub

    Public Sub Close()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            f.Dispose()
        Next
    End Sub

    ''' <summary>What 333 reads as the till's version, and the product version of the program file.</summary>
    Public Function Version() As String()
        Return {Seascape.Tools.get_Seapos_ver(), FileVersionInfo.GetVersionInfo(GetType(Seascape.SaleMain).Assembly.Location).ProductVersion}
    End Function

    ''' <summary>考勤打卡 with the staff card sId: the attendanceMd rows (employeesid chgmode) of XsShared and Xs_Ny.</summary>
    Public Function Punch(ByVal sId As String) As String()
        Dim t As New Timer With {.Interval = 300}
        ' Only shown dialogs: a closed one can stay listed a moment, and a tick that throws stops Mono's timer.
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible AndAlso Not x.IsDisposed).ToList
                                   If TypeOf f Is XsUi.frmScanVip Then
                                       f.Controls.OfType(Of TextBox).First.Text = sId
                                       f.AcceptButton.PerformClick()
                                   ElseIf TypeOf f Is Seascape.frmMustShowUpdate Then
                                       f.Close()
                                   End If
                               Next
                           End Sub
        t.Start()
        Dim oUi As Object = oSale.GetType().GetField("UisaleMain", nAll).GetValue(oSale)
        oUi.getKq()
        t.Dispose()
        Dim oAccXs As DbFactory.DbFactory = CType(tDim.GetField("AccXs").GetValue(Nothing), DbFactory.DbFactory)
        Dim aRows As New List(Of String)
        For Each eMode As IAccSqliteInterFace.E_SetMode In {IAccSqliteInterFace.E_SetMode.XsShared, IAccSqliteInterFace.E_SetMode.Xs_Ny}
            oAccXs.SetMode(eMode)
            aRows.AddRange(From r As DataRow In oAccXs.GetDataTable("select employeesid, chgmode from attendanceMd", "t").Rows Select CStr(r(0)) & " " & CStr(r(1)))
        Next
        Return aRows.ToArray
    End Function

    ''' <summary>A cash sale of 100001 by the sale window's keys (Enter, keypad +, 20 F1, Enter) with the checkout confirm key set to sKey: the mode (0 selling, 1 checkout) and the lines left.</summary>
    Public Function CashSale(ByVal sKey As String) As String
        Dim oUse As XsClass.XsUseInfo = CType(tDim.GetField("XsUse").GetValue(Nothing), XsClass.XsUseInfo)
        Dim oSet As XsClass.XsSetInfo = CType(tDim.GetField("XsSet").GetValue(Nothing), XsClass.XsSetInfo)
        smartOneLight.Tools.WIni(oUse.Para.WcfParaSetupFile, "JZ", "结账确认按键", sKey)
        Dim oBox As Control = oSale.Controls.Find("labm", True)(0)
        Dim aText() As String = {"100001", "", "20", ""}, aKey() As Keys = {Keys.Enter, Keys.Add, Keys.F1, Keys.Enter}
        For i As Integer = 0 To 3
            oBox.Text = aText(i)
            oSale.GetType().GetMethod("labm_KeyDown", nAll).Invoke(oSale, {oBox, New KeyEventArgs(aKey(i))})
            Application.DoEvents()
        Next
        Return CInt(oSet.XsMode) & " " & oSet.XsItems.Count
    End Function

    ''' <summary>Ctrl+Up in the input box twice (chg_SelfSale_Mode=Y): the edition and whether the self-checkout panel is in front, after each.</summary>
    Public Function SwapSelf() As String()
        Dim oUse As XsClass.XsUseInfo = CType(tDim.GetField("XsUse").GetValue(Nothing), XsClass.XsUseInfo)
        oUse.Para.chg_SelfSale_Mode.Value = "Y"
        Dim oBox As Control = oSale.Controls.Find("labm", True)(0)
        Dim aShown As New List(Of String)
        For i As Integer = 1 To 2
            oSale.GetType().GetMethod("labm_KeyDown", nAll).Invoke(oSale, {oBox, New KeyEventArgs(Keys.Control Or Keys.Up)})
            Dim oSelf As Control = CType(oSale.GetType().GetField("Self_Sale_", nAll).GetValue(oSale), Control)
            aShown.Add(tDim.GetField("meVer").GetValue(Nothing).ToString & " " & (oSelf.Parent.Controls.GetChildIndex(oSelf) = 0).ToString)
        Next
        Return aShown.ToArray
    End Function
End Class
