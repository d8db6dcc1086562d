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
        page.NumericUpDown16.Value = 50.5D
        Dim expected As Long = Convert.ToInt64(50.5D * 10 * JZSJData(15) / RealTimeDateExp(15))
        page.Button16.PerformClick()
        Assert.Equal(Addr_Adjust_AIN23 + 15UI, ComCmd.WriteJZData)
        Com_Work()
        Assert.Equal(0UI, ComCmd.WriteJZData)
        Assert.Equal(CUShort(expected), ctl.Registers(Addr_Adjust_AIN23 + 15))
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
    Public Sub PlcProgram_WrittenToTheController_ReadsBackForTheEditor()
        PLC_Logic_Data = New Byte(689, 15) {}
        For i As Integer = 0 To 31
            PLC_Logic_Data(i \ 16, i Mod 16) = CByte(i + 1)
        Next
        PLC_Count = 2
        ComCmd.WritePLC = True
        Com_Work()
        Assert.False(ComCmd.WritePLC)
        Assert.Equal(2US, ctl.Registers(Addr_PLC))
        Assert.Equal(&H102US, ctl.Registers(Addr_PLC + 1))
        Assert.Equal(&H1F20US, ctl.Registers(Addr_PLC + 16))
        PLC_Logic_Data = New Byte(689, 15) {}
        PLC_Count = 0
        fr = New Form
        ComCmd.ReadPLC = True
        Com_Work()
        Assert.False(ComCmd.ReadPLC)
        Assert.Equal(2, PLC_Count)
        Assert.Equal(1, PLC_Logic_Data(0, 0))
        Assert.Equal(32, PLC_Logic_Data(1, 15))
        Assert.True(ReadValueFlag)
        ReadValueFlag = False
        fr = Nothing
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

    <Fact>
    Public Sub SetInitvalue_BuildsTwentyBlocks_ExpansionAtTheirAddresses_NoneOverlapping()
        BigConfigList.Clear()
        SetInitvalue()
        Assert.Equal(20, BigConfigList.Count)
        Dim expansion As New Dictionary(Of String, UInteger) From {{"Config_EXPInput", 5000}, {"Config_EXPOutput", 6000}, {"Config_EXPAIN24_1", 7000}, {"Config_EXPAIN24_2", 7498}, {"Config_EXPAIN8", 8100}}
        For Each b As BigConfig In BigConfigList
            Assert.Equal(b.Data.Length, b.Count)
            If expansion.ContainsKey(b.Name) Then
                Assert.Equal(expansion(b.Name), b.StartAddress)
            Else
                Assert.True(b.StartAddress > Addr_Adjust_AIN23 + 22 AndAlso b.StartAddress + b.Count <= 5000, b.Name)
            End If
            Assert.False(BigConfigList.Any(Function(o) o IsNot b AndAlso o.StartAddress < b.StartAddress + b.Count AndAlso b.StartAddress < o.StartAddress + o.Count), b.Name)
        Next
    End Sub

End Class
