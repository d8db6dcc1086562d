Imports NorleNix.Common

''' <summary>
''' Presets of the 20 timers (PLC_Timer_Data), in seconds. OK writes them; Cancel discards.
''' </summary>
Public Class Frm_PLC_Timer
    Friend nums As NumericUpDown()

    Private Sub Frm_PLC_Timer_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        nums = WordEditors(PLC_Timer_Data)
        Linguister()
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        SaveWords(nums, PLC_Timer_Data)
        Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        Close()
    End Sub

    Private Sub Linguister()
        If Language = _Language.chinesesimple Then
            Me.Text = "定时器 (秒)"
            AddRows(TableLayoutPanel1, "定时器", nums)
            Button1.Text = "确定"
            Button2.Text = "取消"
        ElseIf Language = _Language.chinesetrad Then
            Me.Text = "定時器 (秒)"
            AddRows(TableLayoutPanel1, "定時器", nums)
            Button1.Text = "確定"
            Button2.Text = "取消"
        Else
            Me.Text = "Timers (s)"
            AddRows(TableLayoutPanel1, "Timer ", nums)
            Button1.Text = "OK"
            Button2.Text = "Cancel"
        End If
    End Sub
End Class
