Imports System.Configuration

''' <summary>
''' Starts the gateway stand-in once (port 18080) and points LanneNix's setting at it. Mono's settings
''' provider reads only the entry program's .config and a test run has none, so the value of
''' Tests.dll.config is set here, in LanneNix or in another loaded copy of it (oAsm).
''' </summary>
Public Module GatewayStandIn
    Private oGate As Servers.GatewayServer

    Public Function Gate(Optional ByVal oAsm As Reflection.Assembly = Nothing) As Servers.GatewayServer
        If oGate Is Nothing Then
            oGate = New Servers.GatewayServer
            oGate.Start(18080)
        End If
        Dim oSection As ClientSettingsSection = ConfigurationManager.GetSection("applicationSettings/LanneNix.My.MySettings")
        Dim oSettings As Object = If(oAsm, GetType(LanneNix.LordaTro_Pay).Assembly).GetType("LanneNix.My.MySettings").GetProperty("Default").GetValue(Nothing)
        oSettings("TL_Api_Url") = oSection.Settings.Get("TL_Api_Url").Value.ValueXml.InnerText
        Return oGate
    End Function
End Module
