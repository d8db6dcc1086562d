''' <summary>
''' Placeholders for the PLC data dialogs and test window that Frm_PLC opens, until the dialogs'
''' issue (12) writes them: each opens as an empty window.
''' </summary>
Public Class Frm_PLC_Timer
    Inherits Form
End Class
Public Class Frm_PLC_Counter
    Inherits Form
End Class
Public Class Frm_PLC_Function
    Inherits Form
End Class
Public Class Frm_PLC_CommRT
    Inherits Form
End Class
Public Class Frm_PLC_Test
    Inherits Form
End Class
Public Class Frm_PLC_CustomDis
    Inherits Form
End Class
