Imports System.IO
Imports System.Text
Imports GetWcfDataSet
Imports Servers
Imports Xunit
Imports ZipDbClass

''' <summary>The head-office client (AccWcfData, and the sale core through it) against the head-office stand-in run in-process.</summary>
Public Class HeadOfficeTests
    Implements IDisposable

    ''' <summary>
    ''' Each instance gets its own folder under the temp path, named with a GUID, so the data file
    ''' and the setup ini never clash between tests; Dispose deletes the folder and everything in
    ''' it.
    ''' </summary>
    Private ReadOnly sDir As String = Path.Combine(Path.GetTempPath(), "HeadOfficeTests_" & Guid.NewGuid.ToString("N"))
    Private ReadOnly oServer As New HeadOfficeServer
    ''' <summary>
    ''' The setup ini sits inside sDir, so it is removed along with the folder; AccWcfData and
    ''' XsUseInfo find the server only through the RemoteServer entry that the constructor writes
    ''' here.
    ''' </summary>
    Private ReadOnly sSetup As String = Path.Combine(sDir, "WcfSetup.Ini")

    ''' <summary>
    ''' The order matters: the folder must exist before DataFile points into it, and the port is
    ''' picked before Start so that the ini can record that same port.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(sDir)
        Dim nPort As Integer = FreePort()
        oServer.DataFile = Path.Combine(sDir, "HeadOffice.Mdb")
        oServer.Start(nPort)
        smartOneLight.Tools.WIni(sSetup, "Wcf", "RemoteServer", "http://127.0.0.1:" & nPort)
    End Sub

    ''' <summary>
    ''' The server is stopped before the folder is deleted, so it is no longer running on the data
    ''' file when Directory.Delete removes it.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        oServer.Stop()
        Directory.Delete(sDir, True)
    End Sub

    ''' <summary>
    ''' Binding to port 0 makes the OS choose an unused loopback port, which is read back and then
    ''' released for the server to take; TakeAwayTests uses this too.
    ''' </summary>
    Friend Shared Function FreePort() As Integer
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Dim n As Integer = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        Return n
    End Function

    <Fact>
    Public Sub Sql_is_run_on_the_head_office_and_comes_back_zipped()
        ' The Using block disposes the client after the five calls; the last assert builds a
        ' client on an ini that doesn't exist and expects GetSeekZVip to return Nothing rather
        ' than throw.
        Using o As New AccWcfData(sSetup)
            Dim dt As DataTable = DSClass.UnZipDataTable(o.GetZipDataTable("select  top 1 Para3 from Gmpara where id='Online_Url'"))
            Assert.Contains("date=@DATE@", dt.Rows(0)(0).ToString)
            Dim ds As DataSet = DSClass.UnZipDataSet(o.GetZipDataSet("select * from sc0 where no1='0001' and spno='100001'", {"sp"}))
            Assert.Equal(120D, CDec(ds.Tables("sp").Rows(0)("dssl")))
            Assert.Equal("OK", o.RunSql("exec deletenotifyaccept_w '0001','N001',''"))
            Assert.Equal("N002", DSClass.UnZipDataTable(o.GetZipDataTable("select id from notifyaccept_w")).Rows(0)(0))
            ' A query on a missing table is expected to come back as an ApplicationException whose
            ' message names that table.
            Assert.Contains("nosuch", Assert.Throws(Of ApplicationException)(Sub() o.GetZipDataTable("select * from nosuch")).Message)
        End Using
        Assert.Null(New AccWcfData(Path.Combine(sDir, "none.Ini")).GetSeekZVip("加载前端任务", "0001", "01", "0001", "", "ALL"))
    End Sub

    <Fact>
    Public Sub Points_gift_is_given_once_and_needs_the_points_and_a_card_is_found_by_phone()
        Dim oUse As New XsClass.XsUseInfo With {.Sc = "0001", .Jqh = "01", .Sky = "0001"}
        oUse.Para.WcfSetupFile = sSetup
        Dim oSet As New XsClass.XsSetInfo With {.XsUse = oUse}
        ' Redeeming a code is expected to succeed once, a second use of the same code is refused,
        ' and a code whose cost exceeds the balance reports the points needed and the current
        ' balance.
        Assert.Equal("OK:兑换【保温杯】扣除积分1000,余额:500.00 积分:200", oSet.VipSubJfdh_Dj("DH0001"))
        Assert.Equal("此兑换码已经兑换", oSet.VipSubJfdh_Dj("DH0001"))
        Assert.Equal("积分不足,需要500,余额:20.00 积分:80", oSet.VipSubJfdh_Dj("DH0002"))
        Dim sMid As String = ""
        ' GetVipCardId is replaced so that SeekVip gets its card lookup (mode, "DH", a phone
        ' number) without asking anyone; the E_ShowSeekVip handler captures the mid of the card
        ' found.
        oSet.GetVipCardId = Function(sMode As String) {sMode, "DH", "13800000002"}
        AddHandler oSet.E_ShowSeekVip, Sub(sBz, sShow, oCard, o) sMid = oCard.Card.mid.value.ToString
        oSet.SeekVip("")
        Assert.Equal("8002", sMid)
    End Sub

    <Fact>
    Public Sub Instant_count_records_a_scan_over_a_long_connection()
        ' In LongWcf mode CreateLongWcfConnection must answer "Y" before any call; teardown runs
        ' in reverse: kill the connection, close the client, then dispose.
        Dim o As New AccWcfData(sSetup, AccWcfData.SendMode.LongWcf)
        Assert.Equal("Y", o.CreateLongWcfConnection())
        ' With "N" as the second argument the reply is expected to be the raw ASCII text "N"; with
        ' "Y" it is a zipped table whose bz row holds the product code the scan resolved to.
        Assert.Equal("N", Encoding.ASCII.GetString(o.GetPdInstSpxx("6", "N", "16901234567899", "2024-05-01", "S", "0001", "01", "0001", 100)))
        Dim dt As DataTable = DSClass.UnZipDataTable(o.GetPdInstSpxx("6", "Y", "16901234567899", "2024-05-01", "S", "0001", "01", "0001", 100))
        Assert.Equal("6901234567890", dt.Select("name='bz'")(0)("value"))
        dt = DSClass.UnZipDataTable(o.GetDataTableByBytes("SELECT Ny,bz,skj,spno,tm,longmc,spgg,dw,flno,flno2,gz,mrcs,jhj,lsj,dssl, pdsl,sysl FROM pdinst where ny='2024-05-01' and bz='S' and no1='0001' and skj='01' order by ny,ctime"))
        ' The recorded count line is read back from pdinst, and its sysl is expected to be -20 for
        ' this scan.
        Assert.Equal(-20D, CDec(dt.Rows(0)("sysl")))
        o.KillLongWcfConnection()
        o.CloseClient()
        o.Dispose()
    End Sub
End Class
