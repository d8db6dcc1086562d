''' <summary>
''' Declares process-wide shared state as public module members: buffers of register values, flags,
''' configuration packages, record arrays, structures and enums. A VB Module's members are shared
''' and reachable without qualification, so each field here is one value for the whole process. The
''' module has no procedures, so nothing here sets the order in which these fields are filled or
''' read. The BigConfig fields, unbounded arrays and structure-typed fields keep their default
''' values until something assigns them.
''' </summary>
Module Define_9500N


#Region "全局变量定义"

    Public WorkNum As Byte = 1
    Public ReadWriteFlag As Boolean
    Public RemoteContorlFlag As Byte = 1
    ''' <summary>
    ''' Declared without bounds, so it is Nothing until it is ReDim'd or assigned; check for Nothing
    ''' before indexing it.
    ''' </summary>
    Public InData() As UShort
    ''' <summary>
    ''' VB array bounds are upper indices, so this holds 120 elements (0 to 119). Likewise
    ''' RealTimeData and JZSJData hold 25 each, and RealTimeDateExp holds 23.
    ''' </summary>
    Public RealTimeByteData(119) As UShort
    Public RealTimeData(24) As UShort
    Public RealTimeDateExp(22) As UShort

    Public Tmr_Rxd_Flag As Boolean                     '定时器的标志
    Public JZDataBuf() As Long
    Public JZSJData(24) As UShort

    Public ReadModdataCount As Integer '计数器，记读取谋次数

    Public OtherStrWord As String                  '中文值
    Public OtherStrAsc As String                   ' 文值
    Public LabelStrWord As String                  '自定义标签中文
    Public MenuString As String                   '菜单ID

    ''' <summary>
    ''' The Integer 0 is implicitly converted, so the string starts as "0" rather than empty.
    ''' </summary>
    Public ModuleType As String = 0                '模块类型
    Public ModuleSoftware As UShort = 0            '软件版本
    Public ModuleYear As UShort = 0                '年
    Public ModuleMonth As UShort = 0               '月
    Public ModuleDay As UShort = 0                 '日
    Public ByteNum As String = ""                  '电网制式
    Public NowWriteZK As Boolean = False
    ''' <summary>
    ''' The list is created empty when the module initializes. The separate BigConfig_* fields below
    ''' are not added to it here.
    ''' </summary>
    Public BigConfigList As List(Of BigConfig) = New List(Of BigConfig)
    Public BigConfig_Mains As BigConfig    '市电关系包
    Public BigConfig_Timer As BigConfig    '定时器的逻辑包
    Public BigConfig_Engine As BigConfig   '发动机信息设置包
    Public BigConfig_Gen As BigConfig     '发电性能设置包
    Public BigConfig_Load As BigConfig     ' 负载性能设置包
    Public BigConfig_Switch As BigConfig   '  控制开关设置包
    Public BigConfig_Start As BigConfig    ' 模块保护包
    Public BigConfig_Sensor As BigConfig     ' 模块参数标定包
    Public BigConfig_Input As BigConfig   ' 模块开关量包
    Public BigConfig_Output As BigConfig    ' 模块继电器输出包
    Public BigConfig_Content1 As BigConfig     ' 内容设置1
    Public BigConfig_Content2 As BigConfig    '   内容设置2
    Public BigConfig_Content3 As BigConfig
    Public BigConfig_Sync As BigConfig
    Public BigConfig_EXPInput As BigConfig
    Public BigConfig_EXPOutput As BigConfig
    Public BigConfig_EXPAIN8 As BigConfig
    Public BigConfig_EXPAIN24_1 As BigConfig
    Public BigConfig_EXPAIN24_2 As BigConfig
    Public BigConfig_Module As BigConfig

    Public InputPassword As Integer = -1
    Public TempContrPassword As String = ""

    Public ReadValueFlag As Boolean = False   '以十进制方式设定

    ''' <summary>
    ''' Members declared with Dim inside a Structure are public. Because ComCmd_Loc is a value-type
    ''' field, all four flags start False.
    ''' </summary>
    Public Structure Cmd_Loc
        Dim ReadExpConfig As Boolean
        Dim ReadAIN8Config As Boolean
        Dim ReadAIN24Config As Boolean
        Dim EditPLC As Boolean

    End Structure
    Public ComCmd_Loc As Cmd_Loc
    Public Structure _Config_string
        Dim 传感器1字符串 As String
    End Structure
    Public Config_string As _Config_string
    Public Structure Curve
        ''' <summary>
        ''' The Points array is Nothing until it is assigned, so DisCurve starts with no points.
        ''' </summary>
        Dim Points() As System.Drawing.Point
    End Structure
    Public DisCurve As Curve

#End Region


#Region "9500N自定义曲线"

    ''' <summary>
    ''' Members number from 0 in order: 自定义电阻曲线 = 0 through 无功输出曲线kvar = 5.
    ''' </summary>
    Enum _Curve_DefineName As Integer
        自定义电阻曲线
        自定义4_20mA
        自定义0_5V
        自定义电流电压曲线
        有功输出曲线kW
        无功输出曲线kvar
    End Enum

    ''' <summary>
    ''' Values run 0 to 3, with 温度 = 0 and 流量 = 3.
    ''' </summary>
    Enum _Curve_Type As Integer
        温度 ' 只有温度可以测正温度系数的电阻
        油压  ' 电阻  电流   电压
        液位  ' 电阻  电流   电压
        流量
    End Enum

    Public Structure _CurveDefine

        Dim Curve_Pro As Boolean
        Dim Curve_Pro_BaseX As Int32
        Dim Curve_Pro_BaseY As Int32

        Dim Curve_Type As _Curve_Type

        Dim Curve_User As Boolean  '  自定义曲线使能
        Dim Curve_DefineName As _Curve_DefineName '  自定义曲线名称

        Dim Curve_Index As Byte   '  曲线序号 0 1代表1号2号曲线
        Dim Curve_Name As String  ' 曲线名字
        Dim Curve_Caption As String

    End Structure
    Public CurveDefine As _CurveDefine
#End Region


#Region "9500N通用命令定义"
    ''' <summary>
    ''' &amp;H2710 is 10000 decimal, and MoreEventAddr below, &amp;H7530, is 30000.
    ''' </summary>
    Public Const EventAddr As UInteger = &H2710
    Public Structure _EventRecord
        Dim EventType As String
        Dim EventItem As String
        Dim EventDate As String
        Dim EventTime As String
        Dim MoreEvent_SmallAddr As UInteger
        Dim Remark As String
    End Structure
    ''' <summary>
    ''' The array is unbounded and stays Nothing until it is sized.
    ''' </summary>
    Public EventRecord() As _EventRecord
    Public selectID As Int32
    Public IFWriteContrPassword As Boolean
    Public ModPassword As UShort

#End Region


#Region "9500多记录事件定义"
    Public Const MoreEventAddr As UInteger = &H7530
    Public Structure _MoreEventRecord

        Dim 市电UA As String
        Dim 市电UB As String
        Dim 市电UC As String
        Dim 市电UAB As String
        Dim 市电UBC As String
        Dim 市电UCA As String
        Dim 市电频率 As String
        Dim 发电UA As String
        Dim 发电UB As String
        Dim 发电UC As String
        Dim 发电UAB As String
        Dim 发电UBC As String
        Dim 发电UCA As String
        Dim 发电频率 As String
        Dim A相电流 As String
        Dim B相电流 As String
        Dim C相电流 As String
        Dim 水温温度值 As String
        Dim 油压值 As String
        Dim 液位值 As String
        Dim 转速 As String
        Dim 电池电压 As String
        Dim 有功功率 As String
        Dim 无功功率 As String
    End Structure

    ''' <summary>
    ''' Members number from 0, so 总数 equals 6, the count of the six items before it.
    ''' </summary>
    Enum enum_MoreEventRecord_Big
        历史记录数目
        最新记录标号
        事件
        年月
        日时
        分秒
        总数
    End Enum
    ''' <summary>
    ''' Each power value takes two items, low and high (有功功率L = 22, 有功功率H = 23, 无功功率L = 24, 无功功率H =
    ''' 25). The structure above keeps only one string per power. With four reserved items at 26 to
    ''' 29, 总数 equals 30.
    ''' </summary>
    Enum enum_MoreEventRecord_Small
        市电UA
        市电UB
        市电UC
        市电UAB
        市电UBC
        市电UCA
        市电频率
        发电UA
        发电UB
        发电UC
        发电UAB
        发电UBC
        发电UCA
        发电频率
        A相电流
        B相电流
        C相电流
        水温温度值
        油压值
        液位值
        转速
        电池电压
        有功功率L
        有功功率H
        无功功率L
        无功功率H
        保留1
        保留2
        保留3
        保留4
        总数

    End Enum


    ''' <summary>
    ''' Both record arrays start as Nothing until they are sized elsewhere in the program.
    ''' </summary>
    Public MoreEventRecord() As _MoreEventRecord
    Public MoreEventRecord_SmallAddr As UInteger

#End Region

#Region "9500传感器定义"

    ''' <summary>
    ''' NormalSensor = 0, EXPAIN24_1 = 1, EXPAIN24_2 = 2, EXPAIN8 = 3.
    ''' </summary>
    Enum _SensorType As Integer
        NormalSensor
        EXPAIN24_1
        EXPAIN24_2
        EXPAIN8

    End Enum
    Public SensorType As _SensorType

    ''' <summary>
    ''' The first member is sensor 15 with value 0, so a member's value is its sensor number minus
    ''' 15. For example, sensor 24 gives 9, and 总数 equals 10.
    ''' </summary>
    Public Enum _FlexibleSensor_Num
        扩展AIN24可编程传感器15
        扩展AIN24可编程传感器16
        扩展AIN24可编程传感器17
        扩展AIN24可编程传感器18
        扩展AIN24可编程传感器19
        扩展AIN24可编程传感器20
        扩展AIN24可编程传感器21
        扩展AIN24可编程传感器22
        扩展AIN24可编程传感器23
        扩展AIN24可编程传感器24
        总数

    End Enum
    Public FlexSensor_Num As _FlexibleSensor_Num

    ''' <summary>
    ''' Numbering starts at 0 for sensor 1, so sensor n has value n − 1 and 总数 equals 8.
    ''' </summary>
    Public Enum _FlexibleSensor_Num8
        扩展AIN8可编程传感器1
        扩展AIN8可编程传感器2
        扩展AIN8可编程传感器3
        扩展AIN8可编程传感器4
        扩展AIN8可编程传感器5
        扩展AIN8可编程传感器6
        扩展AIN8可编程传感器7
        扩展AIN8可编程传感器8
        总数
    End Enum
    Public FlexSensor8 As _FlexibleSensor_Num8

#End Region

#Region "         "


    Public StrWordUcode As String                   '中文码
    Public LabelStrWordUcode As String                   '自定码
    ''' <summary>
    ''' These Boolean flags all start False, since none has an initializer.
    ''' </summary>
    Public WStrWordUcodeFlag As Boolean           ' 写入值得中文码标志
    Public OtherStrWordUcode As String                   '中文码
    Public OtherStrAscUcode As String                   '中文码
    Public WriteChinese As Boolean                ' 写中文标志
    Public WriteOther As Boolean                 '  其他语言
    Public ReturnFlag As Boolean                  ' 退出标志
    Public StrWord As String                 ' 传回的中文包
#End Region

End Module
