' Refreshes the real-time monitoring form on each TmrDisplay tick by turning the RealTimeData
' register array into label text, status pictures and LED images. ModConfig entries decide which
' readouts are shown, and InitValue(1) picks the language of the status text. Each tick first
' calls AlarmsDisplay and InputOutput, then checks ComData_Err and Com_Err. While either flag is
' set, every readout is reset to placeholders and default images, and the handler returns before
' reading any register. Otherwise it calls ControlTypeVisible and formats each value; a register
' holding 32767 or 32766 shows "++++" or "####" instead of a number.
Imports NorleNix

Partial Public Class Frm_实时1
    Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Runs on the UI thread, so it can write control properties directly. Any label that a branch
	''' below does not touch keeps the text and visibility left by an earlier tick; nothing is
	''' cleared up front.
	''' </summary>
	Private Sub TmrDisplay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmrDisplay.Tick
		
		
		
		' Shared counter for the Panel2 and Panel3 loops. As a Byte it can index at most 256
		' controls per panel.
		Dim i As Byte
        
		
		' Alarm and input/output refresh happen before the communication check, so they run on
		' every tick, even while the rest of the readouts show placeholders.
		AlarmsDisplay()
		
		InputOutput()
		
		' Both operands are plain Booleans combined with Or, so both flags are read. Either one
		' being True sends the whole form into its placeholder state for this tick.
		If ComData_Err Or Com_Err Then

			' The two branches write the same placeholder text; they differ only in whether
			' GroupBox11 and GroupBox4 are enabled. ModConfig(39) = 0 greys them out, any other
			' value leaves them enabled but blank.
			If ModConfig(39) = 0 Then
                GroupBox11.Enabled = False
                Label1.Text = "- - -"
				Label2.Text = "- - -"
				Label3.Text = "- - -"
				Label4.Text = "- - -"
				Label5.Text = "- - -"
				Label6.Text = "- - -"
				Label7.Text = "- - -"
				Label8.Text = "- - -"
                GroupBox4.Enabled = False
                Label63.Text = "- - -"
				Label48.Text = "- - -"
				Label58.Text = "- - -"
				Label60.Text = "- - -"
				Label67.Text = "- - -"
				Label68.Text = "- - -"
                Label70.Text = "- - -"
                Label72.Text = "- - -"
            Else
                GroupBox11.Enabled = True
                Label1.Text = "- - -"
                Label2.Text = "- - -"
                Label3.Text = "- - -"
                Label4.Text = "- - -"
                Label5.Text = "- - -"
                Label6.Text = "- - -"
                Label7.Text = "- - -"
                Label8.Text = "- - -"
                GroupBox4.Enabled = True
                Label63.Text = "- - -"
                Label48.Text = "- - -"
                Label58.Text = "- - -"
                Label60.Text = "- - -"
                Label67.Text = "- - -"
                Label68.Text = "- - -"
                Label70.Text = "- - -"
                Label72.Text = "- - -"
            End If
            ' These readouts sit outside the ModConfig(39) groups, so they are blanked whatever
            ' that setting is. Date and time get their own "XX" masks so their layout width is
            ' kept.
            Label9.Text = "- - -"
			Label10.Text = "- - -"
			Label11.Text = "- - -"
			Label12.Text = "- - -"
			Label12.Text = "- - -"
			Label32.Text = "- - -"
			Label33.Text = "- - -"
			Label34.Text = "- - -"
			Label36.Text = "- - -"
			Label35.Text = "- - -"
			Label38.Text = "- - -"
			Label40.Text = "- - -"
			Label90.Text = "- - -"
			Label91.Text = "- - -"
			Label92.Text = "- - -"
			Label96.Text = "- - -"
			Label97.Text = "- - -"
			Label99.Text = "- - -"
			Label133.Text = "- - -"
			Label135.Text = "- - -"
			Label137.Text = "- - -"
			Label139.Text = "- - -"
			Label132.Text = "- - -"
			Label134.Text = "- - -"
			Label136.Text = "- - -"
			Label138.Text = "- - -"
            Label118.Text = "XX-XX-XX"
            Label120.Text = "XX:XX:XX"
            ' Every status LED is set to the ULight resource, the same image group used in the
            ' live branch below, so no stale on/off state stays on screen while data is invalid.
            PictureBox26.Image = My.Resources.ULight
            PictureBox27.Image = My.Resources.ULight
            PictureBox28.Image = My.Resources.ULight
            PictureBox29.Image = My.Resources.ULight
            PictureBox30.Image = My.Resources.ULight
            PictureBox31.Image = My.Resources.ULight
            PictureBox32.Image = My.Resources.ULight
            PictureBox33.Image = My.Resources.ULight
            PictureBox34.Image = My.Resources.ULight
            PictureBox35.Image = My.Resources.ULight
			
			' These four pictures are only ever made visible here; the live path further down does
			' not hide them again.
			PictureBox6.Visible = True
            PictureBox7.Visible = True
            PictureBox18.Visible = True
            PictureBox19.Visible = True

			' Every picture in Panel2 is cast to PictureBox. The cast throws InvalidCastException
			' if any other kind of control is ever placed in that panel, and the same applies to
			' Panel3.
			For i = 0 To Panel2.Controls.Count - 1
                CType(Panel2.Controls.Item(i), PictureBox).Image = My.Resources.开关_断
            Next i

			For i = 0 To Panel3.Controls.Count - 1
                CType(Panel3.Controls.Item(i), PictureBox).Image = My.Resources.ULight
            Next i

            PictureBox24.Image = My.Resources.ULight
            PictureBox25.Image = My.Resources.ULight
            ' The emergency-stop picture is forced to the same 急停_合 image that the live path shows
            ' when BitDataN(35, 0) is True.
            PictureBox13.Image = My.Resources.急停_合

			' Leaving here skips ControlTypeVisible and every register read below, so no value
			' from RealTimeData is shown while a communication error is flagged.
			Exit Sub
		End If
		
		' Called only on the healthy path, after the error check, so control visibility per
		' controller type is adjusted only when fresh data is present.
		ControlTypeVisible()
		
		
		' ModConfig(39) = 0 blanks and disables the two groups, just as in the error path. Any
		' other value fills them from RealTimeData(115) to (132) and (211) to (213), then enables
		' both groups.
		If ModConfig(39) = 0 Then
            GroupBox11.Enabled = False
            Label1.Text = "- - -"
            Label2.Text = "- - -"
            Label3.Text = "- - -"
            Label4.Text = "- - -"
            Label5.Text = "- - -"
            Label6.Text = "- - -"
            Label7.Text = "- - -"
            Label8.Text = "- - -"
            GroupBox4.Enabled = False
            Label63.Text = "- - -"
            Label48.Text = "- - -"
            Label58.Text = "- - -"
            Label60.Text = "- - -"
            Label67.Text = "- - -"
            Label68.Text = "- - -"
            Label70.Text = "- - -"
            Label72.Text = "- - -"
        Else
            ' 32767 and 32766 are checked before any arithmetic, so neither value is ever scaled
            ' or converted into kPa, bar or psi. The same three-way test repeats for every
            ' register below.
            If RealTimeData(117) = 32767 Then
                Label1.Text = "++++kPa,++++bar,++++psi"
            ElseIf RealTimeData(117) = 32766 Then
                Label1.Text = "####kPa,####bar,####psi"
            Else
                ' The register is taken as kPa; bar is kPa/100 and psi is kPa×0.145, each to two
                ' decimals. Example: 250 gives "250kPa,2.50bar,36.25psi".
                Label1.Text = CStr(RealTimeData(117)) & "kPa," & Format(RealTimeData(117) / 100, "0.00") & "bar," & Format(RealTimeData(117) * 0.145, "0.00") & "psi"
            End If
            If RealTimeData(118) = 32767 Then
                Label2.Text = "++++kPa,++++bar,++++psi"
            ElseIf RealTimeData(118) = 32766 Then
                Label2.Text = "####kPa,####bar,####psi"
            Else
                Label2.Text = CStr(RealTimeData(118)) & "kPa," & Format(RealTimeData(118) / 100, "0.00") & "bar," & Format(RealTimeData(118) * 0.145, "0.00") & "psi"
            End If
            If RealTimeData(119) = 32767 Then
                Label3.Text = "++++°C,++++°F"
            ElseIf RealTimeData(119) = 32766 Then
                Label3.Text = "####°C,####°F"
            Else
                ' The raw value passes through Cint16 before use, for both the °C text and the °F
                ' formula 32 + °C×1.8. Example: 25 gives "25°C,77°F". The "###" pattern prints no
                ' decimals, so the Fahrenheit value is rounded to a whole number.
                Label3.Text = CStr(Cint16(RealTimeData(119))) & "°C," & Format(32 + Cint16(RealTimeData(119)) * 1.8, "###") & "°F"
            End If
            If RealTimeData(120) = 32767 Then
                Label4.Text = "++++°C,++++°F"
            ElseIf RealTimeData(120) = 32766 Then
                Label4.Text = "####°C,####°F"
            Else
                Label4.Text = CStr(Cint16(RealTimeData(120))) & "°C," & Format(32 + Cint16(RealTimeData(120)) * 1.8, "###") & "°F"
            End If
            If RealTimeData(121) = 32767 Then
                Label5.Text = "++++°C,++++°F"
            ElseIf RealTimeData(121) = 32766 Then
                Label5.Text = "####°C,####°F"
            Else
                Label5.Text = CStr(Cint16(RealTimeData(121))) & "°C," & Format(32 + Cint16(RealTimeData(121)) * 1.8, "###") & "°F"
            End If
            If RealTimeData(122) = 32767 Then
                Label6.Text = "++++kPa,++++bar,++++psi"
            ElseIf RealTimeData(122) = 32766 Then
                Label6.Text = "####kPa,####bar,####psi"
            Else
                Label6.Text = CStr(RealTimeData(122)) & "kPa," & Format(RealTimeData(122) / 100, "0.00") & "bar," & Format(RealTimeData(122) * 0.145, "0.00") & "psi"
            End If
            If RealTimeData(123) = 32767 Then
                Label7.Text = "++++ L/h"
            ElseIf RealTimeData(123) = 32766 Then
                Label7.Text = "#### L/h"
            Else
                ' The register holds tenths of a unit; for example, 125 is shown as "12.5 L/h". Up
                ' to eight integer digits are allowed before the mandatory "0.0" part.
                Label7.Text = Format(RealTimeData(123) / 10, "#######0.0") & " L/h"
            End If
            If RealTimeData(115) = 32767 Then
                Label38.Text = "++++%"
            ElseIf RealTimeData(115) = 32766 Then
                Label38.Text = "####%"
            Else
                Label38.Text = RealTimeData(115) & "%"
            End If
            If RealTimeData(116) = 32767 Then
                Label40.Text = "++++°C"
            ElseIf RealTimeData(116) = 32766 Then
                Label40.Text = "####°C"
            Else
                Label40.Text = Cint16(RealTimeData(116)) & "°C"
            End If
            ' Total volume spans two registers: 125 is shifted into the high 16 bits and 124 is
            ' added as the low part. Example: 1 and 5 give 65536+5 = "65541 L". The sentinels here
            ' are the 32-bit 7FFFFFFF and 7FFFFFFE rather than the 16-bit ones.
            If ((CInt(RealTimeData(125)) << 16) + RealTimeData(124)) = &H7FFFFFFF Then
                Label8.Text = "++++ L"
            ElseIf ((CInt(RealTimeData(125)) << 16) + RealTimeData(124)) = &H7FFFFFFE Then
                Label8.Text = "#### L"
            Else
                Label8.Text = CStr((CInt(RealTimeData(125)) << 16) + RealTimeData(124)) & " L"
            End If
            ' The groups are enabled only after all of their labels have been written. This undoes
            ' the disable from the ModConfig(39) = 0 branch or the error path of an earlier tick.
            GroupBox11.Enabled = True
            GroupBox4.Enabled = True
            If RealTimeData(126) = 32767 Then
                Label63.Text = "++++%"
            ElseIf RealTimeData(126) = 32766 Then
                Label63.Text = "####%"
            Else
                ' Tenths, shown to one decimal; for example, 456 is shown as "45.6%".
                Label63.Text = Format(RealTimeData(126) / 10, "0.0") & "%"
            End If
            If RealTimeData(131) = 32767 Then
                Label48.Text = "++++V"
            ElseIf RealTimeData(131) = 32766 Then
                Label48.Text = "####V"
            Else
                Label48.Text = Format(RealTimeData(131) / 10, "0.0") & "V"
            End If
            If RealTimeData(132) = 32767 Then
                Label58.Text = "++++kPa"
            ElseIf RealTimeData(132) = 32766 Then
                Label58.Text = "####kPa"
            Else
                Label58.Text = RealTimeData(132) & "kPa"
            End If
            ' Reads register 119 again, the same source as Label3. Its normal branch shows only
            ' °C, while the sentinel texts still include °F.
            If RealTimeData(119) = 32767 Then
                Label72.Text = "++++°C,++++°F"
            ElseIf RealTimeData(119) = 32766 Then
                Label72.Text = "####°C,####°F"
            Else
                Label72.Text = Cint16(RealTimeData(119)) & "°C"
            End If
            If RealTimeData(211) = 32767 Then
                Label60.Text = "++++%"
            ElseIf RealTimeData(211) = 32766 Then
                Label60.Text = "####%"
            Else
                ' This register is in hundredths, unlike its neighbours; for example, 1234 is
                ' shown as "12.34%".
                Label60.Text = Format(RealTimeData(211) / 100, "0.00") & "%"
            End If
            If RealTimeData(212) = 32767 Then
                Label67.Text = "++++°C"
            ElseIf RealTimeData(212) = 32766 Then
                Label67.Text = "####°C"
            Else
                Label67.Text = Cint16(RealTimeData(212)) & "°C"
            End If
            If RealTimeData(213) = 32767 Then
                Label68.Text = "++++%"
            ElseIf RealTimeData(213) = 32766 Then
                Label68.Text = "####%"
            Else
                Label68.Text = Format(RealTimeData(213) / 10, "0.0") & "%"
            End If
            If RealTimeData(129) = 32767 Then
                Label70.Text = "++++kPa"
            ElseIf RealTimeData(129) = 32766 Then
                Label70.Text = "####kPa"
            Else
                Label70.Text = RealTimeData(129) & "kPa"
            End If
        End If
		' From here on, the readouts do not depend on ModConfig(39) and are refreshed on every
		' healthy tick.
		If RealTimeData(94) = 32767 Then
            Label9.Text = "++++ r/min "
        ElseIf RealTimeData(94) = 32766 Then
            Label9.Text = "#### r/min "
        Else
            Label9.Text = CStr(RealTimeData(94)) & " r/min "
        End If

		If RealTimeData(95) = 32767 Then
            Label10.Text = "++++ V"
        ElseIf RealTimeData(95) = 32766 Then
            Label10.Text = "#### V"
        Else
            ' Tenths of a volt with at least one integer digit; for example, 2305 is shown as
            ' "230.5 V". Label11 below appends a trailing space that Label10 does not.
            Label10.Text = Format(RealTimeData(95) / 10, "###0.0") & " V"
        End If

		If RealTimeData(96) = 32767 Then
            Label11.Text = "++++ V"
        ElseIf RealTimeData(96) = 32766 Then
            Label11.Text = "#### V"
        Else
            Label11.Text = Format(RealTimeData(96) / 10, "###0.0") & " V "
        End If
		
		' The signal-strength pair is shown only when ModConfig(152) = 1. Otherwise both labels
		' are hidden and register 97 is not read at all.
		If ModConfig(152) = 1 Then
			
			Label115.Visible = True
            Label12.Visible = True

            ' Thresholds on register 97, the same for every language: 0 or ≥32 → no signal, 24–31
            ' → strong, 9–23 → medium, and 1–8 → weak. Example: 8 fails the ">8" test and falls
            ' through to weak, while 9 is medium. InitValue(1) picks simplified Chinese (0),
            ' traditional Chinese (2) or English (1); any other value leaves the previous text.
            If InitValue(1) = 0 Then
                If RealTimeData(97) = 0 Or RealTimeData(97) >= 32 Then
                    Label12.Text = "无信号"
                ElseIf RealTimeData(97) >= 24 And RealTimeData(97) < 32 Then
                    Label12.Text = "强"
                ElseIf (RealTimeData(97) > 8) And (RealTimeData(97) < 24) Then
                    Label12.Text = "中"
                Else
                    Label12.Text = "弱"
                End If
            ElseIf InitValue(1) = 2 Then
                If RealTimeData(97) = 0 Or RealTimeData(97) >= 32 Then
                    Label12.Text = "無信號"
                ElseIf RealTimeData(97) >= 24 And RealTimeData(97) < 32 Then
                    Label12.Text = "強"
                ElseIf (RealTimeData(97) > 8) And (RealTimeData(97) < 24) Then
                    Label12.Text = "中"
                Else
                    Label12.Text = "弱"
                End If
            ElseIf InitValue(1) = 1 Then
                If RealTimeData(97) = 0 Or RealTimeData(97) >= 32 Then
                    Label12.Text = "No Signal"
                ElseIf RealTimeData(97) >= 24 And RealTimeData(97) < 32 Then
                    Label12.Text = "Strong"
                ElseIf (RealTimeData(97) > 8) And (RealTimeData(97) < 24) Then
                    Label12.Text = "Medium"
                Else
                    Label12.Text = "Weak"
                End If
            End If

        Else
			
			Label115.Visible = False
            Label12.Visible = False
        End If
		
		' ModConfig(278) = 0 hides the pair. 16 or 17 writes "++++" without reading register 102
		' and without touching visibility, so the labels keep their earlier visible state. Any
		' other value formats register 102 as a temperature and shows both labels.
		If ModConfig(278) = 0 Then
            Label27.Visible = False
            Label32.Visible = False
        ElseIf ModConfig(278) = 16 Or ModConfig(278) = 17 Then
            Label32.Text = "++++°C,++++°F"
        Else
            If RealTimeData(102) = 32767 Then
                Label32.Text = "++++°C,++++°F"
            ElseIf RealTimeData(102) = 32766 Then
                Label32.Text = "####°C,####°F"
            Else
                Label32.Text = CStr(Cint16(RealTimeData(102))) & "°C," & Format(32 + Cint16(RealTimeData(102)) * 1.8, "###") & "°F"
            End If
            Label27.Visible = True
            Label32.Visible = True
        End If
		
		' Same three-way scheme as above: ModConfig(329) controls register 104, formatted as a
		' pressure exactly like Label1.
		If ModConfig(329) = 0 Then
            Label28.Visible = False
            Label33.Visible = False
        ElseIf ModConfig(329) = 16 Or ModConfig(329) = 17 Then
            Label33.Text = "++++kPa,++++bar,++++psi"
        Else
            If RealTimeData(104) = 32767 Then
                Label33.Text = "++++kPa,++++bar,++++psi"
            ElseIf RealTimeData(104) = 32766 Then
                Label33.Text = "####kPa,####bar,####psi"
            Else
                Label33.Text = CStr(RealTimeData(104)) & "kPa," & Format(RealTimeData(104) / 100, "0.00") & "bar," & Format(RealTimeData(104) * 0.145, "0.00") & "psi"
            End If
            Label28.Visible = True
            Label33.Visible = True
        End If
		
		' Same scheme: ModConfig(372) controls register 106, shown as a whole percentage.
		If ModConfig(372) = 0 Then
            Label29.Visible = False
            Label34.Visible = False
        ElseIf ModConfig(372) = 16 Or ModConfig(372) = 17 Then
            Label34.Text = "++++%"
        Else
            If RealTimeData(106) = 32767 Then
                Label34.Text = "++++%"
            ElseIf RealTimeData(106) = 32766 Then
                Label34.Text = "####%"
            Else
                Label34.Text = RealTimeData(106) & "%"
            End If
            Label29.Visible = True
            Label34.Visible = True
        End If
				
		' ModConfig(419) turns the first programmable sensor on or off, and also supplies the
		' 16/17 case that forces "++++". ModConfig(418) picks the unit form: 1 temperature, 2
		' pressure, 3 percent.
		If ModConfig(419) = 0 Then
			Label30.Visible = False
            Label35.Visible = False
        Else
			' Called before the Select Case, on every tick where the sensor is enabled.
			SensorName("可编程传感器1")

			' A ModConfig(418) value outside 1–3 matches no Case, so Label35 keeps its old text
			' but is still made visible below.
			Select Case ModConfig(418)
                Case 1
                    If ModConfig(419) = 16 Or ModConfig(419) = 17 Then
                        Label35.Text = "++++°C,++++°F"
                    Else
                        If RealTimeData(108) = 32767 Then
                            Label35.Text = "++++°C,++++°F"
                        ElseIf RealTimeData(108) = 32766 Then
                            Label35.Text = "####°C,####°F"
                        Else
                            Label35.Text = CStr(Cint16(RealTimeData(108))) & "°C," & Format(32 + Cint16(RealTimeData(108)) * 1.8, "###") & "°F"
                        End If
                    End If
                Case 2
                    If ModConfig(419) = 16 Or ModConfig(419) = 17 Then
                        Label35.Text = "++++kPa,++++bar,++++psi"
                    Else
                        If RealTimeData(108) = 32767 Then
                            Label35.Text = "++++kPa,++++bar,++++psi"
                        ElseIf RealTimeData(108) = 32766 Then
                            Label35.Text = "####kPa,####bar,####psi"
                        Else
                            Label35.Text = CStr(RealTimeData(108)) & "kPa," & Format(RealTimeData(108) / 100, "0.00") & "bar," & Format(RealTimeData(108) * 0.145, "0.00") & "psi"
                        End If
                    End If
                Case 3
                    If ModConfig(419) = 16 Or ModConfig(419) = 17 Then
                        Label35.Text = "++++%"
                    Else
                        If RealTimeData(108) = 32767 Then
                            Label35.Text = "++++%"
                        ElseIf RealTimeData(108) = 32766 Then
                            Label35.Text = "####%"
                        Else
                            Label35.Text = RealTimeData(108) & "%"
                        End If
                    End If
            End Select

			Label30.Visible = True
            Label35.Visible = True
        End If
		
		' Mirrors the block above for the second programmable sensor: ModConfig(462) is the on/off
		' and 16/17 switch, ModConfig(461) picks the unit form, and the value comes from register
		' 110.
		If ModConfig(462) = 0 Then
            Label31.Visible = False
            Label36.Visible = False
        Else
			SensorName("可编程传感器2")

			Select Case ModConfig(461)
                Case 1
                    If ModConfig(462) = 16 Or ModConfig(462) = 17 Then
                        Label36.Text = "++++°C,++++°F"
                    Else
                        If RealTimeData(110) = 32767 Then
                            Label36.Text = "++++°C,++++°F"
                        ElseIf RealTimeData(110) = 32766 Then
                            Label36.Text = "####°C,####°F"
                        Else
                            Label36.Text = CStr(Cint16(RealTimeData(110))) & "°C," & Format(32 + Cint16(RealTimeData(110)) * 1.8, "###") & "°F"
                        End If
                    End If
                Case 2
                    If ModConfig(462) = 16 Or ModConfig(462) = 17 Then
                        Label36.Text = "++++kPa,++++bar,++++psi"
                    Else
                        If RealTimeData(110) = 32767 Then
                            Label36.Text = "++++kPa,++++bar,++++psi"
                        ElseIf RealTimeData(110) = 32766 Then
                            Label36.Text = "####kPa,####bar,####psi"
                        Else
                            Label36.Text = CStr(RealTimeData(110)) & "kPa," & Format(RealTimeData(110) / 100, "0.00") & "bar," & Format(RealTimeData(110) * 0.145, "0.00") & "psi"
                        End If
                    End If
                Case 3
                    If ModConfig(462) = 16 Or ModConfig(462) = 17 Then
                        Label36.Text = "++++%"
                    Else
                        If RealTimeData(110) = 32767 Then
                            Label36.Text = "++++%"
                        ElseIf RealTimeData(110) = 32766 Then
                            Label36.Text = "####%"
                        Else
                            Label36.Text = RealTimeData(110) & "%"
                        End If
                    End If
            End Select

			Label31.Visible = True
            Label36.Visible = True
        End If
		
		' IIf returns Object, and here it is converted back to Boolean. Label90 copies the group's
		' visibility, but its text is still written on every tick.
		GroupBox3.Visible = IIf(ModConfig(267) = 1, True, False)
        Label90.Visible = GroupBox3.Visible
		
		' Three registers become hours:minutes:seconds, with hours unpadded and the others two
		' digits. Example: 123, 4, 5 gives "123:04:05".
		Label90.Text = Format(RealTimeData(164), "######0:") & Format(RealTimeData(165), "00:") & Format(RealTimeData(166), "00")
        Label91.Text = Format(RealTimeData(152), "######0:") & Format(RealTimeData(153), "00:") & Format(RealTimeData(154), "00")
        Label92.Text = CStr(RealTimeData(155))
        ' Each value is built from a register pair by CU16toInt32, with the higher-numbered
        ' register passed first. The result is shown in tenths; for example, 12345 is shown as
        ' "1234.5".
        Label96.Text = Format(CU16toInt32(RealTimeData(157), RealTimeData(156)) / 10, "0.0")
        Label97.Text = Format(CU16toInt32(RealTimeData(159), RealTimeData(158)) / 10, "0.0")
        Label99.Text = Format(CU16toInt32(RealTimeData(161), RealTimeData(160)) / 10, "0.0")
        ' Year and month are formatted to at least two digits, and then Right keeps only the last
        ' two, so 124 becomes "24". The day is only padded. Example: 23, 5, 7 gives "2023-05-07".
        Label118.Text = "20" & Strings.Right(Format(RealTimeData(178), "00"), 2) & "-" & Strings.Right(Format(RealTimeData(179), "00"), 2) & "-" & Format(RealTimeData(180), "00")
        Label120.Text = Format(RealTimeData(182), "00") & ":" & Format(RealTimeData(183), "00") & ":" & Format(RealTimeData(184), "00")     '系统时间
		
		' Four status texts are looked up in ParaSet or MonitoringControl tables chosen by
		' InitValue(1). Each has a paired countdown label that is hidden whenever its register
		' reads 0. If InitValue(1) is not 0, 1 or 2, none of these labels change.
		If InitValue(1) = 0 Then

			Label132.Text = ParaSet.EngState_C(RealTimeData(142))
            If RealTimeData(143) = 0 Then
                Label126.Visible = False
                Label133.Visible = False
            Else
                Label133.Text = CStr(RealTimeData(143)) & "s"
                Label126.Visible = True
                Label133.Visible = True
			End If

			Label134.Text = ParaSet.RemoteStartState_C(RealTimeData(144))
            If RealTimeData(145) = 0 Then
                Label142.Visible = False
                Label135.Visible = False
            Else
                ' For the five listed ConName models, register 145 is divided by 20; for the rest,
                ' by 10. CLng rounds halves to even. Example: 150/20 = 7.5 gives "8s", but 130/20
                ' = 6.5 gives "6s"; with the divisor 10, 150 gives "15s".
                If MonitoringControl.ConName = "HGM9510" Or MonitoringControl.ConName = "HGM9520" Or MonitoringControl.ConName = "HGM9560" Or MonitoringControl.ConName = "HGM9530" Or MonitoringControl.ConName = "HGM9540" Then
                    Label135.Text = CStr(CLng(RealTimeData(145) / 20)) & "s"
                Else
                    Label135.Text = CStr(CLng(RealTimeData(145) / 10)) & "s"
                End If
                Label142.Visible = True
                Label135.Visible = True
			
			End If

			' Registers 143 and 147 are shown as whole seconds without any scaling, unlike 145 and
			' 149.
			Label136.Text = MonitoringControl.ATSState_C(RealTimeData(146))
            If RealTimeData(147) = 0 Then
                Label103.Visible = False
                Label137.Visible = False
            Else
                Label137.Text = CStr(RealTimeData(147)) & "s"
                Label103.Visible = True
                Label137.Visible = True
			
			End If

			' Register 149 uses the same model-dependent divisor and rounding as register 145
			' above.
			Label138.Text = ParaSet.MainState_C(RealTimeData(148))
            If RealTimeData(149) = 0 Then
                Label131.Visible = False
                Label139.Visible = False
            Else
                If MonitoringControl.ConName = "HGM9510" Or MonitoringControl.ConName = "HGM9520" Or MonitoringControl.ConName = "HGM9560" Or MonitoringControl.ConName = "HGM9530" Or MonitoringControl.ConName = "HGM9540" Then
                    Label139.Text = CStr(CLng(RealTimeData(149) / 20)) & "s"
                Else
                    Label139.Text = CStr(CLng(RealTimeData(149) / 10)) & "s"
                End If
                Label131.Visible = True
                Label139.Visible = True
			
			End If
		
		ElseIf InitValue(1) = 2 Then

			' Same layout as the InitValue(1) = 0 branch, but every lookup uses the _TW tables.
			Label132.Text = ParaSet.EngState_TW(RealTimeData(142))
            If RealTimeData(143) = 0 Then
                Label126.Visible = False
                Label133.Visible = False
            Else
                Label133.Text = CStr(RealTimeData(143)) & "s"
                Label126.Visible = True
                Label133.Visible = True
			
			End If

			Label134.Text = ParaSet.RemoteStartState_TW(RealTimeData(144))
            If RealTimeData(145) = 0 Then
                Label142.Visible = False
                Label135.Visible = False
            Else

                If MonitoringControl.ConName = "HGM9510" Or MonitoringControl.ConName = "HGM9520" Or MonitoringControl.ConName = "HGM9560" Or MonitoringControl.ConName = "HGM9530" Or MonitoringControl.ConName = "HGM9540" Then
                    Label135.Text = CStr(CLng(RealTimeData(145) / 20)) & "s"
                Else
                    Label135.Text = CStr(CLng(RealTimeData(145) / 10)) & "s"
                End If
                Label142.Visible = True
                Label135.Visible = True
			End If

			Label136.Text = MonitoringControl.ATSState_TW(RealTimeData(146))
            If RealTimeData(147) = 0 Then
                Label103.Visible = False
                Label137.Visible = False
            Else
                Label137.Text = CStr(RealTimeData(147)) & "s"
                Label103.Visible = True
                Label137.Visible = True
			End If

			Label138.Text = ParaSet.MainState_TW(RealTimeData(148))
            If RealTimeData(149) = 0 Then
                Label131.Visible = False
                Label139.Visible = False
            Else


                If MonitoringControl.ConName = "HGM9510" Or MonitoringControl.ConName = "HGM9520" Or MonitoringControl.ConName = "HGM9560" Or MonitoringControl.ConName = "HGM9530" Or MonitoringControl.ConName = "HGM9540" Then
                    Label139.Text = CStr(CLng(RealTimeData(149) / 20)) & "s"
                Else
                    Label139.Text = CStr(CLng(RealTimeData(149) / 10)) & "s"
                End If
                Label131.Visible = True
                Label139.Visible = True
			End If

		ElseIf InitValue(1) = 1 Then

			' Same layout again, using the _E lookup tables.
			Label132.Text = ParaSet.EngState_E(RealTimeData(142))
            If RealTimeData(143) = 0 Then
                Label126.Visible = False
                Label133.Visible = False
            Else
                Label133.Text = CStr(RealTimeData(143)) & "s"
                Label126.Visible = True
                Label133.Visible = True

			End If

			Label134.Text = ParaSet.RemoteStartState_E(RealTimeData(144))
            If RealTimeData(145) = 0 Then
                Label142.Visible = False
                Label135.Visible = False
            Else


                If MonitoringControl.ConName = "HGM9510" Or MonitoringControl.ConName = "HGM9520" Or MonitoringControl.ConName = "HGM9560" Or MonitoringControl.ConName = "HGM9530" Or MonitoringControl.ConName = "HGM9540" Then
                    Label135.Text = CStr(CLng(RealTimeData(145) / 20)) & "s"
                Else
                    Label135.Text = CStr(CLng(RealTimeData(145) / 10)) & "s"

				End If
                Label142.Visible = True
                Label135.Visible = True

			End If

			Label136.Text = MonitoringControl.ATSState_E(RealTimeData(146))
            If RealTimeData(147) = 0 Then
                Label103.Visible = False
                Label137.Visible = False
            Else

                Label137.Text = CStr(RealTimeData(147)) & "s"
                Label103.Visible = True
                Label137.Visible = True

			End If

			Label138.Text = ParaSet.MainState_E(RealTimeData(148))
            If RealTimeData(149) = 0 Then
                Label131.Visible = False
                Label139.Visible = False
            Else
                If MonitoringControl.ConName = "HGM9510" Or MonitoringControl.ConName = "HGM9520" Or MonitoringControl.ConName = "HGM9560" Or MonitoringControl.ConName = "HGM9530" Or MonitoringControl.ConName = "HGM9540" Then
                    Label139.Text = CStr(CLng(RealTimeData(149) / 20)) & "s"
                Else
                    Label139.Text = CStr(CLng(RealTimeData(149) / 10)) & "s"
				End If
                Label131.Visible = True
                Label139.Visible = True

				
			End If
			
		End If
		
		' Each call passes a picture box and two numbers to LedDisplayN1. The same helper is
		' reused below with 37 for the Panel3 outputs and for PictureBox24 and PictureBox25.
		LedDisplayN1(PictureBox26, 0, 11)
        LedDisplayN1(PictureBox27, 0, 10)
        LedDisplayN1(PictureBox28, 0, 8)
        LedDisplayN1(PictureBox29, 0, 9)
        LedDisplayN1(PictureBox30, 43, 0)
        LedDisplayN1(PictureBox31, 43, 1)
        LedDisplayN1(PictureBox32, 43, 2)
        LedDisplayN1(PictureBox33, 43, 3)
        LedDisplayN1(PictureBox34, 0, 0)
        LedDisplayN1(PictureBox35, 43, 4)
		
		' Controls are matched by their position in Panel2.Controls: index i is paired with the
		' JianKong36 member named "输入口{i+1}状态". Reordering the panel's controls changes which
		' input each picture shows. If a panel holds more controls than the enum has matching
		' names, Enum.Parse throws ArgumentException.
		For i = 0 To Panel2.Controls.Count - 1
            DigitalDisplayN(CType(Panel2.Controls.Item(i), PictureBox), 35, CType([Enum].Parse(GetType(JianKong36), "输入口" & CStr(i + 1) & "状态"), JianKong36))
        Next i

		' Same positional pairing for Panel3, using JianKong38 members named "可编程输出口{i+1}状态".
		For i = 0 To Panel3.Controls.Count - 1
            LedDisplayN1(CType(Panel3.Controls.Item(i), PictureBox), 37, CType([Enum].Parse(GetType(JianKong38), "可编程输出口" & CStr(i + 1) & "状态"), JianKong38))
        Next i

        LedDisplayN1(PictureBox24, 37, 0)
        LedDisplayN1(PictureBox25, 37, 1)
        ' BitDataN(35, 0) picks between the two emergency-stop images. The True image is the same
        ' one shown while communication is in error.
        If BitDataN(35, 0) = True Then
            PictureBox13.Image = My.Resources.急停_合
        Else
            PictureBox13.Image = My.Resources.急停_断
        End If

		
	End Sub

End Class
