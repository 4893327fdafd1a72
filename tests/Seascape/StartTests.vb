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
        Dim aSky() As String = InTill(Function(o As StartProbe, sWindir As String) o.Login(sWindir))
        Assert.Equal(8, aSky.Length)
        Assert.Equal("通用0001", aSky(0))
    End Sub

    ''' <summary>Lays out sRun (fPara edits its Para.ini before the sync delivery); the AppDomain's base is its program folder run/SeaPos/Seascape.</summary>
    Friend Shared Function TillDomain(ByVal sRun As String, Optional ByVal fPara As Action(Of String) = Nothing) As AppDomain
        Dim sApp As String = Path.Combine(sRun, "SeaPos", "Seascape")
        Dim sBin As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(Path.DirectorySeparatorChar)
        CopyDir(Path.Combine(sBin, "..", "..", "..", "Seascape", "setup"), sRun)
        CopyDir(sBin, sApp)
        If fPara IsNot Nothing Then fPara(Path.Combine(sRun, "SeaPos", "Para.ini"))
        Servers.SyncDelivery.Deliver(sRun)
        Return AppDomain.CreateDomain("Seascape", Nothing, New AppDomainSetup With {.ApplicationBase = sApp & Path.DirectorySeparatorChar})
    End Function

    ''' <summary>fJob(probe, windir) on a probe P made in the AppDomain of a till laid out by TillDomain; then both are removed.</summary>
    Friend Shared Function InTill(Of P As MarshalByRefObject, T)(ByVal fJob As Func(Of P, String, T), Optional ByVal fPara As Action(Of String) = Nothing) As T
        Dim sRun As String = Path.Combine(Path.GetTempPath(), "Seascape" & Guid.NewGuid.ToString("N"))
        Dim oDomain As AppDomain = TillDomain(sRun, fPara)
        Try
            Return fJob(CType(oDomain.CreateInstanceAndUnwrap(GetType(P).Assembly.FullName, GetType(P).FullName), P), Path.Combine(sRun, "Windows"))
        Finally
            AppDomain.Unload(oDomain)
            Directory.Delete(sRun, True)
        End Try
    End Function

    Private Shared Sub CopyDir(ByVal sFrom As String, ByVal sTo As String)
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
    Friend Const nAll As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static Or BindingFlags.Instance

    Public Function Login(ByVal sWindir As String) As String()
        Dim oLogin As Form = Start(sWindir)
        Dim oGroup As Object = oLogin.GetType().GetField("Igroupskylist", nAll).GetValue(oLogin)
        Dim oSky As New List(Of String)
        For Each oItem As Object In oGroup.ISale.Items
            oSky.Add(oItem.oSkyCodeInfo.Skymc)
        Next
        oLogin.Close()
        Return oSky.ToArray
    End Function

    ''' <summary>PublicDim.main's steps, then the login form shown.</summary>
    Friend Function Start(ByVal sWindir As String) As Form
        Environment.SetEnvironmentVariable("windir", sWindir)
        smartOneLight.Tools.Silent = True
        Dim oAsm As Assembly = Assembly.Load("Seascape")
        Dim tDim As Type = oAsm.GetType("Seascape.PublicDim")
        tDim.GetMethod("InitApplication", nAll).Invoke(Nothing, Nothing)
        tDim.GetField("VposWcf", nAll).SetValue(Nothing, New VposWcfClass.VposWcfClass())
        Dim oLogin As Form = CType(oAsm.CreateInstance("Seascape.frmLogin"), Form)
        oLogin.Show()
        Application.DoEvents()
        Return oLogin
    End Function
End Class
