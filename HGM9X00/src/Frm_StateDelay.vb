''' <summary>
''' Edits a block of delay timer settings held in the shared IndataConfig table: slots 26 to 38
''' through thirteen trackbars, plus a gas engine timer switch, its times, the pulse times and two
''' model-only delays. ReadValue copies the table into the controls and WriteValue copies them back.
''' initform runs ReadValue, then refreshes the time labels and sets captions for the chosen
''' language; it is called on Load, and again whenever Enabled changes while Define.ReadWriteFlag is
''' set. Each TrackBar is kept in step with a NumericUpDown through paired handlers. The model
''' string in InitValue(0) decides which groups are shown and which model-only slots are read and
''' written, and a failed read sets ReadValueFailed so later writes leave the table untouched.
''' </summary>
Public Class Frm_StateDelay
    ''' <summary>
    ''' Set when the last ReadValue failed part way: the controls then do not hold the table, so
    ''' WriteValue leaves it as it is until a load succeeds.
    ''' </summary>
    Private ReadValueFailed As Boolean

    ''' <summary>
    ''' Runs on both enabling and disabling. The direction of the copy depends only on
    ''' Define.ReadWriteFlag, not on the new Enabled value: with the flag set the controls are
    ''' reloaded from the table, and with it clear the controls are committed to it.
    ''' </summary>
    Private Sub Frm_StateDelay_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If Define.ReadWriteFlag Then
            initform()
        Else
            WriteValue()
        End If
    End Sub

    Private Sub Frm_StateDelay_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Commits on close as well; if the last ReadValue failed, WriteValue returns at once and
        ' the table keeps its contents.
        WriteValue()
    End Sub
    Private Sub initform()
        Call ReadValue()

        ' Labels are set here as well as in the TrackBar handlers because assigning a TrackBar the
        ' value it already holds raises no ValueChanged, so a label would otherwise keep its
        ' designer text.
        Label13.Text = Common.DisTime(TrackBar1.Value, 1)
        Label14.Text = Common.DisTime(TrackBar2.Value, 1)
        Label15.Text = Common.DisTime(TrackBar3.Value, 1)
        Label16.Text = Common.DisTime(TrackBar4.Value, 1)
        Label17.Text = Common.DisTime(TrackBar5.Value, 1)
        Label18.Text = Common.DisTime(TrackBar6.Value, 1)
        Label19.Text = Common.DisTime(TrackBar7.Value, 1)
        Label20.Text = Common.DisTime(TrackBar8.Value, 1)
        Label21.Text = Common.DisTime(TrackBar9.Value, 1)
        Label22.Text = Common.DisTime(TrackBar10.Value, 1)
        Label23.Text = Common.DisTime(TrackBar11.Value, 1)
        Label24.Text = Common.DisTime(TrackBar12.Value, 1)

        Label38.Text = Common.DisTime(TrackBar13.Value, 1)
        Label55.Text = Common.DisTime(TrackBar14.Value, 1)
        Label58.Text = Common.DisTime(TrackBar15.Value, 1)

        ' Define.InitValue(1) picks the caption language: 0 gives simplified Chinese, 2
        ' traditional Chinese, and any other value English. Only these captions change; other text
        ' on the form keeps its designer value.
        If Define.InitValue(1) = 0 Then
            CheckBox1.Text = "燃气发动机定时器"
            EditConfig_1.CName = "燃气加浓时间"
            EditConfig_2.CName = "燃气打开延时"
            EditConfig_3.CName = "点火关闭延时"
            GroupBox4.Text = "脉冲时间"
            EditConfig_6.CName = "升速脉冲时间"
            EditConfig_5.CName = "降速脉冲时间"
            Label57.Text = "燃油输出时间"
        ElseIf Define.InitValue(1) = 2 Then
            CheckBox1.Text = "燃氣發動機定時器"
            EditConfig_1.CName = "燃氣加濃時間"
            EditConfig_2.CName = "燃氣打開延時"
            EditConfig_3.CName = "點火關閉延時"
            GroupBox4.Text = "脈沖時間"
            EditConfig_6.CName = "升速脈沖時間"
            EditConfig_5.CName = "降速脈沖時間"
            Label57.Text = "燃油輸出時間"
        Else
            CheckBox1.Text = "Gas Engine Timers"
            EditConfig_1.CName = "Choke On Time"
            EditConfig_2.CName = "Gas On Delay"
            EditConfig_3.CName = "Ignition Off Delay"
            GroupBox4.Text = "Pulse Time"
            EditConfig_6.CName = "Speed Raise Pulse"
            EditConfig_5.CName = "Speed Drop Pulse"
            Label57.Text = "Fuel Output Time"
        End If


    End Sub
    Private Sub Frm_StateDelay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Layout is set once from the model string, before initform loads any values. For HGM9560
        ' the first two groups shrink to 51 pixels high and the second moves up to 70.
        If InitValue(0) = "HGM9560" Then
            GroupBox1.Height = 51
            GroupBox2.Height = 51
            GroupBox2.Top = 70
        End If
        If InitValue(0) = "HGM9310MPU(CAN)" Or InitValue(0) = "HGM9320MPU(CAN)" Or InitValue(0) = "HGM9510" Or InitValue(0) = "HGM9520" Or InitValue(0) = "HGM9530" Then
            GroupBox3.Visible = True
        Else
            GroupBox3.Visible = False
        End If

        If InitValue(0) = "HGM9510" Or InitValue(0) = "HGM9520" Then
            GroupBox4.Visible = True
        Else
            GroupBox4.Visible = False
        End If
        ' The TrackBar14 row (its NumericUpDown, TrackBar and labels) stays visible only for the
        ' two MPU(CAN) models, the same models for which ReadValue and WriteValue touch slot 2501.
        If InitValue(0) = "HGM9310MPU(CAN)" Or InitValue(0) = "HGM9320MPU(CAN)" Then

        Else
            Label56.Visible = False
            NumericUpDown14.Visible = False
            Label53.Visible = False
            TrackBar14.Visible = False
            Label55.Visible = False
            Label54.Visible = False
        End If
        ' The TrackBar15 row is shown for the six models that use slot 2499. This list must match
        ' the model tests in ReadValue and WriteValue, or a hidden row would still be stored, or a
        ' shown one ignored.
        If InitValue(0) = "HGM9510" Or InitValue(0) = "HGM9520" Or InitValue(0) = "HGM9530" Or InitValue(0) = "HGM9540" Or InitValue(0) = "HGM9310MPU(CAN)" Or InitValue(0) = "HGM9320MPU(CAN)" Then

        Else
            Label57.Visible = False
            NumericUpDown15.Visible = False
            Label60.Visible = False
            TrackBar15.Visible = False
            Label58.Visible = False
            Label59.Visible = False
        End If
        initform()
    End Sub

    ''' <summary>
    ''' Handles both Scroll and ValueChanged, so the NumericUpDown and label follow the slider
    ''' whether a user drags it or code assigns Value. Setting NumericUpDown1 raises its
    ''' ValueChanged, which writes the same number back to TrackBar1; the value is unchanged, so no
    ''' further event fires and the loop ends after one round.
    ''' </summary>
    Private Sub TrackBar1_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll, TrackBar1.ValueChanged
        NumericUpDown1.Value = TrackBar1.Value
        Label13.Text = Common.DisTime(TrackBar1.Value, 1)
    End Sub

    ''' <summary>
    ''' Pairings do not follow the numbers: TrackBar2 drives NumericUpDown8, and TrackBar3 to
    ''' TrackBar8 drive NumericUpDown2 to NumericUpDown7. MultiNumericUpDown_ValueChanged must map
    ''' back the same way. For example, TrackBar2 set to 50 sets NumericUpDown8 to 50, whose handler
    ''' sets TrackBar2 to 50 again.
    ''' </summary>
    Private Sub TrackBar2_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar2.Scroll, TrackBar2.ValueChanged
        NumericUpDown8.Value = TrackBar2.Value
        Label14.Text = Common.DisTime(TrackBar2.Value, 1)
    End Sub

    Private Sub TrackBar3_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar3.Scroll, TrackBar3.ValueChanged
        NumericUpDown2.Value = TrackBar3.Value
        Label15.Text = Common.DisTime(TrackBar3.Value, 1)
    End Sub

    Private Sub TrackBar4_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar4.Scroll, TrackBar4.ValueChanged
        NumericUpDown3.Value = TrackBar4.Value
        Label16.Text = Common.DisTime(TrackBar4.Value, 1)
    End Sub

    Private Sub TrackBar5_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar5.Scroll, TrackBar5.ValueChanged
        NumericUpDown4.Value = TrackBar5.Value
        Label17.Text = Common.DisTime(TrackBar5.Value, 1)
    End Sub

    Private Sub TrackBar6_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar6.Scroll, TrackBar6.ValueChanged
        NumericUpDown5.Value = TrackBar6.Value
        Label18.Text = Common.DisTime(TrackBar6.Value, 1)
    End Sub

    Private Sub TrackBar7_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar7.Scroll, TrackBar7.ValueChanged
        NumericUpDown6.Value = TrackBar7.Value
        Label19.Text = Common.DisTime(TrackBar7.Value, 1)
    End Sub

    Private Sub TrackBar8_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar8.Scroll, TrackBar8.ValueChanged
        NumericUpDown7.Value = TrackBar8.Value
        Label20.Text = Common.DisTime(TrackBar8.Value, 1)
    End Sub
    ''' <summary>
    ''' TrackBar14 and TrackBar15 stay linked to their NumericUpDowns even while their rows are
    ''' hidden.
    ''' </summary>
    Private Sub TrackBar14_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar14.Scroll, TrackBar14.ValueChanged
        NumericUpDown14.Value = TrackBar14.Value
        Label55.Text = Common.DisTime(TrackBar14.Value, 1)
    End Sub
    Private Sub TrackBar15_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar15.Scroll, TrackBar15.ValueChanged
        NumericUpDown15.Value = TrackBar15.Value
        Label58.Text = Common.DisTime(TrackBar15.Value, 1)
    End Sub

    Private Sub TrackBar9_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar9.Scroll, TrackBar9.ValueChanged
        NumericUpDown9.Value = TrackBar9.Value
        Label21.Text = Common.DisTime(TrackBar9.Value, 1)
    End Sub

    Private Sub TrackBar10_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar10.Scroll, TrackBar10.ValueChanged
        NumericUpDown10.Value = TrackBar10.Value
        Label22.Text = Common.DisTime(TrackBar10.Value, 1)
    End Sub

    Private Sub TrackBar11_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar11.Scroll, TrackBar11.ValueChanged
        NumericUpDown11.Value = TrackBar11.Value
        Label23.Text = Common.DisTime(TrackBar11.Value, 1)
    End Sub

    Private Sub TrackBar12_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar12.Scroll, TrackBar12.ValueChanged
        NumericUpDown12.Value = TrackBar12.Value
        Label24.Text = Common.DisTime(TrackBar12.Value, 1)
    End Sub
    Private Sub TrackBar13_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar13.Scroll, TrackBar13.ValueChanged
        NumericUpDown13.Value = TrackBar13.Value
        Label38.Text = Common.DisTime(TrackBar13.Value, 1)
    End Sub
    ''' <summary>
    ''' Assigning an out-of-range TrackBar value throws, and the Catch then skips every later
    ''' assignment. Those controls keep what they showed before, so WriteValue then stores nothing.
    ''' </summary>
    Private Sub ReadValue()
        ' Cleared first, so a successful reload lifts the block that an earlier failure put on
        ' WriteValue.
        ReadValueFailed = False
        Try

            ' Slots 26 to 38 go to TrackBar1 to TrackBar13 in order, and WriteValue stores them
            ' back to the same slots.
            TrackBar1.Value = IndataConfig(26)
            TrackBar2.Value = IndataConfig(27)
            TrackBar3.Value = IndataConfig(28)
            TrackBar4.Value = IndataConfig(29)
            TrackBar5.Value = IndataConfig(30)
            TrackBar6.Value = IndataConfig(31)
            TrackBar7.Value = IndataConfig(32)
            TrackBar8.Value = IndataConfig(33)
            TrackBar9.Value = IndataConfig(34)
            TrackBar10.Value = IndataConfig(35)
            TrackBar11.Value = IndataConfig(36)
            TrackBar12.Value = IndataConfig(37)
            TrackBar13.Value = IndataConfig(38)
            ' Only a stored 1 checks the box. Any other value leaves it unchecked and is written
            ' back as 0; a stored 2, for example, becomes 0 after one read and write. When the
            ' state differs, setting Checked here also toggles Panel5 through
            ' CheckBox1_CheckedChanged.
            CheckBox1.Checked = IIf(IndataConfig(2495) = 1, True, False)

            EditConfig_1.CValue = IndataConfig(2496)
            EditConfig_2.CValue = IndataConfig(2497)
            EditConfig_3.CValue = IndataConfig(2498)
            ' EditConfig_6 maps to slot 1059 and EditConfig_5 to slot 1060, the reverse of their
            ' number order; WriteValue keeps the same mapping.
            EditConfig_6.CValue = IndataConfig(1059)
            EditConfig_5.CValue = IndataConfig(1060)
            If (InitValue(0) = "HGM9310MPU(CAN)" Or InitValue(0) = "HGM9320MPU(CAN)") Then
                ' Slot 2501 is range-checked before assignment. An out-of-range value leaves
                ' TrackBar14 as it was and does not set ReadValueFailed, unlike the unchecked
                ' assignments above.
                If IndataConfig(2501) >= TrackBar14.Minimum And IndataConfig(2501) <= TrackBar14.Maximum Then TrackBar14.Value = IndataConfig(2501)
            End If
            If (InitValue(0) = "HGM9510" Or InitValue(0) = "HGM9520") Or (InitValue(0) = "HGM9530") Or (InitValue(0) = "HGM9540") Or InitValue(0) = "HGM9310MPU(CAN)" Or InitValue(0) = "HGM9320MPU(CAN)" Then
                ' Not range-checked: a value outside TrackBar15's range throws and ends the read
                ' in the Catch below.
                TrackBar15.Value = IndataConfig(2499)
            End If
        Catch ex As Exception
            ReadValueFailed = True
            ' The message joins the form title with an entry from the Info table.
            MsgBox(Me.Text + "   " + Info(info_Text.读取配置数据错误))
            Exit Sub
        End Try

    End Sub
    Private Sub WriteValue()
        ' After a failed read the controls may still hold values from before the load, so nothing
        ' is stored.
        If ReadValueFailed Then Exit Sub

        IndataConfig(26) = TrackBar1.Value
        IndataConfig(27) = TrackBar2.Value
        IndataConfig(28) = TrackBar3.Value
        IndataConfig(29) = TrackBar4.Value
        IndataConfig(30) = TrackBar5.Value
        IndataConfig(31) = TrackBar6.Value
        IndataConfig(32) = TrackBar7.Value
        IndataConfig(33) = TrackBar8.Value
        IndataConfig(34) = TrackBar9.Value
        IndataConfig(35) = TrackBar10.Value
        IndataConfig(36) = TrackBar11.Value
        IndataConfig(37) = TrackBar12.Value
        IndataConfig(38) = TrackBar13.Value

        ' The check box is stored as 1 or 0 only.
        IndataConfig(2495) = IIf(CheckBox1.Checked, 1, 0)
        IndataConfig(2496) = EditConfig_1.CValue
        IndataConfig(2497) = EditConfig_2.CValue
        IndataConfig(2498) = EditConfig_3.CValue
        IndataConfig(1059) = EditConfig_6.CValue
        IndataConfig(1060) = EditConfig_5.CValue
        ' Model-only slots are written under the same model tests as in ReadValue; for other
        ' models, slots 2501 and 2499 keep whatever the table held.
        If (InitValue(0) = "HGM9310MPU(CAN)" Or InitValue(0) = "HGM9320MPU(CAN)") Then
            IndataConfig(2501) = TrackBar14.Value
        End If
        If (InitValue(0) = "HGM9510" Or InitValue(0) = "HGM9520") Or (InitValue(0) = "HGM9530") Or (InitValue(0) = "HGM9540") Or InitValue(0) = "HGM9310MPU(CAN)" Or InitValue(0) = "HGM9320MPU(CAN)" Then
            IndataConfig(2499) = TrackBar15.Value
        End If

    End Sub

    ''' <summary>
    ''' One handler serves all fifteen NumericUpDowns and dispatches on each control's Name, so a
    ''' renamed control matches no Case and its TrackBar silently stops following it.
    ''' </summary>
    Private Sub MultiNumericUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown6.ValueChanged, NumericUpDown5.ValueChanged, _
   NumericUpDown4.ValueChanged, NumericUpDown3.ValueChanged, NumericUpDown2.ValueChanged, NumericUpDown11.ValueChanged, NumericUpDown10.ValueChanged, NumericUpDown1.ValueChanged, _
   NumericUpDown9.ValueChanged, NumericUpDown8.ValueChanged, NumericUpDown7.ValueChanged, NumericUpDown15.ValueChanged, NumericUpDown14.ValueChanged, NumericUpDown13.ValueChanged, NumericUpDown12.ValueChanged
        ' The cast holds because only NumericUpDown events are wired to this handler.
        Dim u As NumericUpDown = sender
        Select Case u.Name
            Case "NumericUpDown1"
                TrackBar1.Value = NumericUpDown1.Value
            Case "NumericUpDown2"
                TrackBar3.Value = NumericUpDown2.Value
            Case "NumericUpDown3"
                TrackBar4.Value = NumericUpDown3.Value
            Case "NumericUpDown4"
                TrackBar5.Value = NumericUpDown4.Value
            Case "NumericUpDown5"
                TrackBar6.Value = NumericUpDown5.Value
            Case "NumericUpDown6"
                TrackBar7.Value = NumericUpDown6.Value
            Case "NumericUpDown7"
                TrackBar8.Value = NumericUpDown7.Value
            Case "NumericUpDown8"
                TrackBar2.Value = NumericUpDown8.Value
            Case "NumericUpDown9"
                TrackBar9.Value = NumericUpDown9.Value
            Case "NumericUpDown10"
                TrackBar10.Value = NumericUpDown10.Value
            Case "NumericUpDown11"
                TrackBar11.Value = NumericUpDown11.Value
            Case "NumericUpDown12"
                TrackBar12.Value = NumericUpDown12.Value
            Case "NumericUpDown13"
                TrackBar13.Value = NumericUpDown13.Value
            Case "NumericUpDown14"
                TrackBar14.Value = NumericUpDown14.Value
            Case "NumericUpDown15"
                TrackBar15.Value = NumericUpDown15.Value

        End Select
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Panel5 is enabled only while CheckBox1 is checked; this changes only whether it can be
        ' edited, not what WriteValue stores.
        Me.Panel5.Enabled = CheckBox1.Checked
    End Sub
End Class
