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
            tcpAsyCl = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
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
            CallReturnInfo(InfoNum.Err_IP, 255, InfoNum.Err_ConErr)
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
                tcpAsyCl.Receive(tcpSyncClBuffer, tcpSyncClBuffer.Length, SocketFlags.None)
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
    Public Sub WriteAsyncData(ByVal startAddress As UInt64, ByVal length As UInt16, ByVal FunNum As Byte, Optional ByVal dataBuf() As Byte = Nothing)
        ReadSuccess = False
        If (Not (tcpAsyCl Is Nothing) AndAlso tcpAsyCl.Connected) Then
            write_data = CreateReadHeader(FunNum, startAddress, length, FunNum, dataBuf)
            Try
                ' Drops stale bytes, such as a late earlier reply, so they are not taken as the
                ' answer to this request.
                While tcpAsyCl.Available()
                    Dim rec As Integer = tcpAsyCl.Available()
                    Dim recdata(rec - 1) As Byte
                    tcpAsyCl.Receive(recdata)
                End While
                tcpAsyCl.BeginSend(write_data, 0, write_data.Length, SocketFlags.None, AddressOf OnSend, Nothing)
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

                ReDim tcpSyncClBuffer(ReadByteLen - 1)
                ' Zeroed so any bytes not received read as 0.
                For i As Int32 = 0 To ReadByteLen - 1
                    tcpSyncClBuffer(i) = 0
                Next
                RecTimes = 0
                tcpAsyCl.BeginReceive(tcpSyncClBuffer, 0, tcpSyncClBuffer.Length, SocketFlags.None, AddressOf OnReceive, tcpAsyCl)
            Catch ex As Exception

                ' Reconnects only if the failure left the socket disconnected.
                If Not tcpAsyCl.Connected Then
                    Connect()
                End If
            End Try
        End If
    End Sub
    Private Sub OnSend(ByVal result As IAsyncResult)
        If Not result.IsCompleted Then
            CallReturnInfo(255, 255, InfoNum.Err_SendFail)
        End If
    End Sub
    ''' <summary>
    ''' ReadData is cut from the offsets set by the last WriteAsyncData. ReadSuccess is set after
    ''' it, and callers poll that flag.
    ''' </summary>
    Private Sub OnReceive(ByVal result As IAsyncResult)
        If Not result.IsCompleted Then
            ReadSuccess = False
            CallReturnInfo(255, 255, InfoNum.Err_ReadFail)
        Else
            ' A receive that ends with no bytes is the controller closing the connection, not a
            ' reply: the socket is closed so that Connected turns False.
            Dim n As Integer = 0
            Try
                n = CType(result.AsyncState, Socket).EndReceive(result)
            Catch ex As Exception
            End Try
            If n = 0 Then
                CType(result.AsyncState, Socket).Close()
                CallReturnInfo(255, 255, InfoNum.Err_ReadFail)
                Exit Sub
            End If
            ReDim ReadData(DataByteLen - 1)
            Array.Copy(tcpSyncClBuffer, StartByte, ReadData, 0, ReadData.Length)
            ReadSuccess = True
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
