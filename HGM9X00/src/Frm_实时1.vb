' Shows the controller's live state: captions and indicators for the programmable inputs and
' outputs, the list of active alarms, sensor captions, and pairs of buttons that switch outputs
' remotely. On load it raises ComCmd.RModeConfig, starts TmrDisplay, fills the alarm kind and name
' tables, and then builds the captions in InputOutput. InputOutput reads the configuration array
' ModConfig and RealTimeData(170). While ComData_Err or Com_Err is set, it falls back to numbered
' captions in the language chosen by InitValue(1) and hides every output button. A relay button
' click does no I/O itself; it only fills ComCmd's remote-output fields.
Imports NorleNix
Imports System.IO.Ports
Imports System.Drawing.Printing
Partial Public Class Frm_实时1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    ''' <summary>
    ''' PictureBox11, PictureBox12 and PictureBox22 are the indicators for inputs 11, 12 and 13,
    ''' shown and hidden together with Label74, Label73 and Label75.
    ''' </summary>
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Copied from ModConfig(0) and ModConfig(77) each time InputOutput runs.
    ''' </summary>
    Dim MainsACSystem As UInt16
    Dim GensACSystem As UInt16

    Private Sub Frm_实时1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComCmd.RModeConfig = True
        TmrDisplay.Enabled = True
        GroupBox11.Enabled = False
        ' HGM_Action and AlarmNames, which AlarmsDisplay pairs by alarm word and by bit, are
        ' filled before the captions are built.
        Call Initial_Value.HGM_Action_Init()
        Call Initial_Value.AlarmName(False)
        InputOutput()
        ' The group is chosen from the name in InitValue(0) here, while ControlTypeVisible makes
        ' the same four-name check against ConName.
        If InitValue(0) = "HGM9510" Or InitValue(0) = "HGM9520" Or InitValue(0) = "HGM9530" Or InitValue(0) = "HGM9540" Then
            GroupBox4.Visible = True
        Else
            GroupBox4.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Sets each input and output caption from its configured function, and decides which extra
    ''' inputs, indicators and relay buttons are shown. Without valid data it uses placeholder
    ''' captions instead.
    ''' </summary>
    Private Sub InputOutput()
        Call Check_MonitoringControl()
        MainsACSystem = ModConfig(0)
        GensACSystem = ModConfig(77)
        ' Both GroupBox3 and Label90 appear only when ModConfig(267) is exactly 1, and any other
        ' value hides them.
        GroupBox3.Visible = IIf(ModConfig(267) = 1, True, False)
        Label90.Visible = GroupBox3.Visible
        ' Placeholder captions are used while no valid data is available. InitValue(1) = 0 gives
        ' simplified Chinese, 2 gives traditional Chinese and 1 gives English, and any other value
        ' leaves the captions as they were.
        If ComData_Err Or Com_Err Then
            If InitValue(1) = 0 Then
                Label52.Text = "输入口 6"
                Label51.Text = "输入口 7"
                Label24.Text = "输出口 5"
                Label82.Text = "输出口 6"
            ElseIf InitValue(1) = 2 Then
                Label52.Text = "輸入口 6"
                Label51.Text = "輸入口 7"
                Label24.Text = "輸出口 5"
                Label82.Text = "輸出口 6"
            ElseIf InitValue(1) = 1 Then
                Label52.Text = "Input 6"
                Label51.Text = "Input 7"
                Label24.Text = "Output 5"
                Label82.Text = "Output 6"
            End If

        Else
            ' Each input's function item sits 15 words after the previous one, so input n is at
            ' ModConfig(504 + 15·(n − 1)); for example, input 6 is at 504 + 75 = 579. Output items
            ' are 2 words apart from ModConfig(700), so output 6 is at 710.
            Label52.Text = "6  " + DInItemStr(ModConfig(579))
            Label51.Text = "7  " + DInItemStr(ModConfig(594))
            Label24.Text = "5  " + OutItemStr(ModConfig(708))
            Label82.Text = "6  " + OutItemStr(ModConfig(710))
            ' Input 8 is shown for RealTimeData(170) above 9510 or equal to 9311 or 9321. For
            ' example, 9520 shows it and 9510 does not.
            If RealTimeData(170) > 9510 Or RealTimeData(170) = 9311 Or RealTimeData(170) = 9321 Then
                Label50.Text = "8  " + DInItemStr(ModConfig(609))
                Label50.Visible = True
                PictureBox8.Visible = True
            Else
                Label50.Visible = False
                PictureBox8.Visible = False

            End If
            ' Inputs 9 to 13 exist only when RealTimeData(170) is 9510 or 9520. Every other value
            ' hides their five labels and picture boxes.
            If RealTimeData(170) = 9510 Or RealTimeData(170) = 9520 Then
                Label49.Text = "9  " + DInItemStr(ModConfig(624))
                Label69.Text = "10  " + DInItemStr(ModConfig(639))
                Label74.Text = "11  " + DInItemStr(ModConfig(654))
                Label73.Text = "12  " + DInItemStr(ModConfig(669))
                Label75.Text = "13  " + DInItemStr(ModConfig(684))
                ' A function item of 0 is captioned as reserved, and its visibility is left as it
                ' was. Otherwise each input checks its own word, ModConfig(277), 328, 371, 418 or
                ' 461, and is shown only when that value is 4 or more, so a value of 3 hides it.
                If ModConfig(624) = 0 Then
                    If InitValue(1) = 0 Then
                        Label49.Text = "9  " + "保留"
                    ElseIf InitValue(1) = 2 Then
                        Label49.Text = "9  " + "保留"
                    ElseIf InitValue(1) = 1 Then
                        Label49.Text = "9  " + "Reserved"
                    End If
                Else
                    If ModConfig(277) < 4 Then
                        Label49.Visible = False
                        PictureBox9.Visible = False
                    Else
                        Label49.Visible = True
                        PictureBox9.Visible = True
                    End If
                End If
                If ModConfig(639) = 0 Then
                    If InitValue(1) = 0 Then
                        Label69.Text = "10  " + "保留"
                    ElseIf InitValue(1) = 2 Then
                        Label69.Text = "10  " + "保留"
                    ElseIf InitValue(1) = 1 Then
                        Label69.Text = "10  " + "Reserved"
                    End If
                Else
                    If ModConfig(328) < 4 Then
                        Label69.Visible = False
                        PictureBox10.Visible = False
                    Else
                        Label69.Visible = True
                        PictureBox10.Visible = True
                    End If
                End If
                If ModConfig(654) = 0 Then
                    If InitValue(1) = 0 Then
                        Label74.Text = "11  " + "保留"
                    ElseIf InitValue(1) = 2 Then
                        Label74.Text = "11  " + "保留"
                    ElseIf InitValue(1) = 1 Then
                        Label74.Text = "11  " + "Reserved"

                    End If
                Else
                    If ModConfig(371) < 4 Then
                        Label74.Visible = False
                        PictureBox11.Visible = False
                    Else
                        Label74.Visible = True
                        PictureBox11.Visible = True
                    End If
                End If
                If ModConfig(669) = 0 Then
                    If InitValue(1) = 0 Then
                        Label73.Text = "12  " + "保留"
                    ElseIf InitValue(1) = 2 Then
                        Label73.Text = "12  " + "保留"
                    ElseIf InitValue(1) = 1 Then
                        Label73.Text = "12  " + "Reserved"
                    End If
                Else
                    If ModConfig(418) < 4 Then
                        Label73.Visible = False
                        PictureBox12.Visible = False
                    Else
                        Label73.Visible = True
                        PictureBox12.Visible = True
                    End If
                End If
                If ModConfig(684) = 0 Then
                    If InitValue(1) = 0 Then
                        Label75.Text = "13  " + "保留"
                    ElseIf InitValue(1) = 2 Then
                        Label75.Text = "13  " + "保留"
                    ElseIf InitValue(1) = 1 Then
                        Label75.Text = "13  " + "Reserved"

                    End If
                Else
                    If ModConfig(461) < 4 Then
                        Label75.Visible = False
                        PictureBox22.Visible = False
                    Else
                        Label75.Visible = True
                        PictureBox22.Visible = True
                    End If
                End If

            Else
                ' The captions of these inputs are left untouched; they are only hidden.
                Label49.Visible = False
                Label69.Visible = False
                Label74.Visible = False
                Label73.Visible = False
                Label75.Visible = False



                PictureBox9.Visible = False
                PictureBox10.Visible = False
                PictureBox11.Visible = False
                PictureBox12.Visible = False
                PictureBox22.Visible = False
            End If
        End If

        ' Inputs 6 and 7 and outputs 5 and 6 are shown in both branches. Input 8 and inputs 9 to
        ' 13 keep whatever visibility the data branch last gave them when communication fails.
        Label52.Visible = True
        Label51.Visible = True
        Label24.Visible = True
        Label82.Visible = True
        If ComData_Err Or Com_Err Then
            If InitValue(1) = 0 Then
                Label56.Text = "输入口 1"
                Label66.Text = "输入口 2"
                Label55.Text = "输入口 3"
                Label54.Text = "输入口 4"
                Label53.Text = "输入口 5"
                Label42.Text = "输出口 1"
                Label21.Text = "输出口 2"
                Label22.Text = "输出口 3"
                Label23.Text = "输出口 4"
            ElseIf InitValue(1) = 2 Then
                Label56.Text = "輸入口 1"
                Label66.Text = "輸入口 2"
                Label55.Text = "輸入口 3"
                Label54.Text = "輸入口 4"
                Label53.Text = "輸入口 5"
                Label42.Text = "輸出口 1"
                Label21.Text = "輸出口 2"
                Label22.Text = "輸出口 3"
                Label23.Text = "輸出口 4"
            ElseIf InitValue(1) = 1 Then
                Label56.Text = "Input 1"
                Label66.Text = "Input 2"
                Label55.Text = "Input 3"
                Label54.Text = "Input 4"
                Label53.Text = "Input 5"
                Label42.Text = "Output 1"
                Label21.Text = "Output 2"
                Label22.Text = "Output 3"
                Label23.Text = "Output 4"
            End If
            ' Without a working link, no remote output command is offered at all.
            Button1.Visible = False
            Button2.Visible = False
            Button3.Visible = False
            Button4.Visible = False
            Button5.Visible = False
            Button6.Visible = False
            Button7.Visible = False
            Button8.Visible = False
            Button9.Visible = False
            Button10.Visible = False
            Button11.Visible = False
            Button12.Visible = False
        Else
            Label56.Text = "1  " + DInItemStr(ModConfig(504))
            Label66.Text = "2  " + DInItemStr(ModConfig(519))
            Label55.Text = "3  " + DInItemStr(ModConfig(534))
            Label54.Text = "4  " + DInItemStr(ModConfig(549))
            Label53.Text = "5  " + DInItemStr(ModConfig(564))
            Label42.Text = "1  " + OutItemStr(ModConfig(700))
            Label21.Text = "2  " + OutItemStr(ModConfig(702))
            Label22.Text = "3  " + OutItemStr(ModConfig(704))
            Label23.Text = "4  " + OutItemStr(ModConfig(706))

            ' An output configured with item 26 gets its on/off pair. For example, ModConfig(704)
            ' = 26 shows Button5 and Button6 for output 3, and any other item hides the pair.
            If ModConfig(700) = 26 Then
                Button1.Visible = True
                Button2.Visible = True
            Else
                Button1.Visible = False
                Button2.Visible = False
            End If
            If ModConfig(702) = 26 Then
                Button3.Visible = True
                Button4.Visible = True
            Else
                Button3.Visible = False
                Button4.Visible = False
            End If
            If ModConfig(704) = 26 Then
                Button5.Visible = True
                Button6.Visible = True
            Else
                Button5.Visible = False
                Button6.Visible = False
            End If
            If ModConfig(706) = 26 Then
                Button7.Visible = True
                Button8.Visible = True
            Else
                Button7.Visible = False
                Button8.Visible = False
            End If
            If ModConfig(708) = 26 Then
                Button9.Visible = True
                Button10.Visible = True
            Else
                Button9.Visible = False
                Button10.Visible = False
            End If
            If ModConfig(710) = 26 Then
                Button11.Visible = True
                Button12.Visible = True
            Else
                Button11.Visible = False
                Button12.Visible = False
            End If

            ' These four indicators are made visible only here, in the data branch; the error
            ' branch does not change them.
            PictureBox6.Visible = True
            PictureBox7.Visible = True
            PictureBox18.Visible = True
            PictureBox19.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Output n's pair, Button(2n − 1) on and Button(2n) off: the link switches its bit of
    ''' RealTimeData(37) in the controller.
    ''' </summary>
    Private Sub RelayButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click, Button12.Click
        ' k is the button's position from 0 to 11. Even positions are "on" and odd positions are
        ' "off", and each pair of positions belongs to one output.
        Dim k As Integer = Array.IndexOf(New Button() {Button1, Button2, Button3, Button4, Button5, Button6, Button7, Button8, Button9, Button10, Button11, Button12}, sender)
        ' The enum member is found by its name. For example, Button6 gives k = 5, so the name
        ' built is "可编程输出口" & "3" & "状态", and RemoteOutOn becomes False.
        ComCmd.RemoteOutBit = [Enum].Parse(GetType(JianKong38), "可编程输出口" & CStr(k \ 2 + 1) & "状态")
        ComCmd.RemoteOutOn = (k Mod 2 = 0)
        ' The bit and the on/off state are written before the RemoteOut flag is raised.
        ComCmd.RemoteOut = True
    End Sub

    ''' <summary>
    ''' Lists the alarms that are set in the alarm words RealTimeData(1) to (4), each with its kind
    ''' (Initial_Value.HGM_Action); none while the controller does not answer.
    ''' </summary>
    Private Sub AlarmsDisplay()
        Dim l As New List(Of String)
        If Not (ComData_Err Or Com_Err) Then
            ' Alarm words are walked first and their 16 bits second, so the list is ordered by
            ' word and then by bit.
            For k As Integer = 0 To 3
                For b As Integer = 0 To 15
                    ' The alarm name depends only on the bit and the kind only on the word. For
                    ' example, word 2, bit 3 gives HGM_Action(1) & ": " & AlarmNames(3).
                    If BitDataN(1 + k, b) Then l.Add(HGM_Action(k) & ": " & AlarmNames(b))
                Next
            Next
        End If
        ' The list is refilled only when it changes, so the user's place in it stays.
        Dim shown As New List(Of String)
        For Each item As String In ListBox1.Items
            shown.Add(item)
        Next
        ' Both lists are compared as one string joined with line feeds. When communication fails,
        ' l stays empty, so the box is cleared once and then left alone.
        If String.Join(vbLf, l) = String.Join(vbLf, shown) Then Exit Sub
        ListBox1.Items.Clear()
        ListBox1.Items.AddRange(l.ToArray())
    End Sub

    ''' <summary>GroupBox4 follows the model the controller reports.</summary>
    Private Sub ControlTypeVisible()
        ' It shows the group for the same four names that Load checks and hides it for any other.
        GroupBox4.Visible = (ConName = "HGM9510" Or ConName = "HGM9520" Or ConName = "HGM9530" Or ConName = "HGM9540")
    End Sub

    ''' <summary>
    ''' Captions programmable sensor 1 or 2 (Label30 / Label31, as name ends) with its configured
    ''' name, or without one with its plain caption in the settings' language. Name words never
    ''' written decode to Chr(0).
    ''' </summary>
    Private Sub SensorName(ByVal name As String)
        ' The caption's target comes from the last character of name, which must be a digit for
        ' CInt. Any value other than 1 writes to Label31.
        Dim n As Integer = CInt(Strings.Right(name, 1))
        ' Each sensor's name starts 10 words after the previous one, so sensor 2 reads from
        ' Config_SensorName + 10. Chr(0) characters are removed and spaces trimmed, so a name that
        ' was never written ends up empty.
        Dim s As String = Trim(Replace(Frm_AIN8_Minitor.GetSensorName(Config_SensorName + 10 * (n - 1)), Chr(0), ""))
        ' Only an empty result falls back to the plain caption, which carries the sensor number n
        ' in each language.
        If s = "" Then s = SharedFun.GetLanString(0, {name}, {"可編程傳感器" & n}, {"Programmable sensor " & n})
        If n = 1 Then
            Label30.Text = s
        Else
            Label31.Text = s
        End If
    End Sub

End Class

