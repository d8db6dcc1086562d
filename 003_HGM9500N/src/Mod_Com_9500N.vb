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
            Dim v(PLC_Count * 8) As UShort
            v(0) = CUShort(PLC_Count)
            For i As Integer = 0 To PLC_Count * 16 - 1
                v(1 + i \ 2) = v(1 + i \ 2) Or CUShort(PLC_Logic_Data(i \ 16, i Mod 16)) << If(i Mod 2 = 0, 8, 0)
            Next
            ok = WriteRegisters(Addr_PLC, v) AndAlso WriteRegisters(Addr_PLC_Timer, PLC_Timer_Data) AndAlso
                WriteRegisters(Addr_PLC_Counter, PLC_Counter_Data) AndAlso WriteRegisters(Addr_PLC_Function, PLC_Function_Data) AndAlso
                WriteRegisters(Addr_PLC_CommRT, PLC_CommRT_Data) AndAlso WriteRegisters(Addr_PLC_CycleTimer, ToRegisters(PLC_CycleTimer_Data)) AndAlso
                WriteRegisters(Addr_PLC_CustomDis, ToRegisters(PLC_CustomDis_Data))
            ComCmd.WritePLC = False
        ElseIf ComCmd.ReadPLC Then
            Dim n As UShort() = Nothing, rows As UShort() = Nothing, t As UShort() = Nothing, c As UShort() = Nothing, f As UShort() = Nothing, r As UShort() = Nothing, cycle As UShort() = Nothing, custom As UShort() = Nothing
            ok = Link_Read(Addr_PLC, 1, n) AndAlso n(0) <= 690 AndAlso ReadRegisters(Addr_PLC + 1UI, n(0) * 8, rows) AndAlso
                ReadRegisters(Addr_PLC_Timer, 20, t) AndAlso ReadRegisters(Addr_PLC_Counter, 20, c) AndAlso ReadRegisters(Addr_PLC_Function, 20, f) AndAlso
                ReadRegisters(Addr_PLC_CommRT, 20, r) AndAlso ReadRegisters(Addr_PLC_CycleTimer, PLC_CycleTimer_Data.Length \ 2, cycle) AndAlso
                ReadRegisters(Addr_PLC_CustomDis, PLC_CustomDis_Data.Length \ 2, custom)
            If ok Then
                PLC_Logic_Data = New Byte(689, 15) {}
                PLC_Count = n(0)
                For i As Integer = 0 To PLC_Count * 16 - 1
                    PLC_Logic_Data(i \ 16, i Mod 16) = CByte(If(i Mod 2 = 0, rows(i \ 2) >> 8, rows(i \ 2) And &HFF))
                Next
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

    ''' <summary>Writes values from start, at most 120 registers a request.</summary>
    Private Function WriteRegisters(ByVal start As UInteger, ByVal values As UShort()) As Boolean
        For p As Integer = 0 To values.Length - 1 Step 120
            Dim part(Math.Min(120, values.Length - p) - 1) As UShort
            Array.Copy(values, p, part, 0, part.Length)
            If Not Link_Write(CUShort(start + p), part) Then Return False
        Next
        Return True
    End Function

    ''' <summary>Reads count registers from start, at most 120 a request.</summary>
    Private Function ReadRegisters(ByVal start As UInteger, ByVal count As Integer, ByRef values As UShort()) As Boolean
        ReDim values(count - 1)
        For p As Integer = 0 To count - 1 Step 120
            Dim part As UShort() = Nothing
            If Not Link_Read(CUShort(start + p), CUShort(Math.Min(120, count - p)), part) Then Return False
            Array.Copy(part, 0, values, p, part.Length)
        Next
        Return True
    End Function

    ''' <summary>Bytes two to a register, high byte first, as the ladder's rows.</summary>
    Private Function ToRegisters(ByVal b As Byte()) As UShort()
        Dim w(b.Length \ 2 - 1) As UShort
        For i As Integer = 0 To b.Length - 1
            w(i \ 2) = w(i \ 2) Or CUShort(b(i)) << If(i Mod 2 = 0, 8, 0)
        Next
        Return w
    End Function

    Private Sub FromRegisters(ByVal w As UShort(), ByVal b As Byte())
        For i As Integer = 0 To b.Length - 1
            b(i) = CByte(If(i Mod 2 = 0, w(i \ 2) >> 8, w(i \ 2) And &HFF))
        Next
    End Sub

End Module
