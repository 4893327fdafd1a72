' Starts every stand-in server on 127.0.0.1 (the ports the settings name); a further server is one more line.
Module Program
    Public ReadOnly oServers As New Dictionary(Of Object, Integer) From {
        {New GatewayServer, 18080}, {New HeadOfficeServer, 18081}, {New TakeAwayServer, 18082}}

    Sub Main(ByVal args As String())
        If args.Length = 2 AndAlso args(0) = "deliver" Then
            SyncDelivery.Deliver(args(1))
            Return
        End If
        For Each o In oServers
            o.Key.Start(o.Value)
            Console.WriteLine(o.Key.GetType.Name & ": http://127.0.0.1:" & o.Value & "/")
        Next
        Console.WriteLine("服务已启动, Ctrl+C 结束.")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module
