Imports NorleNix.Common

''' <summary>
''' The program's messages in the three languages; Info(x) gives the entry in the current language.
''' </summary>
Module ParaSet_9500N

    Enum info_Text
        误差太大_不能写入
        提示
        单位
        输入显示内容
        已连接
        未连接
    End Enum

    Public info_Text_C As String() = {"误差太大，不能写入！", "提示", "单位", "输入显示内容", "已连接", "未连接"}
    Public info_Text_TW As String() = {"誤差太大，不能寫入！", "提示", "單位", "輸入顯示內容", "已連接", "未連接"}
    Public info_Text_E As String() = {"The error is too large; nothing was written.", "Note", "Unit", "Enter the text to show", "Connected", "Not connected"}

    Public Function Info(ByVal x As info_Text) As String
        If Language = _Language.English Then
            Return info_Text_E(x)
        ElseIf Language = _Language.繁体中文 Then
            Return info_Text_TW(x)
        End If
        Return info_Text_C(x)
    End Function

End Module
