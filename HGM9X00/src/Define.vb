''' <summary>
''' The program-wide state of HGM9X00: the settings, the live registers, the configuration as read
''' from the controller and as being edited, and the requests to the link (Mod_Communication).
''' </summary>
Module Define

    ''' <summary>
    ''' The settings (Common.ReadInitValue): (0) model name such as "HGM9520", (1) language code,
    ''' 0 简体中文, 1 English, 2 繁體中文, (2) controller address, (3) controller port, (4) Cloud_Flag
    ''' "1" / "0", (5) cloud server address, (6) update reminder "1" / "0", (7) cloud modem ID,
    ''' (8) update XML address, (9) update package address stem, (10) update ping host.
    ''' </summary>
    Public InitValue(10) As String
    ''' <summary>True when the user asked for the update check from FrmMain.</summary>
    Public Click_OnLineUpdate As Boolean
    ''' <summary>
    ''' True: a page that sees its Enabled change reloads from IndataConfig; False: it saves into it.
    ''' </summary>
    Public ReadWriteFlag As Boolean

    ''' <summary>The live registers; 170 is the model code, e.g. 9520.</summary>
    Public RealTimeData(213) As UShort
    ''' <summary>The readings of the eight AIN8 expansion sensors.</summary>
    Public RealTimeData_AIN8(7) As UShort
    ''' <summary>
    ''' The configuration as read from the controller. AIN8 names end at 3305; the names of inputs
    ''' 1 to 13 follow from Config_InputName, then those of programmable sensors 1 and 2.
    ''' </summary>
    Public ModConfig(3459) As UShort
    ''' <summary>
    ''' The configuration being edited. Pages store list indices, track bar values, Long values and
    ''' 1 / 0 in it.
    ''' </summary>
    Public IndataConfig(3459) As Long
    ''' <summary>The controller does not answer.</summary>
    Public Com_Err As Boolean
    ''' <summary>The controller answers, but not with a valid reply.</summary>
    Public ComData_Err As Boolean

    ''' <summary>Requests to the link; it clears each flag when the job is done.</summary>
    Public Structure _ComCmd
        ''' <summary>Read the configuration into ModConfig.</summary>
        Dim RModeConfig As Boolean
        ''' <summary>Read the configuration into ModConfig, IndataConfig and Config_string, and reload the pages.</summary>
        Dim ReadConfig As Boolean
        ''' <summary>Save the pages into IndataConfig and write it to the controller.</summary>
        Dim WriteConfig As Boolean
        ''' <summary>Switch the output of bit RemoteOutBit in RealTimeData(37) on or off (RemoteOutOn).</summary>
        Dim RemoteOut As Boolean
        Dim RemoteOutBit As Integer
        Dim RemoteOutOn As Boolean
    End Structure
    Public ComCmd As _ComCmd

    ''' <summary>The names as the pages edit them.</summary>
    Public Structure _Config_string
        Dim 开关量输入口1显示字符串 As String
        Dim 开关量输入口2显示字符串 As String
        Dim 开关量输入口3显示字符串 As String
        Dim 开关量输入口4显示字符串 As String
        Dim 开关量输入口5显示字符串 As String
        Dim 开关量输入口6显示字符串 As String
        Dim 开关量输入口7显示字符串 As String
        Dim 开关量输入口8显示字符串 As String
        Dim 开关量输入口9显示字符串 As String
        Dim 开关量输入口10显示字符串 As String
        Dim 开关量输入口11显示字符串 As String
        Dim 开关量输入口12显示字符串 As String
        Dim 开关量输入口13显示字符串 As String
        Dim 扩展AIN8模块可编程传感器1显示字符串 As String
        Dim 扩展AIN8模块可编程传感器2显示字符串 As String
        Dim 扩展AIN8模块可编程传感器3显示字符串 As String
        Dim 扩展AIN8模块可编程传感器4显示字符串 As String
        Dim 扩展AIN8模块可编程传感器5显示字符串 As String
        Dim 扩展AIN8模块可编程传感器6显示字符串 As String
        Dim 扩展AIN8模块可编程传感器7显示字符串 As String
        Dim 扩展AIN8模块可编程传感器8显示字符串 As String
    End Structure
    Public Config_string As _Config_string

    ''' <summary>
    ''' The characters a name can hold beyond single bytes, taken end to end: character n of the
    ''' three tables is stored as the two bytes 250 + n \ 256 and n Mod 256.
    ''' </summary>
    Public StrWord As String = "温度压力液位油水燃气进排出口冷却机发电市开关量输入传感器备用转速频率电压流功率启动停止故障报警紧急自定义空滤燃油箱泵风扇加热润滑"
    Public OtherStrWord As String = "（）：，、－＋％℃"
    Public LabelStrWord As String = "一二三四五六七八九十高低左右前后上下"

    ''' <summary>Register of RealTimeData(0); the live block is read in two requests.</summary>
    Public Const RealTimeData_Addr As UShort = 200
    ''' <summary>Register of RealTimeData_AIN8(0).</summary>
    Public Const RealTimeData_AIN8_Addr As UShort = 420
    ''' <summary>Register of ModConfig(0); the whole configuration follows in order.</summary>
    Public Const ModConfig_Addr As UShort = 1000
    ''' <summary>ModConfig index of the name of input 1; each name is 10 words.</summary>
    Public Const Config_InputName As Integer = 3310
    ''' <summary>ModConfig index of the name of AIN8 sensor 1; each name is 10 words.</summary>
    Public Const Config_AIN8Name As Integer = 2880
    ''' <summary>ModConfig index of the name of programmable sensor 1 (Frm_实时1); sensor 2's follows.</summary>
    Public Const Config_SensorName As Integer = 3440

    ''' <summary>
    ''' The words of inputs 9 to 13 as offsets from IndataConfig(504): each input has a 15-word
    ''' block, input n from 15 (n - 1): function, active type, active range, action, delay (0.1 s).
    ''' </summary>
    Public Enum HGM7200_Config_Input
        开关量输入口9设置 = 120
        开关量输入口9有效类型 = 121
        开关量输入口9有效范围 = 122
        开关量输入口9有效动作 = 123
        开关量输入口9输入延时 = 124
        开关量输入口10设置 = 135
        开关量输入口10有效类型 = 136
        开关量输入口10有效范围 = 137
        开关量输入口10有效动作 = 138
        开关量输入口10输入延时 = 139
        开关量输入口11设置 = 150
        开关量输入口11有效类型 = 151
        开关量输入口11有效范围 = 152
        开关量输入口11有效动作 = 153
        开关量输入口11输入延时 = 154
        开关量输入口12设置 = 165
        开关量输入口12有效类型 = 166
        开关量输入口12有效范围 = 167
        开关量输入口12有效动作 = 168
        开关量输入口12输入延时 = 169
        开关量输入口13设置 = 180
        开关量输入口13有效类型 = 181
        开关量输入口13有效范围 = 182
        开关量输入口13有效动作 = 183
        开关量输入口13输入延时 = 184
    End Enum
    ''' <summary>Cleared when Frm_Input_9500 opens.</summary>
    Public InputFlag As Boolean

    ''' <summary>
    ''' RealTimeData index of the HGM9560's first electrical word (Frm_电量显示9560). From it, in order
    ''' (signed; 7FFF and 7FFE are "++++" and "####"):
    '''  +0 to +5 mains UA, UB, UC, UAB, UBC, UCA (V); +6 mains frequency (0.01 Hz);
    '''  +7 to +12 generator UA, UB, UC, UAB, UBC, UCA (V); +13 generator frequency (0.01 Hz);
    '''  +14 to +16 load current A, B, C (0.1 A); +17 to +19 active power A, B, C (0.1 kW);
    '''  +20 to +22 reactive power A, B, C (0.1 kvar); +23 to +25 apparent power A, B, C (0.1 kVA);
    '''  +26 to +28 power factor A, B, C (0.01); +29 total active power (0.1 kW); +30 total reactive
    '''  power (0.1 kvar); +31 total apparent power (0.1 kVA); +32 total power factor (0.01).
    ''' The energies are the live monitor's words (Frm_实时1): RealTimeData(156, 157) kWh and
    ''' (158, 159) kvarh, in 0.1, low word first.
    ''' </summary>
    Public Const RT_电量9560 As Integer = 44

    ''' <summary>The eight programmable sensors of the AIN8 expansion module; the value is the sensor number minus 1.</summary>
    Public Enum FlexibleSensor_Num8
        扩展AIN8模块可编程传感器1
        扩展AIN8模块可编程传感器2
        扩展AIN8模块可编程传感器3
        扩展AIN8模块可编程传感器4
        扩展AIN8模块可编程传感器5
        扩展AIN8模块可编程传感器6
        扩展AIN8模块可编程传感器7
        扩展AIN8模块可编程传感器8
    End Enum
    ''' <summary>The sensor Frm_EXPSensorAIN8 edits; its block is IndataConfig(2600 + 35 * FlexSensor8).</summary>
    Public FlexSensor8 As FlexibleSensor_Num8

    ''' <summary>Frm_curve8's title, set by the page that opens it.</summary>
    Public Curve_Caption As String
    ''' <summary>Frm_curve8's value unit: 0 temperature (°C), 1 pressure (kPa), 3 fuel (m³/h).</summary>
    Public Curve_Type As Integer
    ''' <summary>The opening page's curve list: index 0 no curve, 1 the user curve, others built in, by name.</summary>
    Public Curve_CommBox As ComboBox
    ''' <summary>
    ''' The user curve of AIN8 sensor n, in its block's spare words: point k (0 to 7) at
    ''' IndataConfig(2600 + 35 n + Curve_UserPoints + 2 k) (resistance, Ω), its value (signed) in
    ''' the word after it.
    ''' </summary>
    Public Const Curve_UserPoints As Integer = 19

End Module
