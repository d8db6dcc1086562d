''' <summary>Mod_Link by TCP and through the cloud modem stand-in, which relays to the controller stand-in.</summary>
Public Class LinkTests
    Implements IDisposable

    Private ReadOnly ctl As New Controller("HGM9520")
    Private ReadOnly cloud As New CloudService(ctl, "10001")
    Private ReadOnly url As String

    Public Sub New()
        ' Start without a port picks a free one, which ConnectByTCP later reads from ctl.Port.
        ctl.Start()
        url = "http://127.0.0.1:" & cloud.Start() & "/"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Link state is module-wide, so cloud is switched off and the link closed before the next
        ' test starts.
        Link_SetCloud(False, "", "")
        Link_Disconnect()
        cloud.Stop()
        ctl.Stop()
    End Sub

    Private Sub ConnectByTCP()
        Link_SetCloud(False, "", "")
        Link_IP = "127.0.0.1"
        Link_Port = CUShort(ctl.Port)
        Assert.True(Link_Connect())
    End Sub

    <Fact>
    Public Sub Read_ThroughTheCloud_GivesTheSameRegistersAsTCP()
        ConnectByTCP()
        Dim byTCP As UShort() = Nothing
        ' Link_Read(start, count, values) fills values with count registers from start and reports
        ' success.
        Assert.True(Link_Read(0, 4, byTCP))
        ' The TCP link is closed before cloud is switched on, so the second read can only go
        ' through the relay.
        Link_Disconnect()
        Link_SetCloud(True, url, "10001")
        Dim byCloud As UShort() = Nothing
        Assert.True(Link_Read(0, 4, byCloud))
        Assert.Equal(ctl.Registers.Take(4).ToArray(), byCloud)
        Assert.Equal(byTCP, byCloud)
    End Sub

    <Fact>
    Public Sub Read_ControllerGone_FailsUntilItIsBack()
        ConnectByTCP()
        ctl.Stop()
        Dim values As UShort() = Nothing
        Assert.False(Link_Read(0, 4, values))
        Dim back As New Controller("HGM9520")
        back.Start(ctl.Port)
        Dim t As Long = Environment.TickCount
        While Not Link_Read(0, 4, values) AndAlso Environment.TickCount - t < 5000
            Threading.Thread.Sleep(20)
        End While
        back.Stop()
        Assert.Equal(back.Registers.Take(4).ToArray(), values)
    End Sub

    <Fact>
    Public Sub Read_LockedByAnotherClient_FailsWithTheLockText()
        NorleNix.Common.Language = NorleNix.Common._Language.English
        Link_SetCloud(True, url, "10001")
        Dim values As UShort() = Nothing
        GuidStr = "client A"
        Assert.True(Link_Read(0, 4, values))
        GuidStr = "client B"
        Assert.False(Link_Read(0, 4, values))
        Assert.Equal("Locking by other devices...", Link_ErrorText)
    End Sub

    <Fact>
    Public Sub HttpUploadFile_SendsEachFieldsValueAsItIs()
        Dim listener As New Net.HttpListener
        ' Binding port 0 gets a free port from the system, which is released at once so
        ' HttpListener can take it.
        Dim free As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        free.Start()
        Dim at As String = "http://127.0.0.1:" & CType(free.LocalEndpoint, Net.IPEndPoint).Port & "/"
        free.Stop()
        listener.Prefixes.Add(at)
        listener.Start()
        Dim body As String = Nothing, boundary As String = Nothing
        Dim serve As New Threading.Thread(Sub()
                                              Dim c As Net.HttpListenerContext = listener.GetContext()
                                              ' The multipart boundary is the text after "=" in
                                              ' Content-Type.
                                              boundary = c.Request.ContentType.Split("="c)(1)
                                              body = New IO.StreamReader(c.Request.InputStream).ReadToEnd()
                                              Dim ok As Byte() = Text.Encoding.UTF8.GetBytes("ok")
                                              c.Response.OutputStream.Write(ok, 0, ok.Length)
                                              c.Response.Close()
                                          End Sub)
        serve.Start()
        Dim fields As New Dictionary(Of String, String)
        fields.Add("a", "1")
        fields.Add("b", "2")
        Assert.Equal("ok", HttpUploadFile(at, fields, Nothing))
        serve.Join()
        listener.Stop()
        ' Each field's value follows a blank line and is followed by a boundary line. The last
        ' value ends with the closing boundary "--", so "1" and "2" arrive unchanged.
        Assert.Contains(vbCrLf & vbCrLf & "1" & vbCrLf & "--" & boundary & vbCrLf, body)
        Assert.EndsWith(vbCrLf & vbCrLf & "2" & vbCrLf & "--" & boundary & "--" & vbCrLf, body)
    End Sub

End Class
