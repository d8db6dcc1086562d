Imports System.Reflection
Imports HGM9X00
Imports StandIns

''' <summary>The live monitor Frm_实时1, ticked through its timer.</summary>
Public Class Frm_LiveMonitorTests

    ''' <summary>Opens the page on a 9520 in English, with the link's flags clear and the given words.</summary>
    Private Shared Function Open() As Frm_实时1
        InitValue(0) = "HGM9520"
        InitValue(1) = "1"
        NorleNix.Common.Language = NorleNix.Common._Language.English
        Com_Err = False
        ComData_Err = False
        ' Both word arrays are cleared so that values from an earlier test do not show. Only the
        ' model word 9520 and ModConfig(39) are then set.
        Array.Clear(RealTimeData, 0, RealTimeData.Length)
        Array.Clear(ModConfig, 0, ModConfig.Length)
        RealTimeData(170) = 9520
        ModConfig(39) = 1
        Dim f As New Frm_实时1
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Private Shared Sub Tick(ByVal f As Frm_实时1)
        ' Calls the Timer's protected OnTick through reflection, so the display handler runs once
        ' and synchronously, whether or not TmrDisplay is running.
        GetType(Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.TmrDisplay, {EventArgs.Empty})
    End Sub

    ''' <summary>The placeholders: lit lamps and closed switches are green, the others grey.</summary>
    Private Shared Function Lit(ByVal p As PictureBox) As Boolean
        ' Only the green channel of the top-left pixel is compared, against 192 (&HC0).
        Return CType(p.Image, Bitmap).GetPixel(0, 0).G = &HC0
    End Function

    <Fact>
    Public Sub Tick_BlanksReadingsLampsAndButtons_OnComErr()
        Using f As Frm_实时1 = Open()
            RealTimeData(117) = 250
            RealTimeData(35) = 2
            RealTimeData(37) = 1
            RealTimeData(1) = 1
            ModConfig(700) = 26
            Tick(f)
            Assert.Equal(1, f.ListBox1.Items.Count)
            ' 250 kPa is also shown as 250 / 100 = 2.50 bar and 250 × 0.145 = 36.25 psi.
            Assert.Equal("250kPa,2.50bar,36.25psi", f.Label1.Text)
            Assert.True(Lit(f.Panel2.Controls(0)))
            Assert.True(Lit(f.PictureBox24))
            Assert.True(f.Button1.Visible)
            Com_Err = True
            Tick(f)
            ' With Com_Err set, one tick blanks readings to "- - -" and the clock to XX:XX:XX. It
            ' also greys the lamps, hides the buttons, empties the alarm list and puts Label56
            ' back to its plain caption.
            Assert.Equal("- - -", f.Label1.Text)
            Assert.Equal("- - -", f.Label9.Text)
            Assert.Equal("- - -", f.Label132.Text)
            Assert.Equal("XX:XX:XX", f.Label120.Text)
            Assert.False(Lit(f.Panel2.Controls(0)))
            Assert.False(Lit(f.PictureBox24))
            Assert.False(f.Button1.Visible)
            Assert.Equal("Input 1", f.Label56.Text)
            Assert.Equal(0, f.ListBox1.Items.Count)
            Com_Err = False
        End Using
    End Sub

    <Fact>
    Public Sub Tick_FormatsPressureTemperatureSentinelsStatesAndAlarms()
        Using f As Frm_实时1 = Open()
            RealTimeData(117) = 250
            ' Sentinel readings: 32767 shows as ++++ and 32766 as ####, in every unit.
            RealTimeData(118) = 32767
            RealTimeData(119) = 90
            ' &HFFF6 is read as a signed word, 65526 − 65536 = -10°C, and -10 × 9 / 5 + 32 = 14°F.
            ' 90°C gives 194°F.
            RealTimeData(120) = &HFFF6
            RealTimeData(121) = 32766
            RealTimeData(142) = 9
            RealTimeData(2) = &H2
            ' Hours, minutes and seconds are joined zero-padded: 12, 5 and 9 become 12:05:09.
            RealTimeData(182) = 12
            RealTimeData(183) = 5
            RealTimeData(184) = 9
            Tick(f)
            Assert.Equal("250kPa,2.50bar,36.25psi", f.Label1.Text)
            Assert.Equal("++++kPa,++++bar,++++psi", f.Label2.Text)
            Assert.Equal("90°C,194°F", f.Label3.Text)
            Assert.Equal("-10°C,14°F", f.Label4.Text)
            Assert.Equal("####°C,####°F", f.Label5.Text)
            Assert.Equal("Normal running", f.Label132.Text)
            Assert.Equal("12:05:09", f.Label120.Text)
            Assert.Equal({"Shutdown: Over speed"}, f.ListBox1.Items.Cast(Of String)().ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub ProgrammableSensors_CaptionedByTheirConfiguredName_ElseTheirPlainCaption()
        Using f As Frm_实时1 = Open()
            ' Both programmable sensors get the same non-zero words, but only the first is given a
            ' name. So only its label takes the configured text.
            ModConfig(418) = 2
            ModConfig(419) = 1
            ModConfig(461) = 1
            ModConfig(462) = 1
            EncodeName("Fuel 压力").CopyTo(ModConfig, Config_SensorName)
            Tick(f)
            Assert.Equal("Fuel 压力", f.Label30.Text)
            Assert.Equal("Programmable sensor 2", f.Label31.Text)
        End Using
    End Sub

    <Fact>
    Public Sub InputLamps_FollowRealTimeData35()
        Using f As Frm_实时1 = Open()
            ' Lamp n follows bit n+1 of word 35. &B1010 sets bits 1 and 3, lighting lamps 0 and 2.
            ' &H2000 is bit 13, lighting lamp 12, the last of 13.
            RealTimeData(35) = &B1010
            Tick(f)
            Assert.Equal(13, f.Panel2.Controls.Count)
            Assert.True(Lit(f.Panel2.Controls(0)))
            Assert.False(Lit(f.Panel2.Controls(1)))
            Assert.True(Lit(f.Panel2.Controls(2)))
            Assert.False(Lit(f.Panel2.Controls(12)))
            RealTimeData(35) = &H2000
            Tick(f)
            Assert.False(Lit(f.Panel2.Controls(0)))
            Assert.True(Lit(f.Panel2.Controls(12)))
        End Using
    End Sub

    <Fact>
    Public Sub InputOutput_ShowsTheButtonPairOnlyForCode26_AndInputs8To13ByModel()
        Using f As Frm_实时1 = Open()
            ' Code 26 in word 702 shows Button3 and Button4, while 25 in word 704 leaves Button5
            ' hidden. Word 700 is 0 here, so Button1 stays hidden.
            ModConfig(702) = 26
            ModConfig(704) = 25
            ModConfig(624) = 1
            ModConfig(277) = 4
            Tick(f)
            Assert.False(f.Button1.Visible)
            Assert.True(f.Button3.Visible)
            Assert.True(f.Button4.Visible)
            Assert.False(f.Button5.Visible)
            Assert.True(f.Label50.Visible)
            Assert.True(f.Label49.Visible)
            Assert.Equal("9  User defined", f.Label49.Text)
            ' The input labels depend on the model and ModConfig(277). On 9510, Label50 hides, and
            ' Label49 stays while 277 is 4 but hides at 3. On 9321, Label50 returns while Label49
            ' and PictureBox9 hide.
            RealTimeData(170) = 9510
            Tick(f)
            Assert.False(f.Label50.Visible)
            Assert.True(f.Label49.Visible)
            ModConfig(277) = 3
            Tick(f)
            Assert.False(f.Label49.Visible)
            RealTimeData(170) = 9321
            ModConfig(277) = 4
            Tick(f)
            Assert.True(f.Label50.Visible)
            Assert.False(f.Label49.Visible)
            Assert.False(f.PictureBox9.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub RelayButtons_SwitchTheOutputInTheStandIn_AndItsLampFollows()
        Dim ctl As New Controller("HGM9520")
        Link_SetCloud(False, "", "")
        Link_IP = "127.0.0.1"
        Link_Port = CUShort(ctl.Start())
        Try
            Using f As Frm_实时1 = Open()
                Assert.True(ComConnect())
                ' One ComTick brings the configuration from the Controller, so ModConfig(704)
                ' holds 26 and Button5 and Button6 drive the bit checked below.
                ComTick()
                Assert.Equal(CUShort(26), ModConfig(704))
                Tick(f)
                Dim lamp As PictureBox = f.Panel3.Controls(2)
                Assert.False(Lit(lamp))
                f.Button5.PerformClick()
                ' Each press is sent on the next ComTick. A second ComTick reads the new word
                ' back, and only then does a display tick light the lamp.
                ComTick()
                Assert.True(SharedFun.BitUshortN(ctl.Registers(RealTimeData_Addr + 37), JianKong38.可编程输出口3状态))
                ComTick()
                Tick(f)
                Assert.True(Lit(lamp))
                f.Button6.PerformClick()
                ComTick()
                Assert.False(SharedFun.BitUshortN(ctl.Registers(RealTimeData_Addr + 37), JianKong38.可编程输出口3状态))
                ' After the clear, the two lowest bits of the word read 2: bit 1 set and bit 0
                ' clear.
                Assert.Equal(CUShort(2), ctl.Registers(RealTimeData_Addr + 37) And CUShort(3))
            End Using
        Finally
            ComDisconnect()
            ctl.Stop()
        End Try
    End Sub

End Class
