''' <summary>
''' The state of the connected controller as the live pages show it.
''' </summary>
Module MonitoringControl

    ''' <summary>The connected model's name, "HGM" and RealTimeData(170), e.g. "HGM9520".</summary>
    Public ConName As String = ""

End Module
