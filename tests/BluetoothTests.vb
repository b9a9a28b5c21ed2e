''' <summary>
''' The Bluetooth path of modComms' own routines: the radio stand-in connects to a device named in its
''' settings file, whose far end here is the ECU stand-in's core answering on a loopback socket.
''' </summary>
Public Class BluetoothTests
    Implements IDisposable

    Private ReadOnly Device As New Ecu()
    Private ReadOnly Listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
    Private Commands As New List(Of Char)
    Private Corrupt As Boolean
    Private ReadOnly Address As New WinBluetoothClient.BluetoothAddress("00:06:66:00:10:01")

    Public Sub New()
        Listener.Start()
        Dim t As New Threading.Thread(
            Sub()
                Using host = Listener.AcceptTcpClient(), s = host.GetStream()
                    Do
                        Dim c = s.ReadByte()
                        If c < 0 Then Exit Do
                        Commands.Add(ChrW(c))
                        Dim r = Device.Answer(ChrW(c), ">"c, s)
                        If Corrupt And r.Length > 1 Then r(r.Length - 1) += CByte(1)
                        s.Write(r, 0, r.Length)
                    Loop
                End Using
            End Sub)
        t.IsBackground = True
        t.Start()
        Dim settings = IO.Path.GetTempFileName()
        IO.File.WriteAllText(settings, "EFI ECU 4097;00:06:66:00:10:01;127.0.0.1:" & CType(Listener.LocalEndpoint, Net.IPEndPoint).Port & ";04097" & vbLf)
        Environment.SetEnvironmentVariable("TALNENOR_BLUETOOTH", settings)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        client.Disconnect()
        ClientConnected = False
        Listener.Stop()
    End Sub

    <Fact>
    Public Sub PairingNeedsTheDeviceCodeAndReadsGoOutAsGreaterThanWithCheckedBlocks()
        Assert.False(WinBluetoothClient.BluetoothSecurity.PairRequest(Address, "12345"))
        Assert.False(New WinBluetoothClient.BluetoothDeviceInfo(Address).Authenticated)
        Assert.True(WinBluetoothClient.BluetoothSecurity.PairRequest(Address, "04097"))
        Assert.True(New WinBluetoothClient.BluetoothDeviceInfo(Address).Authenticated)

        client.ReceiveTimeout = 2000
        client.Connect(Address)
        ClientConnected = True
        Call New Random(8).NextBytes(Device.Space(Ecu.MAPSTORE))
        DataBytes(0) = 0 : DataBytes(1) = 4 : DataBytes(2) = 255 : DataBytes(3) = 3 : DataBytes(4) = 0 : DataBytes(5) = FLASHBLOCK_5
        Assert.True(BlockReadData())
        Assert.Equal(Device.Space(Ecu.MAPSTORE).Skip(1024).Take(1024).Select(Function(b) Chr(b)).ToArray(), PageData.ToCharArray())
        Assert.Contains(">"c, Commands)
        Assert.DoesNotContain("$"c, Commands)

        ' A write frame changes the ECU's RAM, and the live page then carries it.
        DataBytes(0) = &H34 : DataBytes(1) = &H12
        K0R_BlockWriteData(2, ECUSERIAL, 15)
        DataBytes(0) = PageThree
        K0R_BlockWriteData(1, TXDCONTROLADDRESS, 15)
        ActivePage = 2
        Assert.True(RequestDataPage())
        Assert.Equal(&H1234, Asc(Mid(ChannelData(2), 33, 1)) + 256 * Asc(Mid(ChannelData(2), 34, 1)))

        Corrupt = True
        ECUData.Errors = ""
        Assert.False(RequestDataPage())
        Assert.Equal("CRC ERROR", ECUData.Errors)
    End Sub
End Class
