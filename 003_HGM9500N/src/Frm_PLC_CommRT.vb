Imports NorleNix.Common

''' <summary>
''' The values of the 20 communication values R1 to R20 (PLC_CommRT_Data). OK writes them;
''' Cancel discards.
''' </summary>
Public Class Frm_PLC_CommRT
    Friend nums As NumericUpDown()

    Private Sub Frm_PLC_CommRT_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        nums = WordEditors(PLC_CommRT_Data)
        AddRows(TableLayoutPanel1, "R", nums)
        Linguister()
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        SaveWords(nums, PLC_CommRT_Data)
        Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        Close()
    End Sub

    Private Sub Linguister()
        If Language = _Language.chinesesimple Then
            Me.Text = "通信量"
            Button1.Text = "确定"
            Button2.Text = "取消"
        ElseIf Language = _Language.chinesetrad Then
            Me.Text = "通信量"
            Button1.Text = "確定"
            Button2.Text = "取消"
        Else
            Me.Text = "Communication values"
            Button1.Text = "OK"
            Button2.Text = "Cancel"
        End If
    End Sub
End Class
