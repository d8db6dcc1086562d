Imports NorleNix.Common

''' <summary>
''' The PLC program of the controller as the editor Frm_PLC and its dialogs keep it: the ladder rows,
''' the data of timers, counters, functions, cycle timers, communication values and custom displays,
''' the kinds of contacts and outputs, and the texts the PLC pages show.
''' </summary>
Public Module PLC_Define

#Region "种类"
    ''' <summary>
    ''' How a contact passes: closed while its condition holds (NormallyOpen) or while it does not.
    ''' </summary>
    Public Enum Enum_NodePolarity As Byte
        NormallyOpen
        NormallyClosed
    End Enum

    ''' <summary>
    ''' The 15 contact kinds, in the order of the contact toolbar; the value is stored in byte 4 of a
    ''' contact row.
    ''' </summary>
    Public Enum Enum_NodeConditionType As Byte
        Flag
        Counter
        Timer
        Instrument
        Variable
        Time
        DayOfWeek
        DayOfMonth
        WeekInMonth
        Month
        Year
        ButtonPress
        Parameter
        CycleTimer
        CommRT
    End Enum

    ''' <summary>
    ''' Red marks the selected contact or output.
    ''' </summary>
    Public Enum Enum_NodeColor
        Red
        Normal
    End Enum

    ''' <summary>
    ''' The 13 output kinds, in the order of the output toolbar.
    ''' </summary>
    Public Enum Enum_OutType
        SetFlag
        ResetFlag
        ToggleFlag
        DriveFlag
        IncrementCounter
        DecrementCounter
        ResetCounter
        TimerDelay
        TriggerFunction
        ResetAlarm
        Parameter
        CycleTimer
        CommRT
    End Enum

    ''' <summary>
    ''' The same 13 output kinds under the names Frm_PLC_OUT uses; the ordinals are those of
    ''' Enum_OutType and the positions in Str_OUTType.
    ''' </summary>
    Public Enum PLC_OUT_TYPE
        SetFlag
        ResetFlag
        ToggleFlag
        DriveFlag
        IncrementCounter
        DecrementCounter
        ResetCounter
        Delay
        FunctionCall
        ResetAlarm
        传参
        ZQDelay
        comm
    End Enum

    ''' <summary>
    ''' Kind of an operand X or Y of a variable block: another variable, a constant, a measurement,
    ''' a parameter address, a communication value.
    ''' </summary>
    Public Enum Variable_Type As Byte
        变量
        常量
        测量量
        配置量
        通信量
    End Enum

    ''' <summary>
    ''' Z = X op Y; the order of Str_Variable_Operator_C.
    ''' </summary>
    Public Enum Variable_Operator As Byte
        加
        减
        乘
        除
        最大
        最小
        平均值
        绝对值
    End Enum
#End Region

#Region "数据"
    ''' <summary>
    ''' The encoded ladder: up to 690 rows of 16 bytes (see Frm_PLC.WriteValue), PLC_Count of them
    ''' in use.
    ''' </summary>
    Public PLC_Logic_Data(689, 15) As Byte
    Public PLC_Count As Integer
    ''' <summary>
    ''' Presets of the 20 timers, the 20 counters, and the action of each of the 20 functions.
    ''' </summary>
    Public PLC_Timer_Data(19) As UShort
    Public PLC_Counter_Data(19) As UShort
    Public PLC_Function_Data(19) As UShort
    ''' <summary>
    ''' 20 cycle words (bytes 0-39) then 20 pulse words (bytes 40-79), low byte first.
    ''' </summary>
    Public PLC_CycleTimer_Data(79) As Byte
    Public PLC_CommRT_Data(19) As UShort
    ''' <summary>
    ''' 40 custom displays of 42 values each (see Frm_PLC_CustomDis).
    ''' </summary>
    Public PLC_CustomDis_Data(40 * 42 - 1) As Byte

    ''' <summary>
    ''' Which flags, counters, timers, variables, cycle timers and communication values the encoded
    ''' program uses, for the test window.
    ''' </summary>
    Public PLC_Debug_Use_Flag(39) As Boolean
    Public PLC_Debug_Use_Counter(19) As Boolean
    Public PLC_Debug_Use_Timer(19) As Boolean
    Public PLC_Debug_Use_Variable(39) As Boolean
    Public PLC_Debug_Use_CycleTimer(19) As Boolean
    Public PLC_Debug_Use_CommRT(19) As Boolean

    ''' <summary>
    ''' The editor's insertion marker (Frm_PLC's PicLine).
    ''' </summary>
    Public MarkLine As PictureBox
    ''' <summary>
    ''' The instruction list of the last encoding, as text.
    ''' </summary>
    Public tempStr As String = ""
#End Region

#Region "字符串"
    Public Str_ConditionType_C As String() = {"标志", "计数器", "定时器", "测量量", "变量", "时间", "星期", "日期", "第几周", "月份", "年", "按钮", "配置量", "周期定时器", "通信量"}
    Public Str_ConditionType_TW As String() = {"標誌", "計數器", "定時器", "測量量", "變數", "時間", "星期", "日期", "第幾周", "月份", "年", "按鈕", "配置量", "周期定時器", "通信量"}
    Public Str_ConditionType_E As String() = {"Flag", "Counter", "Timer", "Measurement", "Variable", "Time", "Day of week", "Day of month", "Week in month", "Month", "Year", "Button", "Parameter", "Cycle timer", "Comm. value"}

    Public Str_Polarity_C As String() = {"常开", "常闭"}
    Public Str_Polarity_TW As String() = {"常開", "常閉"}
    Public Str_Polarity_E As String() = {"Normally open", "Normally closed"}

    Public Str_Compare As String() = {">", ">=", "=", "<=", "<", "<>"}

    Public Str_DayOfWeek_C As String() = {"星期日", "星期一", "星期二", "星期三", "星期四", "星期五", "星期六"}
    Public Str_DayOfWeek_TW As String() = Str_DayOfWeek_C
    Public Str_DayOfWeek_E As String() = {"Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"}

    Public Str_OUTType_C As String() = {"置1", "置0", "翻转", "驱动", "加法计数器", "减法计数器", "重置计数器", "定时器", "功能函数", "报警消除", "配置量", "周期定时器", "通信量"}
    Public Str_OUTType_TW As String() = {"置1", "置0", "翻轉", "驅動", "加法計數器", "減法計數器", "重置計數器", "定時器", "功能函數", "報警消除", "配置量", "周期定時器", "通信量"}
    Public Str_OUTType_E As String() = {"Set flag", "Reset flag", "Toggle flag", "Drive flag", "Increment counter", "Decrement counter", "Reset counter", "Timer", "Trigger function", "Reset alarm", "Parameter", "Cycle timer", "Comm. value"}

    ''' <summary>
    ''' Caption of an output node before its number, by PLC_OUT_TYPE (as Frm_PLC_OUT's labels).
    ''' </summary>
    Public Str_OUTCaption_C As String() = {"标志", "标志", "标志", "标志", "计数器", "计数器", "计数器", "定时器", "功能函数", "", "", "周期定时器", "发送参数(T)"}
    Public Str_OUTCaption_TW As String() = {"標誌", "標誌", "標誌", "標誌", "計數器", "計數器", "計數器", "定時器", "功能函數", "", "", "周期定時器", "發送參數(T)"}
    Public Str_OUTCaption_E As String() = {"Flag#", "Flag#", "Flag#", "Flag#", "Counter#", "Counter#", "Counter#", "Timer#", "Function#", "", "", "Cycle Timer#", "Parameter(T)"}

    Public Str_Variable_Operator_C As String() = {"+", "-", "*", "/", "Max", "Min", "Avg", "Abs"}
    Public Str_VarType_C As String() = {"变量", "常量", "测量量", "配置量", "通信量"}
    Public Str_VarType_TW As String() = {"變數", "常量", "測量量", "配置量", "通信量"}
    Public Str_VarType_E As String() = {"Variable", "Constant", "Measurement", "Parameter", "Comm. value"}

    ''' <summary>
    ''' Measurements: the electrical values, then (_20) the engine values; a measurement index counts
    ''' through both lists.
    ''' </summary>
    Public Str_InstrumentBus_10_C As String() = {"市电UA", "市电UB", "市电UC", "市电UAB", "市电UBC", "市电UCA", "市电频率", "发电UA", "发电UB", "发电UC", "发电UAB", "发电UBC", "发电UCA", "发电频率", "A相电流", "B相电流", "C相电流", "有功功率", "无功功率"}
    Public Str_InstrumentBus_10_TW As String() = {"市電UA", "市電UB", "市電UC", "市電UAB", "市電UBC", "市電UCA", "市電頻率", "發電UA", "發電UB", "發電UC", "發電UAB", "發電UBC", "發電UCA", "發電頻率", "A相電流", "B相電流", "C相電流", "有功功率", "無功功率"}
    Public Str_InstrumentBus_10_E As String() = {"Mains UA", "Mains UB", "Mains UC", "Mains UAB", "Mains UBC", "Mains UCA", "Mains frequency", "Gen UA", "Gen UB", "Gen UC", "Gen UAB", "Gen UBC", "Gen UCA", "Gen frequency", "Current A", "Current B", "Current C", "Active power", "Reactive power"}
    Public Str_InstrumentBus_20_C As String() = {"水温", "油压", "液位", "转速", "电池电压"}
    Public Str_InstrumentBus_20_TW As String() = {"水溫", "油壓", "液位", "轉速", "電池電壓"}
    Public Str_InstrumentBus_20_E As String() = {"Water temperature", "Oil pressure", "Fuel level", "Speed", "Battery voltage"}

    ''' <summary>
    ''' The 20 communication values, R1 to R20.
    ''' </summary>
    Public Str_CommRT As String() = {"R1", "R2", "R3", "R4", "R5", "R6", "R7", "R8", "R9", "R10", "R11", "R12", "R13", "R14", "R15", "R16", "R17", "R18", "R19", "R20"}

    ''' <summary>
    ''' The alarms of the seven groups Frm_PLC_OUT offers: shutdown, trip and stop, trip, safety
    ''' stop, safety trip, block, warning.
    ''' </summary>
    Public Str_Alarm_C As String()() = {New String() {"紧急停机", "超速", "低油压", "高水温", "启动失败"}, New String() {"发电过压", "发电欠压", "发电过频", "发电欠频"}, New String() {"过电流", "逆功率", "过功率"}, New String() {"接地故障", "失磁"}, New String() {"市电失败", "同步失败"}, New String() {"合闸失败", "分闸失败"}, New String() {"低燃油位", "充电失败", "电池欠压", "维护到期"}}
    Public Str_Alarm_TW As String()() = {New String() {"緊急停機", "超速", "低油壓", "高水溫", "啟動失敗"}, New String() {"發電過壓", "發電欠壓", "發電過頻", "發電欠頻"}, New String() {"過電流", "逆功率", "過功率"}, New String() {"接地故障", "失磁"}, New String() {"市電失敗", "同步失敗"}, New String() {"合閘失敗", "分閘失敗"}, New String() {"低燃油位", "充電失敗", "電池欠壓", "維護到期"}}
    Public Str_Alarm_E As String()() = {New String() {"Emergency stop", "Over speed", "Low oil pressure", "High water temperature", "Fail to start"}, New String() {"Gen over voltage", "Gen under voltage", "Gen over frequency", "Gen under frequency"}, New String() {"Over current", "Reverse power", "Over power"}, New String() {"Earth fault", "Loss of excitation"}, New String() {"Mains failure", "Fail to synchronise"}, New String() {"Fail to close", "Fail to open"}, New String() {"Low fuel level", "Charge failure", "Battery under voltage", "Maintenance due"}}

    ''' <summary>
    ''' Alarm numbers and texts of the seven groups, in the current language: alarm i (from 0) of
    ''' group g (from 0) is number g * 100 + i + 1.
    ''' </summary>
    Public ReadOnly Property PLCAlarmStr As Dictionary(Of Integer, String)()
        Get
            Dim texts As String()() = Str_Alarm_E
            If Language = _Language.CN Then texts = Str_Alarm_C
            If Language = _Language.TW Then texts = Str_Alarm_TW
            Dim groups(texts.Length - 1) As Dictionary(Of Integer, String)
            For g As Integer = 0 To texts.Length - 1
                groups(g) = New Dictionary(Of Integer, String)
                For i As Integer = 0 To texts(g).Length - 1
                    groups(g).Add(g * 100 + i + 1, texts(g)(i))
                Next
            Next
            Return groups
        End Get
    End Property

    ''' <summary>
    ''' The text of an alarm number, or the number itself when no group holds it.
    ''' </summary>
    Public Function GetAlarmValue(ByVal alarmNo As Integer) As String
        For Each group In PLCAlarmStr
            If group.ContainsKey(alarmNo) Then Return group(alarmNo)
        Next
        Return CStr(alarmNo)
    End Function

    ''' <summary>
    ''' Data types of a custom display (Frm_PLC_CustomDis), the order of UC_PLC_CustomDis.Counts.
    ''' </summary>
    Public CustomDis_C As String() = {"变量", "计数器", "定时器", "通信量"}
    Public CustomDis_TW As String() = {"變數", "計數器", "定時器", "通信量"}
    Public CustomDis_E As String() = {"Variable", "Counter", "Timer", "Comm. value"}

    ''' <summary>
    ''' What each of the 20 functions does when an output triggers it (PLC_Function_Data).
    ''' </summary>
    Public Str_Function_C As String() = {"无", "远程启动", "远程停机", "自动模式", "手动模式", "合发电开关", "分发电开关", "合市电开关", "分市电开关", "报警复位", "灯测试", "禁止停机"}
    Public Str_Function_TW As String() = {"無", "遠程啟動", "遠程停機", "自動模式", "手動模式", "合發電開關", "分發電開關", "合市電開關", "分市電開關", "報警復位", "燈測試", "禁止停機"}
    Public Str_Function_E As String() = {"None", "Remote start", "Remote stop", "Auto mode", "Manual mode", "Close gen switch", "Open gen switch", "Close mains switch", "Open mains switch", "Reset alarms", "Lamp test", "Inhibit shutdown"}

    ''' <summary>
    ''' Texts in the PLC data are GB2312 bytes.
    ''' </summary>
    Private ReadOnly TextEncoding As System.Text.Encoding = System.Text.Encoding.GetEncoding(936)

    ''' <summary>
    ''' The text held in count bytes of data from start on, up to the first 0 (padding spaces
    ''' included).
    ''' </summary>
    Public Function stringFromConfig_PLC(ByVal start As Integer, ByVal data As Byte(), ByVal count As Integer) As String
        Dim n As Integer = 0
        While n < count AndAlso data(start + n) <> 0
            n += 1
        End While
        Return TextEncoding.GetString(data, start, n)
    End Function

    ''' <summary>
    ''' Writes text into count bytes of data from start on: cut after the last whole character
    ''' that fits, padded with spaces.
    ''' </summary>
    Public Sub string2Config_PLC(ByVal text As String, ByVal start As Integer, ByVal data As Byte(), ByVal count As Integer)
        Dim b As Byte() = TextEncoding.GetBytes(text)
        While b.Length > count
            text = text.Substring(0, text.Length - 1)
            b = TextEncoding.GetBytes(text)
        End While
        For i As Integer = 0 To count - 1
            If i < b.Length Then
                data(start + i) = b(i)
            Else
                data(start + i) = 32
            End If
        Next
    End Sub

    ''' <summary>
    ''' Lays out the 20 rows of a PLC data dialog in two columns of ten: a label (name and number)
    ''' and its control.
    ''' </summary>
    Public Sub AddRows(ByVal panel As TableLayoutPanel, ByVal name As String, ByVal controls As Control())
        panel.Controls.Clear()
        For i As Integer = 0 To controls.Length - 1
            Dim lbl As New Label
            lbl.Text = name & (i + 1)
            lbl.AutoSize = True
            lbl.Anchor = AnchorStyles.Left
            panel.Controls.Add(lbl, (i \ 10) * 2, i Mod 10)
            panel.Controls.Add(controls(i), (i \ 10) * 2 + 1, i Mod 10)
        Next
    End Sub

    ''' <summary>
    ''' Editors of a dialog's words (0 to 65535), showing data.
    ''' </summary>
    Public Function WordEditors(ByVal data As UShort()) As NumericUpDown()
        Dim nums(data.Length - 1) As NumericUpDown
        For i As Integer = 0 To data.Length - 1
            nums(i) = New NumericUpDown
            nums(i).Maximum = 65535
            nums(i).Value = data(i)
        Next
        Return nums
    End Function

    Public Sub SaveWords(ByVal nums As NumericUpDown(), ByVal data As UShort())
        For i As Integer = 0 To data.Length - 1
            data(i) = nums(i).Value
        Next
    End Sub

    ''' <summary>
    ''' The list of a three-language table in the current language.
    ''' </summary>
    Public Function LangList(ByVal C As String(), ByVal TW As String(), ByVal E As String()) As String()
        If Language = _Language.CN Then Return C
        If Language = _Language.TW Then Return TW
        Return E
    End Function

    Public Function LangStr(ByVal C As String(), ByVal TW As String(), ByVal E As String(), ByVal index As Integer) As String
        Return LangList(C, TW, E)(index)
    End Function

    ''' <summary>
    ''' Fills a box with the list of the current language.
    ''' </summary>
    Public Sub AddComboItem(ByVal combo As ComboBox, ByVal C As String(), ByVal TW As String(), ByVal E As String())
        combo.Items.Clear()
        combo.Items.AddRange(LangList(C, TW, E))
    End Sub

    ''' <summary>
    ''' Fills a box with two lists of the current language, the second after the first.
    ''' </summary>
    Public Sub AddComboItem1(ByVal combo As ComboBox, ByVal C1 As String(), ByVal TW1 As String(), ByVal E1 As String(), ByVal C2 As String(), ByVal TW2 As String(), ByVal E2 As String())
        AddComboItem(combo, C1, TW1, E1)
        combo.Items.AddRange(LangList(C2, TW2, E2))
    End Sub
#End Region

End Module
