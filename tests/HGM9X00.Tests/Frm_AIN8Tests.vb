Imports HGM9X00
Imports StandIns

''' <summary>The AIN8 pages (Frm_AIN8_Minitor, Frm_EXPSensorAIN8, Frm_curve8) and the editor EditConfig_.</summary>
Public Class Frm_AIN8Tests

    ''' <summary>Runs the message loop until done or 3 s have passed.</summary>
    Private Shared Sub WaitFor(ByVal done As Func(Of Boolean))
        ' Each pass pumps the message loop so the forms' timers can run, then sleeps 20 ms. At the
        ' three-second deadline it returns quietly, and the caller's assert reports the failure.
        Dim t As Date = Now.AddSeconds(3)
        While Not done() AndAlso Now < t
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    ''' <summary>
    ''' Sets shared state that these tests need and later tests also see: model HGM9520,
    ''' InitValue(1) set to "1", and English captions.
    ''' </summary>
    Private Shared Sub English()
        InitValue(0) = "HGM9520"
        InitValue(1) = "1"
        NorleNix.Common.Language = NorleNix.Common._Language.English
    End Sub

    <Fact>
    Public Sub Editor_LoadsSensorAfterARead_AndItsWriteStoresTypeRangeLimitsAndNameAt2600Plus35n()
        English()
        Dim ctl As New Controller("HGM9520")
        Link_SetCloud(False, "", "")
        Link_IP = "127.0.0.1"
        Link_Port = CUShort(ctl.Start())
        Try
            ' The page loads from what ReadConfig stored, so connect and read come first. The next
            ' assert checks that the read filled the name field the page shows.
            Assert.True(ComConnect())
            Assert.True(ReadConfig())
            Assert.Equal("Oil 压力", Config_string.扩展AIN8模块可编程传感器2显示字符串)
            FlexSensor8 = FlexibleSensor_Num8.扩展AIN8模块可编程传感器2
            Using f As New Frm_EXPSensorAIN8
                f.Show()
                Application.DoEvents()
                Assert.Equal("Oil 压力", f.TextBox1.Text)
                Assert.Equal(1, f.ComboBox1.SelectedIndex)
                Assert.Equal(1000L, f.EditConfig_1.CValue)
                ' The range typed by the user caps the limits, and their range text shows it in kPa.
                f.EditConfig_1.NumericUpDown1.Value = 800
                Assert.Equal("(0-800)kPa", f.EditConfig_7.CRange)
                f.CheckBox3.Checked = True
                ' Asking for 900 when the range is 800 leaves 800 in word 12 of the block, as the
                ' asserts after WriteConfig show.
                f.EditConfig_7.CValue = 900
                ' A speed warning typed in the number box is what is stored.
                f.NumericUpDown11.Value = 95
                f.TextBox1.Text = "Boost 压力"
                ReadWriteFlag = False
                f.Enabled = False
                f.Enabled = True
            End Using
            Assert.True(WriteConfig())
            ' Sensor n's block starts at 2600 + 35n. This sensor has index 1, so its words start
            ' 2635 past ModConfig_Addr.
            Dim block As Integer = ModConfig_Addr + 2600 + 35
            ' Offsets checked: 0 is the type, 2 the speed warning, 3 the range, 11 the check box
            ' and 12 the capped limit. Offset 16 holds 150, which the test never types.
            Assert.Equal(CUShort(1), ctl.Registers(block))
            Assert.Equal(CUShort(95), ctl.Registers(block + 2))
            Assert.Equal(CUShort(800), ctl.Registers(block + 3))
            Assert.Equal(CUShort(1), ctl.Registers(block + 11))
            Assert.Equal(CUShort(800), ctl.Registers(block + 12))
            Assert.Equal(CUShort(150), ctl.Registers(block + 16))
            Dim name(9) As UShort
            ' Names take ten words each, so the name of sensor index 1 starts ten words past
            ' Config_AIN8Name.
            Array.Copy(ctl.Registers, ModConfig_Addr + Config_AIN8Name + 10, name, 0, 10)
            Assert.Equal(EncodeName("Boost 压力"), name)
        Finally
            ComDisconnect()
            ctl.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub FrmMain_OpensSensorNUnderItsTitle_AndMovingToAnotherSensorSavesIntoTheFirstOnesBlock()
        English()
        IndataConfig(2600 + 35 * 2) = 1
        IndataConfig(2600 + 35 * 3) = 2
        IndataConfig(2600 + 35 * 3 + 4) = 0
        Dim main As FrmMain = HGM9X00.My.MyProject.Forms.FrmMain
        main.Show()
        Application.DoEvents()
        ' Node key "Frm_EXPSensorAIN84" opens sensor index 3, whose type word 2 shows as index 2
        ' in ComboBox1.
        main.TreeView1.SelectedNode = main.TreeView1.Nodes("Frm_EXPSensorAIN84")
        Dim page As Frm_EXPSensorAIN8 = main.OpenPages()(0)
        Assert.Equal(main.TreeView1.SelectedNode.Text, page.GroupBox1.Text)
        Assert.Equal(2, page.ComboBox1.SelectedIndex)
        ' Moving to another node saves the open page into its own block. Index 3 keeps 2 and 0,
        ' and the word of index 2 is not overwritten.
        main.TreeView1.SelectedNode = main.TreeView1.Nodes("Frm_EXPSensorAIN83")
        Assert.Equal(1L, IndataConfig(2600 + 35 * 2))
        Assert.Equal(2L, IndataConfig(2600 + 35 * 3))
        ' Its open-circuit action, 0 (no action), is shown and kept.
        Assert.Equal(0L, IndataConfig(2600 + 35 * 3 + 4))
        main.Close()
    End Sub

    <Fact>
    Public Sub Monitor_NamesASensorFromModConfigWords_FallsBackToItsCaption_AndBlanksOnComErr()
        Com_Err = False
        ComData_Err = False
        RealTimeData(170) = 9520
        ' Sensor index 0 (block at 2600) gets type 2 and a name. Index 1 (block at 2635) gets type
        ' 0 and an empty name, so its label keeps its caption.
        ModConfig(2600) = 2
        EncodeName("Oil 压力").CopyTo(ModConfig, Config_AIN8Name)
        RealTimeData_AIN8(0) = 25
        ModConfig(2635) = 0
        EncodeName("").CopyTo(ModConfig, Config_AIN8Name + 10)
        Using f As New Frm_AIN8_Minitor
            Dim caption As String = f.Label3.Text
            f.Show()
            WaitFor(Function() f.Label1.Text = "Oil 压力")
            Assert.Equal("Oil 压力", f.Label1.Text)
            ' 25°C is shown with its Fahrenheit value: 25 × 9 / 5 + 32 = 77.
            Assert.Equal("25°C,77°F", f.Label2.Text)
            Assert.Equal(caption, f.Label3.Text)
            Assert.False(f.Label4.Enabled)
            ' Setting Com_Err blanks the reading on a later timer pass. The flag is cleared again
            ' so that this shared flag does not reach other tests.
            Com_Err = True
            WaitFor(Function() f.Label2.Text = "---")
            Assert.Equal("---", f.Label2.Text)
            Com_Err = False
        End Using
    End Sub

    <Fact>
    Public Sub Name_EncodedThenDecodedByGetSensorName_ComesBackTheSame()
        ' One byte, then table characters whose lead bytes fall in the second half of a word.
        EncodeName("A压力（高）B").CopyTo(ModConfig, Config_AIN8Name)
        Assert.Equal("A压力（高）B", Trim(Frm_AIN8_Minitor.GetSensorName(Config_AIN8Name)))
    End Sub

    <Fact>
    Public Sub Curve8_KeepsAnEditedPointOfTheUserCurve()
        English()
        FlexSensor8 = FlexibleSensor_Num8.扩展AIN8模块可编程传感器3
        Dim first As Integer = 2600 + 35 * 2 + Curve_UserPoints
        ' Points take two words, x then y, so the y of row 1 is word 3. 65496 is the 16-bit
        ' pattern of -40 (65536 − 40), and the grid and table give it back signed.
        IndataConfig(first + 3) = 65496
        Curve_CommBox = New ComboBox
        Curve_CommBox.Items.AddRange(ParaSet.AIN8_Temperature_E)
        Curve_CommBox.SelectedIndex = 1
        Using f As New Frm_curve8
            f.Show()
            Application.DoEvents()
            Assert.Equal(-40L, CLng(f.DataGridView1.Rows(1).Cells(1).Value))
            f.DataGridView1.Rows(0).Cells(0).Value = 50
            f.DataGridView1.Rows(0).Cells(1).Value = 120
            f.Button1.PerformClick()
        End Using
        Assert.Equal(50L, IndataConfig(first))
        Assert.Equal(120L, IndataConfig(first + 1))
        Assert.Equal(-40L, IndataConfig(first + 3))
    End Sub

    <Fact>
    Public Sub EditConfig_RaisesCValueChangeOnTheUsersChange_AndKeepsCValueWithinItsLimits()
        Using ec As New HGM9X00.UserControl.EditConfig_
            ' Scale 10 with one decimal: NumericUpDown 5.5 is CValue 55, and TrackBar 7 is 0.7.
            ec.CNTScale = 10
            ec.CNumPoint = 1
            ec.CTrackMax = 200
            ec.CTrackMin = 1
            Dim raised As Integer = 0
            AddHandler ec.CValueChange, Sub(s, e) raised += 1
            ' Values set from code are clamped to 1..200 (500 → 200, 0 → 1) and raise no
            ' CValueChange. Only the two user edits below count.
            ec.CValue = 500
            Assert.Equal(200L, ec.CValue)
            ec.CValue = 0
            Assert.Equal(1L, ec.CValue)
            Assert.Equal(0, raised)
            ec.NumericUpDown1.Value = 5.5D
            Assert.Equal(55L, ec.CValue)
            Assert.Equal(55, ec.TrackBar1.Value)
            ec.TrackBar1.Value = 7
            Assert.Equal(7L, ec.CValue)
            Assert.Equal(0.7D, ec.NumericUpDown1.Value)
            Assert.Equal(2, raised)
            ' Lowering CTrackMax to 5 pulls CValue 7 down to 5, again without the event.
            ec.CTrackMax = 5
            Assert.Equal(5L, ec.CValue)
            Assert.Equal(2, raised)
        End Using
    End Sub

End Class
