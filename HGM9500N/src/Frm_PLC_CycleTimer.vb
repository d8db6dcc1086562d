' Edits twenty pairs of 16-bit PLC cycle-timer settings stored in the byte buffer
' PLC_CycleTimer_Data. On load, each little-endian byte pair is decoded into a NumericUpDown: the
' first ten of each group are scaled by a tenth and the last ten are read as whole numbers. OK
' encodes the controls back into the same bytes and then closes, while Cancel closes and leaves
' the buffer untouched. The whole-number controls also drive labels that show their value as days,
' hours and minutes, and all captions follow the language setting from NorleNix.Common.
Imports NorleNix.Common


Public Class Frm_PLC_CycleTimer
    ''' <summary>
    ''' Holds NumericUpDown1 to 20 in order; entry i maps to byte 2i (low) and byte 2i+1 (high) of
    ''' the buffer.
    ''' </summary>
    Dim nums() As NumericUpDown
    ''' <summary>
    ''' Odd controls 21 to 39 fill entries 0 to 9 and even controls 22 to 40 fill entries 10 to 19;
    ''' entry i maps to bytes 2i+40 and 2i+41, so the two arrays together cover bytes 0 to 79.
    ''' </summary>
    Dim nums1() As NumericUpDown
    Private Sub Frm_PLC_CycleTimer_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        nums = New NumericUpDown() {NumericUpDown1, NumericUpDown2, NumericUpDown3, NumericUpDown4, NumericUpDown5, NumericUpDown6, NumericUpDown7, NumericUpDown8, NumericUpDown9, NumericUpDown10, NumericUpDown11, NumericUpDown12, NumericUpDown13, NumericUpDown14, NumericUpDown15, NumericUpDown16, NumericUpDown17, NumericUpDown18, NumericUpDown19, NumericUpDown20}
        nums1 = New NumericUpDown() {NumericUpDown21, NumericUpDown23, NumericUpDown25, NumericUpDown27, NumericUpDown29, NumericUpDown31, NumericUpDown33, NumericUpDown35, NumericUpDown37, NumericUpDown39, NumericUpDown22, NumericUpDown24, NumericUpDown26, NumericUpDown28, NumericUpDown30, NumericUpDown32, NumericUpDown34, NumericUpDown36, NumericUpDown38, NumericUpDown40}


        For Index As Byte = 0 To 9
            ' Entries 0 to 9 carry one implied decimal: the high byte times 256 plus the low byte,
            ' divided by 10. For example, bytes 44 and 1 give 256+44 = 300, shown as 30.0. A
            ' decoded value outside the control's Minimum and Maximum makes the Value assignment
            ' throw.
            nums(Index).Value = CDec(((CUShort(PLC_CycleTimer_Data(Index * 2 + 1)) << 8) + PLC_CycleTimer_Data(Index * 2)) / 10)
            nums1(Index).Value = CDec(((CUShort(PLC_CycleTimer_Data(Index * 2 + 1 + 40)) << 8) + PLC_CycleTimer_Data(Index * 2 + 40)) / 10)
        Next

        For Index As Byte = 10 To 19
            ' Entries 10 to 19 are stored unscaled. Assigning them raises ValueChanged only when
            ' the value differs from the control's current one, and that event fills the duration
            ' labels; an unchanged value leaves its label as it was.
            nums(Index).Value = CInt((CUShort(PLC_CycleTimer_Data(Index * 2 + 1)) << 8) + PLC_CycleTimer_Data(Index * 2))
            nums1(Index).Value = CInt((CUShort(PLC_CycleTimer_Data(Index * 2 + 1 + 40)) << 8) + PLC_CycleTimer_Data(Index * 2 + 40))
        Next
        ' Captions are applied after the values are loaded.
        Linguister()
    End Sub
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click


        For Index As Byte = 0 To 9
            ' Encoding reverses the load: the value times 10 is split into a low byte, masked with
            ' &HFF, and a high byte, shifted right by 8. For example, 30.0 becomes 300, stored as
            ' 44 and 1.
            PLC_CycleTimer_Data(Index * 2) = CLng(nums(Index).Value * 10) And CLng(&HFF)
            PLC_CycleTimer_Data(Index * 2 + 1) = CLng(nums(Index).Value * 10) >> 8

            PLC_CycleTimer_Data(Index * 2 + 40) = CLng(nums1(Index).Value * 10) And CLng(&HFF)
            PLC_CycleTimer_Data(Index * 2 + 1 + 40) = CLng(nums1(Index).Value * 10) >> 8

        Next

        For Index As Byte = 10 To 19
            ' Whole-number entries are split into bytes the same way, without scaling.
            PLC_CycleTimer_Data(Index * 2) = CLng(nums(Index).Value) And CLng(&HFF)
            PLC_CycleTimer_Data(Index * 2 + 1) = CLng(nums(Index).Value) >> 8

            PLC_CycleTimer_Data(Index * 2 + 40) = CLng(nums1(Index).Value) And CLng(&HFF)
            PLC_CycleTimer_Data(Index * 2 + 1 + 40) = CLng(nums1(Index).Value) >> 8
        Next

        ' The buffer is written only on this path, and the form closes after all 80 bytes are set.
        Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        ' Cancel closes without writing, so any edits made in the controls are discarded.
        Close()
    End Sub

    Private Sub NumericUpDown11_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles NumericUpDown11.ValueChanged, NumericUpDown12.ValueChanged, NumericUpDown13.ValueChanged, NumericUpDown14.ValueChanged, NumericUpDown15.ValueChanged, NumericUpDown16.ValueChanged, NumericUpDown17.ValueChanged, NumericUpDown18.ValueChanged, NumericUpDown19.ValueChanged, NumericUpDown20.ValueChanged, NumericUpDown22.ValueChanged, NumericUpDown24.ValueChanged, NumericUpDown26.ValueChanged, NumericUpDown28.ValueChanged, NumericUpDown30.ValueChanged, NumericUpDown32.ValueChanged, NumericUpDown34.ValueChanged, NumericUpDown36.ValueChanged, NumericUpDown38.ValueChanged, NumericUpDown40.ValueChanged
        ' Shared by the twenty whole-number controls; the sender's Name selects the matching
        ' label, Label31 to Label40 for NumericUpDown11 to 20 and Label51 to Label60 for the even
        ' controls 22 to 40.
        Dim num As NumericUpDown = sender
        Select Case num.Name
            Case NumericUpDown11.Name
                Label31.Text = DisTime(CUInt(num.Value))

            Case NumericUpDown12.Name
                Label32.Text = DisTime(CUInt(num.Value))

            Case NumericUpDown13.Name
                Label33.Text = DisTime(CUInt(num.Value))

            Case NumericUpDown14.Name
                Label34.Text = DisTime(CUInt(num.Value))

            Case NumericUpDown15.Name
                Label35.Text = DisTime(CUInt(num.Value))

            Case NumericUpDown16.Name
                Label36.Text = DisTime(CUInt(num.Value))

            Case NumericUpDown17.Name
                Label37.Text = DisTime(CUInt(num.Value))

            Case NumericUpDown18.Name
                Label38.Text = DisTime(CUInt(num.Value))

            Case NumericUpDown19.Name
                Label39.Text = DisTime(CUInt(num.Value))

            Case NumericUpDown20.Name
                Label40.Text = DisTime(CUInt(num.Value))

            Case NumericUpDown22.Name
                Label51.Text = DisTime(CUInt(num.Value))

            Case NumericUpDown24.Name
                Label52.Text = DisTime(CUInt(num.Value))

            Case NumericUpDown26.Name
                Label53.Text = DisTime(CUInt(num.Value))

            Case NumericUpDown28.Name
                Label54.Text = DisTime(CUInt(num.Value))

            Case NumericUpDown30.Name
                Label55.Text = DisTime(CUInt(num.Value))

            Case NumericUpDown32.Name
                Label56.Text = DisTime(CUInt(num.Value))

            Case NumericUpDown34.Name
                Label57.Text = DisTime(CUInt(num.Value))

            Case NumericUpDown36.Name
                Label58.Text = DisTime(CUInt(num.Value))

            Case NumericUpDown38.Name
                Label59.Text = DisTime(CUInt(num.Value))

            Case NumericUpDown40.Name
                Label60.Text = DisTime(CUInt(num.Value))

        End Select
    End Sub
    ''' <summary>
    ''' Formats a count as minutes after multiplying it by multiple, which defaults to 1 and is
    ''' never passed by any caller here. A result under 60 gives "Nmin"; under 1440 it gives hours
    ''' and minutes, so 90 gives "1h 30min" and 120 gives "2h " with a trailing space.
    ''' </summary>
    Private Function DisTime(ByVal Sec As UInteger, Optional ByVal multiple As Decimal = 1) As String
        Dim result As Decimal = multiple * Sec
        If result < 60 Then
            Return result & "min"
        ElseIf result < (60 * 24) Then
            If (result Mod 60) = 0 Then
                Return (Int(result) \ 60) & "h "
            Else
                Return (Int(result) \ 60) & "h " & (result Mod 60) & "min"
            End If
        Else

            Dim str As String = ""

            ' From 1440 up, whole days come first and the remainder is split into hours and
            ' minutes, with zero parts left out. For example, 1500 gives "1d" with a rest of 60,
            ' producing "1d 1h"; 1445 gives "1d 5min"; 2880 gives "2d".
            str = (CLng(result) \ (60 * 24)) & "d"
            ' The remainder is always below 1440, so it fits a UShort.
            Dim rest As UShort = result Mod (60 * 24)
            If rest = 0 Then
                Return str
            End If
            ' When the remainder is under an hour, no hour part is added and only minutes can
            ' follow.
            If rest \ 60 = 0 Then
                str += ""
            Else
                str += " " & (rest \ 60) & "h"
            End If
            rest = rest Mod 60
            If rest = 0 Then
                Return str
            Else
                str += " " & rest & "min"
            End If
            Return str

        End If

    End Function
    Private Sub Linguister()
        ' Picks captions from the global language setting: simplified and traditional Chinese each
        ' have their own texts, and any other value falls through to English.
        If NorleNix.Common.Language = _Language.chinesesimple Then
            Me.Text = "周期定时器"
            Label1.Text = "定时器1"
            Label2.Text = "定时器2"
            Label3.Text = "定时器3"
            Label4.Text = "定时器4"
            Label5.Text = "定时器5"
            Label6.Text = "定时器6"
            Label7.Text = "定时器7"
            Label8.Text = "定时器8"
            Label9.Text = "定时器9"
            Label10.Text = "定时器10"
            Label11.Text = "定时器11"
            Label12.Text = "定时器12"
            Label13.Text = "定时器13"
            Label14.Text = "定时器14"
            Label15.Text = "定时器15"
            Label16.Text = "定时器16"
            Label17.Text = "定时器17"
            Label18.Text = "定时器18"
            Label19.Text = "定时器19"
            Label20.Text = "定时器20"
            ' Label61 and Label62 carry the Cycle and Positive Pulse headings, matching the
            ' English branch below.
            Label61.Text = "周期"
            Label62.Text = "正脉冲"
            Button1.Text = "确定"
            Button2.Text = "取消"

        ElseIf NorleNix.Common.Language = _Language.chinesetrad Then
            Me.Text = "周期定時器"
            Label1.Text = "定時器1"
            Label2.Text = "定時器2"
            Label3.Text = "定時器3"
            Label4.Text = "定時器4"
            Label5.Text = "定時器5"
            Label6.Text = "定時器6"
            Label7.Text = "定時器7"
            Label8.Text = "定時器8"
            Label9.Text = "定時器9"
            Label10.Text = "定時器10"
            Label11.Text = "定時器11"
            Label12.Text = "定時器12"
            Label13.Text = "定時器13"
            Label14.Text = "定時器14"
            Label15.Text = "定時器15"
            Label16.Text = "定時器16"
            Label17.Text = "定時器17"
            Label18.Text = "定時器18"
            Label19.Text = "定時器19"
            Label20.Text = "定時器20"
            Label61.Text = "周期"
            Label62.Text = "正脉衝"
            Button1.Text = "確定"
            Button2.Text = "取消"

        Else
            ' This default branch also covers any language value that is not one of the two
            ' Chinese options.
            Me.Text = "Cycle Timer"
            Label1.Text = "Timer limit 1"
            Label2.Text = "Timer limit 2"
            Label3.Text = "Timer limit 3"
            Label4.Text = "Timer limit 4"
            Label5.Text = "Timer limit 5"
            Label6.Text = "Timer limit 6"
            Label7.Text = "Timer limit 7"
            Label8.Text = "Timer limit 8"
            Label9.Text = "Timer limit 9"
            Label10.Text = "Timer limit 10"
            Label11.Text = "Timer limit 11"
            Label12.Text = "Timer limit 12"
            Label13.Text = "Timer limit 13"
            Label14.Text = "Timer limit 14"
            Label15.Text = "Timer limit 15"
            Label16.Text = "Timer limit 16"
            Label17.Text = "Timer limit 17"
            Label18.Text = "Timer limit 18"
            Label19.Text = "Timer limit 19"
            Label20.Text = "Timer limit 20"
            Label61.Text = "Cycle"
            Label62.Text = "Positive Pulse"
            Button1.Text = "OK"
            Button2.Text = "Cancel"

        End If
    End Sub

End Class
