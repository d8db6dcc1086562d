''' <summary>
''' The 9500N's link to the controller: the one-off commands the pages ask for in ComCmd, and the
''' link's state.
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

    ''' <summary>Set when the controller does not answer.</summary>
    Public Com_Err As Boolean
    ''' <summary>Set when it answers, but not as a Modbus reply to the request.</summary>
    Public ComData_Err As Boolean
    ''' <summary>The child window the main window shows; Frm_PLC toggles its Enabled to reload.</summary>
    Public fr As Form

End Module
