' The ECU stand-in (the ECU is a device that is not here): a console program that plays the ECU on the
' far end of a serial line, e.g. one end of a socat pty pair whose other end the program opens.
'     mono EcuStandIn.exe DEVICE MAPFILE CALFILE [TYPE [SERIAL]]
' DEVICE is the tty it answers on; MAPFILE goes into the map store, CALFILE (ECU.Cal) into the logger
' header, TYPE (default 15) and SERIAL (default 1001) into page 2. Memory and answers: Ecu.vb.
Module Program
    Sub Main(args As String())
        Dim ecu As New Ecu()
        ecu.Seed(args(1), args(2), If(args.Length > 3, CInt(args(3)), 15), If(args.Length > 4, CInt(args(4)), 1001))
        ecu.Serve(New IO.FileStream(args(0), IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite, 1),
                  New IO.FileStream(args(0), IO.FileMode.Open, IO.FileAccess.Write, IO.FileShare.ReadWrite, 1), "$"c)
    End Sub
End Module
