''' <summary>
''' Stand-in for the update server: HTTP GET on 127.0.0.1. Whatever the folders in the address, it
''' serves the .xml or .rar file of that name from beside this program: iGMP6.xml (the version file,
''' root Controller with VersionNumber and the Chinese, Traditional and English change lists),
''' iGMP6V1.0.0.8.rar (the package), Broken.xml (not well-formed). Any other name gets 404.
''' </summary>
Public Class UpdateServer

    Public Port As Integer
    Private listener As HttpListener

    Public Function Start(Optional ByVal port As Integer = 0) As Integer
        Me.Port = If(port = 0, FreePort(), port)
        listener = New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & Me.Port & "/")
        listener.Start()
        Dim t As New Thread(AddressOf Serve)
        t.IsBackground = True
        t.Start()
        Return Me.Port
    End Function

    Public Sub [Stop]()
        If listener IsNot Nothing Then listener.Close()
    End Sub

    Private Sub Serve()
        While True
            Dim ctx As HttpListenerContext
            Try
                ctx = listener.GetContext()
            Catch ex As Exception
                Exit While ' The listener was stopped.
            End Try
            Try
                Dim name As String = Path.GetFileName(Uri.UnescapeDataString(ctx.Request.Url.AbsolutePath))
                Dim file As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name)
                Dim ext As String = Path.GetExtension(name).ToLower()
                If (ext = ".xml" OrElse ext = ".rar") AndAlso IO.File.Exists(file) Then
                    Dim data As Byte() = IO.File.ReadAllBytes(file)
                    ctx.Response.ContentType = If(ext = ".xml", "text/xml", "application/octet-stream")
                    ctx.Response.ContentLength64 = data.Length
                    ctx.Response.OutputStream.Write(data, 0, data.Length)
                Else
                    ctx.Response.StatusCode = 404
                End If
                ctx.Response.Close()
            Catch ex As Exception
                ' The client went away.
            End Try
        End While
    End Sub

End Class
