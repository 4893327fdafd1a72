Imports System.IO
Imports Xunit
Imports IAccSqliteInterFace

''' <summary>
''' xUnit builds a new instance for each test, so every test gets its own temporary folder and
''' database files, and Dispose removes them.
''' </summary>
Public Class DbFactoryTests
    Implements IDisposable

    Private ReadOnly sDir As String = Path.Combine(Path.GetTempPath(), "DbFactoryTests_" & Guid.NewGuid.ToString("N"))
    ''' <summary>
    ''' Field initializers run in declaration order, so sDir is already set when NewDb reads it.
    ''' </summary>
    Private ReadOnly oDb As DbFactory.DbFactory = NewDb()

    ''' <summary>As PublicDim.ACC_MakeOhterPath joins it: AccData.Mdb in one folder, Xs&lt;Ny&gt;.Mdb and XsShared.Mdb in another.</summary>
    Private Function NewDb() As DbFactory.DbFactory
        Dim o As New DbFactory.DbFactory(DbFactory.DbFactory.DbType.Access)
        ' The structure index is taken from the setup tree three folders above the test binaries.
        o.Stru_Index_File = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..\..\..\Seascape\setup\Stru_Index\SendXs_Stru_Index.Xml")
        ' The sales file is named here with dashes, yet the test further down expects the full
        ' path to end in Xs20240501.Mdb.
        o.MakeOtherPath(sDir & "\Data", "AccData.Mdb", sDir & "\XsData", "Xs2024-05-01.Mdb")
        Return o
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The factory is closed before the folder is deleted, so its database files are released
        ' first.
        oDb.Close()
        If Directory.Exists(sDir) Then Directory.Delete(sDir, True)
    End Sub

    <Fact>
    Public Sub Sql_is_translated_outside_literals()
        oDb.SetMode(E_SetMode.Main)
        ' The text repeats the forms the surrounding statements use outside quotes: insert without
        ' into, top 1, isnull and delete without from. The test checks that those forms run in the
        ' SQL while the literal comes back unchanged.
        Const sText As String = "insert zsp; select top 1 isnull(x) delete zsp"
        oDb.RunSqlIud("insert zsp (flno,mc) values ('01','" & sText & "')")
        oDb.RunSqlIud("insert zsp (flno,mc) values ('02','b')")
        ' Rows 01 and 02 both pass flno<>''. Ordered by flno, top 1 gives row 01, whose mc is
        ' sText.
        Assert.Equal(sText, oDb.RunOneOne("select (select  top 1 mc from zsp where flno<>'' order by flno) as mc", "V"))
        Assert.Equal("x", oDb.RunOneOne("select isnull(null,'x')", "V"))
        ' top 0 returns no rows but still carries both zsp columns.
        Dim dt As DataTable = oDb.GetDataTable("select top 0 * from zsp order by flno", "Table")
        Assert.Equal(0, dt.Rows.Count)
        Assert.Equal(2, dt.Columns.Count)
        oDb.RunSqlIud("delete zsp where flno='01'")
        Assert.Equal("1", oDb.RunOneOne("select count(*) from zsp", "N"))
    End Sub

    <Fact>
    Public Sub RunOneOne_answers_text_or_number()
        oDb.SetMode(E_SetMode.Main)
        ' On an empty table, "V" answers "" and a sum under "N" answers "0".
        Assert.Equal("", oDb.RunOneOne("select mc from zsp", "V"))
        Assert.Equal("0", oDb.RunOneOne("select sum(lsj) from zsp0", "N"))
        oDb.RunSqlIud("insert into zsp0 (spno,longmc,lsj) values ('1001','可乐',2.5)")
        Assert.Equal("2.5", oDb.RunOneOne("select lsj from zsp0 where spno='1001'", "N"))
        Assert.Equal("可乐", oDb.RunOneOne("select longmc from zsp0 where SPNO='1001'", "V"))
        Assert.IsType(Of Decimal)(oDb.GetDataTable("select lsj from zsp0", "Table").Rows(0)("lsj"))
    End Sub

    <Fact>
    Public Sub CheckAndRun_inserts_then_updates()
        oDb.SetMode(E_SetMode.Main)
        Dim sCheck As String = "SELECT 'Y' FROM sky WHERE sc='01' and sky='0001'"
        Dim sUpdate As String = "update sky set skymc='改' WHERE sc='01' and sky='0001'"
        Dim sInsert As String = "insert into sky (sc,skj,sky,skymc) values ('01','1','0001','新')"
        ' The first call finds no row and runs the insert. The second finds the row and runs the
        ' update, so skymc goes from 新 to 改 and the count stays 1.
        oDb.CheckAndRun(sCheck, sUpdate, sInsert)
        Assert.Equal("新", oDb.RunOneOne("select skymc from sky", "V"))
        oDb.CheckAndRun(sCheck, sUpdate, sInsert)
        Assert.Equal("改", oDb.RunOneOne("select skymc from sky", "V"))
        Assert.Equal("1", oDb.RunOneOne("select count(*) from sky", "N"))
    End Sub

    <Fact>
    Public Sub SyncMdbXs_creates_the_sales_file_and_the_marker_row_lands_in_it()
        oDb.SyncMdbXs()
        oDb.SetMode(E_SetMode.Xs_Ny)
        Assert.Equal(Path.Combine(sDir, "XsData", "Xs20240501.Mdb"), oDb.DatabaseFullPath)
        Assert.True(File.Exists(oDb.DatabaseFullPath))
        For Each sTable As String In {"XS", "xsfk", "XsState", "attendanceMd"}
            Assert.True(oDb.CheckTableExist(sTable), sTable)
        Next
        ' writeSkyWork's cashier-change row, as frmLogin builds it
        Dim oXs As New seaPosTableInfo.xsInfo
        oXs.ny.value = "2024-05-01"
        oXs.bz.value = "C_S"
        oXs.spno.value = "CHG_SKY"
        oXs.mc.value = "O'Neil"
        oXs.onlyid.value = "G1"
        ' The apostrophe in O'Neil must survive quoting. lsh, never set, reads back empty, and
        ' chgdate reads back as today's date.
        oDb.RunSqlIud(oXs.InsertString("onlyid", "", False, True))
        Dim oRow As DataRow = oDb.GetDataTable("select * from xs", "xs").Rows(0)
        Assert.Equal("O'Neil", oRow("mc"))
        Assert.Equal("G1", oRow("onlyid"))
        Assert.Equal("", oRow("lsh"))
        Assert.Equal(Format(Date.Now, "yyyy-MM-dd"), oRow("chgdate"))
    End Sub

    <Fact>
    Public Sub SyncMdbXsShared_adds_missing_tables_and_columns()
        ' a file made from an older index that had only xs(ny)
        Dim sIndex As String = oDb.Stru_Index_File
        ' The folder must exist before Old.Xml is written into it.
        Directory.CreateDirectory(sDir)
        oDb.Stru_Index_File = Path.Combine(sDir, "Old.Xml")
        File.WriteAllText(oDb.Stru_Index_File, "<Stru_Index><Table Name=""xs""><Field Name=""ny"" Type=""T"" /></Table></Stru_Index>")
        oDb.SyncMdbXsShared()
        oDb.SetMode(E_SetMode.XsShared)
        oDb.RunSqlIud("insert into xs (ny) values ('2024-04-30')")
        Assert.False(oDb.CheckTableExist("xsfk"))
        oDb.Stru_Index_File = sIndex
        ' A second sync with the full index adds xsfk and the onlyid column. The row written
        ' earlier reads "" in onlyid.
        oDb.SyncMdbXsShared()
        Assert.True(oDb.CheckTableExist("xsfk"))
        Assert.Equal("", oDb.RunOneOne("select onlyid from xs where ny='2024-04-30'", "V"))
    End Sub

    <Fact>
    Public Sub GetDataSet_names_each_result_of_a_batch()
        oDb.SyncMdbXs()
        oDb.SetMode(E_SetMode.DataDb)
        oDb.RunSqlIud("insert into xs (ny,jqh,spno,xsje) values ('2024-05-01','01','1001',5)")
        oDb.RunSqlIud("insert into xsfk (ny,jqh,fkfs,fkje,zqje) values ('2024-05-01','01','现金',10,5)")
        ' The semicolon inside 'a;b' does not split the batch, and the trailing one adds no table.
        ' So two results come back, named in order: xsje, then fkfs.
        Dim ds As DataSet = oDb.getDataSet("select sum(xsje) from xs where spno<>'a;b';select fkfs,sum(fkje-zqje) as je from xsfk group by fkfs;", "xsje", "fkfs")
        Assert.Equal(2, ds.Tables.Count)
        Assert.Equal(5D, Convert.ToDecimal(ds.Tables("xsje").Rows(0)(0)))
        Assert.Equal("现金", ds.Tables("fkfs").Rows(0)("fkfs"))
    End Sub
    <Fact>
    Public Sub Compact_Big_rebuilds_an_existing_file_and_skips_a_missing_one()
        oDb.SetMode(E_SetMode.Xs_Ny)
        ' Before any write the Xs_Ny file does not exist, and Compact_Big leaves it that way.
        ' After the insert the file exists, and the rebuild keeps its one row.
        oDb.Compact_Big()
        Assert.False(File.Exists(oDb.DatabaseFullPath))
        oDb.RunSqlIud("insert into xs (ny) values ('2024-05-01')")
        oDb.Compact_Big()
        Assert.Equal("1", oDb.RunOneOne("select count(*) from xs", "N"))
    End Sub
    <Fact>
    Public Sub RunSqlMore_runs_every_row_or_none()
        oDb.SetMode(E_SetMode.Main)
        Dim dt As New DataTable
        dt.Columns.Add("runsql", GetType(String))
        dt.Rows.Add("insert into sky (sc,sky) values ('01','0001')")
        dt.Rows.Add("insert into sky (sc,sky) values ('01','0002')")
        ' The statement in each row's runsql column is run.
        oDb.RunSqlMore(dt)
        Assert.Equal("2", oDb.RunOneOne("select count(*) from sky", "N"))
        dt.Rows.Add("insert into nosuchtable (sc) values ('01')")
        ' The third row fails, yet the count stays 2, so the two inserts repeated in this call do
        ' not persist.
        Assert.ThrowsAny(Of Exception)(Sub() oDb.RunSqlMore(dt))
        Assert.Equal("2", oDb.RunOneOne("select count(*) from sky", "N"))
    End Sub
End Class
