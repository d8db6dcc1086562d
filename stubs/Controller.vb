''' <summary>
''' Stand-in for the genset controller: a Modbus TCP server on 127.0.0.1. It keeps 65536 holding
''' registers as they are written and answers functions 3 (read registers), 6 (write one register)
''' and 16 (write registers), with exception replies for anything else. Its starting image comes
''' from stubs/&lt;model&gt;.txt; its live registers change every second.
''' </summary>
Public Class Controller

    Public Registers(65535) As UShort
    Public Port As Integer
    Private listener As TcpListener
    Private ReadOnly clients As New List(Of TcpClient)
    Private stopped As Boolean
    Private liveTimer As Timer
    ''' <summary>Live registers: address and what it does, "counter" or "wander centre span".</summary>
    Private ReadOnly live As New Dictionary(Of Integer, String())
    Private ReadOnly rnd As New Random()

    ''' <summary>Loads stubs/&lt;model&gt;.txt from beside this program.</summary>
    Public Sub New(Optional ByVal model As String = "HGM9520")
        LoadImage(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, model & ".txt"))
    End Sub

    ''' <summary>
    ''' Lines "address = value ..." (decimal or &amp;H hex; several values fill the registers that
    ''' follow), "live address = counter [wrap]" (back to 0 at wrap),
    ''' "live address = wander centre span"; '#' starts a comment.
    ''' </summary>
    Private Sub LoadImage(ByVal imageFile As String)
        For Each raw As String In File.ReadAllLines(imageFile)
            Dim line As String = raw.Split("#"c)(0).Trim()
            If line = "" Then Continue For
            Dim parts As String() = line.Split("="c)
            Dim left As String() = parts(0).Trim().Split(" "c)
            Dim right As String() = parts(1).Trim().Split(New Char() {" "c, ","c}, StringSplitOptions.RemoveEmptyEntries)
            Dim address As Integer = CInt(Val(left(left.Length - 1)))
            If left(0) = "live" Then
                live(address) = right
                If right(0) = "wander" Then Registers(address) = CUShort(Val(right(1)) And &HFFFF)
            Else
                For i As Integer = 0 To right.Length - 1
                    Registers(address + i) = CUShort(CInt(Val(right(i))) And &HFFFF)
                Next
            End If
        Next
    End Sub

    Private Sub Tick(ByVal state As Object)
        SyncLock Registers
            For Each kv As KeyValuePair(Of Integer, String()) In live
                If kv.Value(0) = "counter" Then
                    Dim wrap As Integer = If(kv.Value.Length > 1, CInt(Val(kv.Value(1))), 65536)
                    Registers(kv.Key) = CUShort((Registers(kv.Key) + 1) Mod wrap)
                ElseIf kv.Value(0) = "wander" Then
                    Dim span As Integer = CInt(Val(kv.Value(2)))
                    Registers(kv.Key) = CUShort((CInt(Val(kv.Value(1))) + rnd.Next(-span, span + 1)) And &HFFFF)
                End If
            Next
        End SyncLock
    End Sub

    ''' <summary>Listens on 127.0.0.1 and the given port, or a free one for 0; returns the port.</summary>
    Public Function Start(Optional ByVal port As Integer = 0) As Integer
        listener = New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Me.Port = CType(listener.LocalEndpoint, IPEndPoint).Port
        liveTimer = New Timer(AddressOf Tick, Nothing, 1000, 1000)
        Dim t As New Thread(AddressOf AcceptLoop)
        t.IsBackground = True
        t.Start()
        Return Me.Port
    End Function

    Public Sub [Stop]()
        If liveTimer IsNot Nothing Then liveTimer.Dispose()
        If listener IsNot Nothing Then listener.Stop()
        SyncLock clients
            stopped = True
            For Each c As TcpClient In clients
                c.Close()
            Next
            clients.Clear()
        End SyncLock
    End Sub

    Private Sub AcceptLoop()
        Try
            While True
                Dim c As TcpClient = listener.AcceptTcpClient()
                SyncLock clients
                    ' A client accepted as Stop ran is closed, not served.
                    If stopped Then
                        c.Close()
                        Exit While
                    End If
                    clients.Add(c)
                End SyncLock
                Dim t As New Thread(AddressOf Serve)
                t.IsBackground = True
                t.Start(c)
            End While
        Catch ex As Exception
            ' The listener was stopped.
        End Try
    End Sub

    ''' <summary>One client: MBAP header (transaction, protocol, length, unit), then the request.</summary>
    Private Sub Serve(ByVal o As Object)
        Dim c As TcpClient = CType(o, TcpClient)
        Try
            Dim s As NetworkStream = c.GetStream()
            Dim head(6) As Byte
            While ReadAll(s, head)
                Dim length As Integer = head(4) * 256 + head(5)
                If length < 2 Then Exit While
                Dim pdu(length - 2) As Byte
                If Not ReadAll(s, pdu) Then Exit While
                Dim reply As Byte() = Answer(pdu)
                Dim frame(6 + reply.Length) As Byte
                Array.Copy(head, frame, 4)
                frame(4) = CByte((reply.Length + 1) >> 8)
                frame(5) = CByte((reply.Length + 1) And &HFF)
                frame(6) = head(6)
                reply.CopyTo(frame, 7)
                s.Write(frame, 0, frame.Length)
            End While
        Catch ex As Exception
            ' The client went away or the stand-in was stopped.
        End Try
        SyncLock clients
            clients.Remove(c)
        End SyncLock
        c.Close()
    End Sub

    Private Shared Function ReadAll(ByVal s As Stream, ByVal buf As Byte()) As Boolean
        Dim n As Integer = 0
        While n < buf.Length
            Dim r As Integer = s.Read(buf, n, buf.Length - n)
            If r <= 0 Then Return False
            n += r
        End While
        Return True
    End Function

    ''' <summary>
    ''' Answers one request (function code and data, no address or checksum) from the registers:
    ''' the reply in the same form, or function + &amp;H80 and an exception code (1 illegal function,
    ''' 2 illegal address, 3 illegal value).
    ''' </summary>
    Public Function Answer(ByVal pdu As Byte()) As Byte()
        Dim fn As Byte = pdu(0)
        If pdu.Length < 5 Then Return {CByte(fn Or &H80), 3}
        Dim address As Integer = pdu(1) * 256 + pdu(2)
        Dim value As Integer = pdu(3) * 256 + pdu(4)
        SyncLock Registers
            Select Case fn
                Case 3
                    If value < 1 OrElse value > 125 Then Return {CByte(fn Or &H80), 3}
                    If address + value > 65536 Then Return {CByte(fn Or &H80), 2}
                    Dim r(1 + value * 2) As Byte
                    r(0) = fn
                    r(1) = CByte(value * 2)
                    For i As Integer = 0 To value - 1
                        r(2 + 2 * i) = CByte(Registers(address + i) >> 8)
                        r(3 + 2 * i) = CByte(Registers(address + i) And &HFF)
                    Next
                    Return r
                Case 6
                    Registers(address) = CUShort(value)
                    Return pdu.Take(5).ToArray()
                Case 16
                    If value < 1 OrElse value > 123 OrElse pdu.Length < 6 + value * 2 OrElse pdu(5) <> value * 2 Then Return {CByte(fn Or &H80), 3}
                    If address + value > 65536 Then Return {CByte(fn Or &H80), 2}
                    For i As Integer = 0 To value - 1
                        Registers(address + i) = CUShort(pdu(6 + 2 * i) * 256 + pdu(7 + 2 * i))
                    Next
                    Return pdu.Take(5).ToArray()
            End Select
        End SyncLock
        Return {CByte(fn Or &H80), 1}
    End Function

End Class
