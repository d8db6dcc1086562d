''' <summary>
''' Stand-ins for what these machines lack: the genset controller (Modbus TCP), the cloud modem
''' service and the update server, all on 127.0.0.1. Filled in by the stand-ins' issue.
''' </summary>
Module StandIns
    Sub Main(args As String())
    End Sub
End Module
