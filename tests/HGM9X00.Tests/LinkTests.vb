Imports HGM9X00
Imports StandIns

''' <summary>Mod_Communication against the controller stand-in on 127.0.0.1 and a free port.</summary>
Public Class LinkTests
    Implements IDisposable

    Private ReadOnly ctl As New Controller("HGM9520")

    Public Sub New()
        Link_SetCloud(False, "", "")
        Link_IP = "127.0.0.1"
        Link_Port = CUShort(ctl.Start())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ComDisconnect()
        ctl.Stop()
    End Sub

    <Fact>
    Public Sub Polling_FillsRealTimeData_ThenComErr_WhenTheControllerStops()
        Assert.True(ComConnect())
        ' Connecting already reads the controller: RealTimeData(170) holds 9520, and the model
        ' text lands in ConName and InitValue(0).
        Assert.Equal(CUShort(9520), RealTimeData(170))
        Assert.Equal("HGM9520", MonitoringControl.ConName)
        Assert.Equal("HGM9520", InitValue(0))
        ' RealTimeData is indexed from RealTimeData_Addr, so register RealTimeData_Addr + 5 shows
        ' up as RealTimeData(5) after one ComTick.
        ctl.Registers(RealTimeData_Addr + 5) = 1234
        ComTick()
        Assert.Equal(CUShort(1234), RealTimeData(5))
        Assert.False(Com_Err)
        ctl.Stop()
        ComTick()
        Assert.True(Com_Err)
    End Sub

    <Fact>
    Public Sub WriteConfig_ThenReadConfig_ReturnsTheWrittenWords()
        Assert.True(ComConnect())
        ' ReadConfig first loads the controller's configuration, which the three edits below then
        ' change before WriteConfig sends it.
        Assert.True(ReadConfig())
        IndataConfig(41) = 1800
        IndataConfig(2600) = 3
        Config_string.开关量输入口1显示字符串 = "Oil 压力"
        Assert.True(WriteConfig())
        Assert.Equal(CUShort(1800), ctl.Registers(ModConfig_Addr + 41))
        ' Both arrays are emptied so the second ReadConfig can only get 1800 and 3 back from the
        ' controller.
        Array.Clear(ModConfig, 0, ModConfig.Length)
        Array.Clear(IndataConfig, 0, IndataConfig.Length)
        Assert.True(ReadConfig())
        Assert.Equal(CUShort(1800), ModConfig(41))
        Assert.Equal(3L, IndataConfig(2600))
        Dim name(9) As UShort
        ' The ten words at Config_InputName must equal EncodeName of the text, so WriteConfig
        ' encodes the Config_string names into ModConfig.
        Array.Copy(ModConfig, Config_InputName, name, 0, 10)
        Assert.Equal(EncodeName("Oil 压力"), name)
    End Sub

    <Fact>
    Public Sub Cloud_UnknownModem_StateLabelSaysWhy_UntilTheModemIsKnown()
        ' InitValue(1) = "1" and English make Label2 use the English texts compared below.
        InitValue(1) = "1"
        NorleNix.Common.Language = NorleNix.Common._Language.English
        Dim cloud As New CloudService(ctl, "10001")
        Dim url As String = "http://127.0.0.1:" & cloud.Start() & "/"
        Dim main As FrmMain = HGM9X00.My.MyProject.Forms.FrmMain
        Try
            Link_SetCloud(True, url, "99999")
            main.Show()
            main.Button1.PerformClick()
            Dim t As Long = Environment.TickCount
            While main.Label2.Text <> "No answer Modem is not registered " AndAlso Environment.TickCount - t < 5000
                Application.DoEvents()
            End While
            Assert.Equal("No answer Modem is not registered ", main.Label2.Text)
            ' Button1 is not pressed again; the program keeps retrying and reaches the known modem
            ' on its own, within the same ten seconds counted from t.
            Link_SetCloud(True, url, "10001")
            While main.Label2.Text <> "Connected HGM9520" AndAlso Environment.TickCount - t < 10000
                Application.DoEvents()
            End While
            Assert.Equal("Connected HGM9520", main.Label2.Text)
        Finally
            main.Close()
            cloud.Stop()
        End Try
    End Sub

End Class
