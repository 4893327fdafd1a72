Imports System.IO
Imports System.Reflection
Imports Xunit

''' <summary>
''' The till's start as PublicDim.main does it (InitApplication, the sync side, frmLogin), in a run folder laid
''' out like scripts/start's: the program folder run/SeaPos/Seascape is the application base of its own AppDomain.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub Start_shows_the_login_with_the_default_cashiers()
        Dim sRun As String = Path.Combine(Path.GetTempPath(), "SeascapeStart" & Guid.NewGuid.ToString("N"))
        Dim sApp As String = Path.Combine(sRun, "SeaPos", "Seascape")
        Dim sBin As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(Path.DirectorySeparatorChar)
        CopyDir(Path.Combine(sBin, "..", "..", "..", "001_Seascape", "setup"), sRun)
        CopyDir(sBin, sApp)
        Servers.SyncDelivery.Deliver(sRun)
        Dim oDomain As AppDomain = AppDomain.CreateDomain("Seascape", Nothing, New AppDomainSetup With {.ApplicationBase = sApp & Path.DirectorySeparatorChar})
        Try
            Dim oProbe As StartProbe = CType(oDomain.CreateInstanceAndUnwrap(GetType(StartProbe).Assembly.FullName, GetType(StartProbe).FullName), StartProbe)
            Dim aSky() As String = oProbe.Login(Path.Combine(sRun, "Windows"))
            Assert.Equal(8, aSky.Length)
            Assert.Equal("通用0001", aSky(0))
        Finally
            AppDomain.Unload(oDomain)
            Directory.Delete(sRun, True)
        End Try
    End Sub

    Friend Shared Sub CopyDir(ByVal sFrom As String, ByVal sTo As String)
        For Each sFile As String In Directory.GetFiles(sFrom, "*", SearchOption.AllDirectories)
            Dim sDest As String = Path.Combine(sTo, sFile.Substring(sFrom.Length).TrimStart(Path.DirectorySeparatorChar))
            Directory.CreateDirectory(Path.GetDirectoryName(sDest))
            File.Copy(sFile, sDest, True)
        Next
    End Sub
End Class

''' <summary>Runs in the till's AppDomain: the start's steps, then the cashier tiles frmLogin shows.</summary>
Public Class StartProbe
    Inherits MarshalByRefObject

    Public Function Login(ByVal sWindir As String) As String()
        Environment.SetEnvironmentVariable("windir", sWindir)
        smartOneLight.Tools.Silent = True
        Dim oAsm As Assembly = Assembly.Load("Seascape")
        Dim tDim As Type = oAsm.GetType("Seascape.PublicDim")
        Const nAll As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static Or BindingFlags.Instance
        tDim.GetMethod("InitApplication", nAll).Invoke(Nothing, Nothing)
        tDim.GetField("VposWcf", nAll).SetValue(Nothing, New VposWcfClass.VposWcfClass())
        Dim oLogin As Form = CType(oAsm.CreateInstance("Seascape.frmLogin"), Form)
        oLogin.Show()
        Application.DoEvents()
        Dim oGroup As Object = oLogin.GetType().GetField("Igroupskylist", nAll).GetValue(oLogin)
        Dim oSky As New List(Of String)
        For Each oItem As Object In oGroup.ISale.Items
            oSky.Add(oItem.oSkyCodeInfo.Skymc)
        Next
        oLogin.Close()
        Return oSky.ToArray
    End Function
End Class
