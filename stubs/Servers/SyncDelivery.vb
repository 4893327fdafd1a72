' Stand-in for the sync service's first delivery to a till (the sync service itself is not to be had here): it makes
' the till's AccData.Mdb from the shipped structure index and fills it with AccData.sql, the item master and store
' data the head office hands on. `Servers.exe deliver <run folder>`; a delivered file is left as it is. The service is
' then idle: Ts.Ini [Last] Mode=OK tells the till that its databases are not in use. A Lite till on its server database
' (Para.ini [App] AppVer=Lite, DbType=MySql) gets the same data on the server its settings name, while its item master
' there is empty.
Imports System.IO
Imports IAccSqliteInterFace

Public Class SyncDelivery
    Public Shared Sub Deliver(ByVal sRunDir As String)
        Dim sDataDir As String = Path.Combine(sRunDir, "MWCF", "Data")
        smartOneLight.Tools.WIni(Path.Combine(sRunDir, "MWCF", "Setup", "Ts.Ini"), "Last", "Mode", "OK")
        Dim dt As New DataTable
        dt.Columns.Add("sql")
        For Each s As String In FormListener.Resource("AccData.sql").Split(ControlChars.Lf)
            If s.Trim <> "" AndAlso Not s.StartsWith("--") Then dt.Rows.Add(s.Trim)
        Next
        If Not File.Exists(Path.Combine(sDataDir, "AccData.Mdb")) Then
            Directory.CreateDirectory(sDataDir)
            Fill(New DbFactory.DbFactory(DbFactory.DbFactory.DbType.Access), sRunDir, {sDataDir, "AccData.Mdb", Path.Combine(sRunDir, "MWCF", "XsData"), ""}, dt)
        End If
        Dim sParaFile As String = Path.Combine(sRunDir, "SeaPos", "Para.ini")
        If UCase(smartOneLight.Tools.RIni(sParaFile, "App", "AppVer", "")) <> "LITE" OrElse UCase(smartOneLight.Tools.RIni(sParaFile, "App", "DbType", "")) <> "MYSQL" Then Return
        Dim oPara As New ParaInfoClass.ParaInfo(Path.Combine(sRunDir, "SeaPos", "Seascape"))
        Dim oServer As New DbFactory.DbFactory(DbFactory.DbFactory.DbType.MySql)
        Fill(oServer, sRunDir, {oPara.MainIp_Lite.Value, oPara.MainDbName_Lite.Value, oPara.MainDbUser_Lite.Value, EnDe.EnDe.DeAes(oPara.MainDbPassword_Lite.Value, "MicroCode")}, dt)
    End Sub

    ''' <summary>Runs the data into a database that has none yet (MakeOtherPath's four values as the till passes them).</summary>
    Private Shared Sub Fill(ByVal oDb As DbFactory.DbFactory, ByVal sRunDir As String, ByVal aPath() As String, ByVal dt As DataTable)
        oDb.Stru_Index_File = Path.Combine(sRunDir, "Stru_Index", "SendXs_Stru_Index.Xml")
        oDb.MakeOtherPath(aPath(0), aPath(1), aPath(2), aPath(3))
        oDb.SetMode(E_SetMode.Main)
        If oDb.RunOneOne("select count(*) from zsp0", "N") = "0" Then oDb.RunSqlMore(dt)
        oDb.Close()
    End Sub
End Class
