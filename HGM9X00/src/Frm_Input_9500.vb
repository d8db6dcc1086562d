' Edits the settings of switch inputs 9 to 13, each shown as a row of five combo boxes (display
' text, function, active type, active range, action) and one delay track bar. Load fills the item
' lists for the language chosen by InitValue(1) and then calls ReadValue, which copies values from
' IndataConfig and the display strings from Config_string into the controls. WriteValue copies
' them back; it runs when the form closes and on EnabledChanged while ReadWriteFlag is clear. Each
' function box goes through JC_ITEM, which rejects a function already used by another input, and
' the text boxes show a grey placeholder while empty.
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Math
Friend Class Frm_Input_9500
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Function index of inputs 9 to 13 as read at load; slot 0 is input 9.
    ''' </summary>
    Dim selectindex(4) As Integer
    ''' <summary>
    ''' Set when the last ReadValue failed part way: the controls then do not hold the table, so
    ''' WriteValue leaves it as it is until a load succeeds.
    ''' </summary>
    Private ReadValueFailed As Boolean

    ''' <summary>
    ''' Runs on both enabling and disabling. With ReadWriteFlag set, the controls are reloaded from
    ''' the table; otherwise their contents are stored into it.
    ''' </summary>
    Private Sub Frm_Input_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.EnabledChanged
        If ReadWriteFlag = True Then
            ' Only the display-text boxes take a placeholder; the other boxes hold list choices.
            Dim ComBox() As ComboBox = {ComboBox1, ComboBox6, ComboBox11, ComboBox16, ComboBox21}
            Call ReadValue()
            For Each c As ComboBox In ComBox
                If Len(Trim(c.Text)) = 0 Then
                    c.Text = Info(ParaSet.info_Text.输入显示内容)
                    c.ForeColor = Color.FromArgb(124, 124, 124)
                End If
            Next
        Else
            Call WriteValue()
        End If

    End Sub

    ''' <summary>
    ''' Stores on close so edits reach the table even if EnabledChanged never ran with ReadWriteFlag
    ''' clear.
    ''' </summary>
    Private Sub Frm_Input_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        WriteValue()
    End Sub

    ''' <summary>
    ''' Items must be added before ReadValue, because setting a SelectedIndex past the item count
    ''' throws and would mark the read as failed.
    ''' </summary>
    Private Sub Frm_Input_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        InputFlag = False
        Dim ComBox() As ComboBox = {ComboBox1, ComboBox2, ComboBox3, ComboBox4, ComboBox5, ComboBox6, ComboBox7, ComboBox8, ComboBox9, ComboBox10, ComboBox11, ComboBox12, ComboBox13, ComboBox14, ComboBox15, ComboBox16, ComboBox17, ComboBox18, ComboBox19, ComboBox20, ComboBox21, ComboBox22, ComboBox23, ComboBox24, ComboBox25}
        Dim ComBox2() As ComboBox = {ComboBox1, ComboBox6, ComboBox11, ComboBox16, ComboBox21}
        ' k1 runs 1 to 25, and k1 Mod 10 gives the column inside a five-box group, with 1 and 6
        ' both being display text. For example, k1 = 13 gives 3, the active-type box of the third
        ' group (ComboBox13).
        Dim k1 As Integer = 1

        Dim j As Integer

        For Each c As ComboBox In ComBox
            ' InitValue(1) selects one of the three item sets: 0 uses the _C arrays, 2 the _TW
            ' arrays and 1 the _E arrays. Any other value leaves every list empty.
            If InitValue(1) = 0 Then
                If k1 Mod 10 = 1 Or k1 Mod 10 = 6 Then
                    c.MaxLength = 10
                End If

                If k1 Mod 10 = 2 Or k1 Mod 10 = 7 Then
                    c.Items.AddRange(ConfigControl.Input_C)
                    ' Widens the drop-down so that longer function names fit.
                    SetCombobox_DroplistWidth(c)
                End If
                If k1 Mod 10 = 3 Or k1 Mod 10 = 8 Then
                    c.Items.AddRange(InputAv_C)
                End If
                If k1 Mod 10 = 4 Or k1 Mod 10 = 9 Then
                    c.Items.AddRange(InputRanage_C)
                End If
                If k1 Mod 10 = 5 Or k1 Mod 10 = 0 Then
                    c.Items.AddRange(Action_C)
                End If
            ElseIf InitValue(1) = 2 Then
                If k1 Mod 10 = 1 Or k1 Mod 10 = 6 Then
                    c.MaxLength = 10
                End If
                If k1 Mod 10 = 2 Or k1 Mod 10 = 7 Then
                    c.Items.AddRange(ConfigControl.Input_TW)
                    SetCombobox_DroplistWidth(c)
                End If
                If k1 Mod 10 = 3 Or k1 Mod 10 = 8 Then
                    c.Items.AddRange(InputAv_TW)
                End If
                If k1 Mod 10 = 4 Or k1 Mod 10 = 9 Then
                    c.Items.AddRange(InputRanage_TW)
                End If
                If k1 Mod 10 = 5 Or k1 Mod 10 = 0 Then
                    c.Items.AddRange(Action_TW)
                End If
            ElseIf InitValue(1) = 1 Then
                If k1 Mod 10 = 1 Or k1 Mod 10 = 6 Then
                    ' This item set allows 20 characters of display text, where the other two
                    ' allow 10.
                    c.MaxLength = 20
                End If

                If k1 Mod 10 = 2 Or k1 Mod 10 = 7 Then
                    c.Items.AddRange(ConfigControl.Input_E)
                    SetCombobox_DroplistWidth(c)
                End If
                If k1 Mod 10 = 3 Or k1 Mod 10 = 8 Then
                    c.Items.AddRange(InputAv_E)
                End If
                If k1 Mod 10 = 4 Or k1 Mod 10 = 9 Then
                    c.Items.AddRange(InputRanage_E)
                End If
                If k1 Mod 10 = 5 Or k1 Mod 10 = 0 Then
                    c.Items.AddRange(Action_E)
                End If
            End If
            k1 += 1
        Next
        Call ReadValue()
        For j = 0 To 4
            ' j + 9 maps slot j to its input number, so j = 0 reads the function word of input 9.
            selectindex(j) = IndataConfig(504 + CInt([Enum].Parse(GetType(HGM7200_Config_Input), "开关量输入口" & (j + 9) & "设置")))
        Next
        ' Each group box is editable only while its governing table word equals 4. The words
        ' checked are 277, 328, 371, 418 and 461, one for each input row.
        If IndataConfig(277) = 4 Then
            GroupBox1.Enabled = True
        Else
            GroupBox1.Enabled = False
        End If
        If IndataConfig(328) = 4 Then
            GroupBox3.Enabled = True
        Else
            GroupBox3.Enabled = False
        End If
        If IndataConfig(371) = 4 Then
            GroupBox4.Enabled = True
        Else
            GroupBox4.Enabled = False
        End If
        If IndataConfig(418) = 4 Then
            GroupBox5.Enabled = True
        Else
            GroupBox5.Enabled = False
        End If
        If IndataConfig(461) = 4 Then
            GroupBox6.Enabled = True
        Else
            GroupBox6.Enabled = False
        End If


        ' ReadValue leaves a box blank when its stored string is empty; the grey placeholder then
        ' marks the box as unset.
        For Each c As ComboBox In ComBox2

            If Len(Trim(c.Text)) = 0 Then
                c.Text = Info(ParaSet.info_Text.输入显示内容)
                c.ForeColor = Color.FromArgb(124, 124, 124)
            End If
        Next


    End Sub

    ''' <summary>
    ''' Copies the table into the controls. Each value sits at IndataConfig(504 + offset), where the
    ''' offset is the value of the enum member named from the input number and a field suffix, so
    ''' input 9 with 设置 parses 开关量输入口9设置.
    ''' </summary>
    Private Sub ReadValue()

        Dim k1 As Integer = 1
        Dim ComBox() As ComboBox = {ComboBox1, ComboBox2, ComboBox3, ComboBox4, ComboBox5, ComboBox6, ComboBox7, ComboBox8, ComboBox9, ComboBox10, ComboBox11, ComboBox12, ComboBox13, ComboBox14, ComboBox15, ComboBox16, ComboBox17, ComboBox18, ComboBox19, ComboBox20, ComboBox21, ComboBox22, ComboBox23, ComboBox24, ComboBox25}
        Dim TrackBarDelay() As TrackBar = {TrackBar1, TrackBar2, TrackBar3, TrackBar4, TrackBar5}
        Dim inputcount As Integer = 0
        ' Each counter starts at 8 and is incremented before use, so the first group maps to input
        ' 9 and the fifth to input 13.
        inputcount = 8
        Dim inputdisposcount As Integer = 8
        Dim inputrangaecount As Integer = 8
        Dim inputactatcount As Integer = 8
        Dim inputdelaycount As Integer = 8
        ' Any failure, such as a stored value beyond the item list, stops reading at that point.
        ' Controls already set keep their new values; a message is shown and WriteValue then
        ' stores nothing.
        ReadValueFailed = False
        Try
            For Each c As ComboBox In ComBox
                If k1 Mod 10 = 2 Or k1 Mod 10 = 7 Then
                    inputcount += 1
                    ' Setting SelectedIndex raises SelectedIndexChanged, which runs JC_ITEM. A
                    ' duplicate found there restores the box's previous index and shows a warning
                    ' during the load.
                    c.SelectedIndex = IndataConfig(504 + CInt([Enum].Parse(GetType(HGM7200_Config_Input), "开关量输入口" & inputcount & "设置")))
                End If
                If k1 Mod 10 = 3 Or k1 Mod 10 = 8 Then
                    inputdisposcount += 1
                    c.SelectedIndex = IndataConfig(504 + CInt([Enum].Parse(GetType(HGM7200_Config_Input), "开关量输入口" & inputdisposcount & "有效类型")))
                End If
                If k1 Mod 10 = 4 Or k1 Mod 10 = 9 Then
                    inputrangaecount += 1
                    c.SelectedIndex = IndataConfig(504 + CInt([Enum].Parse(GetType(HGM7200_Config_Input), "开关量输入口" & inputrangaecount & "有效范围")))
                End If
                If k1 Mod 10 = 5 Or k1 Mod 10 = 0 Then
                    inputactatcount += 1
                    c.SelectedIndex = IndataConfig(504 + CInt([Enum].Parse(GetType(HGM7200_Config_Input), "开关量输入口" & inputactatcount & "有效动作")))
                End If
                k1 += 1

            Next
            For Each t As TrackBar In TrackBarDelay
                inputdelaycount += 1
                ' A stored value outside the track bar's Minimum to Maximum throws and ends the
                ' read through the Catch.
                t.Value = IndataConfig(504 + CInt([Enum].Parse(GetType(HGM7200_Config_Input), "开关量输入口" & inputdelaycount & "输入延时")))
            Next
            ' Display strings are kept in Config_string rather than IndataConfig, and they are
            ' indexed by input number.
            ReadValue(ComboBox1, 9)
            ReadValue(ComboBox6, 10)
            ReadValue(ComboBox11, 11)
            ReadValue(ComboBox16, 12)
            ReadValue(ComboBox21, 13)

            ' The values are tenths of a second, so 25 shows as "2.5s". The labels are set here
            ' because ValueChanged does not fire when the loaded value equals the current one.
            Label19.Text = Format(TrackBar1.Value / 10, "0.0") + "s"
            Label3.Text = Format(TrackBar2.Value / 10, "0.0") + "s"
            Label5.Text = Format(TrackBar3.Value / 10, "0.0") + "s"
            Label7.Text = Format(TrackBar4.Value / 10, "0.0") + "s"
            Label9.Text = Format(TrackBar5.Value / 10, "0.0") + "s"

        Catch ex As Exception
            ReadValueFailed = True
            MsgBox(Me.Text + "   " + Info(ParaSet.info_Text.读取配置数据错误))
        End Try

    End Sub

    ''' <summary>
    ''' Puts the stored display string into the box with its spaces trimmed, in black. An input
    ''' number outside 1 to 13 yields an empty box.
    ''' </summary>
    Private Sub ReadValue(ByRef ComBox As ComboBox, ByVal inputindex As Integer)
        Dim string_type As String
        string_type = ""
        Select Case inputindex
            Case 1
                string_type = Config_string.开关量输入口1显示字符串
            Case 2
                string_type = Config_string.开关量输入口2显示字符串
            Case 3
                string_type = Config_string.开关量输入口3显示字符串
            Case 4
                string_type = Config_string.开关量输入口4显示字符串
            Case 5
                string_type = Config_string.开关量输入口5显示字符串
            Case 6
                string_type = Config_string.开关量输入口6显示字符串
            Case 7
                string_type = Config_string.开关量输入口7显示字符串
            Case 8
                string_type = Config_string.开关量输入口8显示字符串
            Case 9
                string_type = Config_string.开关量输入口9显示字符串
            Case 10
                string_type = Config_string.开关量输入口10显示字符串
            Case 11
                string_type = Config_string.开关量输入口11显示字符串
            Case 12
                string_type = Config_string.开关量输入口12显示字符串
            Case 13
                string_type = Config_string.开关量输入口13显示字符串
        End Select
        ' An empty result is turned into the grey placeholder by the callers after this returns.
        ComBox.Text = Trim(string_type)
        ComBox.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Mirrors ReadValue using the same enum offsets and the same counters starting at 8, so each
    ''' control writes to the word it was read from.
    ''' </summary>
    Public Sub WriteValue()
        If ReadValueFailed Then Exit Sub
        Dim k1 As Integer = 1
        Dim ComBox() As ComboBox = {ComboBox1, ComboBox2, ComboBox3, ComboBox4, ComboBox5, ComboBox6, ComboBox7, ComboBox8, ComboBox9, ComboBox10, ComboBox11, ComboBox12, ComboBox13, ComboBox14, ComboBox15, ComboBox16, ComboBox17, ComboBox18, ComboBox19, ComboBox20, ComboBox21, ComboBox22, ComboBox23, ComboBox24, ComboBox25}
        Dim TrackBarDelay() As TrackBar = {TrackBar1, TrackBar2, TrackBar3, TrackBar4, TrackBar5}
        Dim inputcount As Integer = 0
        Dim inputdisposcount As Integer = 0
        Dim inputrangaecount As Integer = 0
        Dim inputactatcount As Integer = 0
        Dim inputdelaycount As Integer = 0
        inputcount = 8
        inputdisposcount = 8
        inputrangaecount = 8
        inputactatcount = 8
        inputdelaycount = 8


        For Each c As ComboBox In ComBox
            If k1 Mod 10 = 2 Or k1 Mod 10 = 7 Then
                inputcount += 1
                ' A function box with no selection stores -1.
                IndataConfig(504 + CInt([Enum].Parse(GetType(HGM7200_Config_Input), "开关量输入口" & inputcount & "设置"))) = c.SelectedIndex
            End If
            If k1 Mod 10 = 3 Or k1 Mod 10 = 8 Then
                inputdisposcount += 1
                IndataConfig(504 + CInt([Enum].Parse(GetType(HGM7200_Config_Input), "开关量输入口" & inputdisposcount & "有效类型"))) = c.SelectedIndex
            End If
            If k1 Mod 10 = 4 Or k1 Mod 10 = 9 Then
                inputrangaecount += 1
                IndataConfig(504 + CInt([Enum].Parse(GetType(HGM7200_Config_Input), "开关量输入口" & inputrangaecount & "有效范围"))) = c.SelectedIndex
            End If
            If k1 Mod 10 = 5 Or k1 Mod 10 = 0 Then
                inputactatcount += 1
                IndataConfig(504 + CInt([Enum].Parse(GetType(HGM7200_Config_Input), "开关量输入口" & inputactatcount & "有效动作"))) = c.SelectedIndex
            End If
            k1 += 1
        Next
        For Each t As TrackBar In TrackBarDelay
            inputdelaycount += 1
            ' The track bar value is stored in tenths of a second as shown.
            IndataConfig(504 + CInt([Enum].Parse(GetType(HGM7200_Config_Input), "开关量输入口" & inputdelaycount & "输入延时"))) = t.Value
        Next
        ' Each display text is stored with the same input numbers 9 to 13 that ReadValue used.
        WriteValue(ComboBox1, 9)
        WriteValue(ComboBox6, 10)
        WriteValue(ComboBox11, 11)
        WriteValue(ComboBox16, 12)
        WriteValue(ComboBox21, 13)
    End Sub
    ''' <summary>
    ''' Stores the box text with leading spaces removed. The box itself is updated to match.
    ''' </summary>
    Private Sub WriteValue(ByRef ComBox As ComboBox, ByVal inputindex As Integer)
        Dim string_type As String

        ' The placeholder is compared in all three languages so that it is stored as an empty
        ' string whatever language was active when it was set.
        If ComBox.Text <> info_Text_C(info_Text.输入显示内容) And ComBox.Text <> info_Text_TW(info_Text.输入显示内容) And ComBox.Text <> info_Text_E(info_Text.输入显示内容) Then
            string_type = LTrim(ComBox.Text)
            ComBox.Text = string_type
        Else
            string_type = ""
        End If
        ' The input number picks the Config_string field to write; a number outside 1 to 13 writes
        ' nothing.
        Select Case inputindex
            Case 1
                Config_string.开关量输入口1显示字符串 = string_type
            Case 2
                Config_string.开关量输入口2显示字符串 = string_type
            Case 3
                Config_string.开关量输入口3显示字符串 = string_type
            Case 4
                Config_string.开关量输入口4显示字符串 = string_type
            Case 5
                Config_string.开关量输入口5显示字符串 = string_type
            Case 6
                Config_string.开关量输入口6显示字符串 = string_type
            Case 7
                Config_string.开关量输入口7显示字符串 = string_type
            Case 8
                Config_string.开关量输入口8显示字符串 = string_type
            Case 9
                Config_string.开关量输入口9显示字符串 = string_type
            Case 10
                Config_string.开关量输入口10显示字符串 = string_type
            Case 11
                Config_string.开关量输入口11显示字符串 = string_type
            Case 12
                Config_string.开关量输入口12显示字符串 = string_type
            Case 13
                Config_string.开关量输入口13显示字符串 = string_type
        End Select
    End Sub


    ''' <summary>
    ''' Handles both Scroll and ValueChanged, so the label follows user drags as well as values set
    ''' in code.
    ''' </summary>
    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll, TrackBar1.ValueChanged
        Label19.Text = Format(TrackBar1.Value / 10, "0.0") + "s"
    End Sub
    Private Sub TrackBar2_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar2.Scroll, TrackBar2.ValueChanged
        Label3.Text = Format(TrackBar2.Value / 10, "0.0") + "s"
    End Sub
    Private Sub TrackBar3_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar3.Scroll, TrackBar3.ValueChanged
        Label5.Text = Format(TrackBar3.Value / 10, "0.0") + "s"
    End Sub
    Private Sub TrackBar4_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar4.Scroll, TrackBar4.ValueChanged
        Label7.Text = Format(TrackBar4.Value / 10, "0.0") + "s"
    End Sub
    Private Sub TrackBar5_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar5.Scroll, TrackBar5.ValueChanged
        Label9.Text = Format(TrackBar5.Value / 10, "0.0") + "s"
    End Sub

    ''' <summary>
    ''' This also runs when ReadValue sets the index, not only on a user choice. JC_ITEM goes first
    ''' and may restore the previous index. An unused input (function 0) shows only its function and
    ''' active type.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        Call JC_ITEM(ComboBox2)
        Label1.Visible = ComboBox2.SelectedIndex > 0
        Label19.Visible = ComboBox2.SelectedIndex > 0
        TrackBar1.Visible = ComboBox2.SelectedIndex > 0
        ComboBox1.Visible = ComboBox2.SelectedIndex > 0
        ComboBox4.Visible = ComboBox2.SelectedIndex > 0       '有效范围
        ComboBox5.Visible = ComboBox2.SelectedIndex > 0
        Label18.Visible = ComboBox2.SelectedIndex > 0
    End Sub
    ''' <summary>
    ''' Same rule as ComboBox2, applied to input 10.
    ''' </summary>
    Private Sub ComboBox7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox7.SelectedIndexChanged
        Call JC_ITEM(ComboBox7)
        Label2.Visible = ComboBox7.SelectedIndex > 0
        Label3.Visible = ComboBox7.SelectedIndex > 0
        TrackBar2.Visible = ComboBox7.SelectedIndex > 0
        ComboBox6.Visible = ComboBox7.SelectedIndex > 0
        ComboBox9.Visible = ComboBox7.SelectedIndex > 0     '有效范围
        ComboBox10.Visible = ComboBox7.SelectedIndex > 0
        Label20.Visible = ComboBox7.SelectedIndex > 0
    End Sub
    ''' <summary>
    ''' Same rule applied to input 11.
    ''' </summary>
    Private Sub ComboBox12_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox12.SelectedIndexChanged
        Call JC_ITEM(ComboBox12)
        Label4.Visible = ComboBox12.SelectedIndex > 0
        Label5.Visible = ComboBox12.SelectedIndex > 0
        TrackBar3.Visible = ComboBox12.SelectedIndex > 0
        ComboBox11.Visible = ComboBox12.SelectedIndex > 0
        ComboBox14.Visible = ComboBox12.SelectedIndex > 0       '有效范围
        ComboBox15.Visible = ComboBox12.SelectedIndex > 0
        Label21.Visible = ComboBox12.SelectedIndex > 0
    End Sub
    ''' <summary>
    ''' Same rule applied to input 12.
    ''' </summary>
    Private Sub ComboBox17_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox17.SelectedIndexChanged
        Call JC_ITEM(ComboBox17)
        Label6.Visible = ComboBox17.SelectedIndex > 0
        Label7.Visible = ComboBox17.SelectedIndex > 0
        TrackBar4.Visible = ComboBox17.SelectedIndex > 0
        ComboBox16.Visible = ComboBox17.SelectedIndex > 0
        ComboBox19.Visible = ComboBox17.SelectedIndex > 0        '有效范围
        ComboBox20.Visible = ComboBox17.SelectedIndex > 0
        Label22.Visible = ComboBox17.SelectedIndex > 0
    End Sub
    ''' <summary>
    ''' Same rule applied to input 13.
    ''' </summary>
    Private Sub ComboBox22_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox22.SelectedIndexChanged
        Call JC_ITEM(ComboBox22)
        Label8.Visible = ComboBox22.SelectedIndex > 0
        Label9.Visible = ComboBox22.SelectedIndex > 0
        TrackBar5.Visible = ComboBox22.SelectedIndex > 0
        ComboBox21.Visible = ComboBox22.SelectedIndex > 0
        ComboBox24.Visible = ComboBox22.SelectedIndex > 0         '有效范围
        ComboBox25.Visible = ComboBox22.SelectedIndex > 0
        Label23.Visible = ComboBox22.SelectedIndex > 0
    End Sub

    ''' <summary>
    ''' Checks the new function choice of one function box against other inputs. If it conflicts, it
    ''' warns and reverts the box to the index kept in its Tag; otherwise it records the new index
    ''' in Tag. Index 0 never conflicts, so any number of inputs may be unused.
    ''' </summary>
    Private Sub JC_ITEM(ByVal ComBox1 As ComboBox)
        Dim ComBox2() As ComboBox = {ComboBox2, ComboBox7, ComboBox12, ComboBox17, ComboBox22}
        Dim i As Byte
        Dim hznum As Integer()
        ReDim hznum(7)
        For i = 0 To 7
            ' Reads the function words spaced 15 apart, at 504, 519 and so on up to 609, and
            ' reports them as inputs 1 to 8.
            hznum(i) = IndataConfig(504 + 15 * i)
        Next
        ' Finds the position of the box within the five function boxes. The later loop skips that
        ' position so the box does not match itself.
        For i = 0 To ComBox2.Length - 1
            If ComBox1 Is ComBox2(i) Then Exit For
        Next
        Dim hznums As Integer
        ' hznums is the last index checked, so HGM9510 compares against seven of these words and
        ' other models against all eight.
        If InitValue(0) = "HGM9510" Then
            hznums = 6
        Else
            hznums = 7
        End If
        For k As Integer = 0 To hznums
            If ComBox1.SelectedIndex = hznum(k) AndAlso ComBox1.SelectedIndex > 0 Then
                MsgBox(Info(ParaSet.info_Text.同样的设置已经存在输入口) + " " + CStr(k + 1), MsgBoxStyle.Exclamation, Info(ParaSet.info_Text.警告))
                ' Tag is Nothing before the first accepted choice, and CInt then gives 0.
                ' Assigning the index raises SelectedIndexChanged again, which reruns this check
                ' on the restored value.
                ComBox1.SelectedIndex = CInt(ComBox1.Tag)
                Exit Sub
            End If

        Next
        ' Compares against the current selections of the other four boxes on this screen. During
        ' ReadValue, a box not yet loaded still holds its earlier index.
        For j As Byte = 0 To ComBox2.Length - 1
            If i <> j Then
                If ComBox1.SelectedIndex = ComBox2(j).SelectedIndex AndAlso ComBox1.SelectedIndex > 0 Then
                    ' Position j on this screen is input j + 9.
                    MsgBox(Info(ParaSet.info_Text.同样的设置已经存在输入口) + " " + CStr(j + 9), MsgBoxStyle.Exclamation, Info(ParaSet.info_Text.警告))
                    ComBox1.SelectedIndex = CInt(ComBox1.Tag)
                    Exit Sub
                End If
            End If
        Next
        ' Tag keeps the last accepted index so a later conflict can revert to it.
        ComBox1.Tag = ComBox1.SelectedIndex
    End Sub


    ''' <summary>
    ''' When a text box is left empty, the grey placeholder is restored so it cannot be mistaken for
    ''' a value.
    ''' </summary>
    Private Sub ComboBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.LostFocus, ComboBox11.LostFocus, ComboBox16.LostFocus, ComboBox21.LostFocus, ComboBox6.LostFocus
        Dim c As ComboBox = sender
        If Len(Trim(c.Text)) = 0 Then
            c.Text = Info(ParaSet.info_Text.输入显示内容)
            c.ForeColor = Color.FromArgb(124, 124, 124)
        End If
    End Sub

    ''' <summary>
    ''' Clicking a box that shows a placeholder clears it and switches to black text for typing. The
    ''' placeholder is recognized in both its general form and its 9560 form.
    ''' </summary>
    Private Sub MultiComboBox_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ComboBox6.MouseClick, ComboBox11.MouseClick, ComboBox16.MouseClick, ComboBox1.MouseClick, ComboBox21.MouseClick
        Dim c As ComboBox = sender
        If c.Text = Info(ParaSet.info_Text.输入显示内容) Or c.Text = Info(ParaSet.info_Text.输入显示内容9560) Then
            c.Text = ""
            c.ForeColor = Color.Black
        Else
        End If
    End Sub

End Class
