Imports System
Imports System.Net.Sockets
Imports System.Net
Imports System.Threading


''' <summary>
''' Modbus TCP client on one socket. Connection and I/O outcomes are reported through OnRetrunInfo;
''' 255 in id and funNum means the report is not tied to a request.
''' </summary>
Public Class ModbusTCP
    Private tcpAsyCl As Socket
    Private tcpSyncBuffer() As Byte
    Private _connected As Boolean = False
    ''' <summary>
    ''' Shared, so the Timeout property changes it for every instance. It only takes effect at the
    ''' next Connect, where it becomes the socket send and receive timeout.
    ''' </summary>
    Private Shared _timeout As UShort = 1000
    Private _ip As String
    Private _port As UShort = 502
    Private write_data() As Byte
    Private Shared connectDone As New ManualResetEvent(False)
    Private tcpSyncClBuffer(256) As Byte
    Private ReadByteLen As UShort = 2
    Private StartByte As UShort = 9
    Private DataByteLen As UShort = 2
    Public Delegate Sub RetrunInfo(ByVal id As UShort, ByVal funNum As Byte, ByVal ErrorNum As Byte)
    Public Event OnRetrunInfo As RetrunInfo
    Enum InfoNum
        Ok_Connect = 0
        Err_IP = 1 'IP地址异常
        Err_ConTimeout = 2 'Connect超时
        Err_ConErr = 3 '未建立连接
        Err_SendFail = 4 '发送数据失败
        Err_ReadFail = 5 '读取数据失败
    End Enum
    Public Sub New(ByVal ip As String, ByVal port As UShort)
        _ip = ip
        _port = port
    End Sub
    Public AsynConnecting As Boolean = False
    ''' <summary>
    ''' Returns before the connection exists, and yields False even when the attempt has started.
    ''' The result arrives as Ok_Connect or Err_ConErr from ConnectCallback on a pool thread.
    ''' </summary>
    Public Function Connect() As Boolean
        Try
            Dim remoteAddress As IPAddress
            If Not IPAddress.TryParse(_ip, remoteAddress) Then
                CallReturnInfo(255, 255, InfoNum.Err_IP)
                Return False
            End If
            ' An earlier socket, from a failed attempt or before a reconnect, is closed, not left open.
            If tcpAsyCl IsNot Nothing Then tcpAsyCl.Close()
            tcpAsyCl = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
            Receiving = False
            ' These timeouts apply to synchronous Send and Receive only, not to BeginConnect or
            ' BeginReceive.
            tcpAsyCl.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.SendTimeout, _timeout)
            tcpAsyCl.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReceiveTimeout, _timeout)
            Dim remoteEP As New IPEndPoint(remoteAddress, _port)
            AsynConnecting = True
            tcpAsyCl.BeginConnect(remoteEP, AddressOf ConnectCallback, tcpAsyCl)
        Catch ex As Exception
            _connected = False
            Return False
        End Try
    End Function
    Private Sub ConnectCallback(ByVal ar As IAsyncResult)
        AsynConnecting = False
        Dim client As Socket
        client = CType(ar.AsyncState, Socket)
        ' OnRetrunInfo is raised on the callback thread, so UI handlers must marshal to the form.
        If client.Connected() Then
            CallReturnInfo(255, 255, InfoNum.Ok_Connect)
            client.EndConnect(ar)
        Else
            CallReturnInfo(255, 255, InfoNum.Err_ConErr)
            Try
                If client IsNot Nothing Then
                    client.EndConnect(ar)
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub
    Protected Overridable Sub CallReturnInfo(ByVal id As UShort, ByVal funNum As Byte, ByVal InfoNum As Byte)
        RaiseEvent OnRetrunInfo(id, funNum, InfoNum)
    End Sub
    ''' <summary>
    ''' Builds an MBAP header plus PDU. Without dataBuf: id 3, function 3, address &amp;H10, count 2
    ''' gives 00 03 00 00 00 06 00 03 00 10 00 02. With dataBuf, its last two bytes are dropped and
    ''' the rest follows the 6-byte header. An 8-byte dataBuf yields 12 bytes. More than 257 bytes
    ''' overflows the length byte.
    ''' </summary>
    Private Function CreateReadHeader(ByVal id As UShort, ByVal startAddress As UInt64, ByVal length As UInt16, ByVal FunNum As Byte, Optional ByVal dataBuf() As Byte = Nothing) As Byte()
        Dim head As Byte()
        If dataBuf IsNot Nothing Then
            ReDim head(5 + dataBuf.Length - 2)
            head(0) = CType(id >> 8, Byte)
            head(1) = CType(id And &HFF, Byte)
            head(2) = 0
            head(3) = 0
            head(4) = 0
            head(5) = CType(dataBuf.Length - 2, Byte)
            For i As Int32 = 0 To dataBuf.Length - 2 - 1
                head(6 + i) = dataBuf(i)
            Next
        Else
            ReDim head(11)
            head(0) = CType(id >> 8, Byte)
            head(1) = CType(id And &HFF, Byte)
            head(2) = 0
            head(3) = 0
            head(4) = 0
            head(5) = 6
            head(6) = 0
            head(7) = FunNum
            head(8) = CType(startAddress >> 8, Byte)
            head(9) = CType(startAddress And &HFF, Byte)
            head(10) = CType(length >> 8, Byte)
            head(11) = CType(length And &HFF, Byte)
        End If
        Return head
    End Function
    ''' <summary>
    ''' Sends only, using FunNum as the transaction id. ReadSyncData must follow, because it sizes
    ''' the reply from write_data.
    ''' </summary>
    Public Function WriteSyncData(ByVal startAddress As UInt16, ByVal length As UInt16, ByVal FunNum As Byte) As Boolean
        If (Not (tcpAsyCl Is Nothing) AndAlso tcpAsyCl.Connected) Then
            write_data = CreateReadHeader(FunNum, startAddress, length, FunNum)
            Try
                tcpAsyCl.Send(write_data, write_data.Length, SocketFlags.None)
                Return True
            Catch ex As Exception
                CallReturnInfo(FunNum, FunNum, InfoNum.Err_SendFail)
                Return False
            End Try
        Else
            _connected = False
            CallReturnInfo(InfoNum.Err_ConTimeout, FunNum, InfoNum.Err_ConErr)
            Return False
        End If
    End Function
    Public Function ReadSyncData(ByRef inData() As Byte) As Boolean
        ' Reply size comes from the request, using only the low byte of the register count. For
        ' function 3 with count 10, 29 bytes are read and 20 data bytes start at offset 9.
        Select Case write_data(7)
            Case 3
                ReadByteLen = (write_data(11) * 2) + 9
                StartByte = 9
                DataByteLen = write_data(11) * 2
            Case 6
                ReadByteLen = 12
                StartByte = 10
                DataByteLen = 2
            Case 5
                ReadByteLen = 12
                StartByte = 10
                DataByteLen = 2
            Case Else
                ReadByteLen = (write_data(11) * 2) + 9
                StartByte = 9
                DataByteLen = write_data(11) * 2
        End Select
        If (Not (tcpAsyCl Is Nothing) AndAlso tcpAsyCl.Connected) Then
            Try

                ReDim tcpSyncClBuffer(ReadByteLen - 1)
                ' The reply may come in more than one segment: received until its MBAP length is in.
                Dim got As Integer = 0, n As Integer
                Do
                    n = tcpAsyCl.Receive(tcpSyncClBuffer, got, tcpSyncClBuffer.Length - got, SocketFlags.None)
                    got += n
                Loop While n > 0 AndAlso got < ReplyLength(tcpSyncClBuffer, got)
                ' The connection closed first, or an exception reply (function + &H80): no data.
                If got < ReplyLength(tcpSyncClBuffer, got) OrElse (tcpSyncClBuffer(7) And &H80) <> 0 Then
                    CallReturnInfo(write_data(7), write_data(7), InfoNum.Err_ReadFail)
                    Return False
                End If
                ReDim inData(DataByteLen - 1)
                Array.Copy(tcpSyncClBuffer, StartByte, inData, 0, inData.Length)
                Return True
            Catch ex As Exception
                CallReturnInfo(write_data(7), write_data(7), InfoNum.Err_ReadFail)
                Return False
            End Try
        Else
            _connected = False
            CallReturnInfo(33, write_data(7), InfoNum.Err_ConErr)
            Return False
        End If
    End Function
    Public ReadData As Byte()
    Public ReadSuccess As Boolean = False
    Public RecTimes As Byte = 0
    ''' <summary>
    ''' One request of WriteAsyncData and its reply: its own transaction id, buffer and offsets, so a
    ''' later request does not change them under the receive callback. Count is the bytes received.
    ''' </summary>
    Private Class ReplyState
        Public Client As Socket
        Public Id As UShort
        Public Buffer() As Byte
        Public StartByte As UShort
        Public DataByteLen As UShort
        Public Count As Integer
    End Class
    ''' <summary>The request now waiting for its reply.</summary>
    Private Reply As ReplyState
    ''' <summary>Set while a BeginReceive is outstanding; only one is, so bytes arrive in order.</summary>
    Private Receiving As Boolean
    Private LastId As UShort
    ''' <summary>
    ''' The length of the reply at the start of buf, of which count bytes are in: 6 plus the MBAP
    ''' header's length, at most buf's length; buf's length until the header is in.
    ''' </summary>
    Private Shared Function ReplyLength(ByVal buf() As Byte, ByVal count As Integer) As Integer
        If count < 6 Then Return buf.Length
        Return Math.Min(buf.Length, 6 + (CInt(buf(4)) << 8 Or buf(5)))
    End Function
    Public Sub WriteAsyncData(ByVal startAddress As UInt64, ByVal length As UInt16, ByVal FunNum As Byte, Optional ByVal dataBuf() As Byte = Nothing)
        ReadSuccess = False
        If (Not (tcpAsyCl Is Nothing) AndAlso tcpAsyCl.Connected) Then
            ' Each request has its own transaction id, so a late reply to an earlier one is told apart.
            LastId = CUShort((LastId + 1) And &HFFFF)
            write_data = CreateReadHeader(LastId, startAddress, length, FunNum, dataBuf)
            Try
                ' Drops stale bytes, such as a late earlier reply, so they are not taken as the
                ' answer to this request.
                While tcpAsyCl.Available()
                    Dim rec As Integer = tcpAsyCl.Available()
                    Dim recdata(rec - 1) As Byte
                    tcpAsyCl.Receive(recdata)
                End While
                tcpAsyCl.BeginSend(write_data, 0, write_data.Length, SocketFlags.None, AddressOf OnSend, tcpAsyCl)
                ' Function 5 and 6 replies echo the request: 12 bytes, with the value at offsets
                ' 10–11.
                Select Case write_data(7)
                    Case 3, 4
                        ReadByteLen = (write_data(11) * 2) + 9
                        StartByte = 9
                        DataByteLen = write_data(11) * 2
                    Case 5, 6
                        ReadByteLen = 12
                        StartByte = 10
                        DataByteLen = 2
                    Case 9
                        ReadByteLen = 14
                        StartByte = 12
                        DataByteLen = 2
                    Case 10
                        ReadByteLen = write_data(12) + 13
                        StartByte = 6
                        DataByteLen = write_data(12) + 7
                    Case Else
                        ReadByteLen = (write_data(11) * 2) + 9
                        StartByte = 9
                        DataByteLen = write_data(11) * 2
                End Select

                Dim st As New ReplyState
                st.Client = tcpAsyCl
                st.Id = LastId
                ' At least 260 bytes, the largest Modbus TCP reply, so a late reply to an earlier
                ' request fits too.
                ReDim st.Buffer(Math.Max(260, ReadByteLen) - 1)
                ' Zeroed so any bytes not received read as 0.
                For i As Int32 = 0 To st.Buffer.Length - 1
                    st.Buffer(i) = 0
                Next
                st.StartByte = StartByte
                st.DataByteLen = DataByteLen
                RecTimes = 0
                SyncLock Me
                    Reply = st
                    ReadSuccess = False
                    ' A receive still outstanding for an earlier request takes this reply and hands
                    ' it on (OnReceive).
                    If Not Receiving Then
                        tcpAsyCl.BeginReceive(st.Buffer, 0, st.Buffer.Length, SocketFlags.None, AddressOf OnReceive, st)
                        Receiving = True
                    End If
                End SyncLock
            Catch ex As Exception
                CallReturnInfo(FunNum, FunNum, InfoNum.Err_SendFail)

                ' Reconnects only if the failure left the socket disconnected.
                If Not tcpAsyCl.Connected Then
                    Connect()
                End If
            End Try
        End If
    End Sub
    Private Sub OnSend(ByVal result As IAsyncResult)
        Try
            CType(result.AsyncState, Socket).EndSend(result)
        Catch ex As Exception
            CallReturnInfo(255, 255, InfoNum.Err_SendFail)
        End Try
    End Sub
    ''' <summary>
    ''' ReadData is cut from the reply with the offsets of the request it answers. ReadSuccess is set
    ''' after it, and callers poll that flag.
    ''' </summary>
    Private Sub OnReceive(ByVal result As IAsyncResult)
        Dim st As ReplyState = CType(result.AsyncState, ReplyState)
        If Not result.IsCompleted Then
            ReadSuccess = False
            CallReturnInfo(255, 255, InfoNum.Err_ReadFail)
        Else
            ' A receive that ends with no bytes, or fails, is the controller closing or resetting
            ' the connection, not a reply: the socket is closed so that Connected turns False.
            Dim n As Integer = 0
            Try
                n = st.Client.EndReceive(result)
            Catch ex As Exception
            End Try
            SyncLock Me
                ' A socket since closed or replaced by Connect.
                If st.Client IsNot tcpAsyCl Then Exit Sub
                Receiving = False
                If n = 0 Then
                    st.Client.Close()
                    CallReturnInfo(255, 255, InfoNum.Err_ReadFail)
                    Exit Sub
                End If
                ' The bytes go to the request now waiting, which may be newer than st.
                Dim cur As ReplyState = Reply
                If cur IsNot st Then
                    n = Math.Min(n, cur.Buffer.Length - cur.Count)
                    Array.Copy(st.Buffer, st.Count, cur.Buffer, cur.Count, n)
                End If
                cur.Count += n
                Dim len As Integer = ReplyLength(cur.Buffer, cur.Count)
                While cur.Count >= len AndAlso (CInt(cur.Buffer(0)) << 8 Or cur.Buffer(1)) <> cur.Id
                    ' A late reply to an earlier request: dropped, and what follows it kept.
                    cur.Count -= len
                    Array.Copy(cur.Buffer, len, cur.Buffer, 0, cur.Buffer.Length - len)
                    Array.Clear(cur.Buffer, cur.Buffer.Length - len, len)
                    len = ReplyLength(cur.Buffer, cur.Count)
                End While
                If cur.Count < len Then
                    ' The reply comes in more than one segment: the rest is received.
                    Try
                        cur.Client.BeginReceive(cur.Buffer, cur.Count, cur.Buffer.Length - cur.Count, SocketFlags.None, AddressOf OnReceive, cur)
                        Receiving = True
                    Catch ex As Exception
                        CallReturnInfo(255, 255, InfoNum.Err_ReadFail)
                    End Try
                ElseIf (cur.Buffer(7) And &H80) <> 0 Then
                    ' An exception reply (function + &H80): the controller refused the request.
                    CallReturnInfo(255, 255, InfoNum.Err_ReadFail)
                Else
                    ReDim ReadData(cur.DataByteLen - 1)
                    Array.Copy(cur.Buffer, cur.StartByte, ReadData, 0, ReadData.Length)
                    ReadSuccess = True
                End If
            End SyncLock
        End If
    End Sub
    Public Sub DisConnect()
        Dispose()
    End Sub
    Protected Sub Dispose()
        If Not tcpAsyCl Is Nothing Then
            If tcpAsyCl.Connected Then
                Try
                    tcpAsyCl.Shutdown(SocketShutdown.Both)
                Catch ex As Exception
                End Try
            End If
            ' Setting the field to Nothing makes Connected False, so later writes report
            ' Err_ConErr instead of using a closed socket.
            tcpAsyCl.Close()
            tcpAsyCl = Nothing
        End If
    End Sub
    Public ReadOnly Property Connected() As Boolean
        Get
            If (Not tcpAsyCl Is Nothing AndAlso tcpAsyCl.Connected) Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property
    Public Property Timeout() As UShort
        Set(ByVal value As UShort)
            _timeout = value
        End Set
        Get
            Return _timeout
        End Get
    End Property
End Class
