''' <summary>
''' Checks SharedFun's helpers by their outputs alone. Words &amp;H7FFF and &amp;H7FFE show as
''' "++++" and "####" unless the third argument is True, and &amp;HFFF6 at one decimal reads -1.0
''' signed but 6552.6 unsigned. GetDoubleNum rounds up by default (2.31 to 2.4, -2.3 to -2) and cuts
''' with 截取; the byte helpers count a Chinese character as two, so "ab中" is 4 and a 3-byte cut keeps
''' "ab". Bit indexes past the width wrap: bit 17 of &amp;H2 and bit 9 of byte &amp;H2 read set.
''' GetLanString picks by Common.Language and falls back to "******"; the test restores 简体中文
''' afterwards.
''' </summary>
Public Class SharedFunTests

    <Fact>
    Public Sub GetMonitorValue_ShowsSentinelsAndSignedValues()
        Assert.Equal("++++", SharedFun.GetMonitorValue(&H7FFF))
        Assert.Equal("####", SharedFun.GetMonitorValue(&H7FFE))
        Assert.Equal("32766", SharedFun.GetMonitorValue(&H7FFE, , True))
        Assert.Equal("-1.0", SharedFun.GetMonitorValue(&HFFF6, 1))
        Assert.Equal("1.23", SharedFun.GetMonitorValue(123, 2))
        Assert.Equal("6552.6", SharedFun.GetMonitorValueU(&HFFF6, 1))
        Assert.Equal("####", SharedFun.GetMonitorValueU(&H7FFE))
    End Sub

    <Fact>
    Public Sub TemperatureAndPressureTexts()
        Assert.Equal("25°C , 77°F", SharedFun.GetTempValue(25))
        Assert.Equal("++++°C , ++++°F", SharedFun.GetTempValue(&H7FFF))
        Assert.Equal("100kPa , 1.00 bar , 14.50 psi", SharedFun.GetPressValue(100))
        Assert.Equal("100kPa , 1.0 bar , 14.5 psi", SharedFun.GetPressValue(100, , True))
        Assert.Equal("100 kPa", SharedFun.GetPressValue(100, 1))
    End Sub

    <Fact>
    Public Sub SixteenAndThirtyTwoBitConversions()
        Assert.Equal(CShort(-1), SharedFun.Cint16(&HFFFF))
        Assert.Equal(CShort(32767), SharedFun.Cint16(&H7FFF))
        Assert.Equal(CUShort(&HFFFF), SharedFun.Cuint16(-1))
        Assert.Equal(-1, SharedFun.Cint32(&HFFFFFFFFUI))
        Assert.Equal(&HFFFFFFFEUI, SharedFun.CUint32(-2))
        Assert.Equal(&H12345678UI, SharedFun.CU16toUInt32(&H1234, &H5678))
        Assert.Equal(&H1234UI, SharedFun.CU8toUInt16(&H12, &H34))
    End Sub

    <Fact>
    Public Sub CU16toInt32_SentinelsAndSign()
        Assert.Equal("++++", SharedFun.CU16toInt32(&H7FFF, &HFFFF))
        Assert.Equal("####", SharedFun.CU16toInt32(&H7FFF, &HFFFE))
        Assert.Equal("2147483646", SharedFun.CU16toInt32(&H7FFF, &HFFFE, True))
        Assert.Equal("-1", SharedFun.CU16toInt32(&HFFFF, &HFFFF))
        Assert.Equal("65536", SharedFun.CU16toInt32(1, 0))
    End Sub

    <Fact>
    Public Sub GetLanString_PerLanguageAndFallback()
        Dim c = {"开"}, tw = {"開"}, e = {"On"}
        Try
            Common.Language = Common._Language.简体中文
            Assert.Equal("开", SharedFun.GetLanString(0, c, tw, e))
            Common.Language = Common._Language.繁体中文
            Assert.Equal("開", SharedFun.GetLanString(0, c, tw, e))
            Common.Language = Common._Language.English
            Assert.Equal("On", SharedFun.GetLanString(0, c, tw, e))
            Assert.Equal("******", SharedFun.GetLanString(1, c, tw, e))
            Assert.Equal("******", SharedFun.GetLanString(0, c, tw, Nothing))
        Finally
            Common.Language = Common._Language.简体中文
        End Try
    End Sub

    <Fact>
    Public Sub BitReadAndSet()
        Assert.Equal(CUShort(&H9), SharedFun.BitSet(True, &H1, 3))
        Assert.Equal(CUShort(&H1), SharedFun.BitSet(False, &H9, 3))
        Assert.Equal(CUShort(&H8001), SharedFun.BitSet(True, &H1, 15))
        Assert.True(SharedFun.BitUshortN(&H8000, 15))
        Assert.False(SharedFun.BitUshortN(&H8000, 14))
        Assert.True(SharedFun.BitUshortN(&H2, 17))
        Assert.True(SharedFun.BitByteN(&H2, 9))
    End Sub

    <Fact>
    Public Sub ByteArray2HexString_TwoDigitsEach()
        Assert.Equal(" 0A FF", SharedFun.ByteArray2HexString({&HA, &HFF}))
        Assert.Equal("", SharedFun.ByteArray2HexString(Nothing))
    End Sub

    <Fact>
    Public Sub GetDoubleNum_RoundsUpOrCuts()
        Assert.Equal("2.4", SharedFun.GetDoubleNum(2.31))
        Assert.Equal("2.3", SharedFun.GetDoubleNum(2.31, 1, SharedFun.Add_Cut.截取))
        Assert.Equal("2.3", SharedFun.GetDoubleNum(2.3))
        Assert.Equal("3", SharedFun.GetDoubleNum(2.3, 0))
        Assert.Equal("2", SharedFun.GetDoubleNum(2.3, 0, SharedFun.Add_Cut.截取))
        Assert.Equal("1.24", SharedFun.GetDoubleNum(1.231, 2))
        Assert.Equal("-2", SharedFun.GetDoubleNum(-2.3, 0))
    End Sub

    <Fact>
    Public Sub GetStrByByteNum_CountsTwoByteCharacters()
        Assert.Equal(4, SharedFun.GetStrByteNums("ab中"))
        Assert.Equal("ab", SharedFun.GetStrByByteNum("ab中", 3))
        Assert.Equal("ab", SharedFun.GetStrByByteNum("ab中", 3, True))
        Assert.Equal("ab中", SharedFun.GetStrByByteNum("ab中d", 4))
        Assert.Equal("ab   ", SharedFun.GetStrByByteNum("ab", 5, True))
    End Sub

    <Fact>
    Public Sub ChkTxtMaxByte_KeepsTheLongestPrefixThatFits()
        Dim t As New TextBox With {.Text = New String("中"c, 11)}
        SharedFun.ChkTxtMaxByte(t)
        Assert.Equal(New String("中"c, 10), t.Text)
        Assert.Equal(10, t.SelectionStart)
        t.Text = "a" & New String("中"c, 10)
        SharedFun.ChkTxtMaxByte(t)
        Assert.Equal("a" & New String("中"c, 9), t.Text)
    End Sub

    <Fact>
    Public Sub SetCombobox_DroplistWidth_GrowsToTheLongestItem()
        Using f As New Form, c As New ComboBox With {.Width = 40}
            f.Controls.Add(c)
            c.Items.Add("a very long item text for the drop-down list")
            SharedFun.SetCombobox_DroplistWidth(c)
            Assert.True(c.DropDownWidth > 100)
        End Using
    End Sub

End Class
