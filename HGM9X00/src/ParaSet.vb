''' <summary>
''' The messages of HGM9X00 in the three languages; Common.Info gives the current one.
''' </summary>
Module ParaSet

    Public Enum info_Text
        警告 = 0
        错误
        提示
        读取配置数据错误
        同样的设置已经存在输入口
        输入传感器名称
        网络检测失败
        该型号控制器的测试软件尚未上传
        文件错误请与厂家联系
        网络连接超时
        输入显示内容 = 47
        输入显示内容9560
    End Enum

    ' Entries 10 to 46 are not used.
    Public info_Text_C() As String = {"警告", "错误", "提示", "读取配置数据错误", "同样的设置已经存在输入口", "输入传感器名称", "网络检测失败", "该型号控制器的测试软件尚未上传", "文件错误，请与厂家联系", "网络连接超时",
        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
        "输入显示内容", "输入显示内容(最多10个字)"}
    Public info_Text_TW() As String = {"警告", "錯誤", "提示", "讀取配置數據錯誤", "同樣的設置已經存在輸入口", "輸入傳感器名稱", "網絡檢測失敗", "該型號控制器的測試軟件尚未上傳", "文件錯誤，請與廠家聯繫", "網絡連接超時",
        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
        "輸入顯示內容", "輸入顯示內容(最多10個字)"}
    Public info_Text_E() As String = {"Warning", "Error", "Information", "Error reading the configuration", "The same setting is already used by input", "Enter the sensor name", "Network check failed", "The software for this controller has not been uploaded yet", "File error, please contact the manufacturer", "Network connection timed out",
        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
        "Enter display text", "Enter display text (up to 10 characters)"}

    ''' <summary>A digital input's active type: contact closed or open.</summary>
    Public InputAv_C() As String = {"闭合有效", "断开有效"}
    Public InputAv_TW() As String = {"閉合有效", "斷開有效"}
    Public InputAv_E() As String = {"Closed to activate", "Open to activate"}

    ''' <summary>A digital input's active range: from when on the input is watched.</summary>
    Public InputRanage_C() As String = {"从安全运行开始", "从起动开始", "一直", "从不"}
    Public InputRanage_TW() As String = {"從安全運行開始", "從起動開始", "一直", "從不"}
    Public InputRanage_E() As String = {"From safety on", "From crank", "Always", "Never"}

    ''' <summary>What an active input or sensor alarm does; entry 0 is the warning.</summary>
    Public Action_C() As String = {"警告", "停机", "跳闸停机", "跳闸", "指示"}
    Public Action_TW() As String = {"警告", "停機", "跳閘停機", "跳閘", "指示"}
    Public Action_E() As String = {"Warning", "Shutdown", "Trip and stop", "Trip", "Indication"}

    ''' <summary>The engine's state by RealTimeData(142).</summary>
    Public EngState_C() As String = {"待机", "预热", "燃油输出", "启动", "启动间隔", "安全运行", "开机怠速", "升速暖机", "等待带载", "正常运行", "高速散热", "停机怠速", "得电停机", "等待停稳", "停机失败"}
    Public EngState_TW() As String = {"待機", "預熱", "燃油輸出", "啟動", "啟動間隔", "安全運行", "開機怠速", "升速暖機", "等待帶載", "正常運行", "高速散熱", "停機怠速", "得電停機", "等待停穩", "停機失敗"}
    Public EngState_E() As String = {"Standby", "Preheat", "Fuel output", "Cranking", "Crank rest", "Safety on", "Start idle", "Warming up", "Waiting for load", "Normal running", "Cooling", "Stop idle", "Energise to stop", "Wait for stop", "Fail to stop"}

    ''' <summary>The remote start's state by RealTimeData(144).</summary>
    Public RemoteStartState_C() As String = {"无远程启动", "远程启动延时", "远程启动", "远程停机延时"}
    Public RemoteStartState_TW() As String = {"無遠程啟動", "遠程啟動延時", "遠程啟動", "遠程停機延時"}
    Public RemoteStartState_E() As String = {"No remote start", "Remote start delay", "Remote start", "Remote stop delay"}

    ''' <summary>The mains' state by RealTimeData(148).</summary>
    Public MainState_C() As String = {"市电正常", "市电异常延时", "市电异常", "市电恢复延时"}
    Public MainState_TW() As String = {"市電正常", "市電異常延時", "市電異常", "市電恢復延時"}
    Public MainState_E() As String = {"Mains normal", "Mains abnormal delay", "Mains abnormal", "Mains return delay"}

    ''' <summary>An AIN8 sensor's type (Frm_EXPSensorAIN8): 0 not used, 1 pressure, 2 temperature, 3 flow.</summary>
    Public AIN8SensorType_C() As String = {"未使用", "压力传感器", "温度传感器", "流量传感器"}
    Public AIN8SensorType_TW() As String = {"未使用", "壓力傳感器", "溫度傳感器", "流量傳感器"}
    Public AIN8SensorType_E() As String = {"Not used", "Pressure sensor", "Temperature sensor", "Flow sensor"}
    ''' <summary>The same for HGM9310MPU(CAN) and HGM9320MPU(CAN), where type 3 is the fuel sensor.</summary>
    Public AIN8SensorType93_C() As String = {"未使用", "压力传感器", "温度传感器", "燃油流量传感器"}
    Public AIN8SensorType93_TW() As String = {"未使用", "壓力傳感器", "溫度傳感器", "燃油流量傳感器"}
    Public AIN8SensorType93_E() As String = {"Not used", "Pressure sensor", "Temperature sensor", "Fuel flow sensor"}

    ''' <summary>
    ''' An AIN8 sensor's curve, by type: 0 none, 1 the user curve (Frm_curve8 edits it), 2 built in
    ''' (PT100 resistance, or 4-20mA over the sensor's range).
    ''' </summary>
    Public AIN8_Temperature_C() As String = {"无", "自定义电阻型", "PT100"}
    Public AIN8_Temperature_TW() As String = {"無", "自定義電阻型", "PT100"}
    Public AIN8_Temperature_E() As String = {"None", "User resistive", "PT100"}
    Public AIN8_Pressure_C() As String = {"无", "自定义电阻型", "4-20mA"}
    Public AIN8_Pressure_TW() As String = {"無", "自定義電阻型", "4-20mA"}
    Public AIN8_Pressure_E() As String = {"None", "User resistive", "4-20mA"}
    Public AIN8_Flow_C() As String = {"无", "自定义电阻型", "4-20mA"}
    Public AIN8_Flow_TW() As String = {"無", "自定義電阻型", "4-20mA"}
    Public AIN8_Flow_E() As String = {"None", "User resistive", "4-20mA"}

End Module
