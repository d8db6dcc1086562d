' Turns the operator's reference values into calibration factors for sensor channels 0 to 22 and
' passes them on through shared state. Each handler reads a reference from a NumericUpDown, scales
' it by the channel's stored factor in RXishu.SensorR and divides by the live reading in
' RValue.Sensor. It stores the result in Define_9500N.JZDataBuf and, if the factor passes a range
' check, sets ComCmd.WriteJZData to the channel's start address, which is the index plus
' Mod_Enum_9500N.Addr_Adjust_AIN23. Every handler returns early when WriteJZData already holds a
' positive value, and each fills the buffer before it sets the address. The single-channel buttons
' share one handler, while the group buttons write a whole block of computed factors or reset it
' to 1000.
Imports NorleNix.Common

Partial Public Class Frm_Calibrate_VoltCurrent
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Live raw readings indexed by channel 0 to 22. The handlers need at least 23 entries; a
    ''' shorter array, or Nothing, throws inside their Try blocks, so the error message is shown and
    ''' nothing is written.
    ''' </summary>
    Public Structure ReadValue
        Public Sensor() As UInt16
    End Structure

    ''' <summary>
    ''' Current factors per channel, indexed the same way as ReadValue.Sensor. Each new factor is
    ''' this value scaled by how far the reference departs from the reading.
    ''' </summary>
    Public Structure ReadXishu
        Public SensorR() As UInt16
    End Structure

    ''' <summary>
    ''' Every factor computation reads both fields together, combining a channel's stored factor
    ''' with its reading, so both should be current before a button is pressed.
    ''' </summary>
    Dim RValue As ReadValue
    Dim RXishu As ReadXishu
    ''' <summary>
    ''' Extra offset added to the write address only by the single-button writes for channels 12 to
    ''' 14. RadioButton_Res_CheckedChanged sets it to 0, and the group write for those channels does
    ''' not add it.
    ''' </summary>
    Private RStartAdjustAddr As UInt16

    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown16 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown15 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown14 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown23 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown22 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown21 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown20 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown19 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown18 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown17 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button


    ''' <summary>
    ''' Computes one channel's factor from the button's name and writes it as a one-element buffer.
    ''' Channels 0 to 11 scale the reference by 100, channels 15 to 22 scale it by 10, and channels
    ''' 12 to 14 use a nonlinear map. Whenever the reading equals the reference times the scale, the
    ''' factor equals the stored factor.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click, Button17.Click, Button15.Click, Button14.Click, Button23.Click, Button18.Click, Button22.Click, Button21.Click, Button20.Click, Button19.Click, Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button13.Click, Button12.Click, Button10.Click, Button11.Click
        ' A nonzero value means an earlier request is still set, and the ReDim below would replace
        ' the buffer it filled.
        If ComCmd.WriteJZData <> 0 Then Exit Sub
        ' One zeroed slot. If the button name matches no case, the zero stays, fails the range
        ' check below, and the message is shown with WriteJZData reset to 0.
        ReDim Define_9500N.JZDataBuf(0)
        Dim btn As Button
        ' The Select dispatches on Name, so renaming a button in the designer drops it out of
        ' every case.
        btn = CType(sender, Button)
        Try
            Select Case btn.Name
                Case "Button1"
                    ' Example: reference 220, SensorR(0) 1000 and Sensor(0) 22000 give
                    ' 220*100*1000/22000 = 1000, which lies inside 800 to 1400. The divisor is the
                    ' reading itself when it is 1 or more, and 2 when it is 0, so it is never
                    ' zero. Convert.ToInt64 rounds the Decimal result to the nearest integer, with
                    ' halves going to even. If this line throws, WriteJZData has not been set yet.
                    Define_9500N.JZDataBuf(0) = Convert.ToInt64(((Me.NumericUpDown1.Value * 100 * RXishu.SensorR(0)) / (Math.Abs(RValue.Sensor(0) - 1) + 1)))
                    ComCmd.WriteJZData = 0 + Mod_Enum_9500N.Addr_Adjust_AIN23
                Case "Button2"
                    Define_9500N.JZDataBuf(0) = Convert.ToInt64(((Me.NumericUpDown2.Value * 100 * RXishu.SensorR(1)) / (Math.Abs(RValue.Sensor(1) - 1) + 1)))
                    ComCmd.WriteJZData = 1 + Mod_Enum_9500N.Addr_Adjust_AIN23
                Case "Button3"
                    Define_9500N.JZDataBuf(0) = Convert.ToInt64(((Me.NumericUpDown3.Value * 100 * RXishu.SensorR(2)) / (Math.Abs(RValue.Sensor(2) - 1) + 1)))
                    ComCmd.WriteJZData = 2 + Mod_Enum_9500N.Addr_Adjust_AIN23
                Case "Button4"
                    Define_9500N.JZDataBuf(0) = Convert.ToInt64(((Me.NumericUpDown4.Value * 100 * RXishu.SensorR(3)) / (Math.Abs(RValue.Sensor(3) - 1) + 1)))
                    ComCmd.WriteJZData = 3 + Mod_Enum_9500N.Addr_Adjust_AIN23
                Case "Button5"
                    Define_9500N.JZDataBuf(0) = Convert.ToInt64(((Me.NumericUpDown5.Value * 100 * RXishu.SensorR(4)) / (Math.Abs(RValue.Sensor(4) - 1) + 1)))
                    ComCmd.WriteJZData = 4 + Mod_Enum_9500N.Addr_Adjust_AIN23
                Case "Button6"
                    Define_9500N.JZDataBuf(0) = Convert.ToInt64(((Me.NumericUpDown6.Value * 100 * RXishu.SensorR(5)) / (Math.Abs(RValue.Sensor(5) - 1) + 1)))
                    ComCmd.WriteJZData = 5 + Mod_Enum_9500N.Addr_Adjust_AIN23
                Case "Button7"
                    Define_9500N.JZDataBuf(0) = Convert.ToInt64(((Me.NumericUpDown7.Value * 100 * RXishu.SensorR(6)) / (Math.Abs(RValue.Sensor(6) - 1) + 1)))
                    ComCmd.WriteJZData = 6 + Mod_Enum_9500N.Addr_Adjust_AIN23
                Case "Button8"
                    Define_9500N.JZDataBuf(0) = Convert.ToInt64(((Me.NumericUpDown8.Value * 100 * RXishu.SensorR(7)) / (Math.Abs(RValue.Sensor(7) - 1) + 1)))
                    ComCmd.WriteJZData = 7 + Mod_Enum_9500N.Addr_Adjust_AIN23
                Case "Button9"
                    Define_9500N.JZDataBuf(0) = Convert.ToInt64(((Me.NumericUpDown9.Value * 100 * RXishu.SensorR(8)) / (Math.Abs(RValue.Sensor(8) - 1) + 1)))
                    ComCmd.WriteJZData = 8 + Mod_Enum_9500N.Addr_Adjust_AIN23
                Case "Button10"
                    Define_9500N.JZDataBuf(0) = Convert.ToInt64(((Me.NumericUpDown10.Value * 100 * RXishu.SensorR(9)) / (Math.Abs(RValue.Sensor(9) - 1) + 1)))
                    ComCmd.WriteJZData = 9 + Mod_Enum_9500N.Addr_Adjust_AIN23
                Case "Button11"
                    Define_9500N.JZDataBuf(0) = Convert.ToInt64(((Me.NumericUpDown11.Value * 100 * RXishu.SensorR(10)) / (Math.Abs(RValue.Sensor(10) - 1) + 1)))
                    ComCmd.WriteJZData = 10 + Mod_Enum_9500N.Addr_Adjust_AIN23
                Case "Button12"
                    Define_9500N.JZDataBuf(0) = Convert.ToInt64(((Me.NumericUpDown12.Value * 100 * RXishu.SensorR(11)) / (Math.Abs(RValue.Sensor(11) - 1) + 1)))
                    ComCmd.WriteJZData = 11 + Mod_Enum_9500N.Addr_Adjust_AIN23
                Case "Button13"
                    ' Applies f(x) = 40950 / (33000 / (x - 510) + 1) to both the reference times
                    ' 10 and the raw reading, giving f(ref*10) * SensorR / f(reading). Example: a
                    ' reference of 300 gives f(2490), about 2873; with a reading of 3000 and
                    ' SensorR 800 the factor is 800, inside 700 to 1300. A reference of 51 makes x
                    ' - 510 zero and throws, which the Catch reports.
                    Define_9500N.JZDataBuf(0) = CLng((40950 / (33000 / (Me.NumericUpDown13.Value * 10 - 510) + 1) * RXishu.SensorR(12)) / (40950 / (33000 / (RValue.Sensor(12) - 510) + 1)))
                    ' Only these three single-channel writes add RStartAdjustAddr to the address.
                    ComCmd.WriteJZData = 12 + RStartAdjustAddr + Mod_Enum_9500N.Addr_Adjust_AIN23
                Case "Button14"
                    Define_9500N.JZDataBuf(0) = CLng((40950 / (33000 / (Me.NumericUpDown14.Value * 10 - 510) + 1) * RXishu.SensorR(13)) / (40950 / (33000 / (RValue.Sensor(13) - 510) + 1)))
                    ComCmd.WriteJZData = 13 + RStartAdjustAddr + Mod_Enum_9500N.Addr_Adjust_AIN23
                Case "Button15"
                    Define_9500N.JZDataBuf(0) = CLng((40950 / (33000 / (Me.NumericUpDown15.Value * 10 - 510) + 1) * RXishu.SensorR(14)) / (40950 / (33000 / (RValue.Sensor(14) - 510) + 1)))
                    ComCmd.WriteJZData = 14 + RStartAdjustAddr + Mod_Enum_9500N.Addr_Adjust_AIN23
                Case "Button16"
                    ' Channels 15 to 22 scale the reference by 10 instead of 100 but keep the same
                    ' divisor rule and the same 800 to 1400 range.
                    Define_9500N.JZDataBuf(0) = Convert.ToInt64(((Me.NumericUpDown16.Value * 10 * RXishu.SensorR(15)) / (Math.Abs(RValue.Sensor(15) - 1) + 1)))
                    ComCmd.WriteJZData = 15 + Mod_Enum_9500N.Addr_Adjust_AIN23
                Case "Button17"
                    Define_9500N.JZDataBuf(0) = Convert.ToInt64(((Me.NumericUpDown17.Value * 10 * RXishu.SensorR(16)) / (Math.Abs(RValue.Sensor(16) - 1) + 1)))
                    ComCmd.WriteJZData = 16 + Mod_Enum_9500N.Addr_Adjust_AIN23
                Case "Button18"
                    Define_9500N.JZDataBuf(0) = Convert.ToInt64(((Me.NumericUpDown18.Value * 10 * RXishu.SensorR(17)) / (Math.Abs(RValue.Sensor(17) - 1) + 1)))
                    ComCmd.WriteJZData = 17 + Mod_Enum_9500N.Addr_Adjust_AIN23
                Case "Button19"
                    Define_9500N.JZDataBuf(0) = Convert.ToInt64(((Me.NumericUpDown19.Value * 10 * RXishu.SensorR(18)) / (Math.Abs(RValue.Sensor(18) - 1) + 1)))
                    ComCmd.WriteJZData = 18 + Mod_Enum_9500N.Addr_Adjust_AIN23
                Case "Button20"
                    Define_9500N.JZDataBuf(0) = Convert.ToInt64(((Me.NumericUpDown20.Value * 10 * RXishu.SensorR(19)) / (Math.Abs(RValue.Sensor(19) - 1) + 1)))
                    ComCmd.WriteJZData = 19 + Mod_Enum_9500N.Addr_Adjust_AIN23
                Case "Button21"
                    Define_9500N.JZDataBuf(0) = Convert.ToInt64(((Me.NumericUpDown21.Value * 10 * RXishu.SensorR(20)) / (Math.Abs(RValue.Sensor(20) - 1) + 1)))
                    ComCmd.WriteJZData = 20 + Mod_Enum_9500N.Addr_Adjust_AIN23
                Case "Button22"
                    Define_9500N.JZDataBuf(0) = Convert.ToInt64(((Me.NumericUpDown22.Value * 10 * RXishu.SensorR(21)) / (Math.Abs(RValue.Sensor(21) - 1) + 1)))
                    ComCmd.WriteJZData = 21 + Mod_Enum_9500N.Addr_Adjust_AIN23
                Case "Button23"
                    Define_9500N.JZDataBuf(0) = Convert.ToInt64(((Me.NumericUpDown23.Value * 10 * RXishu.SensorR(22)) / (Math.Abs(RValue.Sensor(22) - 1) + 1)))
                    ComCmd.WriteJZData = 22 + Mod_Enum_9500N.Addr_Adjust_AIN23
            End Select
            ' Channels 12 to 14 are checked against 700 to 1300 and all others against 800 to
            ' 1400, with both bounds inclusive.
            If btn.Name = "Button13" Or btn.Name = "Button14" Or btn.Name = "Button15" Then
                If Define_9500N.JZDataBuf(0) < (800 * 1 - 100 * 1) Or Define_9500N.JZDataBuf(0) > (800 * 1 + 500 * 1) Then
                    ' The Select has already set the address, so it is put back to 0 to withdraw
                    ' the request before the message is shown.
                    ComCmd.WriteJZData = 0
                    MsgBox(Info(ParaSet_9500N.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet_9500N.info_Text.提示))
                    Exit Sub
                End If
            Else
                If Define_9500N.JZDataBuf(0) < (1000 * 1 - 200 * 1) Or Define_9500N.JZDataBuf(0) > (1000 * 1 + 400 * 1) Then
                    ComCmd.WriteJZData = 0
                    MsgBox(Info(ParaSet_9500N.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet_9500N.info_Text.提示))
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ' Any exception, such as a reading array that is Nothing or too short, or a division
            ' by zero, ends here with the same message. Because the failing computation comes
            ' before the address assignment, WriteJZData keeps the value it had.
            MsgBox(Info(ParaSet_9500N.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet_9500N.info_Text.提示))
        End Try


    End Sub


    ''' <summary>
    ''' True when every factor in JZDataBuf lies between low and high; otherwise the error message
    ''' is shown.
    ''' </summary>
    Private Function FactorsInRange(ByVal low As Long, ByVal high As Long) As Boolean
        ' Scans the whole buffer, so callers must fill every slot first. The first factor out of
        ' range shows the message once and stops the scan; both bounds are inclusive.
        For Each factor As Long In Define_9500N.JZDataBuf
            If factor < low Or factor > high Then
                MsgBox(Info(ParaSet_9500N.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet_9500N.info_Text.提示))
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Resets channels 0 to 11 to 1000 in one block starting at offset 0, without a range check;
    ''' 1000 lies inside their 800 to 1400 range.
    ''' </summary>
    Private Sub Button39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button39.Click
        If ComCmd.WriteJZData > 0 Then Exit Sub
        ' Twelve slots, indices 0 to 11, so slot i goes to channel i's address.
        ReDim Define_9500N.JZDataBuf(11)
        For i = 0 To 11
            Define_9500N.JZDataBuf(i) = 1000
        Next
        ComCmd.WriteJZData = 0 + Mod_Enum_9500N.Addr_Adjust_AIN23
    End Sub

    ''' <summary>
    ''' Computes all twelve factors for channels 0 to 11 with the same formula as Button1 to
    ''' Button12, and sets the block address only if every one passes.
    ''' </summary>
    Private Sub Button38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button38.Click
        If ComCmd.WriteJZData <> 0 Then Exit Sub
        Try
            ReDim Define_9500N.JZDataBuf(11)
            Define_9500N.JZDataBuf(0) = Convert.ToInt64(((Me.NumericUpDown1.Value * 100 * RXishu.SensorR(0)) / (Math.Abs(RValue.Sensor(0) - 1) + 1)))
            Define_9500N.JZDataBuf(1) = Convert.ToInt64(((Me.NumericUpDown2.Value * 100 * RXishu.SensorR(1)) / (Math.Abs(RValue.Sensor(1) - 1) + 1)))
            Define_9500N.JZDataBuf(2) = Convert.ToInt64(((Me.NumericUpDown3.Value * 100 * RXishu.SensorR(2)) / (Math.Abs(RValue.Sensor(2) - 1) + 1)))
            Define_9500N.JZDataBuf(3) = Convert.ToInt64(((Me.NumericUpDown4.Value * 100 * RXishu.SensorR(3)) / (Math.Abs(RValue.Sensor(3) - 1) + 1)))
            Define_9500N.JZDataBuf(4) = Convert.ToInt64(((Me.NumericUpDown5.Value * 100 * RXishu.SensorR(4)) / (Math.Abs(RValue.Sensor(4) - 1) + 1)))
            Define_9500N.JZDataBuf(5) = Convert.ToInt64(((Me.NumericUpDown6.Value * 100 * RXishu.SensorR(5)) / (Math.Abs(RValue.Sensor(5) - 1) + 1)))
            Define_9500N.JZDataBuf(6) = Convert.ToInt64(((Me.NumericUpDown7.Value * 100 * RXishu.SensorR(6)) / (Math.Abs(RValue.Sensor(6) - 1) + 1)))
            Define_9500N.JZDataBuf(7) = Convert.ToInt64(((Me.NumericUpDown8.Value * 100 * RXishu.SensorR(7)) / (Math.Abs(RValue.Sensor(7) - 1) + 1)))
            Define_9500N.JZDataBuf(8) = Convert.ToInt64(((Me.NumericUpDown9.Value * 100 * RXishu.SensorR(8)) / (Math.Abs(RValue.Sensor(8) - 1) + 1)))
            Define_9500N.JZDataBuf(9) = Convert.ToInt64(((Me.NumericUpDown10.Value * 100 * RXishu.SensorR(9)) / (Math.Abs(RValue.Sensor(9) - 1) + 1)))
            Define_9500N.JZDataBuf(10) = Convert.ToInt64(((Me.NumericUpDown11.Value * 100 * RXishu.SensorR(10)) / (Math.Abs(RValue.Sensor(10) - 1) + 1)))
            Define_9500N.JZDataBuf(11) = Convert.ToInt64(((Me.NumericUpDown12.Value * 100 * RXishu.SensorR(11)) / (Math.Abs(RValue.Sensor(11) - 1) + 1)))
            ' Nothing is written unless every factor lies in the single buttons' range, 800 to 1400.
            If Not FactorsInRange(1000 * 1 - 200 * 1, 1000 * 1 + 400 * 1) Then Exit Sub
            ' The block starts at offset 0, so slot i lands at channel i's address.
            ComCmd.WriteJZData = 0 + Mod_Enum_9500N.Addr_Adjust_AIN23
        Catch ex As Exception
            MsgBox(Info(ParaSet_9500N.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet_9500N.info_Text.提示))
        End Try
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both when the button becomes checked and when it is cleared, so these
    ''' labels and defaults are applied on either change. Setting a NumericUpDown's Value outside
    ''' its Minimum to Maximum throws, so 300 must lie within the range of all three controls.
    ''' </summary>
    Private Sub RadioButton_Res_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_Res.CheckedChanged
        Label42.Text = "传感器 13(电阻)"
        Label31.Text = "传感器 14(电阻)"
        Label33.Text = "传感器 15(电阻)"

        Me.NumericUpDown13.Value = 300
        Me.NumericUpDown14.Value = 300
        Me.NumericUpDown15.Value = 300

        ' With zero here, the single-channel writes for channels 12 to 14 land at the same
        ' addresses as the group write from Button25.
        RStartAdjustAddr = 0
    End Sub

    ''' <summary>
    ''' Computes channels 12 to 14 with the linear formula, reference times 10 times SensorR over
    ''' the reading, rather than the nonlinear map used by Button13 to Button15. It writes them as a
    ''' block at offset 12 only if all three lie in 700 to 1300. Example: reference 300, SensorR 800
    ''' and reading 3000 give 3000*800/3000 = 800.
    ''' </summary>
    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        If ComCmd.WriteJZData <> 0 Then Exit Sub
        Try
            ReDim Define_9500N.JZDataBuf(2)
            Define_9500N.JZDataBuf(0) = Convert.ToInt64(((Me.NumericUpDown13.Value * 10 * RXishu.SensorR(12)) / (Math.Abs(RValue.Sensor(12) - 1) + 1)))
            Define_9500N.JZDataBuf(1) = Convert.ToInt64(((Me.NumericUpDown14.Value * 10 * RXishu.SensorR(13)) / (Math.Abs(RValue.Sensor(13) - 1) + 1)))
            Define_9500N.JZDataBuf(2) = Convert.ToInt64(((Me.NumericUpDown15.Value * 10 * RXishu.SensorR(14)) / (Math.Abs(RValue.Sensor(14) - 1) + 1)))
            ' Nothing is written unless every factor lies in the single buttons' range, 700 to 1300.
            If Not FactorsInRange(800 * 1 - 100 * 1, 800 * 1 + 500 * 1) Then Exit Sub
            ' Offset 12 without RStartAdjustAddr, so slot 0 maps to channel 12.
            ComCmd.WriteJZData = 12 + Mod_Enum_9500N.Addr_Adjust_AIN23

        Catch ex As Exception
            MsgBox(Info(ParaSet_9500N.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet_9500N.info_Text.提示))
        End Try
    End Sub

    ''' <summary>
    ''' Block write for channels 15 to 22, using the same per-channel formula as Button16 to
    ''' Button23 and starting at offset 15 so slot 0 is channel 15.
    ''' </summary>
    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        If ComCmd.WriteJZData <> 0 Then Exit Sub
        Try
            ReDim Define_9500N.JZDataBuf(7)
            Define_9500N.JZDataBuf(0) = Convert.ToInt64(((Me.NumericUpDown16.Value * 10 * RXishu.SensorR(15)) / (Math.Abs(RValue.Sensor(15) - 1) + 1)))
            Define_9500N.JZDataBuf(1) = Convert.ToInt64(((Me.NumericUpDown17.Value * 10 * RXishu.SensorR(16)) / (Math.Abs(RValue.Sensor(16) - 1) + 1)))
            Define_9500N.JZDataBuf(2) = Convert.ToInt64(((Me.NumericUpDown18.Value * 10 * RXishu.SensorR(17)) / (Math.Abs(RValue.Sensor(17) - 1) + 1)))
            Define_9500N.JZDataBuf(3) = Convert.ToInt64(((Me.NumericUpDown19.Value * 10 * RXishu.SensorR(18)) / (Math.Abs(RValue.Sensor(18) - 1) + 1)))
            Define_9500N.JZDataBuf(4) = Convert.ToInt64(((Me.NumericUpDown20.Value * 10 * RXishu.SensorR(19)) / (Math.Abs(RValue.Sensor(19) - 1) + 1)))
            Define_9500N.JZDataBuf(5) = Convert.ToInt64(((Me.NumericUpDown21.Value * 10 * RXishu.SensorR(20)) / (Math.Abs(RValue.Sensor(20) - 1) + 1)))
            Define_9500N.JZDataBuf(6) = Convert.ToInt64(((Me.NumericUpDown22.Value * 10 * RXishu.SensorR(21)) / (Math.Abs(RValue.Sensor(21) - 1) + 1)))
            Define_9500N.JZDataBuf(7) = Convert.ToInt64(((Me.NumericUpDown23.Value * 10 * RXishu.SensorR(22)) / (Math.Abs(RValue.Sensor(22) - 1) + 1)))
            ' Nothing is written unless every factor lies in the single buttons' range, 800 to 1400.
            If Not FactorsInRange(1000 * 1 - 200 * 1, 1000 * 1 + 400 * 1) Then Exit Sub
            ComCmd.WriteJZData = 15 + Mod_Enum_9500N.Addr_Adjust_AIN23
        Catch ex As Exception
            MsgBox(Info(ParaSet_9500N.info_Text.误差太大_不能写入), MsgBoxStyle.Information, Info(ParaSet_9500N.info_Text.提示))
        End Try
    End Sub

    ''' <summary>
    ''' Resets channels 12 to 14 to 1000 at offset 12 without a range check; 1000 lies within their
    ''' 700 to 1300 range.
    ''' </summary>
    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        If ComCmd.WriteJZData > 0 Then Exit Sub
        ReDim Define_9500N.JZDataBuf(2)
        For i = 0 To 2
            Define_9500N.JZDataBuf(i) = 1000
        Next
        ComCmd.WriteJZData = 12 + Mod_Enum_9500N.Addr_Adjust_AIN23
    End Sub

    ''' <summary>
    ''' Resets channels 15 to 22 to 1000 at offset 15; the eight slots match the eight channels in
    ''' that block.
    ''' </summary>
    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        If ComCmd.WriteJZData > 0 Then Exit Sub
        ReDim Define_9500N.JZDataBuf(7)
        For i = 0 To 7
            Define_9500N.JZDataBuf(i) = 1000
        Next
        ComCmd.WriteJZData = 15 + Mod_Enum_9500N.Addr_Adjust_AIN23
    End Sub
End Class
