Imports HGM9X00
Imports StandIns

''' <summary>Frm_Input_9500 (inputs 9 to 13) with the configuration read from the controller stand-in.</summary>
Public Class Frm_Input_9500Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own Controller, with the
    ''' constructor and Dispose run around it.
    ''' </summary>
    Private ReadOnly ctl As New Controller("HGM9520")
    Private page As Frm_Input_9500
    Private ReadOnly main As FrmMain = HGM9X00.My.MyProject.Forms.FrmMain

    ''' <summary>As the user goes: the main window with no page on show, Connect, Read config, then the page.</summary>
    Public Sub New()
        InitValue(0) = "HGM9520"
        InitValue(1) = "0"
        Link_SetCloud(False, "", "")
        Link_IP = "127.0.0.1"
        Link_Port = CUShort(ctl.Start())
        ' A fresh Config_string, so that names saved by earlier tests are gone.
        Config_string = New _Config_string
        main.Show()
        Application.DoEvents()
        Assert.Empty(main.OpenPages())
        main.Button1.PerformClick()
        main.Button3.PerformClick()
        ComTick()
        main.TreeView1.SelectedNode = main.TreeView1.Nodes("Frm_Input_9500")
        page = main.OpenPages()(0)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closes the main window before dropping the link and stopping the Controller.
        main.Close()
        ComDisconnect()
        ctl.Stop()
    End Sub

    ''' <summary>Saves the page as a configuration write does: ReadWriteFlag False and Enabled toggled.</summary>
    Private Sub Save()
        ReadWriteFlag = False
        ' Toggling twice leaves Enabled as it was. The saving comes from the changes themselves,
        ' and ReadWriteFlag False makes them a save rather than a load.
        page.Enabled = Not page.Enabled
        page.Enabled = Not page.Enabled
    End Sub

    ''' <summary>Runs act and returns the text of the message box it shows, closing it.</summary>
    Friend Shared Function MessageOf(ByVal act As Action) As String
        Dim shown As String = Nothing
        ' A 200 ms Timer keeps ticking on the UI thread while act's message box runs modally. Each
        ' tick looks for an open form with a private msgbox_text field, takes its text and closes
        ' it, which lets act return. With no such box the result is Nothing; with several, the
        ' last one read wins.
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        Dim t = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                        If t IsNot Nothing Then
                                            shown = t.GetValue(f)
                                            f.Close()
                                        End If
                                    Next
                                End Sub
        closer.Start()
        act()
        closer.Stop()
        Return shown
    End Function

    <Fact>
    Public Sub ShowsTheControllersInputs_AndSavesEditsToTheirWords()
        Assert.Equal(18, page.ComboBox7.SelectedIndex)
        Assert.Equal(1, page.ComboBox8.SelectedIndex)
        Assert.Equal(1, page.ComboBox9.SelectedIndex)
        Assert.Equal(1, page.ComboBox10.SelectedIndex)
        Assert.Equal(50, page.TrackBar2.Value)
        ' TrackBar2 counts tenths of a second, so 50 shows as 5.0s.
        Assert.Equal("5.0s", page.Label3.Text)
        Assert.True(page.GroupBox3.Enabled)
        Assert.True(page.ComboBox9.Visible)
        Assert.False(page.ComboBox14.Visible)
        page.ComboBox9.SelectedIndex = 3
        page.TrackBar2.Value = 120
        page.ComboBox6.Text = "Pump"
        Save()
        Assert.True(WriteConfig())
        ' ComboBox9 is stored at offset 137 and TrackBar2 at offset 139 of the block at 504.
        ' ComboBox7's 18 at offset 135 stays as read.
        Assert.Equal(3US, ctl.Registers(ModConfig_Addr + 504 + 137))
        Assert.Equal(120US, ctl.Registers(ModConfig_Addr + 504 + 139))
        Assert.Equal(18US, ctl.Registers(ModConfig_Addr + 504 + 135))
        Dim name(9) As UShort
        ' At ten words per name, offset 90 is name slot 9, where ComboBox6's text goes.
        Array.Copy(ctl.Registers, ModConfig_Addr + Config_InputName + 90, name, 0, 10)
        Assert.Equal(EncodeName("Pump"), name)
    End Sub

    <Fact>
    Public Sub EmptyName_ShowsThePlaceholder_AndIsNotSavedAsAName()
        ' The placeholder text is only shown. Saving leaves the name field empty rather than
        ' storing the placeholder.
        Assert.Equal(Info(info_Text.输入显示内容), page.ComboBox11.Text)
        Save()
        Assert.Equal("", Config_string.开关量输入口11显示字符串)
    End Sub

    <Fact>
    Public Sub StoredValueBeyondItsList_IsShownAsAReadError_AndNothingIsSavedOverTheTable()
        IndataConfig(504 + 137) = 99
        ' With ReadWriteFlag True the toggle is a load. 99 lies beyond ComboBox9's list, so the
        ' page reports the read error with its title in front.
        ReadWriteFlag = True
        Assert.Equal(page.Text & "   " & Info(info_Text.读取配置数据错误), MessageOf(Sub() page.Enabled = Not page.Enabled))
        Save()
        ' The save that follows leaves the out-of-range 99 in place.
        Assert.Equal(99L, IndataConfig(504 + 137))
    End Sub

    <Fact>
    Public Sub UsedFunction_IsRefused_NamingTheInputThatHasIt_AndOtherEditsStay()
        page.ComboBox24.SelectedIndex = 3
        ' Both refusals name, after the message, the input already holding that function, and put
        ' ComboBox22 back to 25. The earlier edit to ComboBox24 stays.
        Assert.Equal(Info(info_Text.同样的设置已经存在输入口) & " 10", MessageOf(Sub() page.ComboBox22.SelectedIndex = 18))
        Assert.Equal(25, page.ComboBox22.SelectedIndex)
        Assert.Equal(Info(info_Text.同样的设置已经存在输入口) & " 1", MessageOf(Sub() page.ComboBox22.SelectedIndex = 3))
        Assert.Equal(25, page.ComboBox22.SelectedIndex)
        Assert.Equal(3, page.ComboBox24.SelectedIndex)
    End Sub

End Class
