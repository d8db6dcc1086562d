Imports HGM9X00
Imports StandIns

''' <summary>Frm_UpDate: the version rule and the version file read from the update stand-in.</summary>
Public Class UpdateTests
    Implements IDisposable

    Private ReadOnly server As New UpdateServer()
    ''' <summary>
    ''' The server starts when the field is set, and every URL in Dialog is built from the port it
    ''' returned.
    ''' </summary>
    Private ReadOnly port As Integer = server.Start()

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Stop()
    End Sub

    <Theory>
    <InlineData("1.0.0.7", "1.0.0.8", 0)>
    <InlineData("1.0.1.0", "1.0.0.9", 1)>
    <InlineData("V1.0.0.7", "1.0.0.7", 1)>
    <InlineData("1.0.0.7+abc", "1.0.0.8", 2)>
    <InlineData("1.0.0.7", "1.0.0", 3)>
    Public Sub ChkVersionType_OlderNewerEqualMalformed(ByVal local As String, ByVal remote As String, ByVal expected As Byte)
        Using f As New Frm_UpDate
            Assert.Equal(expected, f.ChkVersionType(local, remote))
        End Using
    End Sub

    ''' <summary>The dialog on demand (it stays open), in English, reading the given file.</summary>
    Private Function Dialog(ByVal file As String, Optional ByVal package As String = "iGMP6V") As Frm_UpDate
        Define.Click_OnLineUpdate = True
        Define.InitValue(1) = "1"
        Define.InitValue(6) = "1"
        Define.InitValue(8) = "http://127.0.0.1:" & port & "/vendor/File/" & file
        Define.InitValue(9) = "http://127.0.0.1:" & port & "/vendor/File/" & package
        Define.InitValue(10) = "127.0.0.1"
        Dim f As New Frm_UpDate
        f.Show()
        ' DoEvents lets the form's Load and first paint finish before the test touches it.
        Application.DoEvents()
        Return f
    End Function

    <Fact>
    Public Sub ReadInformation_NewerVersion_ShowsItAndItsChanges()
        Using f As Frm_UpDate = Dialog("iGMP6.xml")
            ' A newer version enables Button1, puts the version into Label1, and makes the first
            ' tree node the version with its date.
            Assert.Equal(Frm_UpDate.ReturnInfo.OK, f.ReadInformation())
            Assert.Contains("Latest  Version:1.0.0.8", f.Label1.Text)
            Assert.True(f.Button1.Enabled)
            Assert.Equal("V1.0.0.8  2024-06-03", f.TreeView1.Nodes(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub ReadInformation_Missing_IsNotUploaded_AndBroken_IsFileError()
        Using f As Frm_UpDate = Dialog("Missing.xml")
            ' An absent version file gives 软件还未上传, and Label1 shows the matching Common.Info text.
            Assert.Equal(Frm_UpDate.ReturnInfo.软件还未上传, f.ReadInformation())
            Assert.Equal(Common.Info(ParaSet.info_Text.该型号控制器的测试软件尚未上传), f.Label1.Text)
        End Using
        Using f As Frm_UpDate = Dialog("Broken.xml")
            ' A file that cannot be parsed gives 文件格式错误 and leaves Button1 disabled, so no upgrade
            ' can start.
            Assert.Equal(Frm_UpDate.ReturnInfo.文件格式错误, f.ReadInformation())
            Assert.False(f.Button1.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Upgrade_WithoutTheShell_OffersToSave_AndAFailedDownloadSaysSo()
        ' The GUID makes the package path unique, so parallel runs or leftovers cannot clash with
        ' it.
        Dim target As String = IO.Path.Combine(IO.Path.GetTempPath(), "pkg" & Guid.NewGuid().ToString("N") & ".rar")
        Dim shown As String = Nothing
        Using f As Frm_UpDate = Dialog("iGMP6.xml", "Missing")
            ' The save dialog is answered with target, the message box after the download closed.
            Dim answer As New Timer With {.Interval = 200}
            ' Any other open form is either the program's message box, known by its private
            ' msgbox_text field whose text is recorded, or the save dialog, whose editable combo
            ' takes target before its accept button is pressed.
            AddHandler answer.Tick, Sub()
                                        ' ToList copies OpenForms, because closing a form inside
                                        ' the loop changes the collection being iterated.
                                        For Each d As Form In Application.OpenForms.Cast(Of Form).ToList()
                                            If d Is f Then Continue For
                                            Dim t = d.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                            If t IsNot Nothing Then
                                                shown = t.GetValue(d)
                                            Else
                                                d.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = target
                                                d.AcceptButton.PerformClick()
                                            End If
                                            d.Close()
                                        Next
                                    End Sub
            answer.Start()
            ' Button1 opens the modal save dialog, which only the timer can answer; the package
            ' named Missing then fails to download.
            f.Button1.PerformClick()
            Dim until As Date = Now.AddSeconds(5)
            ' The loop pumps messages until the message box has been seen, or five seconds pass.
            While shown Is Nothing AndAlso Now < until
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            End While
            answer.Stop()
        End Using
        ' The download failed, so target may never have been written; deleting a missing file does
        ' not throw.
        IO.File.Delete(target)
        Assert.Equal("下载失败", shown)
    End Sub

    <Fact>
    Public Sub ReadInitValue_SetsBothLanguages_AndTheReminderIsSaved()
        Dim shipped As String = Common.SettingsFile
        ' The settings file is swapped for a temporary one and restored at the end, so the test
        ' never touches the real settings.
        Common.SettingsFile = IO.Path.GetTempFileName()
        ' Language=2 sets InitValue(1) to "2" and the language to 繁體中文, and Port=5020 sets
        ' Link_Port.
        IO.File.WriteAllLines(Common.SettingsFile, {"Model=HGM9520", "Language=2", "Remind=1", "Port=5020"})
        Common.ReadInitValue()
        Assert.Equal("2", Define.InitValue(1))
        Assert.Equal(NorleNix.Common._Language.繁體中文, NorleNix.Common.Language)
        Assert.Equal(CUShort(5020), Link_Port)
        Using f As Frm_UpDate = Dialog("iGMP6.xml")
            ' Checking CheckBox1 and closing the dialog saves the reminder. The next ReadInitValue
            ' then turns InitValue(6) back to "0", and the Model line is kept.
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
