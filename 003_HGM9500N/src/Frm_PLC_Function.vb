Imports NorleNix.Common

''' <summary>
''' What each of the 20 functions does (PLC_Function_Data, an index into Str_Function). OK writes
''' them; Cancel discards.
''' </summary>
Public Class Frm_PLC_Function
    Friend cbos(19) As ComboBox

    Private Sub Frm_PLC_Function_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        For i As Integer = 0 To 19
            cbos(i) = New ComboBox
            cbos(i).DropDownStyle = ComboBoxStyle.DropDownList
            cbos(i).Width = 160
            AddComboItem(cbos(i), Str_Function_C, Str_Function_TW, Str_Function_E)
            cbos(i).SelectedIndex = PLC_Function_Data(i)
        Next
        Linguister()
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        For i As Integer = 0 To 19
            PLC_Function_Data(i) = cbos(i).SelectedIndex
        Next
        Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        Close()
    End Sub

    Private Sub Linguister()
        If Language = _Language.chinesesimple Then
            Me.Text = "功能函数"
            AddRows(TableLayoutPanel1, "功能函数", cbos)
            Button1.Text = "确定"
            Button2.Text = "取消"
        ElseIf Language = _Language.chinesetrad Then
            Me.Text = "功能函數"
            AddRows(TableLayoutPanel1, "功能函數", cbos)
            Button1.Text = "確定"
            Button2.Text = "取消"
        Else
            Me.Text = "Functions"
            AddRows(TableLayoutPanel1, "Function ", cbos)
            Button1.Text = "OK"
            Button2.Text = "Cancel"
        End If
    End Sub
End Class
