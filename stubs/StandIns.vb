''' <summary>
''' Stand-ins for what these machines lack, all on 127.0.0.1: the genset controller (Controller,
''' Modbus TCP), the cloud modem service (CloudService) and the update server (UpdateServer).
''' mono StandIns.exe [--model HGM9520] [--modbus 5020] [--cloud 8081] [--hostids 10001,10002] [--update 8082]
''' starts all three and runs until it is stopped.
''' </summary>
Public Module StandIns

    Sub Main(args As String())
        Dim model As String = Arg(args, "--model", "HGM9520")
        Dim ctl As New Controller(model)
        ctl.Start(CInt(Arg(args, "--modbus", "5020")))
        Dim hostIds As String() = Arg(args, "--hostids", "10001").Split(","c)
        Dim cloud As New CloudService(ctl, hostIds)
        cloud.Start(CInt(Arg(args, "--cloud", "8081")))
        Dim update As New UpdateServer()
        update.Start(CInt(Arg(args, "--update", "8082")))
        Console.WriteLine("Controller " & model & ": Modbus TCP on 127.0.0.1:" & ctl.Port)
        Console.WriteLine("Cloud modem service: http://127.0.0.1:" & cloud.Port & "/ (modem ids " & String.Join(",", hostIds) & ")")
        Console.WriteLine("Update server: http://127.0.0.1:" & update.Port & "/vendor/File/iGMP6.xml")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    Private Function Arg(ByVal args As String(), ByVal name As String, ByVal fallback As String) As String
        Dim i As Integer = Array.IndexOf(args, name)
        Return If(i >= 0 AndAlso i + 1 < args.Length, args(i + 1), fallback)
    End Function

    ''' <summary>A port on 127.0.0.1 that nothing listens on now.</summary>
    Public Function FreePort() As Integer
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim port As Integer = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        Return port
    End Function

End Module
