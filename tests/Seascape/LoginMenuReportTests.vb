Imports System.IO
Imports System.Reflection
Imports Xunit

''' <summary>The login's cashier list and main menu, the reports by date and the scale key sheet, in one till started
''' as StartTests does (a laid-out run folder, the program folder as the AppDomain's base).</summary>
Public Class LoginMenuReportTests
    Implements IClassFixture(Of LoginMenuReportTests.Till)

    Public Class Till
        Implements IDisposable
        Private ReadOnly sRun As String = Path.Combine(Path.GetTempPath(), "SeascapeMenu" & Guid.NewGuid.ToString("N"))
        Private ReadOnly oDomain As AppDomain = StartTests.TillDomain(sRun)
        Friend ReadOnly Probe As LoginMenuProbe

        Public Sub New()
            Probe = CType(oDomain.CreateInstanceAndUnwrap(GetType(LoginMenuProbe).Assembly.FullName, GetType(LoginMenuProbe).FullName), LoginMenuProbe)
            Probe.Init(Path.Combine(sRun, "Windows"))
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            AppDomain.Unload(oDomain)
            Directory.Delete(sRun, True)
        End Sub
    End Class

    Private ReadOnly oProbe As LoginMenuProbe

    Public Sub New(ByVal oTill As Till)
        oProbe = oTill.Probe
    End Sub

    <Fact>
    Public Sub Esc_on_the_password_pad_gives_the_cashier_list_the_keys()
        Assert.Equal("SelectUser True", oProbe.EscOnThePad())
    End Sub

    <Fact>
    Public Sub AppBase_menu_switches_cashier_and_holds_the_instant_stock_count()
        Assert.Equal("SSPD SelectUser True", oProbe.AppBaseMenu())
    End Sub

    <Fact>
    Public Sub Category_sales_keep_the_cents()
        Dim sShow As String = oProbe.CategoryReport()
        Assert.Contains("01 饮料" & vbCrLf & "    销售数:2.00" & vbCrLf & "    折扣额:0.50" & vbCrLf & "    销售额:12.50", sShow)
        Assert.Contains("02 食品" & vbCrLf & "    销售数:1.00" & vbCrLf & "    折扣额:0.00" & vbCrLf & "    销售额:21.90", sShow)
    End Sub

    <Fact>
    Public Sub Terminal_report_lists_the_cashiers_of_the_chosen_day()
        Assert.Contains("收款人员:0002" & vbCrLf, oProbe.TerminalReport())
    End Sub

    <Fact>
    Public Sub Instant_stock_count_reads_the_whole_quantity()
        Assert.Equal(1000D, oProbe.StockCountQuantity("1,000"))
    End Sub

    <Fact>
    Public Sub Sales_lines_come_from_the_chosen_day()
        Assert.Equal("销售总计:12.50", oProbe.SaleLines())
    End Sub

    <Fact>
    Public Sub Scale_key_sheet_is_written_in_the_program_folder()
        ' The last cell of a block is key 35 pressed once, then twice (key 70).
        Assert.Equal("键35" & vbCrLf & "()" & vbCrLf & "键70" & vbCrLf & "()", oProbe.KeySheet())
    End Sub
End Class

''' <summary>Runs in the till's AppDomain: drives frmLogin, frmSeek, frmSeekSale and DjTouchControl through their own members.</summary>
Public Class LoginMenuProbe
    Inherits StartProbe
    Private oLogin As Form
    Private tDim As Type

    Public Sub Init(ByVal sWindir As String)
        oLogin = Start(sWindir)
        tDim = oLogin.GetType.Assembly.GetType("Seascape.PublicDim")
    End Sub

    Private Shared Function Member(ByVal o As Object, ByVal sName As String, ByVal ParamArray a() As Object) As Object
        Dim t As Type = o.GetType
        Dim m As MethodInfo = t.GetMethod(sName, nAll)
        If m IsNot Nothing Then Return m.Invoke(o, a)
        Dim f As FieldInfo = t.GetField(sName, nAll)
        If f IsNot Nothing Then Return f.GetValue(o)
        Return t.GetProperty(sName, nAll).GetValue(o)
    End Function

    Private ReadOnly Property XsUse As XsClass.XsUseInfo
        Get
            Return CType(tDim.GetField("XsUse", nAll).GetValue(Nothing), XsClass.XsUseInfo)
        End Get
    End Property

    ''' <summary>A new login form on the cashier list, as the start shows it.</summary>
    Private Sub NewLogin()
        oLogin.Close()
        oLogin = CType(oLogin.GetType.Assembly.CreateInstance("Seascape.frmLogin"), Form)
        oLogin.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>The mode and whether the focus holder, through which the list's keys reach the form, has the focus.</summary>
    Private Function ListState() As String
        Application.DoEvents()
        Return Member(oLogin, "NowMode").ToString & " " & (oLogin.ActiveControl Is Member(oLogin, "text_focus")).ToString
    End Function

    ''' <summary>Enter on the selected tile, then Esc on the password pad.</summary>
    Public Function EscOnThePad() As String
        NewLogin()
        Member(oLogin, "MeKeyDown", New KeyEventArgs(Keys.Enter))
        Member(oLogin, "PasswordEsc")
        Return ListState()
    End Function

    ''' <summary>The AppBase menu after the password: the key of item 8, then item 4 run.</summary>
    Public Function AppBaseMenu() As String
        tDim.GetField("meVer", nAll).SetValue(Nothing, XsClass.XsSetInfo.AppVer.AppBase)
        NewLogin()
        Member(oLogin, "MeKeyDown", New KeyEventArgs(Keys.Enter))
        Member(oLogin, "PassWordOk")
        Dim oMenu As Object = Member(oLogin, "PspMainMenu")
        oMenu.SetSpeedKey("8")
        Dim sKey As String = oMenu.GetPspKey()
        oMenu.SetSpeedKey("4")
        ' Item 4 without its branch shows a message box: closing it lets the test fail instead of wait.
        Using oTimer As New Timer With {.Interval = 500, .Enabled = True}
            AddHandler oTimer.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList.ForEach(Sub(f) f.Close())
            Member(oLogin, "RunProc")
        End Using
        tDim.GetField("meVer", nAll).SetValue(Nothing, XsClass.XsSetInfo.AppVer.Normal)
        Return sKey & " " & ListState()
    End Function

    ''' <summary>One sales line of a day, in that day's sales file as the till lays it out.</summary>
    Private Sub AddSale(ByVal sNy As String, ByVal sFlno As String, ByVal sXssl As String, ByVal sZkje As String, ByVal sXsje As String, Optional ByVal sSky As String = "0001")
        Dim oDb As New DbFactory.DbFactory(DbFactory.DbFactory.DbType.Access)
        oDb.Stru_Index_File = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "Stru_Index", "SendXs_Stru_Index.Xml")
        tDim.GetMethod("ACC_MakeOhterPathByNy", nAll).Invoke(Nothing, New Object() {oDb, sNy})
        oDb.SetMode(IAccSqliteInterFace.E_SetMode.Xs_Ny)
        oDb.RunSqlIud(String.Format("insert into xs (ny,sc,jqh,sky,spno,flno,xssl,zkje,xsje) values ('{0}','{1}','{2}','{7}','100001','{3}',{4},{5},{6})", sNy, XsUse.Sc, XsUse.Jqh, sFlno, sXssl, sZkje, sXsje, sSky))
        oDb.Close()
    End Sub

    ''' <summary>【分类销售】 (the fifth report) of a day with lines of 3.50 and 9.00 (discount 0.50) in 01 and 21.90 in 02.</summary>
    Public Function CategoryReport() As String
        AddSale("2024-05-02", "01", "1", "0", "3.5")
        AddSale("2024-05-02", "01", "1", "0.5", "9")
        AddSale("2024-05-02", "02", "1", "0", "21.9")
        Dim oSeek As Form = CType(oLogin.GetType.Assembly.CreateInstance("Seascape.frmSeek"), Form)
        Member(oSeek, "LoadGn")
        Dim oList As Object = Member(oSeek, "IG")
        oList.SelectItem = oList.Items(4)
        Member(oSeek, "showFlxs", "2024-05-02")
        Return CType(Member(oSeek, "labShow"), Control).Text
    End Function

    ''' <summary>【收款机报表】 (the second report) of a past day with a sale by cashier 0002, who has none on the business date.</summary>
    Public Function TerminalReport() As String
        AddSale("2024-05-06", "01", "1", "0", "3.5", "0002")
        Dim oSeek As Form = CType(oLogin.GetType.Assembly.CreateInstance("Seascape.frmSeek"), Form)
        Member(oSeek, "LoadGn")
        Dim oList As Object = Member(oSeek, "IG")
        oList.SelectItem = oList.Items(1)
        Member(oSeek, "SkyReport", "2024-05-06")
        Return CStr(Member(oSeek, "sShow"))
    End Function

    ''' <summary>The quantity frmPdInstant keeps for an entry, as its quantity key sets it.</summary>
    Public Function StockCountQuantity(ByVal sEntry As String) As Decimal
        Dim oFrm As Form = CType(oLogin.GetType.Assembly.CreateInstance("Seascape.frmPdInstant"), Form)
        CType(Member(oFrm, "labm"), Control).Text = sEntry
        Member(oFrm, "SetPdSl")
        Return CDec(Member(oFrm, "_Sl"))
    End Function

    ''' <summary>frmSeekSale on the day before the business date, both days having sales.</summary>
    Public Function SaleLines() As String
        XsUse.Ny = "2024-05-04"
        AddSale("2024-05-04", "01", "1", "0", "3.5")
        AddSale("2024-05-03", "02", "1", "0", "12.5")
        Dim oFrm As Form = CType(oLogin.GetType.Assembly.CreateInstance("Seascape.frmSeekSale"), Form)
        oFrm.Show()
        CType(Member(oFrm, "d_Ny"), Control).Text = "2024-05-03"
        Member(oFrm, "LoadData")
        Dim sTotal As String = CType(Member(oFrm, "lab_Total"), Control).Text
        oFrm.Close()
        Return sTotal
    End Function

    ''' <summary>制作Excel版按键纸 with scale keys 35 and 70 named: the text of the first block's last cell in the sheet in the program folder.</summary>
    Public Function KeySheet() As String
        Dim oAcc As DbFactory.DbFactory = CType(tDim.GetField("Acc", nAll).GetValue(Nothing), DbFactory.DbFactory)
        oAcc.RunSqlIud("insert into spgroup (id,mc,bz,other1) values ('35','1','@ACLAS','键35'),('70','2','@ACLAS','键70')")
        Dim oKey As Control = CType(oLogin.GetType.Assembly.CreateInstance("Seascape.DjTouchControl"), Control)
        If Not CBool(Member(oKey, "MakeExcelFile")) Then Return ""
        Using oFile As New FileStream(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "按键纸.Xls"), FileMode.Open)
            Return New NPOI.HSSF.UserModel.HSSFWorkbook(oFile).GetSheetAt(0).GetRow(5).GetCell(7).StringCellValue
        End Using
    End Function
End Class
