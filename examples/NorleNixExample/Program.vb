''' <summary>
''' Shows NorleNix as a caller uses it: SharedFun's texts for a few register values, then the LCD
''' picture editor opened on a picture, with what it gave back. With the controller stand-in
''' running (port 5020, or the first argument), it first reads a few of its registers by Modbus TCP.
''' </summary>
Module Program

    <STAThread>
    Sub Main(ByVal args As String())
        Common.Language = Common._Language.English

        ' Registers 317 (oil pressure, kPa), 318 and 319 (water temperature, °C) of the controller.
        Dim tcp As New ModbusTCP("127.0.0.1", If(args.Length > 0, CUShort(args(0)), CUShort(5020)))
        tcp.Connect()
        Dim t As Long = Environment.TickCount
        While Not tcp.Connected AndAlso Environment.TickCount - t < 1000
            Threading.Thread.Sleep(10)
        End While
        If tcp.Connected Then
            tcp.WriteAsyncData(317, 3, 3)
            While Not tcp.ReadSuccess AndAlso Environment.TickCount - t < 2000
                Threading.Thread.Sleep(10)
            End While
        End If
        If tcp.ReadSuccess Then
            Console.WriteLine("Controller oil pressure: " & SharedFun.GetPressValue(SharedFun.CU8toUInt16(tcp.ReadData(0), tcp.ReadData(1))))
            Console.WriteLine("Controller water temperature: " & SharedFun.GetTempValue(SharedFun.CU8toUInt16(tcp.ReadData(4), tcp.ReadData(5))))
        Else
            Console.WriteLine("No controller on 127.0.0.1 (start stubs' StandIns.exe to read live values)")
        End If
        tcp.DisConnect()

        Console.WriteLine("Voltage register 2305, one decimal: " & SharedFun.GetMonitorValue(2305, 1))
        Console.WriteLine("Current register &HFFF6, one decimal: " & SharedFun.GetMonitorValue(&HFFF6, 1))
        Console.WriteLine("Sensor open (&H7FFF): " & SharedFun.GetMonitorValue(&H7FFF))
        Console.WriteLine("Coolant 85: " & SharedFun.GetTempValue(85))
        Console.WriteLine("Oil pressure 350: " & SharedFun.GetPressValue(350))
        Console.WriteLine("Run hours &H0001 &H86A0: " & SharedFun.CU16toInt32(&H1, &H86A0))
        Console.WriteLine("Bit 3 of &H0008: " & SharedFun.BitUshortN(&H8, 3))
        Console.WriteLine("Frame bytes: " & SharedFun.ByteArray2HexString({&H1, &H3, &H0, &H0, &H0, &HA}))
        Console.WriteLine("2.31 rounded up to one decimal: " & SharedFun.GetDoubleNum(2.31))
        Console.WriteLine("State text 1: " & SharedFun.GetLanString(1, {"停机", "运行"}, {"停機", "運行"}, {"Stop", "Run"}))

        ' A 240 x 128 picture with a frame round its edge.
        Dim pic As New Bitmap(240, 128)
        Using g = Graphics.FromImage(pic)
            g.Clear(Color.White)
            g.DrawRectangle(Pens.Black, 0, 0, 239, 127)
        End Using
        Common.selectPic = pic

        Dim result = New Frm_EditPic95().ShowDialog()
        Dim black As Integer = 0
        For x = 0 To Common.selectPic.Width - 1
            For y = 0 To Common.selectPic.Height - 1
                If Common.selectPic.GetPixel(x, y).ToArgb = Color.Black.ToArgb Then black += 1
            Next
        Next
        Console.WriteLine("Editor closed with " & result.ToString & ": the picture is " & Common.selectPic.Width & " x " &
                          Common.selectPic.Height & " with " & black & " black pixels" &
                          If(Common.selectPic Is pic, " (unchanged)", ""))
    End Sub

End Module
