''' <summary>
''' The link to the controller that both programs' communication modules use: one Modbus request
''' at a time, by TCP (ModbusTCP) or, with Cloud_Flag set, through the cloud modem service
''' (Mod_HTTP). Requests are Modbus RTU frames with their CRC.
''' </summary>
Public Module Mod_Link

    Public Link_IP As String = "127.0.0.1"
    Public Link_Port As UShort = 502
    Public Link_Slave As Byte = 1
    ''' <summary>Milliseconds a request waits for its reply.</summary>
    Public Link_TimeOut As Integer = 1500
    ''' <summary>Set when the last request was answered, but not as a Modbus reply to it.</summary>
    Public Link_DataError As Boolean
    ''' <summary>Why the last request through the cloud failed, as the service said it, in the current language.</summary>
    Public Link_ErrorText As String = ""
    Private Link_TCP As ModbusTCP
    Private Link_YzID As Int32

    ''' <summary>The cloud settings of Mod_HTTP, which stays Friend.</summary>
    Public Sub Link_SetCloud(ByVal cloud As Boolean, ByVal serverURL As String, ByVal modemID As String)
        Cloud_Flag = cloud
        CloudServer_URL = serverURL
        YunMaoID = modemID
        If GuidStr = "" Then GuidStr = Guid.NewGuid.ToString
    End Sub

    ''' <summary>
    ''' TCP: connects and waits up to Link_TimeOut. Cloud: nothing to open; the first request locks
    ''' the modem for this client.
    ''' </summary>
    Public Function Link_Connect() As Boolean
        Link_Disconnect()
        If Cloud_Flag Then Return True
        Link_TCP = New ModbusTCP(Link_IP, Link_Port)
        Link_TCP.Connect()
        Dim t As Long = Environment.TickCount
        While Not Link_TCP.Connected AndAlso Link_TCP.AsynConnecting AndAlso Environment.TickCount - t < Link_TimeOut
            Threading.Thread.Sleep(10)
        End While
        Return Link_TCP.Connected
    End Function

    ''' <summary>Closes the socket, or unlocks the cloud modem.</summary>
    Public Sub Link_Disconnect()
        If Link_TCP IsNot Nothing Then
            Link_TCP.DisConnect()
            Link_TCP = Nothing
        End If
        If Cloud_Flag Then Unlock_Cloud()
    End Sub

    ''' <summary>Modbus RTU CRC; the frame carries it low byte first.</summary>
    Public Function CRC16(ByVal buf As Byte(), ByVal length As Integer) As UShort
        Dim crc As Integer = &HFFFF
        For i As Integer = 0 To length - 1
            crc = crc Xor buf(i)
            For b As Integer = 0 To 7
                If (crc And 1) = 1 Then
                    crc = (crc >> 1) Xor &HA001
                Else
                    crc >>= 1
                End If
            Next
        Next
        Return CUShort(crc)
    End Function

    ''' <summary>Slave, function and body, then the CRC.</summary>
    Public Function MakeFrame(ByVal funNum As Byte, ByVal body As Byte()) As Byte()
        Dim frame(body.Length + 3) As Byte
        frame(0) = Link_Slave
        frame(1) = funNum
        body.CopyTo(frame, 2)
        Dim crc As UShort = CRC16(frame, frame.Length - 2)
        frame(frame.Length - 2) = CByte(crc And &HFF)
        frame(frame.Length - 1) = CByte(crc >> 8)
        Return frame
    End Function

    ''' <summary>
    ''' Sends one RTU request frame and waits for its reply. Returns the reply's data: the register
    ''' bytes for function 3, the echoed count for 16, or Nothing on failure (Link_DataError
    ''' tells a malformed reply from none).
    ''' </summary>
    Public Function Link_Request(ByVal frame As Byte()) As Byte()
        Link_DataError = False
        Link_ErrorText = ""
        If Cloud_Flag Then Return CloudRequest(frame)
        If Link_TCP Is Nothing Then Return Nothing
        If Not Link_TCP.Connected Then
            ' The controller went away: try again from the next request on.
            If Not Link_TCP.AsynConnecting Then Link_TCP.Connect()
            Return Nothing
        End If
        Link_TCP.WriteAsyncData(0, 0, frame(1), frame)
        Dim t As Long = Environment.TickCount
        While Not Link_TCP.ReadSuccess AndAlso Environment.TickCount - t < Link_TimeOut
            Threading.Thread.Sleep(2)
        End While
        If Not Link_TCP.ReadSuccess OrElse Not Link_TCP.Connected Then Return Nothing
        Return Link_TCP.ReadData
    End Function

    Private Function CloudRequest(ByVal frame As Byte()) As Byte()
        Link_YzID += 1
        Cloud_RetrunData.Retrun_SuccessFlag = False
        Request_CloudData(frame, Link_YzID)
        Dim t As Long = Environment.TickCount
        While Not Cloud_RetrunData.Retrun_SuccessFlag AndAlso Environment.TickCount - t < CloudRequstTimeOut
            Threading.Thread.Sleep(5)
        End While
        If Not Cloud_RetrunData.Retrun_SuccessFlag OrElse Not Cloud_RetrunData.ReadData_SuccessFlag Then
            Link_ErrorText = Cloud_RetrunData.errorMsg
            Return Nothing
        End If
        Dim r As Byte() = Cloud_RetrunData.ReadDataBuf
        If r.Length < 5 OrElse CRC16(r, r.Length - 2) <> (r(r.Length - 2) Or (CInt(r(r.Length - 1)) << 8)) _
            OrElse r(1) <> frame(1) Then
            Link_DataError = True
            Return Nothing
        End If
        If r(1) = 3 Then
            Dim d(r(2) - 1) As Byte
            Array.Copy(r, 3, d, 0, d.Length)
            Return d
        End If
        Dim v(1) As Byte
        Array.Copy(r, 4, v, 0, 2)
        Return v
    End Function

    ''' <summary>Reads count (at most 125) holding registers from start.</summary>
    Public Function Link_Read(ByVal start As UShort, ByVal count As UShort, ByRef values As UShort()) As Boolean
        Dim d As Byte() = Link_Request(MakeFrame(3, {CByte(start >> 8), CByte(start And &HFF), CByte(count >> 8), CByte(count And &HFF)}))
        If d Is Nothing Then Return False
        If d.Length < count * 2 Then
            Link_DataError = True
            Return False
        End If
        ReDim values(count - 1)
        For i As Integer = 0 To count - 1
            values(i) = CUShort(d(2 * i)) << 8 Or d(2 * i + 1)
        Next
        Return True
    End Function

    ''' <summary>Writes values (at most 120) to the registers from start, by function 16.</summary>
    Public Function Link_Write(ByVal start As UShort, ByVal values As UShort()) As Boolean
        Dim body(4 + values.Length * 2) As Byte
        body(0) = CByte(start >> 8) : body(1) = CByte(start And &HFF)
        body(2) = CByte(values.Length >> 8) : body(3) = CByte(values.Length And &HFF)
        body(4) = CByte(values.Length * 2)
        For i As Integer = 0 To values.Length - 1
            body(5 + 2 * i) = CByte(values(i) >> 8)
            body(6 + 2 * i) = CByte(values(i) And &HFF)
        Next
        Return Link_Request(MakeFrame(16, body)) IsNot Nothing
    End Function

    ''' <summary>Reads values.Length registers from start, at most 120 a request.</summary>
    Public Function Link_ReadBlock(ByVal start As Integer, ByVal values As UShort()) As Boolean
        For p As Integer = 0 To values.Length - 1 Step 120
            Dim part As UShort() = Nothing
            If Not Link_Read(CUShort(start + p), CUShort(Math.Min(120, values.Length - p)), part) Then Return False
            part.CopyTo(values, p)
        Next
        Return True
    End Function

    ''' <summary>Writes values from start, at most 120 registers a request.</summary>
    Public Function Link_WriteBlock(ByVal start As Integer, ByVal values As UShort()) As Boolean
        For p As Integer = 0 To values.Length - 1 Step 120
            Dim part(Math.Min(120, values.Length - p) - 1) As UShort
            Array.Copy(values, p, part, 0, part.Length)
            If Not Link_Write(CUShort(start + p), part) Then Return False
        Next
        Return True
    End Function

End Module
