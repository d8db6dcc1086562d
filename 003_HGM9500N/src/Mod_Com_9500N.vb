''' <summary>
''' The 9500N's link to the controller, through NorleNix's Mod_Link: the main window's timer calls
''' Com_Work, which serves the commands the pages ask for in ComCmd and keeps the link's state.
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
    ''' One turn of the link: a pending factor write, else the module's identity and, while the
    ''' calibration page asks for it, the 23 live readings and their factors.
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

End Module
