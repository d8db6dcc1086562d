Imports NorleNix.Common

''' <summary>
''' The test window, modeless: which flags, counters, timers, variables, cycle timers and
''' communication values the encoded program uses (PLC_Debug_Use_*), each in use shown green. Its
''' timer follows each new encoding (TSBDebug) while it is open.
''' </summary>
Public Class Frm_PLC_Test

    ''' <summary>
    ''' The first ShowUse builds the cells. After that, the timer only recolours them.
    ''' </summary>
    Private Sub Frm_PLC_Test_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Linguister()
        ShowUse()
        Tmr_Refresh.Start()
    End Sub

    ''' <summary>
    ''' Each tick rereads the PLC_Debug_Use_* arrays, so a new encoding shows while the window stays
    ''' open.
    ''' </summary>
    Private Sub Tmr_Refresh_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Tmr_Refresh.Tick
        ShowUse()
    End Sub

    ''' <summary>
    ''' One numbered cell an item, added on the first call.
    ''' </summary>
    Private Sub ShowUse()
        ' Each array is paired with the panel at the same position. Both lists must stay in the
        ' same order as the group captions in Linguister.
        Dim uses As Boolean()() = {PLC_Debug_Use_Flag, PLC_Debug_Use_Counter, PLC_Debug_Use_Timer, PLC_Debug_Use_Variable, PLC_Debug_Use_CycleTimer, PLC_Debug_Use_CommRT}
        Dim panels As FlowLayoutPanel() = {FlowLayoutPanel1, FlowLayoutPanel2, FlowLayoutPanel3, FlowLayoutPanel4, FlowLayoutPanel5, FlowLayoutPanel6}
        For g As Integer = 0 To 5
            For i As Integer = 0 To uses(g).Length - 1
                ' A cell is created only when its panel has fewer cells than the array has items.
                ' Later ticks therefore create none, and only an array that has grown gets new
                ' cells. With 40 flags, the first call adds cells "1" to "40".
                If panels(g).Controls.Count <= i Then
                    Dim lbl As New Label
                    ' Items are counted from 0 and cells from 1, so flag index 2 shows as cell
                    ' "3".
                    lbl.Text = CStr(i + 1)
                    lbl.Size = New Size(24, 20)
                    lbl.Margin = New Padding(2)
                    lbl.TextAlign = ContentAlignment.MiddleCenter
                    lbl.BorderStyle = BorderStyle.FixedSingle
                    panels(g).Controls.Add(lbl)
                End If
                ' Every cell is repainted on each tick, so an item no longer in use turns back to
                ' the default colour.
                If uses(g)(i) Then
                    panels(g).Controls(i).BackColor = Color.LimeGreen
                Else
                    panels(g).Controls(i).BackColor = SystemColors.Control
                End If
            Next
        Next
    End Sub

    Private Sub Linguister()
        If Language = _Language.chinesesimple Then
            Me.Text = "测试"
            GroupBox1.Text = "标志"
            GroupBox2.Text = "计数器"
            GroupBox3.Text = "定时器"
            GroupBox4.Text = "变量"
            GroupBox5.Text = "周期定时器"
            GroupBox6.Text = "通信量"
        ElseIf Language = _Language.chinesetrad Then
            Me.Text = "測試"
            GroupBox1.Text = "標誌"
            GroupBox2.Text = "計數器"
            GroupBox3.Text = "定時器"
            GroupBox4.Text = "變數"
            GroupBox5.Text = "周期定時器"
            GroupBox6.Text = "通信量"
        Else
            Me.Text = "Test"
            GroupBox1.Text = "Flags"
            GroupBox2.Text = "Counters"
            GroupBox3.Text = "Timers"
            GroupBox4.Text = "Variables"
            GroupBox5.Text = "Cycle timers"
            GroupBox6.Text = "Communication values"
        End If
    End Sub
End Class
