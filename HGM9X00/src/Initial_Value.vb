''' <summary>
''' The tables the live page builds when it opens: the alarm kinds and the alarm names, in the
''' settings' language.
''' </summary>
Module Initial_Value

    ''' <summary>
    ''' The alarm kinds, ParaSet's actions: RealTimeData(1 + k) holds the alarms whose action is
    ''' HGM_Action(k), one bit each (0 warning, 1 shutdown, 2 trip and stop, 3 trip).
    ''' </summary>
    Public HGM_Action() As String
    ''' <summary>The alarm of each bit of an alarm word.</summary>
    Public AlarmNames() As String

    Public Sub HGM_Action_Init()
        If InitValue(1) = "0" Then
            HGM_Action = Action_C
        ElseIf InitValue(1) = "2" Then
            HGM_Action = Action_TW
        Else
            HGM_Action = Action_E
        End If
    End Sub

    ''' <summary>Builds AlarmNames in the settings' language; once built it is kept unless Rebuild is set.</summary>
    Public Sub AlarmName(ByVal Rebuild As Boolean)
        If AlarmNames IsNot Nothing And Not Rebuild Then Exit Sub
        If InitValue(1) = "0" Then
            AlarmNames = {"紧急停机", "超速", "欠速", "速度信号丢失", "发电过频", "发电欠频", "发电过压", "发电欠压",
                "启动失败", "过流", "高水温", "低油压", "燃油液位低", "电池欠压", "充电失败", "维护到期"}
        ElseIf InitValue(1) = "2" Then
            AlarmNames = {"緊急停機", "超速", "欠速", "速度信號丟失", "發電過頻", "發電欠頻", "發電過壓", "發電欠壓",
                "啟動失敗", "過流", "高水溫", "低油壓", "燃油液位低", "電池欠壓", "充電失敗", "維護到期"}
        Else
            AlarmNames = {"Emergency stop", "Over speed", "Under speed", "Loss of speed signal", "Gen over frequency", "Gen under frequency", "Gen over voltage", "Gen under voltage",
                "Fail to start", "Over current", "High water temperature", "Low oil pressure", "Low fuel level", "Battery under voltage", "Charge failure", "Maintenance due"}
        End If
    End Sub

End Module
