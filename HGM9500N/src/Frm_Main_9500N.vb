Imports NorleNix.Common

''' <summary>
''' The 9500N's main window: reads the settings beside the exe, builds the configuration blocks,
''' connects to the controller, drives the link from its timer and opens the pages.
''' </summary>
Public Class Frm_Main_9500N

    ''' <summary>The settings file beside the exe, one "name=value" line each.</summary>
    Public SettingsFile As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "HGM9500N.ini")

    Private Sub Frm_Main_9500N_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ReadSettings()
        SetInitvalue()
        Linguister()
    End Sub

    ''' <summary>The language into NorleNix.Common.Language, the rest into the link.</summary>
    Public Sub ReadSettings()
        ' The defaults, then the file's values over them.
        Dim s As String() = {"0", "127.0.0.1", "5020", "0", "", ""}
        ReadSettingsFile(SettingsFile, New String() {"Language", "IP", "Port", "Cloud_Flag", "CloudServer_URL", "YunMaoID"}, s)
        Language = CType(Val(s(0)), _Language)
        Link_IP = s(1)
        Link_Port = CUShort(Val(s(2)))
        Link_SetCloud(s(3) = "1", s(4), s(5))
    End Sub

    Private Sub Btn_Connect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Connect.Click
        Com_Err = Not Link_Connect()
        Tmr_Com.Enabled = True
        Btn_Connect.Enabled = False
        Btn_Disconnect.Enabled = True
        ShowState()
    End Sub

    Private Sub Btn_Disconnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Disconnect.Click
        Tmr_Com.Enabled = False
        Link_Disconnect()
        Com_Err = True
        Btn_Connect.Enabled = True
        Btn_Disconnect.Enabled = False
        ShowState()
    End Sub

    Private Sub Tmr_Com_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tmr_Com.Tick
        Com_Work()
        ShowState()
    End Sub

    Private Sub Btn_Calibrate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Calibrate.Click
        ShowPage(New Frm_Calibrate_VoltCurrent)
    End Sub

    Private Sub Btn_PLC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_PLC.Click
        ShowPage(New Frm_PLC)
    End Sub

    ''' <summary>One page at a time: the one shown is fr.</summary>
    Private Sub ShowPage(ByVal f As Form)
        If fr IsNot Nothing Then fr.Close()
        fr = f
        fr.Show()
    End Sub

    Private Sub Frm_Main_9500N_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Tmr_Com.Enabled = False
        Link_Disconnect()
    End Sub

    Private Sub ShowState()
        If Com_Err Or ComData_Err Then
            ' Through the cloud, what the service said follows (a modem not registered, locked, ...).
            Lbl_State.Text = Info(ParaSet_9500N.info_Text.未连接) & " " & Link_ErrorText
        Else
            Lbl_State.Text = Info(ParaSet_9500N.info_Text.已连接)
        End If
    End Sub

    Public Sub Linguister()
        If Language = _Language.CHINA Then  '中文
            Btn_Connect.Text = "连接"
            Btn_Disconnect.Text = "断开"
            Btn_Calibrate.Text = "电压电流校准"
            Btn_PLC.Text = "PLC编辑"
        ElseIf Language = _Language.ENGLISH Then    '英语
            Btn_Connect.Text = "Connect"
            Btn_Disconnect.Text = "Disconnect"
            Btn_Calibrate.Text = "Calibration"
            Btn_PLC.Text = "PLC editor"
        Else
            Btn_Connect.Text = "連接"
            Btn_Disconnect.Text = "斷開"
            Btn_Calibrate.Text = "電壓電流校準"
            Btn_PLC.Text = "PLC編輯"
        End If
        ShowState()
    End Sub

End Class
