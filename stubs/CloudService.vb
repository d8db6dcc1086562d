''' <summary>
''' Stand-in for the cloud modem service: HTTP POST on 127.0.0.1 with the JSON that NorleNix's
''' Mod_HTTP sends. "server_readConfig" carries a Modbus RTU request frame in hex (CRC included) in
''' params.result; the modem relays it to the controller stand-in and the reply frame comes back in hex
''' in obj.params, with the request's uid. The first client name to read locks the modem until
''' "unlock". Errors: success false and msg hostiderror002 (empty id), 003 (id not registered), 004
''' (locked by another client), 005 (no reply: the frame's CRC is wrong).
''' </summary>
Public Class CloudService

    Public Port As Integer
    Private ReadOnly controller As Controller
    Private ReadOnly hostIds As String()
    ''' <summary>Modem id and the client name that holds it.</summary>
    Private ReadOnly locks As New Dictionary(Of String, String)
    Private listener As HttpListener

    ''' <param name="hostIds">The registered modem ids; all relay to this controller.</param>
    Public Sub New(ByVal controller As Controller, ByVal ParamArray hostIds As String())
        Me.controller = controller
        Me.hostIds = hostIds
    End Sub

    Public Function Start(Optional ByVal port As Integer = 0) As Integer
        Me.Port = If(port = 0, FreePort(), port)
        listener = New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & Me.Port & "/")
        listener.Start()
        Dim t As New Thread(AddressOf Serve)
        t.IsBackground = True
        t.Start()
        Return Me.Port
    End Function

    Public Sub [Stop]()
        If listener IsNot Nothing Then listener.Close()
    End Sub

    Private Sub Serve()
        While True
            Dim ctx As HttpListenerContext
            Try
                ctx = listener.GetContext()
            Catch ex As Exception
                Exit While ' The listener was stopped.
            End Try
            Try
                Dim body As String = New StreamReader(ctx.Request.InputStream, Encoding.UTF8).ReadToEnd()
                Dim answer As JObject
                Try
                    answer = Handle(body)
                Catch ex As Exception
                    answer = Reply(False, "bad request", Nothing, Nothing, Nothing, Nothing)
                End Try
                Dim bytes As Byte() = Encoding.UTF8.GetBytes(answer.ToString(Newtonsoft.Json.Formatting.None))
                ctx.Response.ContentType = "application/json;charset=UTF-8"
                ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
                ctx.Response.Close()
            Catch ex As Exception
                ' The client went away.
            End Try
        End While
    End Sub

    Private Function Handle(ByVal body As String) As JObject
        Dim req As JObject = JObject.Parse(body)
        Dim hostid As String = CStr(req("hostid"))
        Dim method As String = CStr(req("method"))
        Dim p As JObject = TryCast(req("params"), JObject)
        Dim uid As String = If(p Is Nothing, Nothing, CStr(p("uid")))
        If String.IsNullOrEmpty(hostid) Then Return Reply(False, "hostiderror002", uid, hostid, method, Nothing)
        If Array.IndexOf(hostIds, hostid) < 0 Then Return Reply(False, "hostiderror003", uid, hostid, method, Nothing)
        SyncLock locks
            If method = "unlock" Then
                locks.Remove(hostid)
                Return Reply(True, "", uid, hostid, method, Nothing)
            End If
            If method <> "server_readConfig" OrElse p Is Nothing Then Return Reply(False, "unknown method", uid, hostid, method, Nothing)
            Dim name As String = CStr(p("name"))
            If locks.ContainsKey(hostid) AndAlso locks(hostid) <> name Then Return Reply(False, "hostiderror004", uid, hostid, method, Nothing)
            locks(hostid) = name
        End SyncLock
        Dim hex As String = CStr(p("result"))
        Dim frame(hex.Length \ 2 - 1) As Byte
        For i As Integer = 0 To frame.Length - 1
            frame(i) = Convert.ToByte(hex.Substring(2 * i, 2), 16)
        Next
        If frame.Length < 4 OrElse CRC(frame, frame.Length - 2) <> frame(frame.Length - 2) + frame(frame.Length - 1) * 256 Then
            Return Reply(False, "hostiderror005", uid, hostid, method, Nothing)
        End If
        Dim pdu(frame.Length - 4) As Byte
        Array.Copy(frame, 1, pdu, 0, pdu.Length)
        Dim answer As Byte() = controller.Answer(pdu)
        Dim r(answer.Length + 2) As Byte
        r(0) = frame(0)
        answer.CopyTo(r, 1)
        Dim c As Integer = CRC(r, r.Length - 2)
        r(r.Length - 2) = CByte(c And &HFF)
        r(r.Length - 1) = CByte(c >> 8)
        Return Reply(True, "", uid, hostid, method, BitConverter.ToString(r).Replace("-", ""))
    End Function

    Private Shared Function Reply(ByVal success As Boolean, ByVal msg As String, ByVal uid As String, ByVal hostid As String, ByVal method As String, ByVal params As String) As JObject
        Return New JObject(New JProperty("success", success), New JProperty("msg", msg),
            New JProperty("obj", New JObject(New JProperty("uid", uid), New JProperty("hostid", hostid),
                New JProperty("method", method), New JProperty("params", params))))
    End Function

    ''' <summary>Modbus RTU CRC, sent low byte first.</summary>
    Public Shared Function CRC(ByVal buf As Byte(), ByVal length As Integer) As Integer
        Dim c As Integer = &HFFFF
        For i As Integer = 0 To length - 1
            c = c Xor buf(i)
            For b As Integer = 0 To 7
                c = If((c And 1) = 1, (c >> 1) Xor &HA001, c >> 1)
            Next
        Next
        Return c
    End Function

End Class
