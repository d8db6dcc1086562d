''' <summary>
''' The 9500N's start, link and calibration page against the controller stand-in, started on
''' 127.0.0.1 and a free port; the link is driven by Com_Work, as the main window's timer does.
''' </summary>
Public Class CalibrateTests
    Implements IDisposable

    Private ReadOnly ctl As New Controller("HGM9500N")
    Private page As Frm_Calibrate_VoltCurrent

    Public Sub New()
        Link_IP = "127.0.0.1"
        Link_Port = CUShort(ctl.Start())
        Assert.True(Link_Connect())
        ComCmd = Nothing
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If page IsNot Nothing Then page.Close()
        Link_Disconnect()
        ctl.Stop()
    End Sub

    Private Sub Pump(ByVal ms As Integer)
        Dim t As Long = Environment.TickCount
        While Environment.TickCount - t < ms
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>Opens the page and lets the link and its timer fill in the readings and factors.</summary>
    Private Sub OpenPage()
        page = New Frm_Calibrate_VoltCurrent
        page.Show()
        Com_Work()
        Pump(700)
    End Sub

    <Fact>
    Public Sub ChannelButton_WritesComputedFactorToItsRegister_AndLinkClearsWriteJZData()
        OpenPage()
        ' Sensor 16's reading wanders around 500 (register 115 in stubs/HGM9500N.txt): held at 500 here.
        RealTimeDateExp(15) = 500
        Pump(700)
        page.NumericUpDown16.Value = 50.5D
        page.Button16.PerformClick()
        Assert.Equal(Addr_Adjust_AIN23 + 15UI, ComCmd.WriteJZData)
        Com_Work()
        Assert.Equal(0UI, ComCmd.WriteJZData)
        ' Reading 500, factor 1000 (register 215): 50.5*10*1000/500 = 1010.
        Assert.Equal(1010US, ctl.Registers(Addr_Adjust_AIN23 + 15))
        Assert.Equal(1000US, ctl.Registers(Addr_Adjust_AIN23 + 14))
    End Sub

    <Fact>
    Public Sub OutOfRangeValue_ShowsMessage_AndWritesNothing()
        OpenPage()
        Dim shown As String = ""
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        If f IsNot page Then
                                            shown = f.Text
                                            f.Close()
                                        End If
                                    Next
                                End Sub
        closer.Start()
        page.NumericUpDown2.Value = 400
        page.Button2.PerformClick()
        closer.Stop()
        Assert.Equal(Info(ParaSet_9500N.info_Text.提示), shown)
        Assert.Equal(0UI, ComCmd.WriteJZData)
        ' The button for sensors 1 to 12 refuses it too.
        shown = ""
        closer.Start()
        page.Button38.PerformClick()
        closer.Stop()
        Assert.Equal(Info(ParaSet_9500N.info_Text.提示), shown)
        Assert.Equal(0UI, ComCmd.WriteJZData)
        Com_Work()
        Assert.Equal(1000US, ctl.Registers(Addr_Adjust_AIN23 + 1))
    End Sub

    <Fact>
    Public Sub Reset_Writes1000ToTwelveRegisters()
        For i As Integer = 0 To 12
            ctl.Registers(Addr_Adjust_AIN23 + i) = 900
        Next
        OpenPage()
        page.Button39.PerformClick()
        Com_Work()
        For i As Integer = 0 To 11
            Assert.Equal(1000US, ctl.Registers(Addr_Adjust_AIN23 + i))
        Next
        Assert.Equal(900US, ctl.Registers(Addr_Adjust_AIN23 + 12))
    End Sub

    <Fact>
    Public Sub StandInStopped_PageDisablesPanelAndShowsDashes()
        OpenPage()
        Assert.True(page.Panel1.Enabled)
        Assert.Equal("9500", page.Label51.Text)
        ctl.Stop()
        Pump(200)
        Com_Work()
        Assert.True(Com_Err)
        Pump(700)
        Assert.False(page.Panel1.Enabled)
        Assert.Equal("---", page.Label51.Text)
    End Sub

    <Fact>
    Public Sub MainWindow_Connects_AndOpensTheCalibrationPageAsFr()
        Dim port As UShort = Link_Port
        Link_Disconnect()
        Dim main As New Frm_Main_9500N
        main.Show()
        Application.DoEvents()
        Link_Port = port
        main.Btn_Connect.PerformClick()
        Pump(700)
        Assert.Equal(Info(ParaSet_9500N.info_Text.已连接), main.Lbl_State.Text)
        main.Btn_Calibrate.PerformClick()
        page = CType(fr, Frm_Calibrate_VoltCurrent)
        Assert.True(page.Visible)
        Assert.True(ComCmd.ReadJZData)
        main.Close()
    End Sub

End Class
