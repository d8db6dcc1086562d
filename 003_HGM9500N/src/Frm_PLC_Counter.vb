Imports NorleNix.Common

''' <summary>
''' Presets of the 20 counters (PLC_Counter_Data). OK writes them; Cancel discards.
''' </summary>
Public Class Frm_PLC_Counter
    Friend nums As NumericUpDown()

    Private Sub Frm_PLC_Counter_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        nums = WordEditors(PLC_Counter_Data)
        Linguister()
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        SaveWords(nums, PLC_Counter_Data)
        Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        Close()
    End Sub

    Private Sub Linguister()
        If Language = _Language.chinesesimple Then
            Me.Text = "计数器"
            AddRows(TableLayoutPanel1, "计数器", nums)
            Button1.Text = "确定"
            Button2.Text = "取消"
        ElseIf Language = _Language.chinesetrad Then
            Me.Text = "計數器"
            AddRows(TableLayoutPanel1, "計數器", nums)
            Button1.Text = "確定"
            Button2.Text = "取消"
        Else
            Me.Text = "Counters"
            AddRows(TableLayoutPanel1, "Counter ", nums)
            Button1.Text = "OK"
            Button2.Text = "Cancel"
        End If
    End Sub
End Class
