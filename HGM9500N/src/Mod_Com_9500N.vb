''' <summary>
''' The 9500N's link to the controller, through NorleNix's Mod_Link: the main window's timer calls
''' Com_Work, which serves the commands the pages ask for in ComCmd (calibration factors, the PLC
''' program) and keeps the link's state.
''' </summary>
Module Mod_Com_9500N

    ''' <summary>
    ''' A Structure: set the flags on ComCmd itself. WriteJZData is the start register of a pending
    ''' factor write (JZDataBuf), 0 when idle.
    ''' </summary>
    Public Structure _ComCmd
        Dim ReadJZData As Boolean
        Dim WriteJZData As UInteger
        Dim WritePLC As Boolean
        Dim ReadPLC As Boolean
    End Structure
    Public ComCmd As _ComCmd

    ''' <summary>Set when the controller does not answer, and until it first does.</summary>
    Public Com_Err As Boolean = True
    ''' <summary>Set when it answers, but not as a Modbus reply to the request.</summary>
    Public ComData_Err As Boolean
    ''' <summary>The child window the main window shows; Frm_PLC toggles its Enabled to reload.</summary>
    Public fr As Form

    ''' <summary>
    ''' One turn of the link: a pending factor write, PLC write or PLC read, else the module's
    ''' identity and, while the calibration page asks for it, the 23 live readings and their factors.
    ''' </summary>
    Public Sub Com_Work()
        Dim ok As Boolean
        If ComCmd.WriteJZData <> 0 Then
            Dim v(JZDataBuf.Length - 1) As UShort
            For i As Integer = 0 To v.Length - 1
                v(i) = CUShort(JZDataBuf(i) And &HFFFF)
            Next
            ok = Link_Write(CUShort(ComCmd.WriteJZData), v)
            ComCmd.WriteJZData = 0
        ElseIf ComCmd.WritePLC Then
            ' The row count, then each 16-byte row as 8 registers, high byte first; then the
            ' timer, counter, function, communication, cycle timer and custom display data.
            Dim v(PLC_Count * 8) As UShort, b(PLC_Count * 16 - 1) As Byte
            v(0) = CUShort(PLC_Count)
            Buffer.BlockCopy(PLC_Logic_Data, 0, b, 0, b.Length)
            ToRegisters(b).CopyTo(v, 1)
            ok = Link_WriteBlock(Addr_PLC, v) AndAlso Link_WriteBlock(Addr_PLC_Timer, PLC_Timer_Data) AndAlso
                Link_WriteBlock(Addr_PLC_Counter, PLC_Counter_Data) AndAlso Link_WriteBlock(Addr_PLC_Function, PLC_Function_Data) AndAlso
                Link_WriteBlock(Addr_PLC_CommRT, PLC_CommRT_Data) AndAlso Link_WriteBlock(Addr_PLC_CycleTimer, ToRegisters(PLC_CycleTimer_Data)) AndAlso
                Link_WriteBlock(Addr_PLC_CustomDis, ToRegisters(PLC_CustomDis_Data))
            ComCmd.WritePLC = False
        ElseIf ComCmd.ReadPLC Then
            Dim n As UShort() = Nothing, t(19) As UShort, c(19) As UShort, f(19) As UShort, r(19) As UShort
            Dim cycle(PLC_CycleTimer_Data.Length \ 2 - 1) As UShort, custom(PLC_CustomDis_Data.Length \ 2 - 1) As UShort
            ok = Link_Read(Addr_PLC, 1, n)
            Dim rows(-1) As UShort
            If ok Then ReDim rows(n(0) * 8 - 1)
            ok = ok AndAlso Link_ReadBlock(Addr_PLC + 1UI, rows) AndAlso
                Link_ReadBlock(Addr_PLC_Timer, t) AndAlso Link_ReadBlock(Addr_PLC_Counter, c) AndAlso Link_ReadBlock(Addr_PLC_Function, f) AndAlso
                Link_ReadBlock(Addr_PLC_CommRT, r) AndAlso Link_ReadBlock(Addr_PLC_CycleTimer, cycle) AndAlso
                Link_ReadBlock(Addr_PLC_CustomDis, custom)
            If ok Then
                PLC_Logic_Data = New Byte(689, 15) {}
                PLC_Count = n(0)
                Dim b(rows.Length * 2 - 1) As Byte
                FromRegisters(rows, b)
                Buffer.BlockCopy(b, 0, PLC_Logic_Data, 0, b.Length)
                PLC_Timer_Data = t
                PLC_Counter_Data = c
                PLC_Function_Data = f
                PLC_CommRT_Data = r
                FromRegisters(cycle, PLC_CycleTimer_Data)
                FromRegisters(custom, PLC_CustomDis_Data)
                ' The editor redraws from PLC_Logic_Data when it is enabled again with the flag set.
                ReadValueFlag = True
                fr.Enabled = False
                fr.Enabled = True
            End If
            ComCmd.ReadPLC = False
        Else
            Dim w As UShort() = Nothing
            ok = Link_Read(Addr_ModuleInfo, 5, w)
            If ok Then
                ModuleType = CStr(w(0))
                ModuleSoftware = w(1)
                ModuleYear = w(2)
                ModuleMonth = w(3)
                ModuleDay = w(4)
            End If
            If ok AndAlso ComCmd.ReadJZData Then
                ok = Link_Read(Addr_RealTime_AIN23, 23, w)
                If ok Then Array.Copy(w, RealTimeDateExp, 23)
                ok = ok AndAlso Link_Read(Addr_Adjust_AIN23, 23, w)
                If ok Then Array.Copy(w, JZSJData, 23)
            End If
        End If
        ComData_Err = Link_DataError
        Com_Err = Not ok AndAlso Not ComData_Err
    End Sub

    ''' <summary>Bytes two to a register, high byte first, as the ladder's rows.</summary>
    Private Function ToRegisters(ByVal b As Byte()) As UShort()
        Dim w(b.Length \ 2 - 1) As UShort
        For i As Integer = 0 To b.Length - 1 Step 2
            w(i \ 2) = CUShort(b(i)) << 8 Or b(i + 1)
        Next
        Return w
    End Function

    Private Sub FromRegisters(ByVal w As UShort(), ByVal b As Byte())
        For i As Integer = 0 To b.Length - 1 Step 2
            b(i) = CByte(w(i \ 2) >> 8)
            b(i + 1) = CByte(w(i \ 2) And &HFF)
        Next
    End Sub

End Module
