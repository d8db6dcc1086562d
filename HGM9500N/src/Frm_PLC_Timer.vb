''' <summary>
''' Presets of the 20 timers (PLC_Timer_Data), in seconds. OK writes them; Cancel discards.
''' </summary>
Public Class Frm_PLC_Timer
    Inherits Frm_PLC_Words

    Public Sub New()
        Titles = {"定时器 (秒)", "定時器 (秒)", "Timers (s)"}
        RowNames = {"定时器", "定時器", "Timer "}
    End Sub

    Protected Overrides ReadOnly Property Data As UShort()
        Get
            Return PLC_Timer_Data
        End Get
    End Property
End Class
