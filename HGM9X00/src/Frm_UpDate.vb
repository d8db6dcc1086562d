' Checks a remote XML release description for a newer build of this program, compares it with the
' running version, and lets the user open or download the new package. On load, the form takes its
' XML URL, package URL prefix and ping host from Define.InitValue and sets captions for the chosen
' language. CheckForUpdate then calls ReadInformation, which pings the host, loads the XML into
' the shared xmlDoc, fills TreeView1 with release notes and sets NetVersion. ChkVersionType
' decides what Label1 shows and whether Button1 is enabled. Define.Click_OnLineUpdate separates
' the startup check from one the user opened: the startup check shows FrmMain and closes when
' there is nothing to offer, while a user-opened check stays open and reports every outcome.
Imports System
Imports System.IO
Imports System.Xml
Imports System.Net
Imports System.Convert
Imports System.Text.RegularExpressions
Public Class Frm_UpDate
    
    '此测试软件下载地址
    Dim httpURL_XML As String = "http://192.168.10.93/vendor/File/iGMP6.xml"
    Dim httpURL_Exe As String = "http://192.168.10.93/vendor/File/iGMP6V"
    Dim httpIP_Ping As String = "192.168.0.151"
    ''' <summary>
    ''' ReadInformation loads this document, and LoadTreeview and GetPara then read from it, so they
    ''' only give results after a successful load.
    ''' </summary>
    Dim xmlDoc As XmlDocument = New XmlDocument()
    Dim xmlNode As XmlNode
    ''' <summary>
    ''' OK is 0 and the failures follow as 1 to 4, which is why the startup path can treat any
    ''' nonzero Net_Info as a failure.
    ''' </summary>
    Public Enum ReturnInfo As Integer
        OK = 0
        网络连接失败
        软件还未上传
        文件格式错误
        网络连接超时
    End Enum
    Dim Net_Info As ReturnInfo
    ''' <summary>
    ''' Holds the remote version with its spaces removed; it is compared with the local version and
    ''' appended to the package URL and file name.
    ''' </summary>
    Dim NetVersion As String
    Dim ExitErr As Boolean = False
    ''' <summary>
    ''' Declared WithEvents so that WebClient1_DownloadFileCompleted receives the end of the
    ''' asynchronous download started in Button1_Click.
    ''' </summary>
    Private WithEvents WebClient1 As System.Net.WebClient = New System.Net.WebClient
    ''' <summary>
    ''' Returns the inner text of the first element named NodeName. The "//" XPath searches the
    ''' whole document from its root, so the Controller lookup only has to succeed. If the root or
    ''' the element is absent, a NullReferenceException is raised, and ReadInformation reports it as
    ''' 文件格式错误.
    ''' </summary>
    Public Function GetPara(ByVal NodeName As String) As String
        If xmlDoc Is Nothing Then
            Return Nothing
        End If
        Dim root As XmlNode = xmlDoc.SelectSingleNode("Controller")
        xmlNode = root.SelectSingleNode("//" + NodeName)
        Return xmlNode.InnerText
    End Function
    ''' <summary>
    ''' Fills TreeView1 from the first element named NodeName. Each element child becomes a
    ''' top-level node labelled with its name and its time attribute, and RecTreeNode adds its
    ''' descendants below it.
    ''' </summary>
    Public Sub LoadTreeview(ByVal NodeName As String)
        Me.TreeView1.Nodes.Clear()
        xmlNode = xmlDoc.SelectSingleNode("//" + NodeName)
        If xmlNode IsNot Nothing Then
            Dim xmlLs As XmlNodeList = xmlNode.ChildNodes
            Dim i As Integer = 0
            Dim RN As String = ""
            For Each xn As XmlNode In xmlLs
                If xn.NodeType = XmlNodeType.Element Then
                    If xn.Attributes("time") IsNot Nothing Then
                        RN = xn.Attributes("time").Value
                    Else
                        RN = ""
                    End If
                    Dim TNode As New TreeNode(xn.Name & "  " & RN)
                    Me.TreeView1.Nodes.Add(TNode)
                    RecTreeNode(TNode, xn)
                End If
                ' The counter advances for every child node, text and comment nodes included, so
                ' at most ten child nodes are examined in total, not ten elements.
                i = i + 1
                If i >= 10 Then Exit For
            Next
        End If
        ' Throws if no top-level node was added; in ReadInformation this lands in the ex2 handler
        ' and becomes 文件格式错误.
        Me.TreeView1.Nodes.Item(0).ExpandAll()
    End Sub
    ''' <summary> 
    ''' 递归生成一个xml的TreeView 
    ''' </summary> 
    ''' <param name="TNode"></param> 
    ''' <param name="XN"></param> 
    ''' <remarks></remarks>
    Private Sub RecTreeNode(ByVal TNode As TreeNode, ByVal XN As XmlNode)
        If XN.HasChildNodes Then
            Dim XNL As XmlNodeList = XN.ChildNodes
            For Each tempXN As XmlNode In XNL
                If tempXN.NodeType = XmlNodeType.Element Then
                    Dim tempTN As New TreeNode(tempXN.InnerText)
                    TNode.Nodes.Add(tempTN)
                    RecTreeNode(tempTN, tempXN)
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' InitValue(1) selects the language: 0 is Simplified Chinese, 2 is Traditional Chinese, and
    ''' anything else is English. Button2 reads as a plain cancel when the user opened the check,
    ''' and as "later" at startup.
    ''' </summary>
    Private Sub Linguister()
        If Define.InitValue(1) = 0 Then
            Button1.Text = "升级"
            If Define.Click_OnLineUpdate Then
                Button2.Text = "取消"
            Else
                Button2.Text = "暂不升级"
            End If
            CheckBox1.Text = "以后不再提醒"
            Me.Text = "检测更新"
        ElseIf Define.InitValue(1) = 2 Then
            Button1.Text = "升級"
            If Define.Click_OnLineUpdate Then
                Button2.Text = "取消"
            Else
                Button2.Text = "暫不升級"
            End If
            CheckBox1.Text = "以後不再提醒"
            Me.Text = "檢測更新"
        Else
            Button1.Text = "Upgrade"
            If Define.Click_OnLineUpdate Then
                Button2.Text = "Cancel"
            Else
                Button2.Text = "Later"
            End If
            CheckBox1.Text = "Don't remind anymore."
            Me.Text = "Check for Updates"
        End If
    End Sub
    Private Sub UpDate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Making LinkLabel1 a child of PictureBox1 places it over the picture, with its position
        ' relative to the picture.
        PictureBox1.Controls.Add(LinkLabel1)
        PictureBox2.Visible = False
        ' Settings are read again only for the startup check; a user-opened check uses the values
        ' already in Define.InitValue.
        If Define.Click_OnLineUpdate = False Then
            Common.ReadInitValue()
        End If
        httpURL_XML = Define.InitValue(8)
        httpURL_Exe = Define.InitValue(9)
        httpIP_Ping = Define.InitValue(10)
        Linguister()
        ' The URLs must be in place before this call, because it issues the HTTP request
        ' immediately.
        CheckForUpdate()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If Define.Click_OnLineUpdate = False Then
                Shell("explorer.exe  " & httpURL_Exe & NetVersion & ".rar")
            Else
                Shell("explorer.exe  " & httpURL_Exe & NetVersion & ".rar")
            End If
            Me.Close()
        Catch ex As Exception
            Try
                Dim sfd As New SaveFileDialog()
                With sfd
                    .FileName = "iGMP6" & NetVersion & ".rar"
                    .Filter = "|*.rar"
                    If .ShowDialog = Windows.Forms.DialogResult.OK Then
                        ' PictureBox2 stays visible while the download runs; the completion
                        ' handler, or the inner catch, hides it again. The form stays open in this
                        ' path so that the handler can still run.
                        PictureBox2.Visible = True
                        Dim uri As New Uri(httpURL_Exe & NetVersion & ".rar")
                        WebClient1.DownloadFileAsync(uri, .FileName)
                    End If
                End With
            Catch ex1 As Exception
                PictureBox2.Visible = False
                MsgBox("下载失败", MsgBoxStyle.Exclamation, Common.Info(ParaSet.info_Text.错误))
            End Try
        End Try
    End Sub
    '下载完成
    Private Sub WebClient1_DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles WebClient1.DownloadFileCompleted
        PictureBox2.Visible = False
        ' A cancelled download is reported the same way as one that failed with an error.
        If e.Error IsNot Nothing OrElse e.Cancelled Then
            MsgBox("下载失败", MsgBoxStyle.Exclamation, Common.Info(ParaSet.info_Text.错误))
        Else
            MsgBox("下载成功", MsgBoxStyle.Information, Common.Info(ParaSet.info_Text.提示))
        End If
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' At startup the main window has not been shown yet, so dismissing this form has to show
        ' it.
        If Define.Click_OnLineUpdate = False Then
            FrmMain.Show()
            Me.Close()
        Else
            Me.Close()
        End If
    End Sub
   
    
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            ' "0" means no reminders: at startup, CheckForUpdate then skips the network check. The
            ' value is saved at once, and setting Checked from code in CheckForUpdate also
            ' triggers this save.
            Define.InitValue(6) = "0"
        Else
            Define.InitValue(6) = "1"
        End If
        Common.SaveInitValue()
    End Sub
    
    Private Sub CheckForUpdate()
        Dim loVer As String
        ' The local version comes from the assembly's product version and must have four numeric
        ' parts, or ChkVersionType returns 2.
        loVer = Application.ProductVersion
        If Define.Click_OnLineUpdate = False Then
            If Define.InitValue(6) = 0 Then
                FrmMain.Show()
                Me.Close()
            Else
                Net_Info = ReadInformation()
                ' At startup, every network or file failure is silent: the user just gets the main
                ' window.
                If Net_Info <> 0 Then
                    FrmMain.Show()
                    Me.Close()
                    Exit Sub
                End If
                Dim res As Byte
                res = ChkVersionType(loVer, NetVersion)
                ' Only a newer remote version (result 0) keeps the startup form open; equal,
                ' newer-local or malformed versions all go straight to the main window.
                If res = 0 Then
                    If Define.InitValue(1) = 0 Then
                        Label1.Text = "当前版本:V" & loVer & vbCrLf & "最新版本:" & NetVersion
                    ElseIf Define.InitValue(1) = 2 Then
                        Label1.Text = "當前版本:V" & loVer & vbCrLf & "最新版本:" & NetVersion
                    Else
                        Label1.Text = "Current Version:V" & loVer & vbCrLf & "Latest  Version:" & NetVersion
                    End If
                Else
                    FrmMain.Show()
                    Me.Close()
                End If
            End If
            
        Else
            ' The checkbox mirrors the stored reminder flag; Val treats a non-numeric value as 0,
            ' so such a value shows as checked.
            If Val(Define.InitValue(6)) = 0 Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
            Net_Info = ReadInformation()
            ' Each failure is reported in Label1, Button1 is disabled, and no version comparison
            ' is attempted.
            Select Case Net_Info
                Case ReturnInfo.网络连接失败
                    Label1.Text = Common.Info(ParaSet.info_Text.网络检测失败)
                    Button1.Enabled = False
                    Exit Sub
                Case ReturnInfo.软件还未上传
                    Label1.Text = Common.Info(ParaSet.info_Text.该型号控制器的测试软件尚未上传)
                    Button1.Enabled = False
                    Exit Sub
                Case ReturnInfo.文件格式错误
                    Label1.Text = Common.Info(ParaSet.info_Text.文件错误请与厂家联系)
                    Button1.Enabled = False
                    Exit Sub
                Case ReturnInfo.网络连接超时
                    Label1.Text = Common.Info(ParaSet.info_Text.网络连接超时)
                    Button1.Enabled = False
                    Exit Sub
                Case Else
            End Select
            Dim res As Byte
            res = ChkVersionType(loVer, NetVersion)
            Select Case res
                Case 0
                    Button1.Enabled = True
                    If Define.InitValue(1) = 0 Then
                        Label1.Text = "当前版本:V" & loVer & vbCrLf & "最新版本:" & NetVersion
                    ElseIf Define.InitValue(1) = 2 Then
                        Label1.Text = "當前版本:V" & loVer & vbCrLf & "最新版本:" & NetVersion
                    Else
                        Label1.Text = "Current Version:V" & loVer & vbCrLf & "Latest  Version:" & NetVersion
                    End If
                Case 1
                    Me.TreeView1.Nodes.Clear()
                    Button1.Enabled = False
                    If Define.InitValue(1) = 0 Then
                        Label1.Text = "当前版本:V" & loVer & vbCrLf & "您的测试软件已经是最新版本!"
                    ElseIf Define.InitValue(1) = 2 Then
                        Label1.Text = "當前版本:V" & loVer & vbCrLf & "您的測試軟件已經是最新版本!"
                    Else
                        Label1.Text = "Current Version:V" & loVer & vbCrLf & "Your test software is the latest version!"
                    End If
                Case 2
                    Me.TreeView1.Nodes.Clear()
                    Button1.Enabled = False
                    If Define.InitValue(1) = 0 Then
                        Label1.Text = "您的版本号有误，请通知厂商！"
                    ElseIf Define.InitValue(1) = 2 Then
                        Label1.Text = "您的版本號有誤，請通知廠商！"
                    Else
                        Label1.Text = "The version is wrong,inform the manufacturer  please!"
                    End If
                Case 3
                    Me.TreeView1.Nodes.Clear()
                    Button1.Enabled = False
                    If Define.InitValue(1) = 0 Then
                        Label1.Text = "版本号有误，请通知厂商！"
                    ElseIf Define.InitValue(1) = 2 Then
                        Label1.Text = "版本號有誤，請通知廠商！"
                    Else
                        Label1.Text = "The version is wrong,inform the manufacturer  please!"
                    End If
            End Select
        End If

    End Sub
    ''' <summary>
    ''' Pings the host first, because the network can be up while the host is unreachable. It then
    ''' fetches the XML, fills the tree for the current language and reads VersionNumber. Each
    ''' failure is returned as a ReturnInfo value instead of being thrown; on success the function
    ''' ends without a Return, so it yields OK (0).
    ''' </summary>
    Public Function ReadInformation() As ReturnInfo
        TreeView1.Nodes.Clear()
        Dim rq As HttpWebRequest
        Dim rp As HttpWebResponse
        Dim myWebClient As New WebClient
        Try
            If My.Computer.Network.IsAvailable Then
                If Not My.Computer.Network.Ping(httpIP_Ping, 1000) Then
                    Return ReturnInfo.网络连接失败
                Else
                    rq = WebRequest.Create(httpURL_XML)
                    rq.Method = "GET"
                    If Define.Click_OnLineUpdate = False Then
                        ' The startup check waits 3 seconds for the server and a user-opened check
                        ' waits 5, so startup is held up less.
                        rq.Timeout = 3000
                    Else
                        rq.Timeout = 5000
                    End If
                    rq.KeepAlive = False
                    ' An HTTP error status raises a WebException with ProtocolError, which the
                    ' outer handler maps to 软件还未上传.
                    rp = rq.GetResponse()
                    Try
                        xmlDoc.Load(rp.GetResponseStream())
                    Catch ex1 As Exception
                        Return ReturnInfo.文件格式错误
                    End Try
                    Try
                        ' The XML holds one section per language, named Chinese, Traditional and
                        ' English, matching the InitValue(1) codes.
                        If Define.InitValue(1) = 0 Then
                            LoadTreeview("Chinese")
                        ElseIf Define.InitValue(1) = 2 Then
                            LoadTreeview("Traditional")
                        Else
                            LoadTreeview("English")
                        End If
                        NetVersion = GetPara("VersionNumber")
                        NetVersion = NetVersion.Replace(" ", "")
                    Catch ex2 As Exception
                        Return ReturnInfo.文件格式错误
                    End Try
                End If
            Else
                Return ReturnInfo.网络连接失败
            End If
        Catch ex3 As WebException
            ' Only timeouts and HTTP error statuses get their own codes; every other network error
            ' becomes 网络连接失败.
            Select Case ex3.Status
                Case WebExceptionStatus.ProtocolError
                    Return ReturnInfo.软件还未上传
                Case WebExceptionStatus.Timeout
                    Return ReturnInfo.网络连接超时
                Case Else
                    Return ReturnInfo.网络连接失败
            End Select
        Catch ex As Exception
            Return ReturnInfo.网络连接失败
        Finally
            If rp IsNot Nothing Then rp.Close()
            myWebClient.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Entry n is the Simplified Chinese text for result code n of ChkVersionType.
    ''' </summary>
    Public ChkType_Result() As String = {"有最新版本是否更新?", "您的测试软件已经是最新版本!", "您的版本号有误，请通知厂商！", "版本号有误，请通知厂商！"}
    ''' <summary>
    ''' Returns 0 if Ver2 is newer, 1 if the versions are equal or Ver1 is newer, 2 if Ver1 is
    ''' malformed and 3 if Ver2 is malformed. Every "V" and "v" is removed first, then the parts are
    ''' compared numerically from left to right.
    ''' </summary>
    Public Function ChkVersionType(ByVal Ver1 As String, ByVal Ver2 As String) As Byte
        Dim regex As String = "^(\d+\.){3}\d+$"
        Dim reg As New Regex(regex)
        Ver1 = Trim(Ver1.Replace("V", ""))
        Ver1 = Trim(Ver1.Replace("v", ""))
        Ver2 = Trim(Ver2.Replace("V", ""))
        Ver2 = Trim(Ver2.Replace("v", ""))
        Dim vv1 As [String]() = Nothing
        Dim vv2 As [String]() = Nothing
        If Not reg.Match(Ver1).Success Then  '又得是向量式{a.b.c.d)
            Return 2
        End If
        If Not reg.Match(Ver2).Success Then  '又得是向量式{a.b.c.d)
            Return 3
        End If
        vv1 = Ver1.Split(New [Char]() {"."c})
        vv2 = Ver2.Split(New [Char]() {"."c})
        Dim i As Byte
        For i = 0 To vv1.Length - 1
            If Val(vv1(i)) < Val(vv2(i)) Then '先判断位数，位数越靠前越无敌
                Exit For   '表示版本比新的旧，要执行更新
            End If
            If Val(vv1(i)) > Val(vv2(i)) Then
                Return 1    '表示版本比新的新。嘿嘿，难道是Beta?
            End If
        Next
        If i <= vv1.Length - 1 Then  '表示版本比新的旧，要执行更新
            Return 0  '写文件并提示更新～～～
        End If
        Return 1  '表示版本相等.嘿嘿～～或者是beta,不更新～～～～
    End Function

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Opens the fixed web address with explorer.exe, the same way Button1 opens the package
        ' URL.
        Shell("explorer.exe  http://www.vendor.example")
    End Sub
   
End Class
