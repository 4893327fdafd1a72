Imports System.IO
Imports System.Reflection
Imports Xunit
Imports MySqlConnector
Imports IAccSqliteInterFace

''' <summary>
''' The Lite edition on its server database (DbType MySql): MariaDB as scripts/mariadb starts it (scripts/test does), at the
''' server and with the user that the shipped settings name; each test works in a database of its own and drops it.
''' </summary>
Public Class MariaDbTests
    Implements IDisposable

    Private ReadOnly sSetup As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "Seascape", "setup")
    ''' <summary>
    ''' The shipped settings supply the server address and the user read below.
    ''' </summary>
    Private ReadOnly oPara As New ParaInfoClass.ParaInfo(Path.Combine(sSetup, "SeaPos", "Seascape"))
    ''' <summary>
    ''' Twelve hex characters from a new Guid keep each test's database apart.
    ''' </summary>
    Private ReadOnly sDb As String = "SeaPos_" & Guid.NewGuid.ToString("N").Substring(0, 12)

    Public Sub New()
        ' Each test instance creates its database here and drops it in Dispose.
        Server("create database " & sDb)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Server("drop database " & sDb)
    End Sub

    Private Sub Server(ByVal sSql As String)
        ' The connection names no database, so create and drop run at server level.
        Using oConn As New MySqlConnection(New MySqlConnectionStringBuilder With {.Server = oPara.MainIp_Lite.Value, .UserID = oPara.MainDbUser_Lite.Value}.ConnectionString), oCmd As New MySqlCommand(sSql, oConn)
            oConn.Open()
            oCmd.ExecuteNonQuery()
        End Using
    End Sub

    <Fact>
    Public Sub The_code_s_sql_runs_on_the_server_translated_and_compares_text_in_any_case()
        Dim oDb As New DbFactory.DbFactory(DbFactory.DbFactory.DbType.MySql)
        oDb.Stru_Index_File = Path.Combine(sSetup, "Stru_Index", "SendXs_Stru_Index.Xml")
        ' For MySql the four arguments carry server, database, user and an empty fourth value, in
        ' place of the folders and file names that Access takes.
        oDb.MakeOtherPath(oPara.MainIp_Lite.Value, sDb, oPara.MainDbUser_Lite.Value, "")
        oDb.SetMode(E_SetMode.Main)
        Const sText As String = "insert [zsp]; select top 1 isnull(x)"
        ' The brackets, insert without into and the mixed-case table name all run on the server.
        ' The literal holds the same forms and must come back unchanged.
        oDb.RunSqlIud("insert SpGroup ([id],[mc],[bz]) values ('02','" & sText & "','@SALEGROUP')")
        oDb.RunSqlIud("insert into spgroup (id,mc,bz) values ('01','饮料','@SaleGroup')")
        ' bz='@SALEGROUP' matches both '@SALEGROUP' and '@SaleGroup', because text compares
        ' without regard to case. Ordered by id, the first row is 01, 饮料.
        Assert.Equal("饮料", oDb.RunOneOne("select (select  top 1 mc from spgroup where bz='@SALEGROUP' order by [id]) as mc", "V"))
        ' limit 1,-1 skips the first row, so the answer is row 02, sText.
        Assert.Equal(sText, oDb.RunOneOne("select mc from SPGROUP order by id limit 1,-1", "V"))
        Assert.Equal("x", oDb.RunOneOne("select isnull(null,'x')", "V"))
        ' '@salegroup' matches row 01's '@SaleGroup', which leaves one row.
        oDb.RunSqlIud("delete spgroup where bz='@salegroup' and id='01'")
        Assert.Equal("1", oDb.RunOneOne("select count(*) from spgroup", "N"))
        Assert.True(oDb.CheckTableExist("Md_Rj"))
        oDb.Close()
    End Sub

    <Fact>
    Public Sub A_Lite_till_s_cash_sale_is_saved_on_the_server_once_and_read_back()
        Dim aSold() As String = StartTests.InTill(Function(o As LiteProbe, sWindir As String) o.Sell(sWindir),
                                                  Sub(sParaFile)
                                                      ' Before the till starts, its parameter file is set
                                                      ' to the Lite edition on MySql, this test's database
                                                      ' and the sales date 2024-05-01.
                                                      smartOneLight.Tools.WIni(sParaFile, "App", "AppVer", "Lite")
                                                      smartOneLight.Tools.WIni(sParaFile, "App", "DbType", "MySql")
                                                      smartOneLight.Tools.WIni(sParaFile, "Para", "MainDbName_Lite", sDb)
                                                      smartOneLight.Tools.WIni(sParaFile, "XsUse", "Ny", "2024-05-01")
                                                  End Sub)
        ' "2" counts the two lines of ticket 1. The cash row nets 7.0000 after change, the same as
        ' the sales total.
        Assert.Equal({"OK", "2", "7.0000", "现金 7.0000"}, aSold)
    End Sub
End Class

''' <summary>In the Lite till's AppDomain: the start and the login (its database steps), a cash sale of two items, then the
''' cashier report's figures from the server as frmSeek points a DbFactory at it.</summary>
Public Class LiteProbe
    Inherits StartProbe

    Public Function Sell(ByVal sWindir As String) As String()
        If Login(sWindir).Length <> 8 Then Return {"no cashiers"}
        Const nAll As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static
        ' The till's static sale settings live in the Seascape assembly of this AppDomain and are
        ' read through reflection.
        Dim tDim As Type = Assembly.Load("Seascape").GetType("Seascape.PublicDim")
        Dim oSet As XsClass.XsSetInfo = CType(tDim.GetField("XsSet", nAll).GetValue(Nothing), XsClass.XsSetInfo)
        Dim sOk As String = ""
        AddHandler oSet.E_JzOk, Sub(s) sOk = s
        oSet.XsUse.Sky = "0001"
        For Each sCode As String In {"100001", "6902345678901"}
            oSet.XsUse.Text = sCode
            oSet.AddSp("销售", True, False, Nothing, Nothing, True, True)
        Next
        ' 10 is keyed as the cash tendered, then the cash key handler runs and JzOk saves the
        ' sale.
        oSet.XsUse.Text = "10"
        Call New Proc_Sf.GM_Proc_SF().CallMeSf(New ProcInfoClass.ProcItem With {.Id = "XJJZ"})
        oSet.JzOk()
        Dim oDb As New DbFactory.DbFactory(CType(tDim.GetField("myDbType", nAll).GetValue(Nothing), DbFactory.DbFactory.DbType))
        ' The till's own path routine points this factory at the day's data on the server.
        tDim.GetMethod("ACC_MakeOhterPathByNy", nAll).Invoke(Nothing, {oDb, "2024-05-01"})
        oDb.SetMode(E_SetMode.DataDb)
        Dim sWhere As String = " where ny='2024-05-01' and jqh='01' and sky='0001' "
        Dim ds As DataSet = oDb.getDataSet("select count(*) from xs " & sWhere & " and lsh='1';select sum(xsje) from xs " & sWhere & " and spno<>'Bccard';" &
                                           "select fkfs,sum(fkje-zqje) as je from xsfk " & sWhere & " group by fkfs", "n", "xsje", "fkfs")
        oDb.Close()
        ' Empties MySqlConnector's pools so no idle connection stays open after the probe.
        MySqlConnection.ClearAllPools()
        Return {sOk, ds.Tables("n").Rows(0)(0).ToString, ds.Tables("xsje").Rows(0)(0).ToString, ds.Tables("fkfs").Rows(0)("fkfs").ToString & " " & ds.Tables("fkfs").Rows(0)("je").ToString}
    End Function
End Class
