Imports HGM9X00
Imports StandIns

''' <summary>Frm_StateDelay (timers) with the configuration read from the controller stand-in, and DisTime.</summary>
Public Class Frm_StateDelayTests
    Implements IDisposable

    ''' <summary>
    ''' A new Controller for each test. Dispose closes the link and stops it.
    ''' </summary>
    Private ReadOnly ctl As New Controller("HGM9520")

    Public Sub New()
        InitValue(0) = "HGM9520"
        InitValue(1) = "0"
        Link_SetCloud(False, "", "")
        Link_IP = "127.0.0.1"
        Link_Port = CUShort(ctl.Start())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ComDisconnect()
        ctl.Stop()
    End Sub

    <Fact>
    Public Sub ShowsTheControllersTimers_AndSavesEditsToTheirWords()
        Assert.True(ComConnect())
        Assert.True(ReadConfig())
        ' ReadWriteFlag is set True before the page is built, so showing it is a load from the
        ' table just read.
        ReadWriteFlag = True
        Dim page As New Frm_StateDelay
        page.Show()
        Application.DoEvents()
        Assert.Equal(90, page.TrackBar8.Value)
        ' Values are seconds shown through DisTime: 90 gives 1min 30s, and Label22's 1h is 3600 s.
        Assert.Equal("1min 30s", page.Label20.Text)
        Assert.Equal("1h", page.Label22.Text)
        Assert.Equal(10L, page.EditConfig_6.CValue)
        Assert.True(page.Panel5.Enabled)
        page.NumericUpDown9.Value = 300
        page.EditConfig_5.CValue = 20
        page.CheckBox1.Checked = False
        Assert.Equal("5min", page.Label21.Text)
        ' The page is closed before WriteConfig. The register checks show the edits reached words
        ' 34, 1060 and 2495, while word 33 keeps the 90 that was read.
        page.Close()
        Assert.True(WriteConfig())
        Assert.Equal(300US, ctl.Registers(ModConfig_Addr + 34))
        Assert.Equal(20US, ctl.Registers(ModConfig_Addr + 1060))
        Assert.Equal(0US, ctl.Registers(ModConfig_Addr + 2495))
        Assert.Equal(90US, ctl.Registers(ModConfig_Addr + 33))
    End Sub

    <Fact>
    Public Sub StoredValueBeyondASlider_IsShownAsAReadError_AndNothingIsSavedOverTheTable()
        IndataConfig(27) = 5000
        IndataConfig(38) = 7
        Dim page As New Frm_StateDelay
        ' 5000 is beyond a slider's range, so showing the page reports a read error. Closing it
        ' writes neither value back.
        Assert.Contains(Info(info_Text.读取配置数据错误), Frm_Input_9500Tests.MessageOf(Sub() page.Show()))
        page.Close()
        Assert.Equal(5000L, IndataConfig(27))
        Assert.Equal(7L, IndataConfig(38))
    End Sub

    <Fact>
    Public Sub DisTime_GivesSecondsMinutesAndHours()
        ' Zero parts are dropped (120 gives 2min, 3661 gives 1h 1min 1s). The second argument
        ' scales the count, so 25 × 0.1 gives 2.5s.
        Assert.Equal("0s", DisTime(0))
        Assert.Equal("59s", DisTime(59))
        Assert.Equal("1min 30s", DisTime(90))
        Assert.Equal("2min", DisTime(120))
        Assert.Equal("1h 1min 1s", DisTime(3661))
        Assert.Equal("2.5s", DisTime(25, 0.1D))
    End Sub

End Class
