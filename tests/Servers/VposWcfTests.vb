Imports System.IO
Imports IAccSqliteInterFace
Imports Xunit

''' <summary>The till's side of the sync service: the sale screen's send status and the reloads the service asks for.</summary>
Public Class VposWcfTests
    Implements IDisposable

    ''' <summary>
    ''' The folder is created by MakeOtherPath, not by a constructor, so Dispose checks that it
    ''' exists before deleting it.
    ''' </summary>
    Private ReadOnly sDir As String = Path.Combine(Path.GetTempPath(), "VposWcfTests_" & Guid.NewGuid.ToString("N"))

    Public Sub Dispose() Implements IDisposable.Dispose
        If Directory.Exists(sDir) Then Directory.Delete(sDir, True)
    End Sub

    <Fact>
    Public Sub Status_shows_unsent_sales_and_reloads_run_when_asked()
        ' The Access database is built from the shipped send-structure index, so the xs table
        ' exists; the three rows share two lsh values and are expected to count as two unsent
        ' sales.
        Dim oDb As New DbFactory.DbFactory(DbFactory.DbFactory.DbType.Access)
        oDb.Stru_Index_File = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..\..\..\Seascape\setup\Stru_Index\SendXs_Stru_Index.Xml")
        oDb.MakeOtherPath(sDir, "AccData.Mdb", sDir, "")
        oDb.SetMode(E_SetMode.XsShared)
        oDb.RunSqlIud("insert into xs (ny,lsh,spno) values ('2024-05-01','1','000001'),('2024-05-01','1','000002'),('2024-05-01','2','000001')")
        oDb.Close()
        ' Both paths point at sDir, so the service reads NoXs.Ini and DataChanged.Ini from the
        ' test folder.
        Dim o As New VposWcfClass.VposWcfClass With {.dataTime = 1}
        o.Para.WcfSetupPath = sDir
        o.Para.XsDataPath = sDir
        Dim sShow As String = "", sMode As String = "", sReload As String = ""
        ' ShowBott and ReLoadCX stand in place of the sale screen's callbacks, capturing the
        ' status text, its mode and the reload message that is handed over.
        o.ShowBott = Sub(s, m)
                         sShow = s
                         sMode = m
                     End Sub
        o.ReLoadCX = Function(s)
                         sReload = s
                         Return True
                     End Function
        Dim sChanged As String = Path.Combine(sDir, "DataChanged.Ini")
        ' With NoXs.Ini present, WriteCount(3) is expected to report that sending has stopped in
        ' mode NOSEND, with two unsent sales and 3 as the last sale's count.
        smartOneLight.Tools.WIni(Path.Combine(sDir, "NoXs.Ini"), "A", "A", "A")
        smartOneLight.Tools.WIni(sChanged, "Reload", "CX", "促销已更新")
        o.WriteCount(3)
        Assert.Equal("停止传递销售! 未传销售:2单 上单3件", sShow)
        Assert.Equal("NOSEND", sMode)
        o.setCanSend()
        Assert.Equal("True", smartOneLight.Tools.RIni(sChanged, "Send", "canSend", ""))
        ' The heartbeat timer fires on the message loop, so the test pumps DoEvents until the
        ' reload callback runs or 10 seconds pass; afterwards the Reload CX entry is expected to
        ' be cleared, so a reload is delivered once.
        o.tmrHeart.Start()
        Dim dEnd As Date = Now.AddSeconds(10)
        Do While sReload = "" AndAlso Now < dEnd
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        o.tmrHeart.Stop()
        Assert.Equal("促销已更新", sReload)
        Assert.Equal("", smartOneLight.Tools.RIni(sChanged, "Reload", "CX", "x"))
    End Sub
End Class
