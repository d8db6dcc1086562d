''' <summary>ModbusTCP against the controller stand-in, started on 127.0.0.1 and a free port.</summary>
Public Class ModbusTCPTests
    Implements IDisposable

    Private ReadOnly ctl As New Controller("HGM9520")
    ''' <summary>
    ''' port is not ReadOnly because two tests point it at a SlowController before calling
    ''' Connected.
    ''' </summary>
    Private port As Integer = ctl.Start()
    ''' <summary>
    ''' infos collects the errorNum of every OnRetrunInfo raised by clients made with NewClient.
    ''' </summary>
    Private ReadOnly infos As New List(Of Byte)

    Public Sub Dispose() Implements IDisposable.Dispose
        ctl.Stop()
    End Sub

    Private Function NewClient(ByVal ip As String, ByVal p As Integer) As ModbusTCP
        Dim tcp As New ModbusTCP(ip, CUShort(p))
        AddHandler tcp.OnRetrunInfo, Sub(id, funNum, errorNum)
                                         SyncLock infos
                                             infos.Add(errorNum)
                                         End SyncLock
                                     End Sub
        Return tcp
    End Function

    Private Function WaitFor(ByVal condition As Func(Of Boolean)) As Boolean
        Dim t As Long = Environment.TickCount
        While Not condition() AndAlso Environment.TickCount - t < 3000
            Threading.Thread.Sleep(5)
        End While
        ' Checking once more after the loop lets a condition that turned true at the deadline
        ' still count.
        Return condition()
    End Function

    Private Function Connected() As ModbusTCP
        Dim tcp As ModbusTCP = NewClient("127.0.0.1", port)
        tcp.Connect()
        ' Connect returns before the socket is up, so Connected is polled rather than asserted at
        ' once.
        Assert.True(WaitFor(Function() tcp.Connected))
        Return tcp
    End Function

    Private Function RegisterBytes(ByVal start As Integer, ByVal count As Integer) As Byte()
        Dim b(count * 2 - 1) As Byte
        For i As Integer = 0 To count - 1
            ' Registers go out high byte first, so &H1234 becomes {&H12, &H34}, matching the byte
            ' order of ReadData.
            b(2 * i) = CByte(ctl.Registers(start + i) >> 8)
            b(2 * i + 1) = CByte(ctl.Registers(start + i) And &HFF)
        Next
        Return b
    End Function

    <Fact>
    Public Sub Connect_ToController_RaisesOk_Connect()
        Dim tcp As ModbusTCP = NewClient("127.0.0.1", port)
        tcp.Connect()
        Assert.True(WaitFor(Function() infos.Contains(ModbusTCP.InfoNum.Ok_Connect)))
        Assert.True(tcp.Connected)
        tcp.DisConnect()
    End Sub

    <Fact>
    Public Sub Connect_Fails_WithErr_IP_OrErr_ConErr()
        NewClient("127.0.0.300", port).Connect()
        Assert.Equal(New Byte() {ModbusTCP.InfoNum.Err_IP}, infos.ToArray())
        infos.Clear()
        ' Nothing listens on a free port, so the attempt ends in Err_ConErr and never in
        ' Ok_Connect.
        NewClient("127.0.0.1", FreePort()).Connect()
        Assert.True(WaitFor(Function() infos.Contains(ModbusTCP.InfoNum.Err_ConErr)))
        Assert.DoesNotContain(CByte(ModbusTCP.InfoNum.Ok_Connect), infos)
    End Sub

    <Fact>
    Public Sub WriteAsyncData_Read_FillsReadDataWithTheRegisters()
        Dim tcp As ModbusTCP = Connected()
        ' Function 3 reads 4 registers from address 0 in the background; ReadSuccess and ReadData
        ' hold the outcome.
        tcp.WriteAsyncData(0, 4, 3)
        Assert.True(WaitFor(Function() tcp.ReadSuccess))
        Assert.Equal(RegisterBytes(0, 4), tcp.ReadData)
        tcp.DisConnect()
    End Sub

    <Fact>
    Public Sub WriteAsyncData_WithFrame_WritesTheRegisters()
        Dim tcp As ModbusTCP = Connected()
        ' The frame for function 6 carries address 0, 50 and value &H12, &H34, so register 50
        ' becomes &H1234.
        tcp.WriteAsyncData(0, 0, 6, Mod_Link.MakeFrame(6, {0, 50, &H12, &H34}))
        Assert.True(WaitFor(Function() tcp.ReadSuccess))
        Assert.Equal(&H1234US, ctl.Registers(50))
        ' For function 16 the frame is address 60, count 2, byte count 4, then the values 7 and
        ' &HFFFE.
        tcp.WriteAsyncData(0, 0, 16, Mod_Link.MakeFrame(16, {0, 60, 0, 2, 4, 0, 7, &HFF, &HFE}))
        Assert.True(WaitFor(Function() tcp.ReadSuccess))
        Assert.Equal(New UShort() {7, &HFFFE}, ctl.Registers.Skip(60).Take(2).ToArray())
        tcp.DisConnect()
    End Sub

    <Fact>
    Public Sub WriteSyncData_ThenReadSyncData_ReadsTheRegisters()
        Dim tcp As ModbusTCP = Connected()
        Dim data As Byte() = Nothing
        ' The sync pair sends the request and then returns the reply bytes; both must succeed
        ' before data is set.
        Assert.True(tcp.WriteSyncData(0, 4, 3))
        Assert.True(tcp.ReadSyncData(data))
        Assert.Equal(RegisterBytes(0, 4), data)
        tcp.DisConnect()
    End Sub

    ''' <summary>
    ''' A controller on a free port that answers function 3 with registers of value address + i,
    ''' each reply in two segments 100 ms apart; with holdFirst, the first reply waits for the
    ''' second request and goes just before its reply, as a late reply does.
    ''' </summary>
    Private Shared Function SlowController(ByVal holdFirst As Boolean) As Integer
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Dim serve As New Threading.Thread(Sub()
                                              Using c As Net.Sockets.TcpClient = listener.AcceptTcpClient()
                                                  Dim s As Net.Sockets.NetworkStream = c.GetStream()
                                                  Dim req(11) As Byte, held As Byte() = Nothing
                                                  ' Requests are exactly 12 bytes: the 7-byte Modbus
                                                  ' TCP header, the function, two bytes of start and
                                                  ' two of count. Only the low bytes req(9) and
                                                  ' req(11) are used.
                                                  While s.Read(req, 0, 12) = 12
                                                      ' A reply is 9 + 2n bytes: the copied header,
                                                      ' function 3, the byte count and n words. For start
                                                      ' 10 and count 2 that gives {0, 10, 0, 11}.
                                                      Dim reply(8 + req(11) * 2) As Byte
                                                      Array.Copy(req, reply, 7)
                                                      ' The header's length byte counts unit, function,
                                                      ' byte count and data, so it is 3 + 2n.
                                                      reply(5) = CByte(3 + req(11) * 2)
                                                      reply(7) = 3
                                                      reply(8) = CByte(req(11) * 2)
                                                      For i As Integer = 0 To req(11) - 1
                                                          reply(10 + 2 * i) = CByte(req(9) + i)
                                                      Next
                                                      ' With holdFirst the first reply is kept back and
                                                      ' written just ahead of the second request's reply.
                                                      If holdFirst AndAlso held Is Nothing Then
                                                          held = reply
                                                          Continue While
                                                      End If
                                                      If held IsNot Nothing Then s.Write(held, 0, held.Length)
                                                      ' Five bytes, then the rest 100 ms later, so a
                                                      ' client that reads once per reply sees an
                                                      ' incomplete frame.
                                                      s.Write(reply, 0, 5)
                                                      Threading.Thread.Sleep(100)
                                                      s.Write(reply, 5, reply.Length - 5)
                                                  End While
                                              End Using
                                              listener.Stop()
                                          End Sub)
        ' As a background thread it cannot keep the test process alive if it is still blocked in
        ' AcceptTcpClient or Read.
        serve.IsBackground = True
        serve.Start()
        Return CType(listener.LocalEndpoint, Net.IPEndPoint).Port
    End Function

    <Fact>
    Public Sub ReplyInTwoSegments_IsReadWhole_ByBothReads()
        ' Reassigning port before Connected points the client at the slow controller instead of
        ' ctl.
        port = SlowController(False)
        Dim tcp As ModbusTCP = Connected()
        tcp.WriteAsyncData(10, 2, 3)
        Assert.True(WaitFor(Function() tcp.ReadSuccess))
        Assert.Equal(New Byte() {0, 10, 0, 11}, tcp.ReadData)
        Dim data As Byte() = Nothing
        Assert.True(tcp.WriteSyncData(20, 2, 3))
        Assert.True(tcp.ReadSyncData(data))
        Assert.Equal(New Byte() {0, 20, 0, 21}, data)
        tcp.DisConnect()
    End Sub

    <Fact>
    Public Sub LateReplyToAnEarlierRequest_IsNotTakenForTheNextOne()
        port = SlowController(True)
        Dim tcp As ModbusTCP = Connected()
        tcp.WriteAsyncData(10, 4, 3)
        ' After 300 ms the first reply is still held, so ReadSuccess must still be false.
        Threading.Thread.Sleep(300)
        Assert.False(tcp.ReadSuccess)
        ' The second request releases both replies back to back; ReadData must hold only the
        ' second's {0, 20, 0, 21}, so the client has to drop the late one.
        tcp.WriteAsyncData(20, 2, 3)
        Assert.True(WaitFor(Function() tcp.ReadSuccess))
        Assert.Equal(New Byte() {0, 20, 0, 21}, tcp.ReadData)
        tcp.DisConnect()
    End Sub

    <Fact>
    Public Sub DisConnect_ThenWrite_ReportsErr_ConErr()
        Dim tcp As ModbusTCP = Connected()
        tcp.DisConnect()
        Assert.False(tcp.Connected)
        infos.Clear()
        ' After DisConnect, a sync write fails and raises exactly one Err_ConErr.
        Assert.False(tcp.WriteSyncData(0, 4, 3))
        Assert.Equal(New Byte() {ModbusTCP.InfoNum.Err_ConErr}, infos.ToArray())
    End Sub

End Class
