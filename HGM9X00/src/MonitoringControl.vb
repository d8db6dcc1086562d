''' <summary>
''' The state of the connected controller as the live pages show it.
''' </summary>
Module MonitoringControl

    ''' <summary>The connected model's name, "HGM" and RealTimeData(170), e.g. "HGM9520".</summary>
    Public ConName As String = ""

    ''' <summary>The transfer switch's state by RealTimeData(146).</summary>
    Public ATSState_C() As String = {"断开", "发电合闸延时", "发电合闸", "市电合闸延时", "市电合闸", "转换间隔"}
    Public ATSState_TW() As String = {"斷開", "發電合閘延時", "發電合閘", "市電合閘延時", "市電合閘", "轉換間隔"}
    Public ATSState_E() As String = {"Open", "Gen close delay", "Gen closed", "Mains close delay", "Mains closed", "Transfer rest"}

    ''' <summary>Bit of RealTimeData(35) for each input's state.</summary>
    Public Enum JianKong36
        输入口1状态 = 1
        输入口2状态
        输入口3状态
        输入口4状态
        输入口5状态
        输入口6状态
        输入口7状态
        输入口8状态
        输入口9状态
        输入口10状态
        输入口11状态
        输入口12状态
        输入口13状态
    End Enum

    ''' <summary>Bit of RealTimeData(37) for each programmable output's state (bits 0 and 1: crank and fuel).</summary>
    Public Enum JianKong38
        可编程输出口1状态 = 2
        可编程输出口2状态
        可编程输出口3状态
        可编程输出口4状态
        可编程输出口5状态
        可编程输出口6状态
    End Enum

    ''' <summary>
    ''' ConName follows the model the controller reports while it answers, and the model in the
    ''' settings while it does not.
    ''' </summary>
    Public Sub Check_MonitoringControl()
        If Com_Err Or ComData_Err Then
            ConName = InitValue(0)
        Else
            ConName = "HGM" & RealTimeData(170)
        End If
    End Sub

    ''' <summary>The name of input function code in the settings' language.</summary>
    Public Function DInItemStr(ByVal code As UShort) As String
        Return SharedFun.GetLanString(code, ConfigControl.Input_C, ConfigControl.Input_TW, ConfigControl.Input_E)
    End Function

    ''' <summary>The name of output function code in the settings' language.</summary>
    Public Function OutItemStr(ByVal code As UShort) As String
        Return SharedFun.GetLanString(code, ConfigControl.Output_C, ConfigControl.Output_TW, ConfigControl.Output_E)
    End Function

    ''' <summary>Bit bit of RealTimeData(word).</summary>
    Public Function BitDataN(ByVal word As Integer, ByVal bit As Integer) As Boolean
        Return SharedFun.BitUshortN(RealTimeData(word), bit)
    End Function

    ''' <summary>A lamp: lit while bit bit of RealTimeData(word) is set.</summary>
    Public Sub LedDisplayN1(ByVal pic As PictureBox, ByVal word As Integer, ByVal bit As Integer)
        If BitDataN(word, bit) Then
            pic.Image = My.Resources.Light
        Else
            pic.Image = My.Resources.ULight
        End If
    End Sub

    ''' <summary>An input's switch: closed while its bit of RealTimeData(word) is set.</summary>
    Public Sub DigitalDisplayN(ByVal pic As PictureBox, ByVal word As Integer, ByVal bit As JianKong36)
        If BitDataN(word, bit) Then
            pic.Image = My.Resources.开关_合
        Else
            pic.Image = My.Resources.开关_断
        End If
    End Sub

End Module
