Imports System.IO
Imports System.Windows.Forms
Imports Xunit

''' <summary>The settings, key and business-date files as they ship (Seascape/setup laid out as run/).</summary>
Public Class SettingsTests
    Implements IDisposable

    ''' <summary>
    ''' Each instance copies the shipped setup into its own run folder, so a test that saves
    ''' settings or keys leaves the next test untouched.
    ''' </summary>
    Private ReadOnly sRun As String = Path.Combine(Path.GetTempPath(), "hset_" & Guid.NewGuid.ToString("N"))
    Private ReadOnly sAppPath As String = Path.Combine(sRun, "SeaPos", "Seascape")

    ''' <summary>
    ''' Relative paths are kept: the +1 skips the separator after sSetup. File.Copy has no overwrite
    ''' here because the folder is new; the program folder is created because ParaInfo is built on
    ''' it.
    ''' </summary>
    Public Sub New()
        Dim sSetup As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "Seascape", "setup"))
        For Each sFile As String In Directory.GetFiles(sSetup, "*", SearchOption.AllDirectories)
            Dim sTo As String = Path.Combine(sRun, sFile.Substring(sSetup.Length + 1))
            Directory.CreateDirectory(Path.GetDirectoryName(sTo))
            File.Copy(sFile, sTo)
        Next
        Directory.CreateDirectory(sAppPath)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(sRun, True)
    End Sub

    <Fact>
    Public Sub Shipped_parameters_load_and_point_at_the_run_folder()
        ' ParaInfo is given the program folder run/SeaPos/Seascape, yet WcfPath is expected to
        ' resolve to the MWCF folder under the run folder, and XsDataPath to XsData inside it.
        Dim o As New ParaInfoClass.ParaInfo(sAppPath)
        Assert.Equal("0001", o.Scno.Value)
        Assert.Equal("sc0", o.SpTableName)
        Assert.Equal(30, CInt(o.DataTime.Value))
        Assert.Equal(Path.Combine(sRun, "MWCF"), o.WcfPath.Value)
        Assert.True(File.Exists(o.WcfParaSetupFile))
        Assert.Equal("http://127.0.0.1:18081", smartOneLight.Tools.RIni(o.WcfSetupFile, "Wcf", "RemoteServer", ""))
        Assert.Equal(Path.Combine(sRun, "MWCF", "XsData"), o.XsDataPath)
    End Sub

    <Fact>
    Public Sub Saved_parameter_is_read_by_the_next_start()
        ' After Save, a fresh ParaInfo reads the new values: Scno set to ALL_ makes SpTableName
        ' zsp0 instead of sc0. WcfPath is expected to be stored with an empty value, since the
        ' read returns "" and not the default "?".
        Dim o As New ParaInfoClass.ParaInfo(sAppPath)
        o.Print.Value = "N"
        o.Scno.Value = "ALL_"
        o.Save()
        Dim o2 As New ParaInfoClass.ParaInfo(sAppPath)
        Assert.Equal("N", o2.Print.Value)
        Assert.Equal("zsp0", o2.SpTableName)
        Assert.Equal("Y", o2.Open.Value)
        Assert.Equal("", smartOneLight.Tools.RIni(o.ParaFile, "Para", "WcfPath", "?"))
    End Sub

    ''' <summary>
    ''' The key file, the descriptions file and the section name NOMARKET are read anew on each
    ''' call, so a test sees exactly what is on disk at that moment.
    ''' </summary>
    Private Function ShippedKeys() As ProcInfoClass.ProcInfo
        Dim k As New ProcInfoClass.ProcInfo
        k.SetFile(Path.Combine(sRun, "SeaPos", "Key.ini"), Path.Combine(sRun, "SeaPos", "KeyMs.ini"), "NOMARKET")
        Return k
    End Function

    <Fact>
    Public Sub Key_press_resolves_to_its_function_and_back()
        Dim k As ProcInfoClass.ProcInfo = ShippedKeys()
        ' Lookups go both ways and ids match regardless of case ("xjjz"). GetKeySend gives the
        ' SendKeys text for a key, an unassigned key (F6) gives Nothing, and an unknown id gives
        ' Keys.None.
        Assert.Equal("XJJZ", k.GetItemByKey(Keys.F1).Id)
        Assert.Equal(Keys.F1, k.GetKeysById("xjjz"))
        Assert.Equal("现金", k.GetItemById("XJJZ").Ms)
        Assert.Equal("{F8}", k.GetKeySend(k.GetKeysById("Alipay")))
        Assert.Equal("DoReports", k.GetItemByKey(Keys.F4).Id)
        Assert.Null(k.GetItemByKey(Keys.F6))
        Assert.Equal(Keys.None, k.GetKeysById("NOSUCH"))
    End Sub

    <Fact>
    Public Sub Every_function_has_its_own_key_that_the_sale_screen_leaves_free()
        ' These keys are left to the sale screen; letters, digits and the number pad are excluded
        ' as well, since they are typed as input.
        Dim aHard() As Keys = {Keys.Enter, Keys.Escape, Keys.Space, Keys.Back, Keys.Home, Keys.End, Keys.Insert,
                               Keys.Up, Keys.Down, Keys.F6, Keys.F7, Keys.Decimal, Keys.OemPeriod, Keys.Tab}
        Dim k As ProcInfoClass.ProcInfo = ShippedKeys()
        ' The shipped file is expected to define 29 functions, each with a distinct key.
        Assert.Equal(29, k.Items.Count)
        Assert.Equal(k.Items.Count, k.Items.Select(Function(o) o.Key).Distinct.Count)
        For Each o As ProcInfoClass.ProcItem In k.Items
            Assert.NotEqual(Keys.None, o.Key)
            Assert.DoesNotContain(o.Key, aHard)
            Assert.False((o.Key >= Keys.A And o.Key <= Keys.Z) Or (o.Key >= Keys.D0 And o.Key <= Keys.D9) Or
                         (o.Key >= Keys.NumPad0 And o.Key <= Keys.NumPad9), o.Id)
        Next
    End Sub

    <Fact>
    Public Sub Disabled_function_and_parent_key()
        ' A Key.ini value is the key, an empty middle field and the disabled flag; a disabled
        ' function still resolves its key by id, but lookup by key skips it.
        smartOneLight.Tools.WIni(Path.Combine(sRun, "SeaPos", "Key.ini"), "NOMARKET", "ZPJZ", "F9,,True")
        Dim k As ProcInfoClass.ProcInfo = ShippedKeys()
        Assert.Equal("True", k.GetDisabledById("ZPJZ"))
        Assert.Null(k.GetItemByKey(k.GetKeysById("ZPJZ")))
        Assert.Equal("False", k.GetDisabledById("ICCard"))
        ' ZKDP is expected to be a parent with seven child items, and ZKDP_DBFB is not a parent.
        Assert.True(k.CheckIfParent(k.GetItemById("ZKDP")))
        Assert.False(k.CheckIfParent(k.GetItemById("ZKDP_DBFB")))
        Assert.Equal(7, k.GetSonItems("ZKDP").Count)
    End Sub

    <Fact>
    Public Sub Reassigned_key_is_saved_and_reloaded()
        Dim k As ProcInfoClass.ProcInfo = ShippedKeys()
        ' Save writes every item back; the reload finds the new key, the disabled flag, and ZKDP
        ' still a parent.
        k.GetItemById("ZPJZ").Key = Keys.F12
        k.GetItemById("QT_Openbox").Key = Keys.F9
        k.GetItemById("ICCard").Disabled = True
        k.Save()
        Dim k2 As ProcInfoClass.ProcInfo = ShippedKeys()
        Assert.Equal("ZPJZ", k2.GetItemByKey(Keys.F12).Id)
        Assert.Equal("True", k2.GetDisabledById("ICCard"))
        Assert.True(k2.CheckIfParent(k2.GetItemById("ZKDP")))
    End Sub

    <Fact>
    Public Sub JzOk_stores_the_business_date_for_the_next_session()
        ' On a fresh run LoadSale leaves Ny empty; JzOk stores the date, which a new XsUseInfo
        ' reads, and LoadSale on the same instance picks it up as well.
        Dim oUse As New XsClass.XsUseInfo With {.Para = New ParaInfoClass.ParaInfo(sAppPath)}
        oUse.LoadSale()
        Assert.Equal("", oUse.Ny)
        Assert.Equal("0001", oUse.Sc)
        Assert.Equal("01", oUse.Jqh)
        oUse.JzOk("2024-05-02")
        Dim oNext As New XsClass.XsUseInfo With {.Para = New ParaInfoClass.ParaInfo(sAppPath)}
        oNext.LoadSale()
        Assert.Equal("2024-05-02", oNext.Ny)
        oUse.LoadSale()
        Assert.Equal("2024-05-02", oUse.Ny)
    End Sub

    <Fact>
    Public Sub Cashier_message_reaches_the_sale_screen()
        ' Setting DisplayText raises ShowSrXx with the text and mode Srxx; setting NowKey copies
        ' the cashier code and name from the SkyCodeInfo.
        Dim oUse As New XsClass.XsUseInfo
        Dim sGot As String = Nothing
        AddHandler oUse.ShowSrXx, Sub(s, m) sGot = s & "|" & m.ToString
        oUse.DisplayText = "结帐成功"
        Assert.Equal("结帐成功|Srxx", sGot)
        oUse.NowKey = New XsClass.SkyCodeInfo("0001", "01", "0003", "通用0003", "0003", "2024-05-02", "", "")
        Assert.Equal("0003", oUse.Sky)
        Assert.Equal("通用0003", oUse.SkyMc)
    End Sub

    <Fact>
    Public Sub Newer_update_package_is_staged_for_the_launcher()
        Dim oUp As New VerUpdateTools.VerUpdateTools With {.Para = New ParaInfoClass.ParaInfo(sAppPath)}
        Dim sDir As String = Path.Combine(oUp.Para.WcfUpdatePath, "SeaPos")
        Directory.CreateDirectory(sDir)
        File.WriteAllText(Path.Combine(sDir, "SeaPos.Rar"), "rar")
        File.WriteAllText(Path.Combine(sDir, "Ver.Ini"), "[Ver]" & vbCrLf & "Ver=1.0.10.0" & vbCrLf)
        Dim sStaged As String = Path.Combine(sDir, "SeaPos", "SeaPos.Rar")
        oUp.Copy_Update_Rar_To_Can("seapos", "1.0.10.0")
        Assert.False(File.Exists(sStaged))
        oUp.Copy_Update_Rar_To_Can("seapos", "1.0.9.0")
        Assert.True(File.Exists(sStaged))
    End Sub
End Class
