''' <summary>
''' The 20 communication values R1 to R20 (PLC_CommRT_Data). OK writes them; Cancel discards.
''' </summary>
Public Class Frm_PLC_CommRT
    Inherits Frm_PLC_Words

    Public Sub New()
        Titles = {"通信量", "通信量", "Communication values"}
        RowNames = {"R", "R", "R"}
    End Sub

    Protected Overrides ReadOnly Property Data As UShort()
        Get
            Return PLC_CommRT_Data
        End Get
    End Property
End Class
