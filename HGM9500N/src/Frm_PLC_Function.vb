''' <summary>
''' What each of the 20 functions does (PLC_Function_Data, an index into Str_Function). OK writes
''' them; Cancel discards.
''' </summary>
Public Class Frm_PLC_Function
    Inherits Frm_PLC_Words
    Friend cbos(19) As ComboBox

    Public Sub New()
        Titles = {"功能函数", "功能函數", "Functions"}
        RowNames = {"功能函数", "功能函數", "Function "}
        ' An action's name takes a wider box than a number.
        TableLayoutPanel1.ColumnStyles(1).Width = 170
        TableLayoutPanel1.ColumnStyles(3).Width = 170
        TableLayoutPanel1.Width = 560
        Button1.Left = 197
        Button2.Left = 302
        ClientSize = New Size(584, 366)
    End Sub

    Protected Overrides Function Editors() As Control()
        For i As Integer = 0 To 19
            cbos(i) = New ComboBox
            cbos(i).DropDownStyle = ComboBoxStyle.DropDownList
            cbos(i).Width = 160
            AddComboItem(cbos(i), Str_Function_C, Str_Function_TW, Str_Function_E)
            cbos(i).SelectedIndex = PLC_Function_Data(i)
        Next
        Return cbos
    End Function

    Protected Overrides Sub Save()
        For i As Integer = 0 To 19
            PLC_Function_Data(i) = cbos(i).SelectedIndex
        Next
    End Sub
End Class
