''' <summary>
''' Edits one programmable sensor of an expansion analog module. Its settings are a 35-slot block of
''' IndataConfig starting at 2600 + FlexSensor8 * 35, and its display name is one field of
''' Config_string. On load, InitForm fills the type and action lists and ReadValue copies the block
''' into the controls. Sensor_select then rebuilds the curve list and sets the threshold editors'
''' digits, scale, maxima, units and range text for the chosen sensor type. WriteValue copies
''' everything back when the form closes, or when EnabledChanged fires with ReadWriteFlag False. The
''' range editor EditConfig_1 caps the six threshold and return editors, and Button1 hands the curve
''' list to Frm_curve8 through shared variables.
''' </summary>
Public Class Frm_EXPSensorAIN8
    ''' <summary>
    ''' False while InitForm clears and refills the lists, and until Load has finished InitForm, so
    ''' ComboBox1's change handler does not run Sensor_select on those intermediate selections.
    ''' </summary>
    Private flagcombobox1 As Boolean
    ''' <summary>
    ''' Sensor_select's own code for the chosen type: 1 for the pressure list (ComboBox1 entry 1), 2
    ''' for the temperature list (entries 0 and 2), 3 for the flow list (entry 3). It starts at 0
    ''' and stays unchanged for any other entry. Its numbering differs from the Curve_Type value
    ''' Button1 sets.
    ''' </summary>
    Private Curve_Type_Loc As Integer
    ''' <summary>
    ''' Set when the last ReadValue failed part way: the controls then do not hold the table, so
    ''' WriteValue leaves it as it is until a load succeeds.
    ''' </summary>
    Private ReadValueFailed As Boolean

    ''' <summary>
    ''' Fires on both enabling and disabling, so the shared ReadWriteFlag alone decides whether the
    ''' block is reloaded into the controls or the controls are stored into the block.
    ''' </summary>
    Private Sub Frm_EXPSensorAIN8_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If ReadWriteFlag Then
            ReadValue()
            ' This runs after ReadValue so that it sees the loaded curve. The curve button is off
            ' only while curve entry 0 is selected.
            If ComboBox2.SelectedIndex = 0 Then
                Button1.Enabled = False
            Else
                Button1.Enabled = True
            End If

        Else
            WriteValue()
        End If
    End Sub

    Private Sub Frm_EXPSensorAIN8_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' WriteValue returns at once if the last load failed, so closing then stores nothing.
        Call WriteValue()
    End Sub

    Private Sub Frm_EXPSensorAIN8_FormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        GroupBox1.Text = FrmMain.Label1.Text
        ' InitForm must come first because it fills ComboBox1 and ComboBox3. Assigning a
        ' SelectedIndex past the end of an empty or short list throws, which would make ReadValue
        ' abort.
        InitForm()
        ' Set only after the lists are rebuilt, so the type that ReadValue selects next does run
        ' Sensor_select through the change handler.
        flagcombobox1 = True
        Linguister()
        ReadValue()

        ' InitForm re-enabled these panels, and type entry 0 turns them off again. This also holds
        ' when ReadValue aborted before reaching Sensor_select.
        If ComboBox1.SelectedIndex = 0 Then
            Panel6.Enabled = False
            Panel9.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Captions follow NorleNix.Common.Language, and any language other than the two Chinese ones
    ''' gets English. The list contents in InitForm and Sensor_select follow InitValue(1) instead,
    ''' so the two are chosen independently.
    ''' </summary>
    Public Sub Linguister()

        If NorleNix.Common.Language = NorleNix.Common._Language.简体中文 Then

            Label1.Text = "传感器类型"
            Label18.Text = "自定义传感器名称"
            Label2.Text = "曲线类型"
            Label3.Text = "开路动作"
            Label34.Text = "报警转速"
            ' The editors form four groups, matched to their checkboxes by their offsets in
            ' ReadValue. Editors 2 and 3 belong to high shutdown, 5 and 4 to low shutdown, 7, 8
            ' and 6 to high warning, and 11, 9 and 10 to low warning. Only the warning groups
            ' carry a return value.
            EditConfig_1.CName = "数据范围"
            EditConfig_2.CName = "阈值"
            EditConfig_3.CName = "延时值"
            EditConfig_5.CName = "阈值"
            EditConfig_4.CName = "延时值"
            EditConfig_7.CName = "阈值"
            EditConfig_8.CName = "返回值"
            EditConfig_6.CName = "延时值"
            EditConfig_11.CName = "阈值"
            EditConfig_9.CName = "返回值"
            EditConfig_10.CName = "延时值"
            CheckBox4.Text = "过高停机"
            CheckBox2.Text = "过低停机"
            CheckBox3.Text = "过高警告"
            CheckBox1.Text = "过低警告"

        ElseIf NorleNix.Common.Language = NorleNix.Common._Language.繁體中文 Then
            Label1.Text = "傳感器類型"
            Label18.Text = "自定義傳感器名稱"
            Label2.Text = "曲線類型"
            Label3.Text = "開路動作"
            Label34.Text = "報警轉速"
            EditConfig_1.CName = "數據範圍"
            EditConfig_2.CName = "閾值"
            EditConfig_3.CName = "延時值"
            EditConfig_5.CName = "閾值"
            EditConfig_4.CName = "延時值"
            EditConfig_7.CName = "閾值"
            EditConfig_8.CName = "返回值"
            EditConfig_6.CName = "延時值"
            EditConfig_11.CName = "閾值"
            EditConfig_9.CName = "返回值"
            EditConfig_10.CName = "延時值"
            CheckBox4.Text = "過高停機"
            CheckBox2.Text = "過低停機"
            CheckBox3.Text = "過高警告"
            CheckBox1.Text = "過低警告"

        Else
            Label1.Text = "Sensor Type"
            Label18.Text = "User Configured"
            Label2.Text = "Curve Type"
            Label3.Text = "Open Circuit Action"
            Label34.Text = "Speed Warn"
            EditConfig_1.CName = "Sensor Range"
            EditConfig_2.CName = "Set Value"
            EditConfig_3.CName = "Delay"

            EditConfig_5.CName = "Set Value"
            EditConfig_4.CName = "Delay"

            EditConfig_7.CName = "Set Value"
            EditConfig_8.CName = "Return"
            EditConfig_6.CName = "Delay"
            EditConfig_11.CName = "Set Value"
            EditConfig_9.CName = "Return"
            EditConfig_10.CName = "Delay"
            CheckBox4.Text = "High Shutdown"
            CheckBox2.Text = "Low Shutdown"
            CheckBox3.Text = "High Warning"
            CheckBox1.Text = "Low Warning"

        End If

    End Sub

    ''' <summary>
    ''' Each alarm checkbox enables its own panel. ReadValue repeats these four assignments after a
    ''' load, because setting Checked to its current value raises no event.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        Panel5.Enabled = CheckBox4.Checked
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        Panel2.Enabled = CheckBox2.Checked
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        Panel3.Enabled = CheckBox3.Checked
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Panel4.Enabled = CheckBox1.Checked
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Curve_Caption, Curve_Type and Curve_CommBox are shared with Frm_curve8 and must be set
        ' before ShowDialog. Curve_Type uses its own numbering: pressure entry 1 gives 1 and every
        ' other entry gives 0. On the two MPU(CAN) models, entry 3 gives 3.
        Curve_Caption = Me.Text & "--" & ComboBox1.Text
        Select Case ComboBox1.SelectedIndex
            Case 2      '温度传感器
                Curve_Type = 0
            Case 1      '压力传感器
                Curve_Type = 1
            Case Else
                Curve_Type = 0
        End Select
        If (InitValue(0) = "HGM9310MPU(CAN)" Or InitValue(0) = "HGM9320MPU(CAN)") AndAlso ComboBox1.SelectedIndex = 3 Then
            Curve_Type = 3      '油箱
        End If
        ' Hands over a reference to ComboBox2 itself rather than its index, so the curve dialog
        ' works on this form's live list.
        Curve_CommBox = ComboBox2
        Frm_curve8.ShowDialog()
        Frm_curve8.Close()
    End Sub
    ''' <summary>
    ''' Rebuilds the type list and the open-circuit-action list. InitValue(1) = 0 picks the _C
    ''' lists, 2 the _TW lists, and any other value the _E lists. The HGM9310MPU(CAN) and
    ''' HGM9320MPU(CAN) models, named in InitValue(0), get their own type list. ComboBox3 has
    ''' exactly two entries, so ReadValue can load only action codes 0 and 1.
    ''' </summary>
    Private Sub InitForm()
        ComboBox1.Items.Clear()
        ComboBox2.Items.Clear()
        ComboBox3.Items.Clear()
        ' Clearing the lists changes their selection. With the flag False, ComboBox1's handler
        ' skips Sensor_select, and Load sets the flag back to True afterwards.
        flagcombobox1 = False
        Panel6.Enabled = True
        Panel9.Enabled = True
        If InitValue(1) = 0 Then
            ' The name box takes 10 characters with the Chinese lists and 20 with the English
            ' ones.
            TextBox1.MaxLength = 10
            ComboBox3.Items.Add("无动作")
            ComboBox3.Items.Add(ParaSet.Action_C(0))
            If InitValue(0) = "HGM9310MPU(CAN)" Or InitValue(0) = "HGM9320MPU(CAN)" Then
                ComboBox1.Items.AddRange(ParaSet.AIN8SensorType93_C)
            Else
                ComboBox1.Items.AddRange(ParaSet.AIN8SensorType_C)
            End If

        ElseIf InitValue(1) = 2 Then
            TextBox1.MaxLength = 10
            ComboBox3.Items.Add("無動作")
            ComboBox3.Items.Add(ParaSet.Action_TW(0))
            If InitValue(0) = "HGM9310MPU(CAN)" Or InitValue(0) = "HGM9320MPU(CAN)" Then
                ComboBox1.Items.AddRange(ParaSet.AIN8SensorType93_TW)
            Else
                ComboBox1.Items.AddRange(ParaSet.AIN8SensorType_TW)
            End If
        Else
            TextBox1.MaxLength = 20
            ComboBox3.Items.Add("None")
            ComboBox3.Items.Add(ParaSet.Action_E(0))
            If InitValue(0) = "HGM9310MPU(CAN)" Or InitValue(0) = "HGM9320MPU(CAN)" Then
                ComboBox1.Items.AddRange(ParaSet.AIN8SensorType93_E)
            Else
                ComboBox1.Items.AddRange(ParaSet.AIN8SensorType_E)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Loads this sensor's block into the controls. Any failure shows one message and abandons the
    ''' rest of the load, including the panel sync at the end. Controls set before the failure keep
    ''' their new values, and WriteValue then stores nothing.
    ''' </summary>
    Private Sub ReadValue()

        Dim textname As String = ""
        ReadValueFailed = False
        Try

            ' With FlexSensor8 = 2 the block starts at 2670: the type is at 2670 and offset 18,
            ' the last slot used, is at 2688. Setting the type here already runs Sensor_select
            ' through the change handler, before the range below is loaded.
            ComboBox1.SelectedIndex = IndataConfig(2600 + FlexSensor8 * 35)
            ' The range is loaded before the explicit Sensor_select call, because the pressure and
            ' flow cases copy EditConfig_1.CValue into the threshold maxima. For temperature,
            ' Sensor_select's fixed 6000/4000 maxima then replace what the range's change handler
            ' set.
            EditConfig_1.CValue = IndataConfig(2603 + FlexSensor8 * 35)
            Sensor_select()
            ' The curve index must come after Sensor_select, because Sensor_select refills
            ' ComboBox2 and leaves it at entry 1.
            ComboBox2.SelectedIndex = IndataConfig(2601 + FlexSensor8 * 35)
            ComboBox3.SelectedIndex = IndataConfig(2604 + FlexSensor8 * 35)
            ' A stored percentage outside the TrackBar's Minimum to Maximum throws here and ends
            ' the load.
            TrackBar8.Value = IndataConfig(2602 + FlexSensor8 * 35)

            ' A nonzero stored flag checks the box. WriteValue writes the flags back as 1 or 0.
            CheckBox4.Checked = IndataConfig(2605 + FlexSensor8 * 35)
            EditConfig_2.CValue = IndataConfig(2606 + FlexSensor8 * 35)
            EditConfig_3.CValue = IndataConfig(2607 + FlexSensor8 * 35)
            CheckBox3.Checked = IndataConfig(2611 + FlexSensor8 * 35)
            EditConfig_7.CValue = IndataConfig(2612 + FlexSensor8 * 35)
            EditConfig_8.CValue = IndataConfig(2613 + FlexSensor8 * 35)
            EditConfig_6.CValue = IndataConfig(2614 + FlexSensor8 * 35)
            CheckBox2.Checked = IndataConfig(2608 + FlexSensor8 * 35)
            EditConfig_5.CValue = IndataConfig(2609 + FlexSensor8 * 35)
            EditConfig_4.CValue = IndataConfig(2610 + FlexSensor8 * 35)
            CheckBox1.Checked = IndataConfig(2615 + FlexSensor8 * 35)
            EditConfig_11.CValue = IndataConfig(2616 + FlexSensor8 * 35)
            EditConfig_9.CValue = IndataConfig(2617 + FlexSensor8 * 35)
            EditConfig_10.CValue = IndataConfig(2618 + FlexSensor8 * 35)

            ' One Config_string field exists per sensor, so the enum value picks the field. A
            ' FlexSensor8 that matches none of the eight cases leaves the name empty.
            Select Case FlexSensor8
                Case FlexibleSensor_Num8.扩展AIN8模块可编程传感器1
                    textname = Config_string.扩展AIN8模块可编程传感器1显示字符串
                Case FlexibleSensor_Num8.扩展AIN8模块可编程传感器2
                    textname = Config_string.扩展AIN8模块可编程传感器2显示字符串
                Case FlexibleSensor_Num8.扩展AIN8模块可编程传感器3
                    textname = Config_string.扩展AIN8模块可编程传感器3显示字符串
                Case FlexibleSensor_Num8.扩展AIN8模块可编程传感器4
                    textname = Config_string.扩展AIN8模块可编程传感器4显示字符串
                Case FlexibleSensor_Num8.扩展AIN8模块可编程传感器5
                    textname = Config_string.扩展AIN8模块可编程传感器5显示字符串
                Case FlexibleSensor_Num8.扩展AIN8模块可编程传感器6
                    textname = Config_string.扩展AIN8模块可编程传感器6显示字符串
                Case FlexibleSensor_Num8.扩展AIN8模块可编程传感器7
                    textname = Config_string.扩展AIN8模块可编程传感器7显示字符串
                Case FlexibleSensor_Num8.扩展AIN8模块可编程传感器8
                    textname = Config_string.扩展AIN8模块可编程传感器8显示字符串
            End Select

            TextBox1.Text = Trim(textname)
            ' A blank name shows the localised placeholder in grey (124,124,124). WriteValue and
            ' the MouseClick handler recognise that text, and WriteValue stores an empty name in
            ' its place.
            If Len(Trim(TextBox1.Text)) = 0 Then
                TextBox1.Text = Common.Info(info_Text.输入传感器名称)
                TextBox1.ForeColor = Color.FromArgb(124, 124, 124)
            Else
                TextBox1.ForeColor = Color.Black
            End If

        Catch ex As Exception
            ReadValueFailed = True
            MsgBox(Me.Text & "   " & Common.Info(info_Text.读取配置数据错误))
            Exit Sub
        End Try
        ' Reapplied here because the Checked assignments above raise no event when a value is
        ' unchanged. Without this, a panel could be out of step with its checkbox.
        Panel5.Enabled = CheckBox4.Checked
        Panel2.Enabled = CheckBox2.Checked
        Panel3.Enabled = CheckBox3.Checked
        Panel4.Enabled = CheckBox1.Checked
    End Sub
    Public Sub WriteValue()
        ' Writes the same 19 slots (offsets 0 to 18) that ReadValue reads, from the same base 2600
        ' + FlexSensor8 * 35.
        If ReadValueFailed Then Exit Sub
        Dim textname As String = ""

        Try
            IndataConfig(2600 + FlexSensor8 * 35) = ComboBox1.SelectedIndex
            IndataConfig(2601 + FlexSensor8 * 35) = ComboBox2.SelectedIndex
            IndataConfig(2604 + FlexSensor8 * 35) = ComboBox3.SelectedIndex
            IndataConfig(2602 + FlexSensor8 * 35) = TrackBar8.Value
            IndataConfig(2603 + FlexSensor8 * 35) = EditConfig_1.CValue
            IndataConfig(2605 + FlexSensor8 * 35) = IIf(CheckBox4.Checked, 1, 0)
            IndataConfig(2606 + FlexSensor8 * 35) = EditConfig_2.CValue
            IndataConfig(2607 + FlexSensor8 * 35) = EditConfig_3.CValue
            IndataConfig(2611 + FlexSensor8 * 35) = IIf(CheckBox3.Checked, 1, 0)
            IndataConfig(2612 + FlexSensor8 * 35) = EditConfig_7.CValue
            IndataConfig(2613 + FlexSensor8 * 35) = EditConfig_8.CValue
            IndataConfig(2614 + FlexSensor8 * 35) = EditConfig_6.CValue
            IndataConfig(2608 + FlexSensor8 * 35) = IIf(CheckBox2.Checked, 1, 0)
            IndataConfig(2609 + FlexSensor8 * 35) = EditConfig_5.CValue
            IndataConfig(2610 + FlexSensor8 * 35) = EditConfig_4.CValue
            IndataConfig(2615 + FlexSensor8 * 35) = IIf(CheckBox1.Checked, 1, 0)
            IndataConfig(2616 + FlexSensor8 * 35) = EditConfig_11.CValue
            IndataConfig(2617 + FlexSensor8 * 35) = EditConfig_9.CValue
            IndataConfig(2618 + FlexSensor8 * 35) = EditConfig_10.CValue

            ' The text is compared with the placeholder in all three languages, so the placeholder
            ' is stored as an empty name whichever language produced it. A real name is trimmed
            ' and the trimmed text is shown back in the box.
            If (Not (TextBox1.Text = info_Text_C(info_Text.输入传感器名称)) And (Not TextBox1.Text = info_Text_TW(info_Text.输入传感器名称)) And (Not TextBox1.Text = info_Text_E(info_Text.输入传感器名称))) Then
                textname = Trim(TextBox1.Text)
                TextBox1.Text = textname
            Else
                textname = ""
            End If

            ' Uses the same eight-way choice as ReadValue, so the name returns to the field it was
            ' read from.
            Select Case FlexSensor8
                Case FlexibleSensor_Num8.扩展AIN8模块可编程传感器1
                    Config_string.扩展AIN8模块可编程传感器1显示字符串 = textname
                Case FlexibleSensor_Num8.扩展AIN8模块可编程传感器2
                    Config_string.扩展AIN8模块可编程传感器2显示字符串 = textname
                Case FlexibleSensor_Num8.扩展AIN8模块可编程传感器3
                    Config_string.扩展AIN8模块可编程传感器3显示字符串 = textname
                Case FlexibleSensor_Num8.扩展AIN8模块可编程传感器4
                    Config_string.扩展AIN8模块可编程传感器4显示字符串 = textname
                Case FlexibleSensor_Num8.扩展AIN8模块可编程传感器5
                    Config_string.扩展AIN8模块可编程传感器5显示字符串 = textname
                Case FlexibleSensor_Num8.扩展AIN8模块可编程传感器6
                    Config_string.扩展AIN8模块可编程传感器6显示字符串 = textname
                Case FlexibleSensor_Num8.扩展AIN8模块可编程传感器7
                    Config_string.扩展AIN8模块可编程传感器7显示字符串 = textname
                Case FlexibleSensor_Num8.扩展AIN8模块可编程传感器8
                    Config_string.扩展AIN8模块可编程传感器8显示字符串 = textname
            End Select

        Catch ex As Exception
            ' Unlike ReadValue, a failure here shows the full exception text. Slots written before
            ' the failure keep their new values.
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Skips the selection changes that InitForm causes while the lists are cleared and
        ' refilled.
        If Not flagcombobox1 Then Exit Sub
        Sensor_select()

    End Sub
    ''' <summary>
    ''' Rebuilds the curve list for the chosen type, then sets up the threshold and return editors.
    ''' InitValue(1) 0, 1 and 2 pick the _C, _E and _TW curve lists; for any other value no curve
    ''' entries are added. Types 0 and 2 share the temperature list, 1 uses pressure and 3 uses
    ''' flow. The delay editors 3, 4, 6 and 10 are not reconfigured for any type.
    ''' </summary>
    Private Sub Sensor_select()
        '进入分类设置
        GroupBox1.Enabled = True
        ' The earlier curve index is parked in Tag, but the steps below set Tag to 1 before
        ' restoring it. ComboBox2 therefore ends at entry 1, and a caller that needs another curve
        ' must set it afterwards, as ReadValue does.
        ComboBox2.Tag = ComboBox2.SelectedIndex
        ComboBox2.Items.Clear()
        Panel8.Visible = True
        Panel7.Visible = True
        Panel9.Visible = True
        If InitValue(1) = 0 Then
            Select Case ComboBox1.SelectedIndex
                Case 0
                    ComboBox2.Items.AddRange(ParaSet.AIN8_Temperature_C)
                    Curve_Type_Loc = 2
                Case 1
                    ComboBox2.Items.AddRange(ParaSet.AIN8_Pressure_C)
                    Curve_Type_Loc = 1
                Case 2
                    ComboBox2.Items.AddRange(ParaSet.AIN8_Temperature_C)
                    Curve_Type_Loc = 2
                Case 3
                    ComboBox2.Items.AddRange(ParaSet.AIN8_Flow_C)
                    Curve_Type_Loc = 3
                Case Else
            End Select
        ElseIf InitValue(1) = 1 Then
            Select Case ComboBox1.SelectedIndex
                Case 0
                    ComboBox2.Items.AddRange(ParaSet.AIN8_Temperature_E)
                    Curve_Type_Loc = 2
                Case 1
                    ComboBox2.Items.AddRange(ParaSet.AIN8_Pressure_E)
                    Curve_Type_Loc = 1
                Case 2
                    ComboBox2.Items.AddRange(ParaSet.AIN8_Temperature_E)
                    Curve_Type_Loc = 2
                Case 3
                    ComboBox2.Items.AddRange(ParaSet.AIN8_Flow_E)
                    Curve_Type_Loc = 3
                Case Else
            End Select
        ElseIf InitValue(1) = 2 Then
            Select Case ComboBox1.SelectedIndex
                Case 0
                    ComboBox2.Items.AddRange(ParaSet.AIN8_Temperature_TW)
                    Curve_Type_Loc = 2
                Case 1
                    ComboBox2.Items.AddRange(ParaSet.AIN8_Pressure_TW)
                    Curve_Type_Loc = 1
                Case 2
                    ComboBox2.Items.AddRange(ParaSet.AIN8_Temperature_TW)
                    Curve_Type_Loc = 2
                Case 3
                    ComboBox2.Items.AddRange(ParaSet.AIN8_Flow_TW)
                    Curve_Type_Loc = 3
                Case Else
            End Select
        End If
            ' Selecting entry 1 raises ComboBox2's change handler, which shows or hides the range
            ' editor and writes 1 into Tag.
            ComboBox2.SelectedIndex = 1
            ComboBox2.Tag = ComboBox2.SelectedIndex
        ' Type entry 3 turns the curve button off here, but when the flow case below runs it sets
        ' Button1.Enabled to True again.
        If ComboBox1.SelectedIndex <> 3 Then
            Button1.Enabled = True
        Else
            Button1.Enabled = False
        End If
            ComboBox2.Enabled = True
            ComboBox1.Tag = ComboBox1.SelectedIndex
            ComboBox2.SelectedIndex = CInt(ComboBox2.Tag)
            ' Type entry 0 turns Panel6, Panel7 and Panel9 off, and any other entry turns them on.
            If ComboBox1.SelectedIndex = 0 Then
                Panel6.Enabled = False
                Panel7.Enabled = False
                Panel9.Enabled = False
            ElseIf ComboBox1.SelectedIndex <> 0 Then
                Panel6.Enabled = True
                Panel7.Enabled = True
                Panel9.Enabled = True
            End If
            Select Case Curve_Type_Loc
                ' Temperature: whole degrees in steps of 1 with scale 1. The range editor stays
                ' hidden, so the maxima are fixed rather than taken from the range.
                Case 2
                    EditConfig_1.CNumPoint = 0
                    EditConfig_2.CNumPoint = 0
                    EditConfig_5.CNumPoint = 0
                    EditConfig_7.CNumPoint = 0
                    EditConfig_8.CNumPoint = 0
                    EditConfig_11.CNumPoint = 0
                    EditConfig_9.CNumPoint = 0

                    EditConfig_1.CNumIncrement = 1
                    EditConfig_2.CNumIncrement = 1
                    EditConfig_5.CNumIncrement = 1
                    EditConfig_7.CNumIncrement = 1
                    EditConfig_8.CNumIncrement = 1
                    EditConfig_11.CNumIncrement = 1
                    EditConfig_9.CNumIncrement = 1

                    EditConfig_1.CNTScale = 1
                    EditConfig_2.CNTScale = 1
                    EditConfig_5.CNTScale = 1
                    EditConfig_7.CNTScale = 1
                    EditConfig_8.CNTScale = 1
                    EditConfig_11.CNTScale = 1
                    EditConfig_9.CNTScale = 1

                    ' The range, the high thresholds and the high return value (editors 1, 2, 7,
                    ' 8) top out at 6000. The low thresholds and the low return value (editors 5,
                    ' 11, 9) top out at 4000.
                    EditConfig_1.CTrackMax = 6000
                    EditConfig_2.CTrackMax = 6000
                    EditConfig_5.CTrackMax = 4000
                    EditConfig_7.CTrackMax = 6000
                    EditConfig_8.CTrackMax = 6000
                    EditConfig_11.CTrackMax = 4000
                    EditConfig_9.CTrackMax = 4000

                    EditConfig_1.CUnit = "°C"
                    EditConfig_2.CUnit = "°C"
                    EditConfig_5.CUnit = "°C"
                    EditConfig_7.CUnit = "°C"
                    EditConfig_8.CUnit = "°C"
                    EditConfig_11.CUnit = "°C"
                    EditConfig_9.CUnit = "°C"

                    EditConfig_1.CRange = "(0-6000)°C"
                    EditConfig_2.CRange = "(0-6000)°C"
                    EditConfig_5.CRange = "(0-4000)°C"
                    EditConfig_7.CRange = "(0-6000)°C"
                    EditConfig_8.CRange = "(0-6000)°C"
                    EditConfig_11.CRange = "(0-4000)°C"
                    EditConfig_9.CRange = "(0-4000)°C"

                    Panel7.Visible = True
                    EditConfig_1.Visible = False
                    Panel10.Visible = True
                Case 10
                    EditConfig_2.CTrackMax = EditConfig_1.CValue
                    EditConfig_5.CTrackMax = EditConfig_1.CValue
                    EditConfig_7.CTrackMax = EditConfig_1.CValue
                    EditConfig_8.CTrackMax = EditConfig_1.CValue
                    EditConfig_11.CTrackMax = EditConfig_1.CValue
                    EditConfig_9.CTrackMax = EditConfig_1.CValue
                    EditConfig_1.CUnit = "°C"
                    EditConfig_2.CUnit = "°C"
                    EditConfig_5.CUnit = "°C"
                    EditConfig_7.CUnit = "°C"
                    EditConfig_8.CUnit = "°C"
                    EditConfig_11.CUnit = "°C"
                    EditConfig_9.CUnit = "°C"

                    EditConfig_1.CRange = "(0-6000)°C"
                    EditConfig_2.CRange = "(0-" & EditConfig_2.CTrackMax & ")°C"
                    EditConfig_5.CRange = "(0-" & EditConfig_5.CTrackMax & ")°C"
                    EditConfig_7.CRange = "(0-" & EditConfig_7.CTrackMax & ")°C"
                    EditConfig_8.CRange = "(0-" & EditConfig_8.CTrackMax & ")°C"
                    EditConfig_11.CRange = "(0-" & EditConfig_11.CTrackMax & ")°C"
                    EditConfig_9.CRange = "(0-" & EditConfig_9.CTrackMax & ")°C"
                    Panel7.Visible = True
                    EditConfig_1.Visible = False
                    Panel10.Visible = True
                    Panel10.Enabled = True
                    Panel7.Visible = True
                    If ComboBox2.SelectedIndex = 1 Then
                        EditConfig_1.Visible = True
                    Else
                        EditConfig_1.Visible = False
                    End If
                    Panel10.Visible = True
                ' Pressure: whole kPa, with every threshold and return value capped at the range
                ' in EditConfig_1. For example, a range of 1000 gives maxima of 1000 and range
                ' text (0-1000)kPa. The range editor is shown only for curve entry 2.
                Case 1
                    EditConfig_1.CNumPoint = 0
                    EditConfig_2.CNumPoint = 0
                    EditConfig_5.CNumPoint = 0
                    EditConfig_7.CNumPoint = 0
                    EditConfig_8.CNumPoint = 0
                    EditConfig_11.CNumPoint = 0
                    EditConfig_9.CNumPoint = 0

                    EditConfig_1.CNumIncrement = 1
                    EditConfig_2.CNumIncrement = 1
                    EditConfig_5.CNumIncrement = 1
                    EditConfig_7.CNumIncrement = 1
                    EditConfig_8.CNumIncrement = 1
                    EditConfig_11.CNumIncrement = 1
                    EditConfig_9.CNumIncrement = 1

                    EditConfig_1.CNTScale = 1
                    EditConfig_2.CNTScale = 1
                    EditConfig_5.CNTScale = 1
                    EditConfig_7.CNTScale = 1
                    EditConfig_8.CNTScale = 1
                    EditConfig_11.CNTScale = 1
                    EditConfig_9.CNTScale = 1

                    EditConfig_2.CTrackMax = EditConfig_1.CValue
                    EditConfig_5.CTrackMax = EditConfig_1.CValue
                    EditConfig_7.CTrackMax = EditConfig_1.CValue
                    EditConfig_8.CTrackMax = EditConfig_1.CValue
                    EditConfig_11.CTrackMax = EditConfig_1.CValue
                    EditConfig_9.CTrackMax = EditConfig_1.CValue
                    EditConfig_1.CUnit = "kPa"
                    EditConfig_2.CUnit = "kPa"
                    EditConfig_5.CUnit = "kPa"
                    EditConfig_7.CUnit = "kPa"
                    EditConfig_8.CUnit = "kPa"
                    EditConfig_11.CUnit = "kPa"
                    EditConfig_9.CUnit = "kPa"

                    EditConfig_1.CRange = "(0-6000)kPa"
                    EditConfig_2.CRange = "(0-" & EditConfig_2.CTrackMax & ")kPa"
                    EditConfig_5.CRange = "(0-" & EditConfig_5.CTrackMax & ")kPa"
                    EditConfig_7.CRange = "(0-" & EditConfig_7.CTrackMax & ")kPa"
                    EditConfig_8.CRange = "(0-" & EditConfig_8.CTrackMax & ")kPa"
                    EditConfig_11.CRange = "(0-" & EditConfig_11.CTrackMax & ")kPa"
                    EditConfig_9.CRange = "(0-" & EditConfig_9.CTrackMax & ")kPa"
                    Panel10.Enabled = True
                    Panel7.Visible = True
                    If ComboBox2.SelectedIndex = 2 Then
                        EditConfig_1.Visible = True
                    Else
                        EditConfig_1.Visible = False
                    End If
                    Panel10.Visible = True
                ' Flow: one decimal in steps of 0.1 with CNTScale 10. The range text divides the
                ' raw maximum by 10 to match, so a range value of 3000 reads (0-300.0)m³/h. As
                ' with pressure, the range editor appears only for curve entry 2.
                Case 3
                    EditConfig_1.CNumPoint = 1
                    EditConfig_2.CNumPoint = 1
                    EditConfig_5.CNumPoint = 1
                    EditConfig_7.CNumPoint = 1
                    EditConfig_8.CNumPoint = 1
                    EditConfig_11.CNumPoint = 1
                    EditConfig_9.CNumPoint = 1

                    EditConfig_1.CNumIncrement = 0.1
                    EditConfig_2.CNumIncrement = 0.1
                    EditConfig_5.CNumIncrement = 0.1
                    EditConfig_7.CNumIncrement = 0.1
                    EditConfig_8.CNumIncrement = 0.1
                    EditConfig_11.CNumIncrement = 0.1
                    EditConfig_9.CNumIncrement = 0.1

                    EditConfig_1.CNTScale = 10
                    EditConfig_2.CNTScale = 10
                    EditConfig_5.CNTScale = 10
                    EditConfig_7.CNTScale = 10
                    EditConfig_8.CNTScale = 10
                    EditConfig_11.CNTScale = 10
                    EditConfig_9.CNTScale = 10


                    EditConfig_2.CTrackMax = EditConfig_1.CValue
                    EditConfig_5.CTrackMax = EditConfig_1.CValue
                    EditConfig_7.CTrackMax = EditConfig_1.CValue
                    EditConfig_8.CTrackMax = EditConfig_1.CValue
                    EditConfig_11.CTrackMax = EditConfig_1.CValue
                    EditConfig_9.CTrackMax = EditConfig_1.CValue
                    EditConfig_1.CUnit = "m³/h"
                    EditConfig_2.CUnit = "m³/h"
                    EditConfig_5.CUnit = "m³/h"
                    EditConfig_7.CUnit = "m³/h"
                    EditConfig_8.CUnit = "m³/h"
                    EditConfig_11.CUnit = "m³/h"
                    EditConfig_9.CUnit = "m³/h"

                    EditConfig_1.CRange = "(0-600.0)m³/h"
                    EditConfig_2.CRange = "(0-" & Format(EditConfig_2.CTrackMax / 10, "0.0") & ")m³/h"
                    EditConfig_5.CRange = "(0-" & Format(EditConfig_5.CTrackMax / 10, "0.0") & ")m³/h"
                    EditConfig_7.CRange = "(0-" & Format(EditConfig_7.CTrackMax / 10, "0.0") & ")m³/h"
                    EditConfig_8.CRange = "(0-" & Format(EditConfig_8.CTrackMax / 10, "0.0") & ")m³/h"
                    EditConfig_11.CRange = "(0-" & Format(EditConfig_11.CTrackMax / 10, "0.0") & ")m³/h"
                    EditConfig_9.CRange = "(0-" & Format(EditConfig_9.CTrackMax / 10, "0.0") & ")m³/h"
                    Button1.Enabled = True
                    If ComboBox2.SelectedIndex = 2 Then
                        EditConfig_1.Visible = True
                    Else
                        EditConfig_1.Visible = False
                    End If
                    Panel10.Visible = True
                ' Curve_Type_Loc holds its starting 0 only until a type 0 to 3 has been set up.
                ' This case hides the range and threshold panels.
                Case Else
                    Panel10.Visible = False
                    Panel7.Visible = False
            End Select
    End Sub
    ''' <summary>
    ''' Whenever the range changes, the six threshold and return editors are capped at it again and
    ''' their range text is rewritten by type. Temperature (entries 0 and 2, and any unknown entry)
    ''' and flow divide by 10 with one decimal, while pressure shows the raw number. A range of 1500
    ''' therefore reads (0-150.0)℃ for temperature and (0-1500)kPa for pressure. For temperature
    ''' this replaces the fixed 6000/4000 maxima until Sensor_select runs again.
    ''' </summary>
    Private Sub EditConfig_1_CValueChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditConfig_1.CValueChange
        EditConfig_2.CTrackMax = EditConfig_1.CValue
        EditConfig_5.CTrackMax = EditConfig_1.CValue
        EditConfig_7.CTrackMax = EditConfig_1.CValue
        EditConfig_8.CTrackMax = EditConfig_1.CValue
        EditConfig_11.CTrackMax = EditConfig_1.CValue
        EditConfig_9.CTrackMax = EditConfig_1.CValue

        Select Case ComboBox1.SelectedIndex
            Case 0, 2
                EditConfig_2.CRange = "(0-" & Format(EditConfig_2.CTrackMax / 10, "0.0") & ")℃"
                EditConfig_5.CRange = "(0-" & Format(EditConfig_5.CTrackMax / 10, "0.0") & ")℃"
                EditConfig_7.CRange = "(0-" & Format(EditConfig_7.CTrackMax / 10, "0.0") & ")℃"
                EditConfig_8.CRange = "(0-" & Format(EditConfig_8.CTrackMax / 10, "0.0") & ")℃"
                EditConfig_11.CRange = "(0-" & Format(EditConfig_11.CTrackMax / 10, "0.0") & ")℃"
                EditConfig_9.CRange = "(0-" & Format(EditConfig_9.CTrackMax / 10, "0.0") & ")℃"
            Case 1
                EditConfig_2.CRange = "(0-" & EditConfig_2.CTrackMax & ")kPa"
                EditConfig_5.CRange = "(0-" & EditConfig_5.CTrackMax & ")kPa"
                EditConfig_7.CRange = "(0-" & EditConfig_7.CTrackMax & ")kPa"
                EditConfig_8.CRange = "(0-" & EditConfig_8.CTrackMax & ")kPa"
                EditConfig_11.CRange = "(0-" & EditConfig_11.CTrackMax & ")kPa"
                EditConfig_9.CRange = "(0-" & EditConfig_9.CTrackMax & ")kPa"
            Case 3
                EditConfig_2.CRange = "(0-" & Format(EditConfig_2.CTrackMax / 10, "0.0") & ")m³/h"
                EditConfig_5.CRange = "(0-" & Format(EditConfig_5.CTrackMax / 10, "0.0") & ")m³/h"
                EditConfig_7.CRange = "(0-" & Format(EditConfig_7.CTrackMax / 10, "0.0") & ")m³/h"
                EditConfig_8.CRange = "(0-" & Format(EditConfig_8.CTrackMax / 10, "0.0") & ")m³/h"
                EditConfig_11.CRange = "(0-" & Format(EditConfig_11.CTrackMax / 10, "0.0") & ")m³/h"
                EditConfig_9.CRange = "(0-" & Format(EditConfig_9.CTrackMax / 10, "0.0") & ")m³/h"
            Case Else
                EditConfig_2.CRange = "(0-" & Format(EditConfig_2.CTrackMax / 10, "0.0") & ")℃"
                EditConfig_5.CRange = "(0-" & Format(EditConfig_5.CTrackMax / 10, "0.0") & ")℃"
                EditConfig_7.CRange = "(0-" & Format(EditConfig_7.CTrackMax / 10, "0.0") & ")℃"
                EditConfig_8.CRange = "(0-" & Format(EditConfig_8.CTrackMax / 10, "0.0") & ")℃"
                EditConfig_11.CRange = "(0-" & Format(EditConfig_11.CTrackMax / 10, "0.0") & ")℃"
                EditConfig_9.CRange = "(0-" & Format(EditConfig_9.CTrackMax / 10, "0.0") & ")℃"
        End Select
    End Sub

    ''' <summary>
    ''' The label shows the percentage together with IndataConfig(41) scaled by it and rounded to a
    ''' whole number. With 1500 stored there and the bar at 90, it reads 90%(1350r/min). Copying the
    ''' value into NumericUpDown11 fires that control's handler, which writes the same value back.
    ''' An unchanged TrackBar value raises no event, so the exchange stops after one round.
    ''' </summary>
    Private Sub TrackBar8_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar8.ValueChanged
        Dim tb As TrackBar = CType(sender, TrackBar)
        Select Case tb.Name
            Case "TrackBar8"
                Label43.Text = Me.TrackBar8.Value & "%(" & Format(Val(IndataConfig(41)) * TrackBar8.Value / 100, "0") & "r/min)"
                NumericUpDown11.Value = tb.Value
        End Select
    End Sub

    ''' <summary>A value typed in the number box moves TrackBar8, which is what WriteValue stores.</summary>
    Private Sub NumericUpDown11_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown11.ValueChanged
        TrackBar8.Value = NumericUpDown11.Value
    End Sub
    ''' <summary>
    ''' Formats a raw value with its unit for type index i. Indexes 0, 2 and any other show Celsius
    ''' with Fahrenheit computed as 32 + 1.8 × value, so 100 gives 100°C(212°F). Index 1 shows kPa
    ''' with psi (× 0.145) and bar (/ 100), so 100 gives 100kPa(14.50Psi,1.00Bar). Index 3 gives a
    ''' tenth-unit flow text such as 25/10 m³/h.
    ''' </summary>
    Public Function Unit_Signed(ByVal i As Integer, ByVal Val As Integer) As String
        Select Case i
            Case 0, 2
                Return Val & "°C(" & Format(32 + Val * 1.8, "###") & "°F)"
            Case 1
                Return Val & "kPa(" & Format(Val * 0.145, "0.00") & "Psi," & Format(Val / 100, "0.00") & "Bar)"
            Case 3
                Return Val & "/10 m³/h"
            Case Else
                Return Val & "°C(" & Format(32 + Val * 1.8, "###") & "°F)"
        End Select
    End Function

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' And binds tighter than Or, so this reads (curve 2 and pressure) or (curve 2 and flow).
        ' The range editor is visible only in those two combinations. The index kept in Tag is the
        ' one Sensor_select later tries to restore.
        If ComboBox2.SelectedIndex = 2 And ComboBox1.SelectedIndex = 1 Or ComboBox2.SelectedIndex = 2 And ComboBox1.SelectedIndex = 3 Then
            EditConfig_1.Visible = True
        Else
            EditConfig_1.Visible = False
        End If
        ComboBox2.Tag = ComboBox2.SelectedIndex
    End Sub


    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        ' Restores the grey placeholder when the box is left empty or holding only spaces, so
        ' WriteValue stores an empty name for it.
        If Len(Trim(TextBox1.Text)) = 0 Then
            TextBox1.Text = Common.Info(info_Text.输入传感器名称)
            TextBox1.ForeColor = Color.FromArgb(124, 124, 124)
        End If
    End Sub

    Private Sub TextBox1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox1.MouseClick
        ' Clears the box and turns the text black only when it shows the placeholder in one of the
        ' three languages. A real name stays untouched when clicked.
        If (Not (TextBox1.Text = info_Text_C(info_Text.输入传感器名称))) And (Not (TextBox1.Text = info_Text_E(info_Text.输入传感器名称))) And (Not (TextBox1.Text = info_Text_TW(info_Text.输入传感器名称))) Then
        Else
            TextBox1.Text = ""
            TextBox1.ForeColor = Color.Black
        End If
    End Sub
End Class
