Imports HGM9X00
Imports StandIns

''' <summary>Frm_UpDate: the version rule and the version file read from the update stand-in.</summary>
Public Class UpdateTests
    Implements IDisposable

    Private ReadOnly server As New UpdateServer()
    Private ReadOnly port As Integer = server.Start()

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Stop()
    End Sub

    <Theory>
    <InlineData("1.0.0.7", "1.0.0.8", 0)>
    <InlineData("1.0.1.0", "1.0.0.9", 1)>
    <InlineData("V1.0.0.7", "1.0.0.7", 1)>
    <InlineData("1.0.0.7+abc", "1.0.0.8", 2)>
    <InlineData("1.0.0.7", "1.0.10.0", 3)>
    Public Sub ChkVersionType_OlderNewerEqualMalformed(ByVal local As String, ByVal remote As String, ByVal expected As Byte)
        Using f As New Frm_UpDate
            Assert.Equal(expected, f.ChkVersionType(local, remote))
        End Using
    End Sub

    ''' <summary>The dialog on demand (it stays open), in English, reading the given file.</summary>
    Private Function Dialog(ByVal file As String) As Frm_UpDate
        Define.Click_OnLineUpdate = True
        Define.InitValue(1) = "1"
        Define.InitValue(6) = "1"
        Define.InitValue(8) = "http://127.0.0.1:" & port & "/vendor/File/" & file
        Define.InitValue(9) = "http://127.0.0.1:" & port & "/vendor/File/iGMP6V"
        Define.InitValue(10) = "127.0.0.1"
        Dim f As New Frm_UpDate
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    <Fact>
    Public Sub ReadInformation_NewerVersion_ShowsItAndItsChanges()
        Using f As Frm_UpDate = Dialog("iGMP6.xml")
            Assert.Equal(Frm_UpDate.ReturnInfo.OK, f.ReadInformation())
            Assert.Contains("Latest  Version:1.0.0.8", f.Label1.Text)
            Assert.True(f.Button1.Enabled)
            Assert.Equal("V1.0.0.8  2024-06-03", f.TreeView1.Nodes(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub ReadInformation_Missing_IsNotUploaded_AndBroken_IsFileError()
        Using f As Frm_UpDate = Dialog("Missing.xml")
            Assert.Equal(Frm_UpDate.ReturnInfo.软件还未上传, f.ReadInformation())
            Assert.Equal(Common.Info(ParaSet.info_Text.该型号控制器的测试软件尚未上传), f.Label1.Text)
        End Using
        Using f As Frm_UpDate = Dialog("Broken.xml")
            Assert.Equal(Frm_UpDate.ReturnInfo.文件格式错误, f.ReadInformation())
            Assert.False(f.Button1.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ReadInitValue_SetsBothLanguages_AndTheReminderIsSaved()
        Dim shipped As String = Common.SettingsFile
        Common.SettingsFile = IO.Path.GetTempFileName()
        IO.File.WriteAllLines(Common.SettingsFile, {"Model=HGM9520", "Language=2", "Remind=1", "Port=5020"})
        Common.ReadInitValue()
        Assert.Equal("2", Define.InitValue(1))
        Assert.Equal(NorleNix.Common._Language.繁體中文, NorleNix.Common.Language)
        Assert.Equal(CUShort(5020), Link_Port)
        Using f As Frm_UpDate = Dialog("iGMP6.xml")
            f.CheckBox1.Checked = True
        End Using
        Define.InitValue(6) = "1"
        Common.ReadInitValue()
        Assert.Equal("0", Define.InitValue(6))
        Assert.Contains("Model=HGM9520", IO.File.ReadAllLines(Common.SettingsFile))
        IO.File.Delete(Common.SettingsFile)
        Common.SettingsFile = shipped
    End Sub

End Class
