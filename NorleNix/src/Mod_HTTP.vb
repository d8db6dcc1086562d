' Module of HTTP helpers and a cloud relay for configuration data. Request_CloudData copies a byte
' buffer and an id into the shared fields SendDataBuf and SendTCPYzID and starts a worker thread.
' The worker sends the buffer as hex inside a JSON command through PostHTTPData and decodes the
' reply into the shared Cloud_RetrunData. GetErrorStr turns server error keys into text in the
' current Language. The remaining helpers cover a plain GET, an asynchronous form POST and a
' multipart upload, and Unlock_Cloud posts a separate unlock command.
Imports System.IO
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json


Module Mod_HTTP

    '*************云猫自补方案****************************
    Public Const hostiderror001 As String = "hostiderror001"
    Public Const hostiderror002 As String = "hostiderror002"
    Public Const hostiderror003 As String = "hostiderror003"
    Public Const hostiderror004 As String = "hostiderror004"
    Public Const hostiderror005 As String = "hostiderror005"
    Public Const hostiderror006 As String = "hostiderror006"
    Public Cloud_Flag As Boolean
    Public CloudServer_URL As String
    Public YunMaoID As String
    Public GuidStr As String
    ''' <summary>
    ''' In milliseconds; PostHTTPData subtracts 500, so the default gives request.Timeout = 16500.
    ''' </summary>
    Public CloudRequstTimeOut As Int32 = 17000
    ''' <summary>
    ''' Written by the worker thread. Retrun_SuccessFlag is set last, after the buffer, flag and
    ''' message are filled.
    ''' </summary>
    Public Cloud_RetrunData As _Cloud_RetrunData
    Public SendDataBuf As Byte()
    ''' <summary>
    ''' Sent as params.uid and compared with the reply's obj.uid, so a reply for another id is
    ''' rejected.
    ''' </summary>
    Public SendTCPYzID As Int32
    Public StartTicks As Long
    Public ReadConfig_OK_Flag As Boolean
    Public Cloud_ContrName As String
    ''' <summary>
    ''' Picks one of three tables by Language, with English for any language other than the two
    ''' Chinese ones. A key found in none of them is returned unchanged, so "xyz" comes back as
    ''' "xyz".
    ''' </summary>
    Public Function GetErrorStr(ByVal errorKeyStr As String) As String
        If Language = _Language.简体中文 Then
            Select Case errorKeyStr
                Case hostiderror001
                    Return "设备不在线"
                Case hostiderror002
                    Return "云猫ID不能为空"
                Case hostiderror003
                    Return "云猫未注册"
                Case hostiderror004
                    Return "被其它机器锁定中..."
                Case hostiderror005
                    Return "没有数据返回"
                Case hostiderror006
                    Return "云猫已欠费"
            End Select
        ElseIf Language = _Language.繁体中文 Then
            Select Case errorKeyStr
                Case hostiderror001
                    Return "設備不在綫"
                Case hostiderror002
                    Return "雲猫ID不能爲空"
                Case hostiderror003
                    Return "雲猫未注册"
                Case hostiderror004
                    Return "被其它機器鎖定中..."
                Case hostiderror005
                    Return "沒有數據返回"
                Case hostiderror006
                    Return "雲猫已欠費"
            End Select
        Else
            Select Case errorKeyStr
                Case hostiderror001
                    Return "Device is out of line"
                Case hostiderror002
                    Return "Modem ID cannot be null"
                Case hostiderror003
                    Return "Modem is not registered "
                Case hostiderror004
                    Return "Locking by other devices..."
                Case hostiderror005
                    Return "No data return"
                Case hostiderror006
                    Return "Modem charge is overdue"
            End Select
        End If
        Return errorKeyStr
    End Function
#Region "-----HTTP POST GET-----"
    Public Enum _HttpRecevieState
        成功 = 0
        失败 = 1

    End Enum

    ''' <summary>
    ''' The query is appended after "?" exactly as given, so the caller must URL-encode it.
    ''' Exceptions are not caught here and reach the caller.
    ''' </summary>
    Public Function GetHTTPDataArrived(ByVal url As String, ByVal data As String) As String
        Dim request As HttpWebRequest = WebRequest.Create(url & "?" & data)
        request.Method = "GET"
        Using respone As WebResponse = request.GetResponse(), reader As New StreamReader(respone.GetResponseStream())
            Return reader.ReadToEnd
        End Using
    End Function
    ''' <summary>
    ''' Matches the WaitOrTimerCallback shape. The state object is taken to be the HttpWebRequest,
    ''' which is aborted when the wait has timed out.
    ''' </summary>
    Private Sub TimeoutCallback(ByVal state As Object, ByVal timedOut As Boolean)
        If timedOut Then
            Dim request As HttpWebRequest = state
            If Not (request Is Nothing) Then
                request.Abort()
            End If
            MsgBox("超时")
        End If
    End Sub
    ''' <summary>
    ''' Method="POST" 必须的，
    ''' ContentType = "application/json;charset=UTF-8"必须的,
    ''' ContentLength 必须的
    ''' </summary>
    ''' <param name="url"></param>
    ''' <param name="data">数据必须为一个字符串</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function PostHTTPData(ByVal url As String, ByVal data As String) As String
        ' The result is the response body on success and the exception's message or text if
        ' sending or receiving fails. It is an empty string if setup fails, for example when
        ' WebRequest.Create rejects the URL.
        Try
            ' ServicePointManager settings apply to every later request in the process, not just
            ' this one.
            System.Net.ServicePointManager.Expect100Continue = False 'post请求验证是要就要加上

            Dim request As HttpWebRequest = WebRequest.Create(url)

            request.Method = "POST"
            request.ContentType = "application/json;charset=UTF-8" '数据类型为json

            Dim encoding As UTF8Encoding = New UTF8Encoding()
            Dim postBytes As Byte() = encoding.GetBytes(data) '转换编码
            ' The length counts UTF-8 bytes, not characters: "中" is one character but three bytes.
            request.ContentLength = postBytes.Length ' 设置长度

            request.Timeout = CloudRequstTimeOut - 500

            Try
                ' The whole body has to be written and its stream closed before GetResponse is
                ' called.
                Dim postStream As Stream = request.GetRequestStream()
                postStream.Write(postBytes, 0, postBytes.Length)
                postStream.Close()
                Using response As WebResponse = request.GetResponse(), reader As New StreamReader(response.GetResponseStream())
                    Return reader.ReadToEnd
                End Using
            Catch ex As WebException
                Return ex.Message
            Catch ex As Exception
                Return ex.ToString
            End Try

        Catch ex As Exception
            Return ""
        End Try

    End Function
    ''' <summary>
    ''' BeginGetRequestStream passes only one state object, so the request and its body bytes travel
    ''' together as AsyncState. Writing bys into the stream is left to the callback.
    ''' </summary>
    Public Structure PostCallBackParas
        Dim request As HttpWebRequest
        Dim bys As Byte()
    End Structure
    Public Sub BeginPostHTTPData(ByVal url As String, ByVal data As String, ByVal de_Callback As AsyncCallback)
        System.Net.ServicePointManager.Expect100Continue = False 'post请求验证是要就要加上
        Dim request As HttpWebRequest = WebRequest.Create(url)
        request.Method = "POST"
        ' Form-encoded, unlike the JSON content type that PostHTTPData uses.
        request.ContentType = "application/x-www-form-urlencoded"
        Dim encoding As UTF8Encoding = New UTF8Encoding()
        Dim postBytes As Byte() = encoding.GetBytes(data) '转换编码
        request.ContentLength = postBytes.Length ' 设置长度
        Dim myParas As PostCallBackParas
        myParas.request = request
        myParas.bys = postBytes
        request.BeginGetRequestStream(de_Callback, myParas)
    End Sub
    ''' <summary>
    ''' 发送文件到php等服务端
    ''' 发送 表单 + 文件
    ''' </summary>
    ''' <param name="url"></param>
    ''' <param name="dicKeyValue"></param>
    ''' <param name="listFileInfo"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function HttpUploadFile(ByVal url As String, ByVal dicKeyValue As Dictionary(Of String, String), ByVal listFileInfo As List(Of _FileInfo)) As String
        Try
            ' The boundary is unique per call because it ends with the current tick count in hex.
            ' Each part line uses "--" plus the boundary.
            Dim boundary As String = "-----------------------------" & System.DateTime.Now.Ticks.ToString("x")
            Dim ms As New MemoryStream

            '写入表单
            If dicKeyValue IsNot Nothing Then
                Dim sbHeader As StringBuilder = New StringBuilder
                For Each key As String In dicKeyValue.Keys
                    ' Each delimiter after the first starts with the CRLF that ends the previous
                    ' value, as the file parts' and the closing delimiter do.
                    If sbHeader.Length > 0 Then sbHeader.Append(vbCrLf)
                    sbHeader.Append("--" + boundary)
                    sbHeader.Append(vbCrLf)
                    sbHeader.Append("Content-Disposition: form-data; name= """ + key + """")
                    sbHeader.Append(vbCrLf + vbCrLf)
                    ' The value is written as given, with no escaping.
                    sbHeader.Append(dicKeyValue(key))
                Next
                Dim headerbytes As Byte() = System.Text.Encoding.UTF8.GetBytes(sbHeader.ToString())
                ms.Write(headerbytes, 0, headerbytes.Length)
            End If

            '写入文件
            If listFileInfo IsNot Nothing Then
                ' Every file part gets a leading CRLF, its delimiter, a disposition naming fileKey
                ' and fileName, the fixed type image/jpeg and a blank line, followed by the raw
                ' bytes. filePath is not read.
                For Each FileInfo As _FileInfo In listFileInfo
                    Dim fileSbHeader As StringBuilder = New StringBuilder
                    Dim fileHeaderBytes As Byte() = Nothing
                    fileSbHeader.Append(vbCrLf)
                    fileSbHeader.Append("--" + boundary)
                    fileSbHeader.Append(vbCrLf)
                    fileSbHeader.Append("Content-Disposition: form-data; name=""" + FileInfo.fileKey + """;filename=""" + FileInfo.fileName + """")
                    fileSbHeader.Append(vbCrLf)
                    fileSbHeader.Append("Content-Type: ")
                    fileSbHeader.Append("image/jpeg")
                    fileSbHeader.Append(vbCrLf + vbCrLf)

                    fileHeaderBytes = System.Text.Encoding.UTF8.GetBytes(fileSbHeader.ToString)
                    ms.Write(fileHeaderBytes, 0, fileHeaderBytes.Length)
                    ' ToArray copies the stream's whole contents whatever its Position is, and
                    ' Length bytes of that copy are written.
                    ms.Write(FileInfo.fileStream.ToArray, 0, FileInfo.fileStream.Length)
                Next
            End If

            ' The closing delimiter ends with "--" and marks the end of the multipart body.
            Dim sbTail As String = vbCrLf + "--" & boundary & "--" & vbCrLf
            Dim tailBytes() As Byte = System.Text.Encoding.UTF8.GetBytes(sbTail)
            ms.Write(tailBytes, 0, tailBytes.Length)
            Dim WebRequestt As System.Net.HttpWebRequest = WebRequest.Create(url)
            WebRequestt.ContentType = "multipart/form-data; boundary=" & boundary
            WebRequestt.Method = "POST"
            WebRequestt.ContentLength = ms.ToArray().Length
            Dim fileContents As Byte() = New Byte(ms.Length - 1) {}
            fileContents = ms.ToArray
            ms.Close()
            Dim dataStream As Stream = WebRequestt.GetRequestStream()
            dataStream.Write(fileContents, 0, fileContents.Length)
            dataStream.Close()
            Using webResponse As WebResponse = WebRequestt.GetResponse(), reader As New StreamReader(webResponse.GetResponseStream())
                Return reader.ReadToEnd
            End Using
        Catch ex As Exception
            ' Any failure while building, sending or reading gives this fixed text instead of a
            ' body.
            Return "load Error"
        End Try
    End Function
    Public Structure _FileInfo
        Dim fileKey As String
        Dim fileName As String
        Dim filePath As String
        Dim fileStream As MemoryStream
    End Structure
#End Region

#Region "-----新—HTTP 对接遥信云猫数据方案-----"
    ''' <summary>
    ''' Json.NET uses the field names as JSON keys, giving
    ''' {"hostid":..,"method":..,"params":{"uid","name","result","method","datatype"}}.
    ''' </summary>
    Public Structure _SendCmd
        Dim hostid As String
        Dim method As String
        Dim params As _params
    End Structure
    Public Structure _params
        Dim uid As String
        Dim name As String
        Dim result As String
        Dim method As String
        Dim datatype As Int16
    End Structure
    ''' <summary>
    ''' Filled from the reply. When success is False, msg holds an error key for GetErrorStr. On
    ''' success, obj.params holds comma-separated text whose first piece is hex data.
    ''' </summary>
    Public Structure _ResponseData
        Dim jessionId As String
        Dim msg As String
        Dim obj As _obj
        Dim success As Boolean
    End Structure
    Public Structure _obj
        Dim uid As String
        Dim hostid As String
        Dim method As String
        Dim params As String
    End Structure
    Public Structure _Cloud_RetrunData
        Dim ReadDataBuf As Byte()
        Dim ReadData_SuccessFlag As Boolean
        Dim Retrun_SuccessFlag As Boolean
        Dim errorMsg As String
        Dim TCPYzID As Int32
    End Structure
    ''' <summary>
    ''' Holds the current worker so that a new request can abort one still running.
    ''' </summary>
    Private t As System.Threading.Thread
    ''' <summary>
    ''' The worker takes no arguments and reads SendDataBuf and SendTCPYzID, so both are set before
    ''' Start. The 500 ms sleep follows the abort of an earlier worker.
    ''' </summary>
    Public Sub Request_CloudData(ByVal dataBuf As Byte(), ByVal YzID As Int32)

        If t IsNot Nothing Then
            If t.IsAlive Then
                Try
                    t.Abort()
                    System.Threading.Thread.Sleep(500)
                Catch ex As Exception

                End Try
            End If
        End If

        SendDataBuf = dataBuf
        SendTCPYzID = YzID
        t = New System.Threading.Thread(AddressOf Request_CloudData_Worker)
        t.Start()

    End Sub


    Public Sub Request_CloudData_Worker()
        Dim bufStr As String = ""
        ' Each byte becomes two uppercase hex digits, so {&H1, &HAB} gives "01AB".
        For Each buf As Byte In SendDataBuf
            bufStr &= Right("00" & Hex(buf), 2)
        Next
        Dim send_cmd As _SendCmd
        send_cmd.hostid = YunMaoID
        send_cmd.method = "server_readConfig"
        send_cmd.params.uid = CStr(SendTCPYzID)
        send_cmd.params.name = GuidStr
        send_cmd.params.result = bufStr
        send_cmd.params.method = "writeConfig"
        send_cmd.params.datatype = 1
        Dim sendjson As String = JsonConvert.SerializeObject(send_cmd)
        Dim RequestStr As String = PostHTTPData(CloudServer_URL, sendjson)

        ' These defaults replace any earlier result. ReadData_SuccessFlag is set again on every
        ' branch below.
        Cloud_RetrunData.ReadDataBuf = New Byte(0) {}
        Cloud_RetrunData.errorMsg = "Empty  String"
        If RequestStr <> "" Then
            Dim re As _ResponseData
            Try
                Dim jsond As Object = JsonConvert.DeserializeObject(RequestStr, GetType(_ResponseData))
                If jsond Is Nothing Then
                    re = Nothing
                Else
                    re = CType(jsond, _ResponseData)
                End If
                If re.success = False Then
                    Cloud_RetrunData.ReadData_SuccessFlag = False
                    Cloud_RetrunData.errorMsg = GetErrorStr(re.msg)
                    ' Skips parsing of params and goes straight to marking the call as finished.
                    GoTo Ok
                End If

                If re.obj.params Is Nothing Then
                    Cloud_RetrunData.ReadData_SuccessFlag = False
                    Cloud_RetrunData.errorMsg = GetErrorStr(re.msg)
                ElseIf re.obj.uid = SendTCPYzID Then
                    Dim kk As String() = Split(re.obj.params, ",")
                    ' Two hex digits per byte: "01AB" has length 4, so 4 / 2 - 1 = 1 gives a
                    ' two-element array.
                    Cloud_RetrunData.ReadDataBuf = New Byte(kk(0).Length / 2 - 1) {}
                    For i As Int32 = 0 To Cloud_RetrunData.ReadDataBuf.Length - 1
                        ' "&H" plus "AB" converts to the Byte 171.
                        Cloud_RetrunData.ReadDataBuf(i) = CType("&H" & Mid(kk(0), i * 2 + 1, 2), Byte)
                    Next
                    Cloud_RetrunData.ReadData_SuccessFlag = True
                    ' On success, errorMsg ends up as the default placeholder text with the hex
                    ' data appended.
                    Cloud_RetrunData.errorMsg &= kk(0)
                Else
                    Cloud_RetrunData.ReadData_SuccessFlag = False
                    Cloud_RetrunData.errorMsg = "TCPYzID error"
                End If

            Catch ex As Exception
                Cloud_RetrunData.ReadData_SuccessFlag = False
                ' The raw reply is kept, which may be the exception text that PostHTTPData
                ' returned.
                Cloud_RetrunData.errorMsg = "(Catch)" & RequestStr
            End Try
        Else
            Cloud_RetrunData.ReadData_SuccessFlag = False
            ' Reached only when PostHTTPData returned "", which it does when request setup fails.
            Cloud_RetrunData.errorMsg = "RStr=''"
        End If
Ok:
        ' Marks that the worker has finished on every path through this method.
        ' ReadData_SuccessFlag tells whether data was read.
        Cloud_RetrunData.Retrun_SuccessFlag = True
    End Sub
    Private t1 As System.Threading.Thread
    ''' <summary>
    ''' Follows the same abort-then-restart pattern as Request_CloudData, but without the pause.
    ''' </summary>
    Public Sub Unlock_Cloud()
        If t1 IsNot Nothing Then
            If t1.IsAlive Then

                t1.Abort()

            End If
        End If

        t1 = New System.Threading.Thread(AddressOf Unlock_Cloud_Worker)
        t1.Start()
    End Sub

    Public Sub Unlock_Cloud_Worker()

        ' The JSON is built by hand with YunMaoID inserted as it stands.
        Dim send_cmd As String = "{""hostid"":""" & YunMaoID & """,""method"":""unlock""}"

        ' The reply, or the error text that PostHTTPData returns, is not read.
        PostHTTPData(CloudServer_URL, send_cmd)

    End Sub
#End Region

End Module
