''' <summary>
''' The main window: the pages in a tree on the left, the page on show in Panel1, its title in
''' Label1 (pages such as Frm_EXPSensorAIN8 copy it).
''' </summary>
Public Class FrmMain

    ''' <summary>Label2's texts: not connected, connected, no answer, bad answer.</summary>
    Private StatusText(3) As String

    Private Sub FrmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Linguister()
        ' Connect has the focus: a tree taking it would select, and so open, its first page before anything is read.
        ActiveControl = Button1
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Names the window and the tree's pages in the settings' language. A page is added with one
    ''' AddPage line here and one Case in TreeView1_AfterSelect that opens it.
    ''' </summary>
    Private Sub Linguister()
        TreeView1.Nodes.Clear()
        If InitValue(1) = "0" Then
            Me.Text = "HGM9X00 配置监控软件"
            Button1.Text = "连接"
            Button2.Text = "断开"
            Button3.Text = "读取配置"
            Button4.Text = "写入配置"
            Button5.Text = "检测更新"
            StatusText = {"未连接", "已连接 ", "通信失败", "数据错误"}
        ElseIf InitValue(1) = "2" Then
            Me.Text = "HGM9X00 配置監控軟件"
            Button1.Text = "連接"
            Button2.Text = "斷開"
            Button3.Text = "讀取配置"
            Button4.Text = "寫入配置"
            Button5.Text = "檢測更新"
            StatusText = {"未連接", "已連接 ", "通信失敗", "數據錯誤"}
        Else
            Me.Text = "HGM9X00 Configuration and Monitoring"
            Button1.Text = "Connect"
            Button2.Text = "Disconnect"
            Button3.Text = "Read config"
            Button4.Text = "Write config"
            Button5.Text = "Check update"
            StatusText = {"Not connected", "Connected ", "No answer", "Bad answer"}
        End If
        ' One AddPage a page, e.g. AddPage("Frm_X", "简体", "繁體", "English")
        AddPage("Frm_Input_9500", "开关量输入口 9-13", "開關量輸入口 9-13", "Digital inputs 9-13")
        AddPage("Frm_实时1", "实时监控", "實時監控", "Live monitor")
        AddPage("Frm_电量显示9560", "HGM9560 电量显示", "HGM9560 電量顯示", "HGM9560 electrical values")
        AddPage("Frm_StateDelay", "延时设置", "延時設置", "Timers")
        AddPage("Frm_AIN8_Minitor", "AIN8模块监测", "AIN8模塊監測", "AIN8 module readings")
        For n As Integer = 1 To 8
            AddPage("Frm_EXPSensorAIN8" & n, "AIN8可编程传感器" & n, "AIN8可編程傳感器" & n, "AIN8 sensor " & n)
        Next
    End Sub

    ''' <summary>Adds the node name to the tree, with the text of the settings' language.</summary>
    Private Sub AddPage(ByVal name As String, ByVal textC As String, ByVal textTW As String, ByVal textE As String)
        If InitValue(1) = "0" Then
            TreeView1.Nodes.Add(name, textC)
        ElseIf InitValue(1) = "2" Then
            TreeView1.Nodes.Add(name, textTW)
        Else
            TreeView1.Nodes.Add(name, textE)
        End If
    End Sub

    ''' <summary>Opens the page of the chosen node; Label1 holds its title first.</summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Label1.Text = e.Node.Text
        ' One Case a page, e.g. Case "Frm_X" : OpenPage(New Frm_X)
        Select Case e.Node.Name
            Case "Frm_Input_9500" : OpenPage(New Frm_Input_9500)
            Case "Frm_实时1" : OpenPage(New Frm_实时1)
            Case "Frm_电量显示9560" : OpenPage(New Frm_电量显示9560)
            Case "Frm_StateDelay" : OpenPage(New Frm_StateDelay)
            Case "Frm_AIN8_Minitor"
                ' The page reads the sensors' types and names from ModConfig.
                ComCmd.RModeConfig = True
                OpenPage(New Frm_AIN8_Minitor)
            Case "Frm_EXPSensorAIN81", "Frm_EXPSensorAIN82", "Frm_EXPSensorAIN83", "Frm_EXPSensorAIN84", "Frm_EXPSensorAIN85", "Frm_EXPSensorAIN86", "Frm_EXPSensorAIN87", "Frm_EXPSensorAIN88"
                ' The page on show saves into the block of the sensor it shows before FlexSensor8 moves on.
                For Each f As Form In OpenPages()
                    f.Close()
                Next
                FlexSensor8 = CInt(Strings.Right(e.Node.Name, 1)) - 1
                OpenPage(New Frm_EXPSensorAIN8)
        End Select
    End Sub

    ''' <summary>
    ''' Shows page inside Panel1 in place of the page on show, which is closed first, so that it
    ''' saves its values into IndataConfig.
    ''' </summary>
    Public Sub OpenPage(ByVal page As Form)
        For Each f As Form In OpenPages()
            f.Close()
        Next
        page.TopLevel = False
        page.FormBorderStyle = FormBorderStyle.None
        page.Location = New Point(0, 0)
        Panel1.Controls.Add(page)
        page.Show()
    End Sub

    ''' <summary>
    ''' Each open page reloads from IndataConfig (ReadWriteFlag True) or saves into it (False) when its
    ''' Enabled changes; it is changed twice so the page stays usable.
    ''' </summary>
    Public Sub TogglePages()
        For Each f As Form In OpenPages()
            f.Enabled = Not f.Enabled
            f.Enabled = Not f.Enabled
        Next
    End Sub

    ''' <summary>The pages open in Panel1.</summary>
    Public Function OpenPages() As List(Of Form)
        Dim l As New List(Of Form)
        For Each c As Control In Panel1.Controls
            If TypeOf c Is Form Then l.Add(c)
        Next
        Return l
    End Function

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Mod_Communication.ComTick()
        If Not ComConnected Then
            Label2.Text = StatusText(0)
        ElseIf Com_Err Then
            ' Through the cloud, what the service said follows (a modem not registered, locked, ...).
            Label2.Text = StatusText(2) & " " & Link_ErrorText
        ElseIf ComData_Err Then
            Label2.Text = StatusText(3)
        Else
            Label2.Text = StatusText(1) & MonitoringControl.ConName
        End If
    End Sub

    ''' <summary>Connect, by TCP or by the cloud as the settings say.</summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ComConnect()
    End Sub

    ''' <summary>Closing unlocks the cloud modem for the next start.</summary>
    Private Sub FrmMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If ComConnected Then ComDisconnect()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ComDisconnect()
    End Sub

    ''' <summary>Read the configuration; the open pages reload when it has come.</summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ComCmd.ReadConfig = True
    End Sub

    ''' <summary>Write the configuration; the open pages save into IndataConfig first.</summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ComCmd.WriteConfig = True
    End Sub

    ''' <summary>The update check on demand: the dialog stays open and reports the outcome.</summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Define.Click_OnLineUpdate = True
        Dim f As New Frm_UpDate
        f.ShowDialog(Me)
    End Sub

End Class
