Imports System.IO

Namespace ParaInfoClass
    ''' <summary>一个参数: 设置文件 [Para] 段中的一个键.</summary>
    Public Class ParaItem
        ''' <summary>设置文件中的键名</summary>
        Public ReadOnly Name As String
        ''' <summary>参数说明(参数设置界面显示)</summary>
        Public ReadOnly Ms As String
        ''' <summary>当前值; 运行中改动只在内存, ParaInfo.Save 才写回设置文件</summary>
        Public Property Value As String = ""

        ''' <summary>
        ''' Value is set here but stays writable, so the settings screen can change an item in
        ''' place. Name and Ms are fixed once the item is built.
        ''' </summary>
        Public Sub New(ByVal sName As String, ByVal sMs As String, ByVal sValue As String)
            Name = sName
            Ms = sMs
            Value = sValue
        End Sub
    End Class

    ''' <summary>
    ''' 收款机参数. 程序在 AppPath(...\SeaPos\Seascape\), 参数文件是上一级的 Para.ini [Para] 段;
    ''' 同步服务目录 WcfPath 默认是再上一级的 MWCF, 其余目录都由 WcfPath 推出.
    ''' </summary>
    Public Class ParaInfo
        ''' <summary>
        ''' Every parameter lives in this one section of Para.ini. Add reads from it and Save writes
        ''' to it.
        ''' </summary>
        Private Const Section As String = "Para"

        ''' <summary>程序所在目录的上一级(SeaPos)</summary>
        Public SeaPosPath As String = ""
        ''' <summary>参数文件 SeaPos\Para.ini</summary>
        Public ParaFile As String = ""
        ''' <summary>全部参数(参数设置界面逐项编辑后调用 Save)</summary>
        Public ReadOnly Items As New List(Of ParaItem)

        ''' <summary>同步服务目录下: Setup(设置, 含 ParaSetup.Ini 和总部连接 WcfSetup.Ini)、Data(AccData.Mdb)、
        ''' XsData(Xs*.Mdb)、XsDataLite、EF、EF_New、Update(升级包)</summary>
        Public WcfSetupPath, WcfParaSetupFile, WcfSetupFile, WcfDpath, XsDataPath, XsDataPathLite As String
        Public WcfEfPath, WcfEfPath_New, WcfUpdatePath As String

        ''' <summary>
        ''' Each field is the same object that is held in Items, so a change made through a field is
        ''' also written by Save. Each Load replaces all of these fields with new objects.
        ''' </summary>
        Public Scno, Skjno, Mc, WcfPath, DataTime, XsGzPath As ParaItem
        Public Out, Setkey, report, Rjts As ParaItem
        Public Print, PrintFile, PrintPort, PrintBaudRate, Open, OpenBoxFile As ParaItem
        Public Ifshow, DispPlayFile, DisplayPort, DisplayBaudRate, isTowScreen, chg_SelfSale_Mode As ParaItem
        Public ICCardType, ICCardPort, ICCardPassword As ParaItem
        Public platform, platformPort, platformBaudRate, platformgetSpByKey, platform_waitKeyTime As ParaItem
        Public Xsxj, ShowYhInfo, DataSpeed, chgMarkCs, Spnolen, Ifbc, useDrivePrintName As ParaItem
        Public can_See_jhj_md_List, can_See_Psj_md_List As ParaItem
        Public MainIp_Lite, MainDbName_Lite, MainDbUser_Lite, MainDbPassword_Lite As ParaItem

        ''' <summary>按程序所在目录 AppDomain.CurrentDomain.BaseDirectory 读参数</summary>
        Public Sub New()
            ' Passes the program folder on, so reading happens only in Load.
            Me.New(AppDomain.CurrentDomain.BaseDirectory)
        End Sub

        Public Sub New(ByVal sAppPath As String)
            Load(sAppPath)
        End Sub

        ''' <summary>读 sAppPath 上一级的 Para.ini; 缺的键取默认值</summary>
        Public Sub Load(ByVal sAppPath As String)
            ' TrimEnd removes a trailing separator so that GetDirectoryName returns the parent
            ' folder and not the folder itself. For example, "C:\X\SeaPos\Seascape\" becomes
            ' "C:\X\SeaPos\Seascape", and its parent "C:\X\SeaPos" is kept.
            SeaPosPath = Path.GetDirectoryName(Path.GetFullPath(sAppPath).TrimEnd("/"c, "\"c))
            ParaFile = Path.Combine(SeaPosPath, "Para.ini")
            ' Clearing first means that calling Load again on the same object replaces the items
            ' instead of adding duplicates.
            Items.Clear()
            Scno = Add("Scno", "门店编号", "0001")
            Skjno = Add("Skjno", "收款机号", "01")
            Mc = Add("Mc", "注册门店名称", "示例门店")
            ' An empty value in the file stands for the default folder, which is filled in on the
            ' next line. Save writes the default back as empty, so the default keeps following the
            ' program's folder.
            WcfPath = Add("WcfPath", "同步服务目录(空=..\MWCF)", "")
            ' This has to run after SeaPosPath is set, because DefaultPath derives its result from
            ' it. With SeaPosPath "C:\X\SeaPos", WcfPath becomes "C:\X\MWCF".
            If WcfPath.Value = "" Then WcfPath.Value = DefaultPath(WcfPath)
            XsGzPath = Add("XsGzPath", "挂账目录(空=XsGz)", "")
            ' With SeaPosPath "C:\X\SeaPos", the default is "C:\X\SeaPos\XsGz".
            If XsGzPath.Value = "" Then XsGzPath.Value = DefaultPath(XsGzPath)
            DataTime = Add("DataTime", "同步间隔", "30")
            Out = Add("Out", "退出界面密码", "")
            Setkey = Add("Setkey", "参数设置密码", "")
            report = Add("report", "查询报表密码", "")
            Rjts = Add("Rjts", "日结提示时间", "22:00:00")
            Print = Add("Print", "打印小票(Y/N)", "Y")
            PrintFile = Add("PrintFile", "小票模板(PosPrint下)", "小票.Ini")
            PrintPort = Add("PrintPort", "打印机端口", "LPT1")
            PrintBaudRate = Add("PrintBaudRate", "打印机波特率", "9600")
            Open = Add("Open", "开钱箱(Y/N)", "Y")
            OpenBoxFile = Add("OpenBoxFile", "钱箱模板(PosPrint下)", "钱箱.Ini")
            Ifshow = Add("Ifshow", "顾客显示屏(Y/N)", "Y")
            DispPlayFile = Add("DispPlayFile", "顾客显示屏模板(PosPrint下)", "顾客显示牌.Ini")
            DisplayPort = Add("DisplayPort", "显示屏端口", "COM2")
            DisplayBaudRate = Add("DisplayBaudRate", "显示屏波特率", "2400")
            isTowScreen = Add("isTowScreen", "双屏(Y/N)", "Y")
            chg_SelfSale_Mode = Add("chg_SelfSale_Mode", "可切换自助收款(Y/N)", "N")
            ICCardType = Add("ICCardType", "IC卡类型", "不启用")
            ICCardPort = Add("ICCardPort", "IC卡端口", "1")
            ICCardPassword = Add("ICCardPassword", "IC卡密码", "")
            platform = Add("platform", "电子秤型号", "不启用")
            platformPort = Add("platformPort", "电子秤端口", "COM1")
            platformBaudRate = Add("platformBaudRate", "电子秤波特率", "9600")
            platformgetSpByKey = Add("platformgetSpByKey", "秤键选商品(Y/N)", "N")
            platform_waitKeyTime = Add("platform_waitKeyTime", "秤键等待秒数", "1.5")
            Xsxj = Add("Xsxj", "显示小计", "True")
            ShowYhInfo = Add("ShowYhInfo", "显示优惠信息", "True")
            DataSpeed = Add("DataSpeed", "动画速度", "5")
            chgMarkCs = Add("chgMarkCs", "数据更新提示次数", "10")
            Spnolen = Add("Spnolen", "商品编码长度", "6")
            Ifbc = Add("Ifbc", "盘点含包装(Y/N)", "N")
            useDrivePrintName = Add("useDrivePrintName", "报表打印机", "")
            can_See_jhj_md_List = Add("can_See_jhj_md_List", "可看进货价的门店", "")
            can_See_Psj_md_List = Add("can_See_Psj_md_List", "可看配送价的门店", "")
            MainIp_Lite = Add("MainIp_Lite", "数据库服务器(Lite)", "127.0.0.1")
            MainDbName_Lite = Add("MainDbName_Lite", "数据库名(Lite)", "SeaPos")
            MainDbUser_Lite = Add("MainDbUser_Lite", "数据库用户(Lite)", "sa")
            MainDbPassword_Lite = Add("MainDbPassword_Lite", "数据库密码(Lite,加密)", "")
            ' This runs last because it reads WcfPath.Value, which by now holds either the file's
            ' value or the default folder.
            SetPaths()
        End Sub

        ''' <summary>
        ''' Items keeps the order of the Add calls, and Save writes the keys in that order.
        ''' </summary>
        Private Function Add(ByVal sName As String, ByVal sMs As String, ByVal sDefault As String) As ParaItem
            ' ParaFile must already be set when the first Add runs, since each item takes its
            ' value from the file at the moment it is created.
            Dim o As New ParaItem(sName, sMs, smartOneLight.Tools.RIni(ParaFile, Section, sName, sDefault))
            Items.Add(o)
            Return o
        End Function

        ''' <summary>把全部参数的当前值写回 Para.ini(参数设置界面保存时调用)</summary>
        Public Sub Save()
            For Each o As ParaItem In Items
                ' DefaultPath gives Nothing for every item except the two folders. VB compares
                ' Nothing as equal to an empty string, so an empty value is still written as empty
                ' and any other value is written as it stands.
                smartOneLight.Tools.WIni(ParaFile, Section, o.Name, If(o.Value = DefaultPath(o), "", o.Value))
            Next
            ' Re-deriving the paths after saving lets a changed WcfPath take effect in the derived
            ' folders at once.
            SetPaths()
        End Sub

        ''' <summary>WcfPath、XsGzPath 的默认目录(随程序目录); 设置文件里默认目录留空</summary>
        Private Function DefaultPath(ByVal o As ParaItem) As String
            ' This is two levels above the program folder, next to SeaPos.
            If o Is WcfPath Then Return Path.Combine(Path.GetDirectoryName(SeaPosPath), "MWCF")
            If o Is XsGzPath Then Return Path.Combine(SeaPosPath, "XsGz")
            Return Nothing
        End Function

        ''' <summary>按 WcfPath 推出同步服务的各个目录和文件</summary>
        Private Sub SetPaths()
            ' A relative WcfPath stays relative after Path.Combine, so the derived paths then
            ' resolve against the current directory.
            Dim sWcf As String = WcfPath.Value
            WcfSetupPath = Path.Combine(sWcf, "Setup")
            WcfParaSetupFile = Path.Combine(WcfSetupPath, "ParaSetup.Ini")
            WcfSetupFile = Path.Combine(WcfSetupPath, "WcfSetup.Ini")
            WcfDpath = Path.Combine(sWcf, "Data")
            XsDataPath = Path.Combine(sWcf, "XsData")
            XsDataPathLite = Path.Combine(sWcf, "XsDataLite")
            WcfEfPath = Path.Combine(sWcf, "EF")
            WcfEfPath_New = Path.Combine(sWcf, "EF_New")
            WcfUpdatePath = Path.Combine(sWcf, "Update")
        End Sub

        ''' <summary>商品表: 门店号 ALL_ 用总部商品 zsp0, 否则门店商品 sc0</summary>
        Public ReadOnly Property SpTableName As String
            Get
                ' UCase makes the test ignore case, so "all_" also selects zsp0.
                Return If(UCase(Scno.Value) = "ALL_", "zsp0", "sc0")
            End Get
        End Property
    End Class
End Namespace
