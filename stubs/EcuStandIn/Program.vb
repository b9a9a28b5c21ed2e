' The ECU stand-in (the ECU is a device that is not here): a console program that plays the ECU on the
' far end of a serial line, e.g. one end of a socat pty pair whose other end the program opens.
'     mono EcuStandIn.exe DEVICE MAPFILE CALFILE [TYPE [SERIAL]]
' DEVICE is the tty it answers on; MAPFILE goes into the map store, CALFILE (ECU.Cal) into the logger
' header, TYPE (default 15) and SERIAL (default 1001) into page 2. Memory and answers: Ecu.vb.
' With ECU_BLUETOOTH=host:port set, the same ECU also listens there for its Bluetooth link (one host at
' a time, '>' in place of '$' for reads), where the radio stand-in (stubs/WinBluetoothClient.vb) connects.
Module Program
    Sub Main(args As String())
        Dim ecu As New Ecu()
        ecu.Seed(args(1), args(2), If(args.Length > 3, CInt(args(3)), 15), If(args.Length > 4, CInt(args(4)), 1001))
        Dim bluetooth = Environment.GetEnvironmentVariable("ECU_BLUETOOTH")
        If bluetooth <> "" Then
            Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Parse(bluetooth.Split(":"c)(0)), CInt(bluetooth.Split(":"c)(1)))
            listener.Start()
            Dim radio As New Threading.Thread(
                Sub()
                    Do
                        Using host = listener.AcceptTcpClient(), s = host.GetStream()
                            Try
                                ecu.Serve(s, s, ">"c)
                            Catch ex As IO.IOException
                            End Try
                        End Using
                    Loop
                End Sub)
            radio.IsBackground = True
            radio.Start()
        End If
        ecu.Serve(New IO.FileStream(args(0), IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite, 1),
                  New IO.FileStream(args(0), IO.FileMode.Open, IO.FileAccess.Write, IO.FileShare.ReadWrite, 1), "$"c)
    End Sub
End Module
