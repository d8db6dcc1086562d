''' <summary>
''' The link to the controller, through NorleNix's Mod_Link (TCP, or the cloud service with
''' Cloud_Flag set). FrmMain's Timer1 calls ComTick, which polls the live registers and serves the
''' ComCmd flags; the register addresses are the Consts in Define.
''' </summary>
Module Mod_Communication

    ''' <summary>The user connected and has not disconnected since.</summary>
    Public ComConnected As Boolean

    ''' <summary>Connects as the settings say and reads the live registers once.</summary>
    Public Function ComConnect() As Boolean
        ComConnected = Link_Connect()
        Com_Err = Not ComConnected
        If ComConnected Then ReadLive()
        Return ComConnected AndAlso Not Com_Err
    End Function

    ''' <summary>Closes the socket, or unlocks the cloud modem.</summary>
    Public Sub ComDisconnect()
        ComConnected = False
        Link_Disconnect()
    End Sub

    ''' <summary>One tick of FrmMain's timer: the live registers, then the requests in ComCmd.</summary>
    Public Sub ComTick()
        If Not ComConnected Then Exit Sub
        If Not ReadLive() Then Exit Sub
        If ComCmd.RModeConfig Then
            If LinkDone(Link_ReadBlock(ModConfig_Addr, ModConfig)) Then ComCmd.RModeConfig = False
        End If
        If ComCmd.ReadConfig Then
            ComCmd.ReadConfig = False
            If ReadConfig() Then
                ReadWriteFlag = True
                FrmMain.TogglePages()
                ' A modal dialog toggles a page's Enabled too under Mono: from then on that keeps the edits.
                ReadWriteFlag = False
            Else
                MsgBox(Info(info_Text.读取配置数据错误), MsgBoxStyle.Exclamation, Info(info_Text.错误))
            End If
        End If
        If ComCmd.WriteConfig Then
            ComCmd.WriteConfig = False
            ReadWriteFlag = False
            FrmMain.TogglePages()
            WriteConfig()
        End If
        If ComCmd.RemoteOut Then
            ' The output word is written back with the one bit changed; the controller switches the output.
            ComCmd.RemoteOut = False
            LinkDone(Link_WriteBlock(RealTimeData_Addr + 37, {SharedFun.BitSet(ComCmd.RemoteOutOn, RealTimeData(37), ComCmd.RemoteOutBit)}))
        End If
    End Sub

    ''' <summary>
    ''' Reads RealTimeData and RealTimeData_AIN8; the model's names follow RealTimeData(170).
    ''' </summary>
    Public Function ReadLive() As Boolean
        If Not LinkDone(Link_ReadBlock(RealTimeData_Addr, RealTimeData) AndAlso Link_ReadBlock(RealTimeData_AIN8_Addr, RealTimeData_AIN8)) Then Return False
        MonitoringControl.ConName = "HGM" & RealTimeData(170)
        InitValue(0) = MonitoringControl.ConName
        Return True
    End Function

    ''' <summary>
    ''' Reads the configuration into ModConfig and IndataConfig, and the names, decoded by
    ''' Frm_AIN8_Minitor.GetSensorName, into Config_string.
    ''' </summary>
    Public Function ReadConfig() As Boolean
        If Not LinkDone(Link_ReadBlock(ModConfig_Addr, ModConfig)) Then Return False
        For i As Integer = 0 To ModConfig.Length - 1
            IndataConfig(i) = ModConfig(i)
        Next
        ' ValueType, not Object: Visual Basic hands a method a copy of a structure boxed in an Object.
        Dim names As ValueType = Config_string
        For n As Integer = 0 To 20
            GetType(_Config_string).GetField(NameField(n)).SetValue(names, Trim(Frm_AIN8_Minitor.GetSensorName(NameWord(n))))
        Next
        Config_string = names
        Return True
    End Function

    ''' <summary>
    ''' Encodes the names of Config_string into IndataConfig, writes IndataConfig to the controller,
    ''' and on success ModConfig takes the written words.
    ''' </summary>
    Public Function WriteConfig() As Boolean
        Dim names As Object = Config_string
        For n As Integer = 0 To 20
            ' A name that was neither read nor edited (Nothing) keeps the words read with it.
            Dim name As String = GetType(_Config_string).GetField(NameField(n)).GetValue(names)
            If name Is Nothing Then Continue For
            Dim w As UShort() = EncodeName(name)
            For i As Integer = 0 To 9
                IndataConfig(NameWord(n) + i) = w(i)
            Next
        Next
        Dim v(ModConfig.Length - 1) As UShort
        For i As Integer = 0 To v.Length - 1
            v(i) = CUShort(IndataConfig(i) And &HFFFF)
        Next
        If Not LinkDone(Link_WriteBlock(ModConfig_Addr, v)) Then Return False
        v.CopyTo(ModConfig, 0)
        Return True
    End Function

    ''' <summary>Config_string's field of name n: inputs 1 to 13, then AIN8 sensors 1 to 8.</summary>
    Public Function NameField(ByVal n As Integer) As String
        If n < 13 Then Return "开关量输入口" & (n + 1) & "显示字符串"
        Return "扩展AIN8模块可编程传感器" & (n - 12) & "显示字符串"
    End Function

    ''' <summary>The ModConfig index of name n's first word.</summary>
    Public Function NameWord(ByVal n As Integer) As Integer
        If n < 13 Then Return Config_InputName + 10 * n
        Return Config_AIN8Name + 10 * (n - 13)
    End Function

    ''' <summary>
    ''' The inverse of GetSensorName: up to 20 bytes, first byte of each word in its low half. A
    ''' character of StrWord, OtherStrWord or LabelStrWord (n-th, end to end) takes the two bytes
    ''' 250 + n \ 256 and n Mod 256, an ASCII character one byte; spaces fill the rest.
    ''' </summary>
    Public Function EncodeName(ByVal name As String) As UShort()
        Dim table As String = StrWord & OtherStrWord & LabelStrWord
        Dim b As New List(Of Byte)
        For Each c As Char In name
            Dim n As Integer = table.IndexOf(c)
            If n >= 0 AndAlso b.Count <= 18 Then
                b.Add(CByte(250 + n \ 256))
                b.Add(CByte(n Mod 256))
            ElseIf AscW(c) < 128 AndAlso b.Count <= 19 Then
                b.Add(CByte(AscW(c)))
            End If
        Next
        While b.Count < 20
            b.Add(32)
        End While
        Dim w(9) As UShort
        For i As Integer = 0 To 9
            w(i) = CUShort(b(2 * i) Or (CInt(b(2 * i + 1)) << 8))
        Next
        Return w
    End Function

    ''' <summary>Sets Com_Err on no answer, ComData_Err on a malformed one, and clears both when answered.</summary>
    Private Function LinkDone(ByVal ok As Boolean) As Boolean
        ComData_Err = Not ok AndAlso Link_DataError
        Com_Err = Not ok AndAlso Not Link_DataError
        Return ok
    End Function

End Module
