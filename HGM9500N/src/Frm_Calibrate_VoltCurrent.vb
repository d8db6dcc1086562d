' Shows live readings and module identity on a calibration form by polling shared values on a
' timer. Load sets ReadModdataCount to 5, raises ComCmd.ReadJZData, sizes the two 23-element
' shared arrays and starts Timer1. FormClosed stops the timer and lowers the flag again. Each tick
' copies RealTimeDateExp into RValue.Sensor and JZSJData into RXishu.SensorR, then formats the
' readings into labels through SetValue_1_24. While either communication error flag is set, the
' panel is disabled and the module fields show "---".
Imports NorleNix.Common
Imports NorleNix.SharedFun
Partial Public Class Frm_Calibrate_VoltCurrent
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Label51, Label59 and Label44 receive the module type, software version and build date on
    ''' each tick.
    ''' </summary>
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown13 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents RadBut51R As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_Res As System.Windows.Forms.RadioButton
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label

    ''' <summary>
    ''' Disables the timer first so no further tick updates labels on the closing form, then clears
    ''' the ReadJZData flag that Load set.
    ''' </summary>
    Private Sub Frm_Calibrate_VoltCurrent_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Enabled = False
        ComCmd.ReadJZData = False
    End Sub

    ''' <summary>
    ''' The flag and read count are set before LoadData enables Timer1, so the first tick already
    ''' finds them in place.
    ''' </summary>
    Private Sub Frm_Calibrate_VoltCurrent_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '调整参数
        ReadModdataCount = 5
        ComCmd.ReadJZData = True
        Linguister()
        LoadData()
    End Sub

    ''' <summary>
    ''' ReDim to upper bound 22 gives 23 slots, indices 0 to 22, matching the indices the tick
    ''' writes. Without Preserve, earlier contents are discarded each time the form loads.
    ''' </summary>
    Private Sub LoadData()
        Timer1.Enabled = True

        ReDim RValue.Sensor(22)
        ReDim RXishu.SensorR(22)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Or does not short-circuit, so both flags are evaluated. Either one being true blanks the
        ' module fields and skips the copy, leaving the sensor labels at their last shown values.
        If ComData_Err = True Or Com_Err = True Then
            Panel1.Enabled = False
            Label51.Text = "---"
            Label59.Text = "---"
            Label44.Text = "---"
            Return
        End If

        Panel1.Enabled = True
        Label51.Text = ModuleType
        ' The high nibble is the major number and the low nibble the minor: a ModuleSoftware of 35
        ' (hex 23) gives 35 >> 4 = 2 and 35 Mod 16 = 3, so "V2.3".
        Label59.Text = "V" & CStr(ModuleSoftware >> 4) & "." & CStr(ModuleSoftware Mod 16)
        ' Each part is zero-padded to two digits and the year is prefixed with "20", so a year
        ' value of 9 appears as 09 after the 20 prefix, followed by the 年 marker.
        Label44.Text = "20" & Format(ModuleYear, "00") & "年" & Format(ModuleMonth, "00") & "月" & Format(ModuleDay, "00") & "日"

        ' Takes a snapshot of all 23 live readings. RValue.Sensor must already have been sized by
        ' LoadData, or these indices throw.
        RValue.Sensor(0) = RealTimeDateExp(0)
        RValue.Sensor(1) = RealTimeDateExp(1)
        RValue.Sensor(2) = RealTimeDateExp(2)
        RValue.Sensor(3) = RealTimeDateExp(3)
        RValue.Sensor(4) = RealTimeDateExp(4)

        RValue.Sensor(5) = RealTimeDateExp(5)
        RValue.Sensor(6) = RealTimeDateExp(6)
        RValue.Sensor(7) = RealTimeDateExp(7)
        RValue.Sensor(8) = RealTimeDateExp(8)
        RValue.Sensor(9) = RealTimeDateExp(9)
        RValue.Sensor(10) = RealTimeDateExp(10)
        RValue.Sensor(11) = RealTimeDateExp(11)
        RValue.Sensor(12) = RealTimeDateExp(12)

        RValue.Sensor(13) = RealTimeDateExp(13)
        RValue.Sensor(14) = RealTimeDateExp(14)
        RValue.Sensor(15) = RealTimeDateExp(15)
        RValue.Sensor(16) = RealTimeDateExp(16)
        RValue.Sensor(17) = RealTimeDateExp(17)
        RValue.Sensor(18) = RealTimeDateExp(18)
        RValue.Sensor(19) = RealTimeDateExp(19)
        RValue.Sensor(20) = RealTimeDateExp(20)

        RValue.Sensor(21) = RealTimeDateExp(21)
        RValue.Sensor(22) = RealTimeDateExp(22)

        ' Calibration data is copied alongside into RXishu.SensorR, but this method writes none of
        ' it to a label.
        RXishu.SensorR(0) = JZSJData(0)
        RXishu.SensorR(1) = JZSJData(1)
        RXishu.SensorR(2) = JZSJData(2)
        RXishu.SensorR(3) = JZSJData(3)
        RXishu.SensorR(4) = JZSJData(4)

        RXishu.SensorR(5) = JZSJData(5)
        RXishu.SensorR(6) = JZSJData(6)
        RXishu.SensorR(7) = JZSJData(7)
        RXishu.SensorR(8) = JZSJData(8)
        RXishu.SensorR(9) = JZSJData(9)
        RXishu.SensorR(10) = JZSJData(10)
        RXishu.SensorR(11) = JZSJData(11)
        RXishu.SensorR(12) = JZSJData(12)

        RXishu.SensorR(13) = JZSJData(13)
        RXishu.SensorR(14) = JZSJData(14)
        RXishu.SensorR(15) = JZSJData(15)
        RXishu.SensorR(16) = JZSJData(16)
        RXishu.SensorR(17) = JZSJData(17)
        RXishu.SensorR(18) = JZSJData(18)
        RXishu.SensorR(19) = JZSJData(19)
        RXishu.SensorR(20) = JZSJData(20)

        RXishu.SensorR(21) = JZSJData(21)
        RXishu.SensorR(22) = JZSJData(22)

        ' Indices 0 to 11 are shown with two decimals (flag 2, divide by 100), and indices 12 to
        ' 22 with one decimal (flag 1, divide by 10). Label13 takes index 5 and Label12 index 6,
        ' the reverse of their numbering.
        SetValue_1_24(Label2, RValue.Sensor(0), 2)
        SetValue_1_24(Label4, RValue.Sensor(1), 2)
        SetValue_1_24(Label6, RValue.Sensor(2), 2)
        SetValue_1_24(Label8, RValue.Sensor(3), 2)
        SetValue_1_24(Label10, RValue.Sensor(4), 2)

        SetValue_1_24(Label13, RValue.Sensor(5), 2)
        SetValue_1_24(Label12, RValue.Sensor(6), 2)
        SetValue_1_24(Label26, RValue.Sensor(7), 2)
        SetValue_1_24(Label28, RValue.Sensor(8), 2)
        SetValue_1_24(Label30, RValue.Sensor(9), 2)
        SetValue_1_24(Label34, RValue.Sensor(10), 2)
        SetValue_1_24(Label40, RValue.Sensor(11), 2)
        SetValue_1_24(Label38, RValue.Sensor(12), 1)

        SetValue_1_24(Label14, RValue.Sensor(13), 1)
        SetValue_1_24(Label15, RValue.Sensor(14), 1)
        SetValue_1_24(Label16, RValue.Sensor(15), 1)
        SetValue_1_24(Label17, RValue.Sensor(16), 1)
        SetValue_1_24(Label18, RValue.Sensor(17), 1)
        SetValue_1_24(Label19, RValue.Sensor(18), 1)
        SetValue_1_24(Label20, RValue.Sensor(19), 1)
        SetValue_1_24(Label21, RValue.Sensor(20), 1)

        SetValue_1_24(Label22, RValue.Sensor(21), 1)
        SetValue_1_24(Label23, RValue.Sensor(22), 1)

    End Sub

    ''' <summary>
    ''' Marker values are checked on the raw unsigned value before any conversion: 0x7FFF shows
    ''' "++++" and 0x7FFE shows "####". Otherwise the value passes through Cint16 and is scaled by
    ''' flag. VB's / yields a Double, so if Cint16 returns 1234, flag 2 shows "12.34" and flag 1
    ''' shows "123.4". Any flag other than 0, 1 or 2 leaves the label text unchanged.
    ''' </summary>
    Private Sub SetValue_1_24(ByRef LblValue As System.Windows.Forms.Label, ByVal Index_MonitorValue As UInt16, Optional ByVal flag As UInt16 = 0)
        If Index_MonitorValue = &H7FFF Then
            LblValue.Text = "++++"
        ElseIf Index_MonitorValue = &H7FFE Then
            LblValue.Text = "####"
        ElseIf flag = 0 Then
            LblValue.Text = CStr(CInt(Cint16(Index_MonitorValue)))
        ElseIf flag = 1 Then
            LblValue.Text = CStr(Cint16(Index_MonitorValue) / 10)
        ElseIf flag = 2 Then
            LblValue.Text = CStr(Cint16(Index_MonitorValue) / 100)
        End If
    End Sub

    ''' <summary>
    ''' Branches on the shared Language setting. Load calls it before LoadData enables the timer.
    ''' </summary>
    Public Sub Linguister()
        If Language = _Language.CHINA Then  '中文
        ElseIf Language = _Language.ENGLISH Then    '英语
        End If
    End Sub

End Class
