''' <summary>
''' Shared helpers that turn raw 16- and 32-bit register words into display text and handle small
''' bit, text and control chores. Monitor words are read as signed through Cint16 (or unsigned in
''' the U variant), with &amp;H7FFF shown as "++++" and &amp;H7FFE as "####", then divided by a
''' power of ten. The temperature, pressure and level formatters build on GetMonitorValue and add
''' units. The text helpers count one byte per character below code 256 and two otherwise, and
''' GetStrByByteNum and ChkTxtMaxByte use this count to cut text to a byte budget. The class keeps
''' no fields; GetLanString picks its array from Common.Language.
''' </summary>
Public Class SharedFun

    ''' <summary>
    ''' Sentinels win over scaling unless OnlyValue is True; otherwise Point 1 to 3 divides the
    ''' signed value, e.g. &amp;HFFF6 with Point 1 becomes -10 / 10 = "-1.0", and any other Point
    ''' gives the plain signed integer.
    ''' </summary>
    Shared Function GetMonitorValue(ByVal monitorValue As UInt16, Optional ByVal Point As Integer = -1, Optional ByVal OnlyValue As Boolean = False) As String
        If monitorValue = &H7FFF And OnlyValue = False Then
            GetMonitorValue = "++++"

        ElseIf monitorValue = &H7FFE And OnlyValue = False Then
            GetMonitorValue = "####"
        ElseIf Point = 1 Then
            GetMonitorValue = Format(Cint16(monitorValue) / 10, "0.0")
        ElseIf Point = 2 Then
            GetMonitorValue = Format(Cint16(monitorValue) / 100, "0.00")
        ElseIf Point = 3 Then
            GetMonitorValue = Format(Cint16(monitorValue) / 1000, "0.000")

        Else
            GetMonitorValue = CStr(Cint16(monitorValue))
        End If
    End Function

    ''' <summary>
    ''' The same as GetMonitorValue, but unsigned: &amp;HFFF6 with Point 1 gives "6552.6".
    ''' </summary>
    Shared Function GetMonitorValueU(ByVal monitorValue As UInt16, Optional ByVal Point As Integer = -1, Optional ByVal OnlyValue As Boolean = False) As String

        ' The sentinel test comes before scaling, so &H7FFF never becomes "3276.7" unless
        ' OnlyValue is True.
        If monitorValue = &H7FFF And OnlyValue = False Then
            GetMonitorValueU = "++++"

        ElseIf monitorValue = &H7FFE And OnlyValue = False Then
            GetMonitorValueU = "####"
        ElseIf Point = 1 Then
            GetMonitorValueU = Format(monitorValue / 10, "0.0")
        ElseIf Point = 2 Then
            GetMonitorValueU = Format(monitorValue / 100, "0.00")
        ElseIf Point = 3 Then
            GetMonitorValueU = Format(monitorValue / 1000, "0.000")
        Else
            GetMonitorValueU = CStr(monitorValue)
        End If
    End Function


    ''' <summary>
    ''' Takes an already formatted string: the two markers pass through unchanged, and anything else
    ''' must parse with CDbl or the call throws; "123" with Point 2 gives "1.23".
    ''' </summary>
    Shared Function GetCANValue(ByVal monitorValue As String, Optional ByVal Point As Integer = -1, Optional ByVal OnlyValue As Boolean = False) As String
        If monitorValue = "++++" Or monitorValue = "####" Then Return monitorValue
        If Point = 1 Then
            Return Format(CDbl(monitorValue) / 10, "0.0")
        ElseIf Point = 2 Then
            Return Format(CDbl(monitorValue) / 100, "0.00")
        ElseIf Point = 3 Then
            Return Format(CDbl(monitorValue) / 1000, "0.000")
        Else
            Return monitorValue
        End If
    End Function


    ''' <summary>
    ''' The raw value is taken as whole degrees without scaling; Fahrenheit is 32 + signed value *
    ''' 1.8 rounded by "###", so raw 21 gives "21°C , 70°F".
    ''' </summary>
    Shared Function GetTempValue(ByVal TempValue As UInt16, Optional ByVal Flag As Byte = 0) As String
        If Flag = 1 Then
            GetTempValue = GetMonitorValue(TempValue) & " °C"
        Else
            ' A marker is repeated in the Fahrenheit slot because it cannot be converted.
            If GetMonitorValue(TempValue) = "++++" Or GetMonitorValue(TempValue) = "####" Then
                GetTempValue = GetMonitorValue(TempValue) & "°C , " & GetMonitorValue(TempValue) & "°F"
            Else
                GetTempValue = GetMonitorValue(TempValue) & "°C , " & Format(32 + Cint16(TempValue) * 1.8, "###") & "°F"
            End If
        End If

    End Function

    ''' <summary>
    ''' The kPa part is signed through GetMonitorValue, while bar and psi use the raw unsigned
    ''' value: 100 gives "100kPa , 1.00 bar , 14.50 psi", or "1.0 bar , 14.5 psi" with ShortFlag.
    ''' </summary>
    Shared Function GetPressValue(ByVal PressValue As UInt16, Optional ByVal Flag As Byte = 0, Optional ByVal ShortFlag As Boolean = False) As String
        If Flag = 1 Then
            GetPressValue = GetMonitorValue(PressValue) & " kPa"
        Else
            If GetMonitorValue(PressValue) = "++++" Or GetMonitorValue(PressValue) = "####" Then
                GetPressValue = GetMonitorValue(PressValue) & "kPa , " & GetMonitorValue(PressValue) & " bar , " & GetMonitorValue(PressValue) & " psi"
            Else
                If ShortFlag = True Then
                    GetPressValue = GetMonitorValue(PressValue) & "kPa , " & Format(PressValue / 100, "0.0") & " bar , " & Format(PressValue * 0.145, "0.0") & " psi"
                Else
                    GetPressValue = GetMonitorValue(PressValue) & "kPa , " & Format(PressValue / 100, "0.00") & " bar , " & Format(PressValue * 0.145, "0.00") & " psi"
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Markers pass through, giving "++++ %".
    ''' </summary>
    Shared Function GetLevelValue(ByVal LevelValue As UInt16) As String
        GetLevelValue = GetMonitorValue(LevelValue) & " %"
    End Function

    ''' <summary>
    ''' Two's-complement reinterpretation: 65526 (&amp;HFFF6) minus 65536 gives -10.
    ''' </summary>
    Shared Function Cint16(ByVal Data As UInt16) As Int16
        If Data >= &H8000 Then '大于 +32768
            Cint16 = Data - &H10000
        Else
            Cint16 = CInt(Data)
        End If
    End Function

    ''' <summary>
    ''' Inverse of Cint16: -10 plus 65536 gives 65526.
    ''' </summary>
    Shared Function Cuint16(ByVal Data As Int16) As UInt16
        If Data < 0 Then '负
            Cuint16 = &H10000 + Data
        Else
            Cuint16 = Data
        End If
    End Function

    ''' <summary>
    ''' Same as Cint16 for 32 bits: &amp;HFFFFFFFF minus 2^32 gives -1.
    ''' </summary>
    Shared Function Cint32(ByVal Data As UInt32) As Int32
        If Data >= &H80000000UI Then
            Cint32 = Data - &H100000000
        Else
            Cint32 = CInt(Data)
        End If
    End Function

    ''' <summary>
    ''' Inverse of Cint32, so -1 becomes &amp;HFFFFFFFF.
    ''' </summary>
    Shared Function CUint32(ByVal Data As Int32) As UInt32
        If Data < 0 Then '负
            CUint32 = &H100000000 + Data
        Else
            CUint32 = Data
        End If
    End Function
    ''' <summary>
    ''' The shift drops bits beyond 32, so H16 = &amp;HFFFF and L16 = &amp;HFFFE give -2; the
    ''' Integer result is returned as text, with the markers checked first.
    ''' </summary>
    Shared Function CU16toInt32(ByVal H16 As UInt16, ByVal L16 As UInt16, Optional ByVal OnlyValue As Boolean = False) As String
        '将两个负16位变量转成一个负32位变量
        If (CInt(H16) << 16) + L16 = &H7FFFFFFF And OnlyValue = False Then
            CU16toInt32 = "++++"
        ElseIf (CInt(H16) << 16) + L16 = &H7FFFFFFE And OnlyValue = False Then
            CU16toInt32 = "####"
        Else
            CU16toInt32 = (CInt(H16) << 16) + L16
        End If

    End Function

    ''' <summary>
    ''' Unsigned join: H16 = 1, L16 = 2 gives 65538.
    ''' </summary>
    Shared Function CU16toUInt32(ByVal H16 As UInt16, ByVal L16 As UInt16) As UInt32
        CU16toUInt32 = (CUInt(H16) << 16) + L16
    End Function

    ''' <summary>
    ''' H8 = &amp;H12 and L8 = &amp;H34 give &amp;H1234 = 4660; the result is typed UInt32.
    ''' </summary>
    Shared Function CU8toUInt16(ByVal H8 As UInt16, ByVal L8 As UInt16) As UInt32
        CU8toUInt16 = (CUInt(H8) << 8) + L8
    End Function

    ''' <summary>
    ''' An index outside the chosen array or a Nothing array raises an exception, which is caught
    ''' and shown as "******".
    ''' </summary>
    Shared Function GetLanString(ByVal Index As UInt16, ByVal Str_C As String(), ByVal Str_TW As String(), ByVal Str_E As String()) As String
        Try
            If Common.Language = Common._Language.简体中文 Then
                GetLanString = Str_C(Index)
            ElseIf Common.Language = Common._Language.繁体中文 Then
                GetLanString = Str_TW(Index)
            Else
                GetLanString = Str_E(Index)
            End If
        Catch ex As Exception
            GetLanString = "******"
        End Try
    End Function


    ''' <summary>
    ''' The index is masked with 7, so d1 = 9 tests bit 1; D = &amp;H05 with d1 = 2 gives True.
    ''' </summary>
    Shared Function BitByteN(ByVal D As Byte, ByVal d1 As UShort) As Boolean
        '返回D字节的第n位
        BitByteN = CType(IIf(((D >> (d1 And 7)) And 1) = 1, True, False), Boolean)
    End Function

    ''' <summary>
    ''' The index is masked with 15, so bits 0 to 15 repeat for larger d1.
    ''' </summary>
    Shared Function BitUshortN(ByVal D As UInt16, ByVal d1 As UShort) As Boolean
        '返回D字的第n位

        BitUshortN = CType(IIf(((D >> (d1 And 15)) And 1) = 1, True, False), Boolean)
    End Function

    ''' <summary>
    ''' Each byte becomes two uppercase hex digits preceded by a space, so {&amp;H0A, &amp;HFF}
    ''' gives " 0A FF", and Nothing or an empty array gives "".
    ''' </summary>
    Shared Function ByteArray2HexString(ByVal data As Byte()) As String
        Dim HexStr As String = ""
        Dim oneHex As String = ""
        If (data IsNot Nothing) AndAlso (data.Length > 0) Then
            Dim b As Byte
            For Each b In data
                oneHex = Hex(b)

                If oneHex.Length = 1 Then oneHex = "0" & oneHex
                HexStr = HexStr & " " & oneHex
            Next
        End If
        Return HexStr
    End Function

    ''' <summary>
    ''' One extra digit is kept by CLng and then cut by integer division, which truncates: 2.34 with
    ''' point 1 gives 234 \ 10 / 10 = 2.3, and with Add_Cut.进位 any remainder raises it to "2.4". A
    ''' point other than 0, 1 or 2 returns the number unchanged.
    ''' </summary>
    Shared Function GetDoubleNum(ByVal SourceNum As Double, Optional ByVal point As Byte = 1, Optional ByVal Flag As Add_Cut = Add_Cut.进位) As String
        Dim tempValue As Double
        If point = 0 Then
            ' For 3.2 this gives 3; Add_Cut.进位 returns "4" and Add_Cut.截取 returns "3".
            tempValue = CLng(SourceNum * 10) \ 10 ' 整数部分
            If Flag = Add_Cut.进位 Then
                If (SourceNum - tempValue) > 0 Then
                    Return CStr(tempValue + 1)
                Else
                    Return CStr(tempValue)
                End If
            Else
                Return CStr(tempValue) ' 整数部分
            End If
        ElseIf point = 1 Then
            tempValue = (CLng(SourceNum * 100) \ 10) / 10
            If Flag = Add_Cut.进位 Then

                If (SourceNum - tempValue) > 0 Then
                    Return Format(tempValue + 0.1, "0.0")
                Else
                    Return Format(tempValue, "0.0")
                End If
            Else
                Return Format(tempValue, "0.0")
            End If

        ElseIf point = 2 Then
            tempValue = (CLng(SourceNum * 1000) \ 10) / 100
            If Flag = Add_Cut.进位 Then
                If (SourceNum - tempValue) > 0 Then
                    Return Format(tempValue + 0.01, "0.00")
                Else
                    Return Format(tempValue, "0.00")
                End If
            Else
                Return Format(tempValue, "0.00")
            End If

        End If
        Return CStr(SourceNum)
    End Function

    Shared Function BitSet(ByVal Checked As Boolean, ByVal a As UInt16, ByVal b As UInt16) As UInt16


        ' a = &H0001 with b = 3 gives &H0009 when Checked and &H0001 when not; b is masked with
        ' 15.
        BitSet = CType(IIf(Checked = True, a Or (CUShort(1 << (b And 15))), a And (Not CUShort((1 << (b And 15))))), UInt16)
        '设置a的bit位置为Checked  
    End Function

    ''' <summary>
    ''' Characters are added while the running count stays within byteNum, and the first one that
    ''' would pass it ends the loop. "a中" with byteNum 2 gives "a" with no padding, since k reached
    ''' 3. "ab" with byteNum 5 and AddSpace gives "ab" plus three spaces.
    ''' </summary>
    Shared Function GetStrByByteNum(ByVal tempStr As String, ByVal byteNum As Integer, Optional ByVal AddSpace As Boolean = False) As String
        ' 得到指定的字节内容的字符串
        Dim endL As Integer
        endL = Len(tempStr)
        Dim k As Integer = 0
        GetStrByByteNum = ""
        For index As Integer = 0 To endL - 1
            If AscW(tempStr.Substring(index, 1)) < 256 Then
                k = k + 1
            Else
                k = k + 2
            End If
            If (k < byteNum) Then
                GetStrByByteNum = GetStrByByteNum & tempStr.Substring(index, 1)
            ElseIf (k = byteNum) Then
                GetStrByByteNum = GetStrByByteNum & tempStr.Substring(index, 1)
                Exit For
            Else
                Exit For
            End If
        Next
        If AddSpace = True AndAlso k < byteNum Then
            For index As Integer = k + 1 To byteNum
                GetStrByByteNum = GetStrByByteNum & " "
            Next
        End If
    End Function

    ''' <summary>
    ''' Uses the same count as GetStrByByteNum: "a中" is 3. A Nothing string has Len 0 and gives 0.
    ''' </summary>
    Shared Function GetStrByteNums(ByVal tempStr As String) As Integer
        Dim k As Integer
        For index As Integer = 0 To Len(tempStr) - 1
            If AscW(tempStr.Substring(index, 1)) < 256 Then
                k = k + 1
            Else
                k = k + 2
            End If


        Next
        Return k
    End Function

#Region "Combobox 列表设定宽度"
    ''' <summary>
    ''' Only widens the list. Each trimmed item's text width, plus a scrollbar width when there are
    ''' more items than MaxDropDownItems, is compared with the current width.
    ''' </summary>
    Public Shared Sub SetCombobox_DroplistWidth(ByVal Com As ComboBox)
        Dim CurrentDropWidth As Short = Com.DropDownWidth
        Dim maxWidth As Short = 0
        Dim drawFont As Font = Com.Font
        Dim g As Graphics = Com.CreateGraphics()
        Dim vertScrollBarWidth As Integer = IIf(Com.Items.Count > Com.MaxDropDownItems, System.Windows.Forms.SystemInformation.VerticalScrollBarWidth, 0)
        Try
            ' A non-string item fails the cast and jumps to the Catch, which keeps the widest
            ' value found so far.
            For Each s As String In Com.Items
                If s Is Nothing Then Continue For
                maxWidth = g.MeasureString(s.Trim, drawFont).Width + vertScrollBarWidth
                If CurrentDropWidth < maxWidth Then
                    CurrentDropWidth = maxWidth
                End If
            Next
            Com.DropDownWidth = CInt(CurrentDropWidth)
        Catch ex As Exception
            Com.DropDownWidth = CInt(CurrentDropWidth)
        End Try
        ' The Graphics object from CreateGraphics is disposed after both paths.
        g.Dispose()

    End Sub

#End Region

    ''' <summary>
    ''' sender is late-bound and needs Text and SelectionStart.
    ''' </summary>
    Public Shared Sub ChkTxtMaxByte(ByVal sender As Object, Optional ByVal MaxByte As Integer = 20)
        '检查sender控件输入的字符串长度，超出MaxByte就保存前面的字符串
        Dim ByteNums As Integer
        If GetStrByteNums(sender.Text) > MaxByte Then
            ' A prefix of MaxByte/2 characters is at most MaxByte bytes, so the scan starts there.
            ' By index MaxByte the count is at least MaxByte, so one branch always ends the loop.
            ' For "ab中c" with MaxByte 4, index 3 gives "ab中" at 4 bytes, which is kept.
            For index As Integer = Int(MaxByte / 2) To MaxByte
                ByteNums = GetStrByteNums(Left(sender.Text, index))
                If ByteNums = MaxByte Then
                    sender.Text = Left(sender.Text, index)
                    ' Puts the caret at the end of the shortened text.
                    sender.SelectionStart = sender.Text.Length
                    Exit For
                ElseIf ByteNums > MaxByte Then
                    sender.Text = Left(sender.Text, index - 1)
                    sender.SelectionStart = sender.Text.Length
                    Exit For
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Chooses how GetDoubleNum treats cut-off digits: 进位 (0, the default) raises the last kept
    ''' digit when anything was cut, and 截取 keeps the truncated value.
    ''' </summary>
    Enum Add_Cut
        进位 = 0
        截取
    End Enum

    ''' <summary>
    ''' Returns True for any arguments; none of them is read.
    ''' </summary>
    Shared Function PDVer_Date(ByVal cConName As String, ByVal cVer As UInt16, ByVal cYear As UInt16, _
            ByVal cMonth As UInt16, ByVal cDay As UInt16) As Boolean
        Return True
    End Function

End Class
