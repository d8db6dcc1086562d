''' <summary>
''' The function names of the digital inputs and the programmable outputs by their configured code
''' (ModConfig), in the three languages; the configuration pages list them and the live page shows
''' them beside the lamps.
''' </summary>
Module ConfigControl

    ''' <summary>Input functions; code 0 is an unused input.</summary>
    Public Input_C() As String = {"未使用", "用户自定义", "报警禁止", "远程启动", "远程停机", "紧急停机", "手动模式", "自动模式", "停机模式", "试机模式",
        "灯测试", "报警复位", "发电合闸辅助", "市电合闸辅助", "低油压", "高水温", "低液位", "燃油箱低液位", "空滤报警", "怠速控制",
        "禁止启动", "面板锁定", "市电故障", "充电失败", "过速停机", "外部报警", "外部停机"}
    Public Input_TW() As String = {"未使用", "用戶自定義", "報警禁止", "遠程啟動", "遠程停機", "緊急停機", "手動模式", "自動模式", "停機模式", "試機模式",
        "燈測試", "報警復位", "發電合閘輔助", "市電合閘輔助", "低油壓", "高水溫", "低液位", "燃油箱低液位", "空濾報警", "怠速控制",
        "禁止啟動", "面板鎖定", "市電故障", "充電失敗", "過速停機", "外部報警", "外部停機"}
    Public Input_E() As String = {"Not used", "User defined", "Alarm inhibit", "Remote start", "Remote stop", "Emergency stop", "Manual mode", "Auto mode", "Stop mode", "Test mode",
        "Lamp test", "Alarm reset", "Gen closed auxiliary", "Mains closed auxiliary", "Low oil pressure", "High water temperature", "Low coolant level", "Low fuel level", "Air filter alarm", "Idle control",
        "Start inhibit", "Panel lock", "Mains failure", "Charge failure", "Over speed shutdown", "External alarm", "External shutdown"}

    ''' <summary>Output functions; code 0 is an unused output, 26 an output switched from this program.</summary>
    Public Output_C() As String = {"未使用", "用户自定义", "公共报警", "公共停机", "公共警告", "启动继电器", "燃油继电器", "怠速控制", "升速", "降速",
        "预热", "冷却风扇", "加热器", "燃油泵", "发电合闸", "发电分闸", "市电合闸", "市电分闸", "发电正常", "市电正常",
        "自动模式", "手动模式", "停机模式", "喇叭", "系统运行", "ECU停机", "远程控制"}
    Public Output_TW() As String = {"未使用", "用戶自定義", "公共報警", "公共停機", "公共警告", "啟動繼電器", "燃油繼電器", "怠速控制", "升速", "降速",
        "預熱", "冷卻風扇", "加熱器", "燃油泵", "發電合閘", "發電分閘", "市電合閘", "市電分閘", "發電正常", "市電正常",
        "自動模式", "手動模式", "停機模式", "喇叭", "系統運行", "ECU停機", "遠程控制"}
    Public Output_E() As String = {"Not used", "User defined", "Common alarm", "Common shutdown", "Common warning", "Crank relay", "Fuel relay", "Idle control", "Speed raise", "Speed drop",
        "Preheat", "Cooling fan", "Heater", "Fuel pump", "Close gen", "Open gen", "Close mains", "Open mains", "Gen available", "Mains available",
        "Auto mode", "Manual mode", "Stop mode", "Audible alarm", "System running", "ECU stop", "Remote control"}

End Module
