''' <summary>
''' Start registers of the 9500N's areas. The expansion blocks (5000, 6000, 7000, 7498, 8100) and
''' the event records (EventAddr, MoreEventAddr) keep the addresses the code names; the blocks
''' below lie under 5000 and do not overlap. stubs/HGM9500N.txt follows them.
''' </summary>
Module Mod_Enum_9500N

    ''' <summary>Module type, software version, year, month, day.</summary>
    Public Const Addr_ModuleInfo As UInteger = 1
    ''' <summary>The live readings of the 23 calibration channels.</summary>
    Public Const Addr_RealTime_AIN23 As UInteger = 100
    ''' <summary>The 23 calibration factors (1000 = 1.000); above 0, as WriteJZData = 0 means idle.</summary>
    Public Const Addr_Adjust_AIN23 As UInteger = 200

    Public Const Addr_Config_Mains As UInteger = 1000
    Public Const Addr_Config_Timer As UInteger = 1100
    Public Const Addr_Config_Engine As UInteger = 1200
    Public Const Addr_Config_Gen As UInteger = 1300
    Public Const Addr_Config_Load As UInteger = 1400
    Public Const Addr_Config_Switch As UInteger = 1500
    Public Const Addr_Config_Module As UInteger = 1600
    Public Const Addr_Config_Start As UInteger = 1700
    Public Const Addr_Config_Sensor As UInteger = 1800
    Public Const Addr_Config_Input As UInteger = 2100
    Public Const Addr_Config_Output As UInteger = 2400
    Public Const Addr_Config_Content1 As UInteger = 2600
    Public Const Addr_Config_Content2 As UInteger = 2700
    Public Const Addr_Config_Content3 As UInteger = 2800
    Public Const Addr_Config_Sync As UInteger = 2900

    ''' <summary>The PLC program: its row count, then 8 registers a row (up to 690 rows).</summary>
    Public Const Addr_PLC As UInteger = 20000
    ''' <summary>
    ''' The PLC program's data, after its 690 rows (to 25520): the 20 words each of timers,
    ''' counters, functions and communication values, the cycle timers' 80 bytes (40 registers)
    ''' and the custom displays' 1680 bytes (840 registers, to 26559), two bytes a register, high
    ''' byte first as the rows.
    ''' </summary>
    Public Const Addr_PLC_Timer As UInteger = 25600
    Public Const Addr_PLC_Counter As UInteger = 25620
    Public Const Addr_PLC_Function As UInteger = 25640
    Public Const Addr_PLC_CommRT As UInteger = 25660
    Public Const Addr_PLC_CycleTimer As UInteger = 25680
    Public Const Addr_PLC_CustomDis As UInteger = 25720

End Module
