''' <summary>
''' Presets of the 20 counters (PLC_Counter_Data). OK writes them; Cancel discards.
''' </summary>
Public Class Frm_PLC_Counter
    Inherits Frm_PLC_Words

    Public Sub New()
        Titles = {"计数器", "計數器", "Counters"}
        RowNames = {"计数器", "計數器", "Counter "}
    End Sub

    Protected Overrides ReadOnly Property Data As UShort()
        Get
            Return PLC_Counter_Data
        End Get
    End Property
End Class
