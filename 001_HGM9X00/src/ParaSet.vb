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

End Module
