''' <summary>
''' HGM9X00's own helpers: the settings file and the texts in the current language.
''' </summary>
Module Common

    ''' <summary>The settings file beside the exe, one "name=value" line per InitValue entry.</summary>
    Public SettingsFile As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "HGM9X00.ini")
    ''' <summary>The names of InitValue's entries in the settings file, in index order.</summary>
    Private ReadOnly InitNames() As String = {"Model", "Language", "IP", "Port", "Cloud_Flag", "CloudServer_URL", "Remind", "YunMaoID", "Update_XML", "Update_Package", "Update_Ping"}

    ''' <summary>
    ''' Reads the settings file into InitValue, sets NorleNix.Common.Language to match InitValue(1)
    ''' and hands the link its settings.
    ''' </summary>
    Public Sub ReadInitValue()
        ReadSettingsFile(SettingsFile, InitNames, InitValue)
        NorleNix.Common.Language = CType(Val(InitValue(1)), NorleNix.Common._Language)
        InitValue(1) = CStr(CInt(NorleNix.Common.Language))
        Link_IP = InitValue(2)
        Link_Port = CUShort(Val(InitValue(3)))
        Link_SetCloud(InitValue(4) = "1", InitValue(5), InitValue(7))
    End Sub

    ''' <summary>Writes InitValue back to the settings file, e.g. after the reminder was turned off.</summary>
    Public Sub SaveInitValue()
        Dim lines(InitNames.Length - 1) As String
        For i As Integer = 0 To InitNames.Length - 1
            lines(i) = InitNames(i) & "=" & InitValue(i)
        Next
        IO.File.WriteAllLines(SettingsFile, lines)
    End Sub

    ''' <summary>The text of x in the current language.</summary>
    Public Function Info(ByVal x As ParaSet.info_Text) As String
        If InitValue(1) = "0" Then
            Return info_Text_C(x)
        ElseIf InitValue(1) = "2" Then
            Return info_Text_TW(x)
        Else
            Return info_Text_E(x)
        End If
    End Function

    ''' <summary>
    ''' The time text of Sec × multiple seconds, e.g. 59 "59s", 90 "1min 30s", 120 "2min", 3661
    ''' "1h 1min 1s"; with multiple 0.1, 25 gives "2.5s".
    ''' </summary>
    Public Function DisTime(ByVal Sec As UInteger, Optional ByVal multiple As Decimal = 1) As String
        Dim result As Decimal = multiple * Sec
        If result < 60 Then Return result & "s"
        Dim str As String = ""
        If result >= 3600 Then str = (Int(result) \ 3600) & "h "
        If (Int(result) Mod 3600) \ 60 > 0 Then str &= ((Int(result) Mod 3600) \ 60) & "min "
        If result Mod 60 > 0 Then str &= (result Mod 60) & "s"
        Return str.Trim
    End Function

End Module
