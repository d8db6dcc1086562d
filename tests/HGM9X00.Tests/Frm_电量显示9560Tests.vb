Imports HGM9X00
Imports StandIns

''' <summary>Frm_电量显示9560 on the controller stand-in set up as an HGM9560.</summary>
Public Class Frm_电量显示9560Tests
    Implements IDisposable

    Private ReadOnly ctl As New Controller("HGM9560")

    Public Sub New()
        Link_SetCloud(False, "", "")
        Link_IP = "127.0.0.1"
        Link_Port = CUShort(ctl.Start())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ComDisconnect()
        ctl.Stop()
        ' ModConfig is shared module state, and MainsACSystem_DecidesWhichMainsVoltagesShow writes
        ' ModConfig(0); clearing it keeps that value out of the next test.
        Array.Clear(ModConfig, 0, ModConfig.Length)
    End Sub

    ''' <summary>Lets the page's TmrDisplay tick until test holds, for at most three seconds.</summary>
    Private Shared Function WaitFor(ByVal test As Func(Of Boolean)) As Boolean
        Dim t As Date = Now.AddSeconds(3)
        While Now < t
            ' DoEvents runs pending messages on this thread, so the page's timer ticks happen
            ' between checks rather than after the wait ends.
            Application.DoEvents()
            If test() Then Return True
            Threading.Thread.Sleep(20)
        End While
        Return False
    End Function

    <Fact>
    Public Sub Tick_ShowsTheWords_AndTheSentinels_AndBlanksOnComErr()
        Assert.True(ComConnect())
        Using f As New Frm_电量显示9560
            f.Show()
            ' Label8 stays empty until the first tick has filled the page from the polled data.
            Assert.True(WaitFor(Function() f.Label8.Text <> ""))
            Assert.InRange(CInt(f.Label8.Text), 227, 233)
            Assert.Equal("V", f.Label15.Text)
            Assert.InRange(CDbl(f.label38.Text), 1234.5, 1240)
            ' &H7FFF and &H7FFE in these two registers reach the page only after ComTick polls
            ' them, and the page then shows them as "++++" and "####".
            ctl.Registers(200 + RT_电量9560 + 1) = &H7FFF
            ctl.Registers(200 + RT_电量9560 + 14) = &H7FFE
            ComTick()
            Assert.True(WaitFor(Function() f.Label9.Text = "++++"))
            Assert.Equal("####", f.Label62.Text)
            ctl.Stop()
            ComTick()
            Assert.True(Com_Err)
            Assert.True(WaitFor(Function() f.Label8.Text = "- - -"))
            Assert.Equal("- - -", f.Lbl_Val5.Text)
            Assert.Equal("- - -", f.label38.Text)
        End Using
    End Sub

    <Fact>
    Public Sub MainsACSystem_DecidesWhichMainsVoltagesShow()
        ' ModConfig(0) is set before Show, so the first layout already uses 3; no connection is
        ' needed because the page reads ModConfig directly.
        ModConfig(0) = 3
        Using f As New Frm_电量显示9560
            f.Show()
            Application.DoEvents()
            Assert.True(f.Label8.Visible)
            Assert.False(f.Label9.Visible)
            Assert.False(f.Label11.Visible)
            Assert.False(f.Label4.Visible)
            Assert.True(f.Label42.Visible)
            ' Changing the value to 1 swaps the visible labels on a later tick, without reopening
            ' the page.
            ModConfig(0) = 1
            Assert.True(WaitFor(Function() f.Label11.Visible))
            Assert.False(f.Label8.Visible)
            Assert.True(f.Label14.Visible)
        End Using
    End Sub

End Class
