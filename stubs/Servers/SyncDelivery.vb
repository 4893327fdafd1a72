' Stand-in for the sync service's first delivery to a till (the sync service itself is not to be had here): it makes
' the till's AccData.Mdb from the shipped structure index and fills it with AccData.sql, the item master and store
' data the head office hands on. `Servers.exe deliver <run folder>`; a delivered file is left as it is. The service is
' then idle: Ts.Ini [Last] Mode=OK tells the till that its databases are not in use.
Imports System.IO
Imports IAccSqliteInterFace

Public Class SyncDelivery
    Public Shared Sub Deliver(ByVal sRunDir As String)
        Dim sDataDir As String = Path.Combine(sRunDir, "MWCF", "Data")
        smartOneLight.Tools.WIni(Path.Combine(sRunDir, "MWCF", "Setup", "Ts.Ini"), "Last", "Mode", "OK")
        If File.Exists(Path.Combine(sDataDir, "AccData.Mdb")) Then Return
        Directory.CreateDirectory(sDataDir)
        Dim oDb As New DbFactory.DbFactory(DbFactory.DbFactory.DbType.Access)
        oDb.Stru_Index_File = Path.Combine(sRunDir, "Stru_Index", "SendXs_Stru_Index.Xml")
        oDb.MakeOtherPath(sDataDir, "AccData.Mdb", Path.Combine(sRunDir, "MWCF", "XsData"), "")
        oDb.SetMode(E_SetMode.Main)
        Dim dt As New DataTable
        dt.Columns.Add("sql")
        For Each s As String In FormListener.Resource("AccData.sql").Split(ControlChars.Lf)
            If s.Trim <> "" AndAlso Not s.StartsWith("--") Then dt.Rows.Add(s.Trim)
        Next
        oDb.RunSqlMore(dt)
        oDb.Close()
    End Sub
End Class
