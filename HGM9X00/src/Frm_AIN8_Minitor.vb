' Shows live readings for eight analog input channels, refreshed on a timer. On load the designer
' captions of the odd-numbered labels are saved as fallback names, and then the timer starts. On
' each tick, the code checks the communication error flags. It then picks one of three formatting
' routines according to RealTimeData(170). Each routine decodes a channel name from ModConfig
' words through GetSensorName, reads a sensor type word from ModConfig, and formats the
' RealTimeData_AIN8 reading in units that match that type.
Imports NorleNix

Public Class Frm_AIN8_Minitor
    ''' <summary>
    ''' Holds eight fallback captions, indexed 0 to 7 for channels Label1, Label3 … Label15. They
    ''' are captured once on load.
    ''' </summary>
    Dim LoadNames(7) As String

    Private Sub Frm_AIN8_Minitor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Must run before the timer starts. Ticks overwrite Label1…Label15 with stored names, and
        ' the designer captions would otherwise be lost as fallbacks.
        GetLoadName()
        Timer1.Enabled = True
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' On either error flag only the value labels are set to dashes. Names and Enabled states
        ' keep whatever the last good tick set.
        If ComData_Err Or Com_Err Then
            InitLabel()
            Exit Sub
        End If

        ' For this model group the sensor type words sit 43 apart starting at 2962. Each channel's
        ' name block starts 33 words after its type word, e.g. 2962 + 33 = 2995. The last argument
        ' is the channel's slot in RealTimeData_AIN8.
        If RealTimeData(170) = 9530 Or RealTimeData(170) = 9540 Then
            SetValue_15_24_2(Label1, Label2, 2962, 2995, LoadNames(0), 0)
            SetValue_15_24_2(Label3, Label4, 3005, 3038, LoadNames(1), 1)
            SetValue_15_24_2(Label5, Label6, 3048, 3081, LoadNames(2), 2)
            SetValue_15_24_2(Label7, Label8, 3091, 3124, LoadNames(3), 3)
            SetValue_15_24_2(Label9, Label10, 3134, 3167, LoadNames(4), 4)
            SetValue_15_24_2(Label11, Label12, 3177, 3210, LoadNames(5), 5)
            SetValue_15_24_2(Label13, Label14, 3220, 3253, LoadNames(6), 6)
            SetValue_15_24_2(Label15, Label16, 3263, 3296, LoadNames(7), 7)
        ElseIf RealTimeData(170) = 9311 Or RealTimeData(170) = 9321 Then
            SetValue_15_24_3(Label1, Label2, 2600, 2880, LoadNames(0), 0)
            SetValue_15_24_3(Label3, Label4, 2635, 2890, LoadNames(1), 1)
            SetValue_15_24_3(Label5, Label6, 2670, 2900, LoadNames(2), 2)
            SetValue_15_24_3(Label7, Label8, 2705, 2910, LoadNames(3), 3)
            SetValue_15_24_3(Label9, Label10, 2740, 2920, LoadNames(4), 4)
            SetValue_15_24_3(Label11, Label12, 2775, 2930, LoadNames(5), 5)
            SetValue_15_24_3(Label13, Label14, 2810, 2940, LoadNames(6), 6)
            SetValue_15_24_3(Label15, Label16, 2845, 2950, LoadNames(7), 7)
        Else
            ' Type words run from 2600 in steps of 35, and name blocks run from 2880 in steps of
            ' 10. Ten words per name matches the ten words GetSensorName reads.
            SetValue_15_24(Label1, Label2, 2600, 2880, LoadNames(0), 0)
            SetValue_15_24(Label3, Label4, 2635, 2890, LoadNames(1), 1)
            SetValue_15_24(Label5, Label6, 2670, 2900, LoadNames(2), 2)
            SetValue_15_24(Label7, Label8, 2705, 2910, LoadNames(3), 3)
            SetValue_15_24(Label9, Label10, 2740, 2920, LoadNames(4), 4)
            SetValue_15_24(Label11, Label12, 2775, 2930, LoadNames(5), 5)
            SetValue_15_24(Label13, Label14, 2810, 2940, LoadNames(6), 6)
            SetValue_15_24(Label15, Label16, 2845, 2950, LoadNames(7), 7)
        End If

    End Sub
    ''' <summary>
    ''' Copies the captions as set in the designer, before any stored name replaces them.
    ''' </summary>
    Private Sub GetLoadName()
        LoadNames(0) = Label1.Text
        LoadNames(1) = Label3.Text
        LoadNames(2) = Label5.Text
        LoadNames(3) = Label7.Text
        LoadNames(4) = Label9.Text
        LoadNames(5) = Label11.Text
        LoadNames(6) = Label13.Text
        LoadNames(7) = Label15.Text

    End Sub
    ''' <summary>
    ''' Clears only the value labels. The Enabled state is left untouched.
    ''' </summary>
    Private Sub InitLabel()
        Label2.Text = "---"
        Label4.Text = "---"
        Label6.Text = "---"
        Label8.Text = "---"
        Label10.Text = "---"
        Label12.Text = "---"
        Label14.Text = "---"
        Label16.Text = "---"
    End Sub
    ''' <summary>
    ''' Updates one channel's name and value labels. Type 2 is temperature, type 1 is pressure, type
    ''' 3 is percent, and any other nonzero type shows asterisks.
    ''' </summary>
    Private Sub SetValue_15_24( _
    ByRef LblName As Label, _
    ByRef LblValue As Label, _
    ByVal Index_SensorType As UShort, _
    ByVal Index_Word1 As UShort, _
    ByVal InitName As String, _
    ByVal Index_MonitorValue As UShort)
        Dim StoredName As String
        ' Trim turns a name made only of padding into an empty string, so that case falls back to
        ' the designer caption.
        StoredName = Trim(GetSensorName(Index_Word1))
        If Len(StoredName) = 0 Then
            LblName.Text = InitName
        Else
            LblName.Text = StoredName
        End If

        ' A type word of 0 greys out both labels and shows dashes instead of a reading.
        If ModConfig(Index_SensorType) = 0 Then
            LblName.Enabled = False
            LblValue.Enabled = False
            LblValue.Text = "---"
        Else
            Select Case ModConfig(Index_SensorType)
                Case 2
                    ' The values 32767 and 32766 are checked before any formatting. Each has its
                    ' own placeholder pattern in every unit.
                    If RealTimeData_AIN8(Index_MonitorValue) = 32767 Then
                        LblValue.Text = "++++°C,++++°F"
                    ElseIf RealTimeData_AIN8(Index_MonitorValue) = 32766 Then
                        LblValue.Text = "####°C,####°F"
                    Else
                        ' The reading goes through Cint16 before display and conversion. For
                        ' example, 21 gives 32 + 21 × 1.8 = 69.8, which the "###" format rounds to
                        ' "70", so the label reads "21°C,70°F".
                        LblValue.Text = CStr(Cint16(RealTimeData_AIN8(Index_MonitorValue))) & "°C," & Format(32 + Cint16(RealTimeData_AIN8(Index_MonitorValue)) * 1.8, "###") & "°F"
                    End If
                Case 1
                    If RealTimeData_AIN8(Index_MonitorValue) = 32767 Then
                        LblValue.Text = "++++kPa,++++Bar,++++Psi"
                    ElseIf RealTimeData_AIN8(Index_MonitorValue) = 32766 Then
                        LblValue.Text = "####kPa,####Bar,####Psi"
                    Else
                        ' The raw value is shown as kPa, and Bar and Psi are derived from it. For
                        ' example, 250 gives "250kPa,2.50Bar,36.25Psi", since 250 / 100 = 2.5 and
                        ' 250 × 0.145 = 36.25.
                        LblValue.Text = RealTimeData_AIN8(Index_MonitorValue) & "kPa," & _
                        Format(RealTimeData_AIN8(Index_MonitorValue) / 100, "0.00") & "Bar," & _
                        Format(RealTimeData_AIN8(Index_MonitorValue) * 0.145, "0.00") & "Psi"
                    End If
                Case 3
                        If RealTimeData_AIN8(Index_MonitorValue) = 32767 Then
                            LblValue.Text = "++++%"
                        ElseIf RealTimeData_AIN8(Index_MonitorValue) = 32766 Then
                            LblValue.Text = "####%"
                        Else
                            LblValue.Text = RealTimeData_AIN8(Index_MonitorValue) & "%"
                        End If
                Case Else
                    ' Unknown nonzero types still fall through to re-enable the labels below.
                    LblValue.Text = "****"
            End Select
            ' Re-enabling here lets a channel whose type changes from 0 to nonzero come back on
            ' the next tick.
            LblName.Enabled = True
            LblValue.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same flow as SetValue_15_24, but the type codes for temperature and pressure are swapped: 1
    ''' is temperature and 2 is pressure.
    ''' </summary>
    Private Sub SetValue_15_24_2( _
            ByRef LblName As Label, _
            ByRef LblValue As Label, _
            ByVal Index_SensorType As UShort, _
            ByVal Index_Word1 As UShort, _
            ByVal InitName As String, _
            ByVal Index_MonitorValue As UShort)
        Dim StoredName As String
        StoredName = Trim(GetSensorName(Index_Word1))
        If Len(StoredName) = 0 Then
            LblName.Text = InitName
        Else
            LblName.Text = StoredName
        End If

        If ModConfig(Index_SensorType) = 0 Then
            LblName.Enabled = False
            LblValue.Enabled = False
            LblValue.Text = "---"
        Else
            Select Case ModConfig(Index_SensorType)
                Case 1
                    If RealTimeData_AIN8(Index_MonitorValue) = 32767 Then
                        LblValue.Text = "++++°C,++++°F"
                    ElseIf RealTimeData_AIN8(Index_MonitorValue) = 32766 Then
                        LblValue.Text = "####°C,####°F"
                    Else
                        LblValue.Text = CStr(Cint16(RealTimeData_AIN8(Index_MonitorValue))) & "°C," & Format(32 + Cint16(RealTimeData_AIN8(Index_MonitorValue)) * 1.8, "###") & "°F"
                    End If
                Case 2
                    If RealTimeData_AIN8(Index_MonitorValue) = 32767 Then
                        LblValue.Text = "++++kPa,++++Bar,++++Psi"
                    ElseIf RealTimeData_AIN8(Index_MonitorValue) = 32766 Then
                        LblValue.Text = "####kPa,####Bar,####Psi"
                    Else
                        LblValue.Text = RealTimeData_AIN8(Index_MonitorValue) & "kPa," & _
                        Format(RealTimeData_AIN8(Index_MonitorValue) / 100, "0.00") & "Bar," & _
                        Format(RealTimeData_AIN8(Index_MonitorValue) * 0.145, "0.00") & "Psi"
                    End If
                Case 3
                    If RealTimeData_AIN8(Index_MonitorValue) = 32767 Then
                        LblValue.Text = "++++%"
                    ElseIf RealTimeData_AIN8(Index_MonitorValue) = 32766 Then
                        LblValue.Text = "####%"
                    Else
                        LblValue.Text = RealTimeData_AIN8(Index_MonitorValue) & "%"
                    End If
                Case Else
                    LblValue.Text = "****"
            End Select
            LblName.Enabled = True
            LblValue.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Same as SetValue_15_24, except type 3 shows flow in tenths.
    ''' </summary>
    Private Sub SetValue_15_24_3( _
    ByRef LblName As Label, _
    ByRef LblValue As Label, _
    ByVal Index_SensorType As UShort, _
    ByVal Index_Word1 As UShort, _
    ByVal InitName As String, _
    ByVal Index_MonitorValue As UShort)
        Dim StoredName As String
        StoredName = Trim(GetSensorName(Index_Word1))
        If Len(StoredName) = 0 Then
            LblName.Text = InitName
        Else
            LblName.Text = StoredName
        End If

        If ModConfig(Index_SensorType) = 0 Then
            LblName.Enabled = False
            LblValue.Enabled = False
            LblValue.Text = "---"
        Else
            Select Case ModConfig(Index_SensorType)
                Case 2
                    If RealTimeData_AIN8(Index_MonitorValue) = 32767 Then
                        LblValue.Text = "++++°C,++++°F"
                    ElseIf RealTimeData_AIN8(Index_MonitorValue) = 32766 Then
                        LblValue.Text = "####°C,####°F"
                    Else
                        LblValue.Text = CStr(Cint16(RealTimeData_AIN8(Index_MonitorValue))) & "°C," & Format(32 + Cint16(RealTimeData_AIN8(Index_MonitorValue)) * 1.8, "###") & "°F"
                    End If
                Case 1
                    If RealTimeData_AIN8(Index_MonitorValue) = 32767 Then
                        LblValue.Text = "++++kPa,++++Bar,++++Psi"
                    ElseIf RealTimeData_AIN8(Index_MonitorValue) = 32766 Then
                        LblValue.Text = "####kPa,####Bar,####Psi"
                    Else
                        LblValue.Text = RealTimeData_AIN8(Index_MonitorValue) & "kPa," & _
                        Format(RealTimeData_AIN8(Index_MonitorValue) / 100, "0.00") & "Bar," & _
                        Format(RealTimeData_AIN8(Index_MonitorValue) * 0.145, "0.00") & "Psi"
                    End If
                Case 3
                    If RealTimeData_AIN8(Index_MonitorValue) = 32767 Then
                        LblValue.Text = "++++m³/h"
                    ElseIf RealTimeData_AIN8(Index_MonitorValue) = 32766 Then
                        LblValue.Text = "####m³/h"
                    Else
                        ' For example, a reading of 125 is divided by 10 and shown as "12.5m³/h".
                        LblValue.Text = Format(RealTimeData_AIN8(Index_MonitorValue) / 10, "0.0") & "m³/h"
                    End If
                Case Else
                    LblValue.Text = "****"
            End Select
            LblName.Enabled = True
            LblValue.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Builds a name from the ten consecutive ModConfig words starting at WordIndex. Each byte
    ''' below 250 is appended with Chr. A byte of 250 or more is a lead byte, and together with the
    ''' byte after it forms an index into StrWord, OtherStrWord and LabelStrWord taken end to end.
    ''' Indexes past all three tables yield two spaces.
    ''' </summary>
    Public Shared Function GetSensorName(ByVal WordIndex As UShort) As String
        Dim i As Byte
        Dim tempH As UShort
        Dim tempL As UShort
        Dim index As UShort

        ' The result starts empty and grows by one or two characters per byte or byte pair.
        GetSensorName = ""
        For i = 0 To 9
            index = ModConfig(WordIndex + i)
            ' Swaps the word's bytes, so the low byte of the stored word is read first. For
            ' example, &H4142 becomes &H4241.
            tempH = (index And &HFF) * 256 + (index >> 8)
            ' tempL is a lead byte left over from the previous word's second byte, and 0 means
            ' none is pending. As a local it starts at 0, so the first word is always read fresh.
            If tempL = 0 Then
                ' 64000 is 250 × 256, so this is true exactly when the first byte is a lead byte.
                ' Both bytes of this word then form one index. For example, &HFA05 gives (250 −
                ' 250) × 256 + 5 = 5, which is the sixth character of StrWord, because Mid is
                ' 1-based.
                If tempH >= 64000 Then
                    index = ((tempH >> 8) - 250) * 256 + (tempH And &HFF)
                    If index >= Len(StrWord) + Len(OtherStrWord) + Len(LabelStrWord) Then
                        GetSensorName = GetSensorName & "  "
                    ElseIf index >= Len(StrWord) + Len(OtherStrWord) Then
                        ' Offsets are rebased so each table is indexed from its own start.
                        index = index - Len(StrWord) - Len(OtherStrWord)
                        GetSensorName = GetSensorName & Mid(LabelStrWord, index + 1, 1)
                    ElseIf index >= Len(StrWord) Then
                        index = index - Len(StrWord)
                        GetSensorName = GetSensorName & Mid(OtherStrWord, index + 1, 1)
                    Else
                        GetSensorName = GetSensorName & Mid(StrWord, index + 1, 1)
                    End If
                Else
                    ' The first byte is an ordinary character. The second byte is either another
                    ' character or a lead byte for the next word.
                    GetSensorName = GetSensorName & Chr(tempH >> 8)
                    ' A lead byte in the second position cannot be paired within this word, so it
                    ' is carried over. If this happens in the tenth word, the lead byte is dropped
                    ' when the loop ends.
                    If (tempH And &HFF) >= 250 Then
                        tempL = tempH And &HFF
                    Else
                        GetSensorName = GetSensorName & Chr(tempH And &HFF)
                        tempL = 0
                    End If
                End If
            Else
                ' The pending lead byte pairs with this word's first byte. For example, tempL =
                ' 251 and a first byte of 3 give (251 − 250) × 256 + 3 = 259.
                index = (tempL - 250) * 256 + (tempH >> 8)
                If index >= Len(StrWord) + Len(OtherStrWord) + Len(LabelStrWord) Then
                    GetSensorName = GetSensorName & "  "
                ElseIf index >= Len(StrWord) + Len(OtherStrWord) Then
                    index = index - Len(StrWord) - Len(OtherStrWord)
                    GetSensorName = GetSensorName & Mid(LabelStrWord, index + 1, 1)
                ElseIf index >= Len(StrWord) Then
                    index = index - Len(StrWord)
                    GetSensorName = GetSensorName & Mid(OtherStrWord, index + 1, 1)
                Else
                    GetSensorName = GetSensorName & Mid(StrWord, index + 1, 1)
                End If

                ' After a pair is consumed, this word's second byte is handled exactly as in the
                ' ordinary branch. It is either deferred or emitted, and tempL is reset when it is
                ' emitted.
                If (tempH And &HFF) >= 250 Then
                    tempL = tempH And &HFF
                Else
                    GetSensorName = GetSensorName & Chr(tempH And &HFF)
                    tempL = 0
                End If
            End If
        Next i

    End Function

End Class
