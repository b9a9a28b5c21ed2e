''' <summary>
''' Firmware, flash map and Read Flash File through modComms' own routines, against the ECU stand-in's
''' core (stubs/EcuStandIn/Ecu.vb) on one end of a socat pty pair and the program's MSComm on the other.
''' </summary>
Public Class FlashTests
    Private Shared ReadOnly Device As New Ecu()
    Private Shared Started As Boolean

    ''' <summary>Serves the device on one end of a socat pty pair and names the other end as COM port n.</summary>
    Friend Shared Sub Link(device As Ecu, port As Integer)
        Dim pair = Path.Combine(Path.GetTempPath(), "talneNor-com" & port & "-" & Process.GetCurrentProcess().Id)
        ' socat ends itself after 20 s without traffic, once the tests are done.
        Process.Start("socat", "-T 20 pty,link=" & pair & "-ecu,raw,echo=0 pty,link=" & pair & "-com,raw,echo=0")
        Do Until File.Exists(pair & "-ecu") And File.Exists(pair & "-com")
            Threading.Thread.Sleep(50)
        Loop
        Dim t As New Threading.Thread(Sub() device.Serve(New FileStream(pair & "-ecu", FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1),
                                                         New FileStream(pair & "-ecu", FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1), "$"c))
        t.IsBackground = True
        t.Start()
        Environment.SetEnvironmentVariable("COM" & port, pair & "-com")
    End Sub

    Public Sub New()
        ClientConnected = False
        If Not Started Then Link(Device, 8)
        Started = True
        MSComm1 = New MSCommLib.MSComm
        MSComm1.CommPort = 8
        MSComm1.PortOpen = True
    End Sub

    ''' <summary>An Intel HEX line: count, address, type, data, two's complement checksum.</summary>
    Private Shared Function Record(address As Integer, type As Integer, data As Byte()) As String
        Dim b = New Byte() {data.Length, address >> 8, address And 255, type}.Concat(data).ToArray()
        Return ":" & String.Concat(b.Select(Function(x) x.ToString("X2"))) & ((256 - b.Sum(Function(x) CInt(x)) Mod 256) Mod 256).ToString("X2")
    End Function

    Private Shared Function Pattern(seed As Integer, n As Integer) As Byte()
        Dim d(n - 1) As Byte
        Call New Random(seed).NextBytes(d)
        Return d
    End Function

    Private Shared Function Checksum(image As IEnumerable(Of Byte)) As Integer
        Dim a = image.ToArray()
        Dim s = 0
        For i = 0 To a.Length - 3 Step 2
            s = (s + a(i) + 256 * a(i + 1)) Mod 65536
        Next
        Return s
    End Function

    <Fact>
    Public Sub Firmware32kTakesRecordsInItsWindowAndEndsWithTheWordSum()
        Dim code = Pattern(32, &H6000)
        Dim lines As New List(Of String) From {Record(0, 4, {0, 0}), Record(&H1FF0, 0, Pattern(1, 16))}
        For a = &H2000 To &H7FFF Step 16
            If a <> &H3000 Then lines.Add(Record(a, 0, code.Skip(a - &H2000).Take(16).ToArray()))
        Next
        lines.Add(":00000001FF")
        Dim hexFile = Path.GetTempFileName()
        File.WriteAllLines(hexFile, lines)
        Dim before = Device.Space(Ecu.CODE).ToArray()

        K0R_PageWrite32kFlashFile(hexFile, True)

        ' The boot block and what lies past 0x7FFF are left alone; an absent record reads as zeros,
        ' the last record (0x7FF0, too near the end) is dropped and the word sum takes the last word.
        Dim flash = Device.Space(Ecu.CODE)
        Assert.Equal(before.Take(&H2000), flash.Take(&H2000))
        Assert.Equal(before.Skip(&H8000), flash.Skip(&H8000))
        Array.Clear(code, &H1000, 16)
        Array.Clear(code, &H5FF0, 16)
        Assert.Equal(code.Take(&H5FFE), flash.Skip(&H2000).Take(&H5FFE))
        Assert.Equal(Checksum(code), Device.Word(Ecu.CODE, &H7FFE))
    End Sub

    <Fact>
    Public Sub Firmware64kRunsToTheTopOfFlash()
        Dim code = Pattern(64, &HE000)
        Dim hexFile = Path.GetTempFileName()
        File.WriteAllLines(hexFile, Enumerable.Range(0, &HE00).Select(Function(i) Record(&H2000 + 16 * i, 0, code.Skip(16 * i).Take(16).ToArray())))

        K0R_PageWrite64kFlashFile(hexFile, True)

        Array.Clear(code, &HDFF0, 16)
        Assert.Equal(code.Take(&HDFFE), Device.Space(Ecu.CODE).Skip(&H2000).Take(&HDFFE))
        Assert.Equal(Checksum(code), Device.Word(Ecu.CODE, &HFFFE))
    End Sub

    <Fact>
    Public Sub FlashMapFillsTheSixteenKilobytesFrom8000()
        Dim map = Pattern(16, ECUMAPSIZE)
        Dim mapFile = Path.GetTempFileName()
        File.WriteAllBytes(mapFile, map)
        Device.Space(Ecu.CODE)(&H7FFF) = &H5A
        Device.Space(Ecu.CODE)(&HC000) = &HA5

        K0R_LoadFlashMap(mapFile, True)

        Assert.Equal(map, Device.Space(Ecu.CODE).Skip(&H8000).Take(ECUMAPSIZE))
        Assert.Equal(&H5A, CInt(Device.Space(Ecu.CODE)(&H7FFF)))
        Assert.Equal(&HA5, CInt(Device.Space(Ecu.CODE)(&HC000)))
    End Sub

    <Fact>
    Public Sub ReadFlashFileWritesAllSixtyFourKilobytesAsCheckedRecords()
        Pattern(8, 65536).CopyTo(Device.Space(Ecu.CODE), 0)
        Array.Clear(Device.Space(Ecu.CODE), &H10, 16)
        Device.Space(Ecu.CODE)(&H10) = &HE0      ' a record whose bytes already sum to 0 mod 256
        Dim hexFile = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".HEX")
        ' The job runs on a thread of its own, as the program's own window thread would, with its own
        ' main window and save dialog.
        Dim job As New Threading.Thread(
            Sub()
                ' The save dialog is answered as a user would: the file name, then Save.
                Dim answer As New Windows.Forms.Timer With {.Interval = 300}
                AddHandler answer.Tick, Sub()
                                            Dim dialog = Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form).FirstOrDefault(Function(f) f.Visible AndAlso f.Text = "Save Hex File")
                                            If dialog Is Nothing Then Return
                                            Dim controls As New List(Of Windows.Forms.Control) From {dialog}
                                            Dim i = 0
                                            Do While i < controls.Count
                                                controls.AddRange(controls(i).Controls.Cast(Of Windows.Forms.Control))
                                                i += 1
                                            Loop
                                            ' Until the dialog is built, the next tick tries again.
                                            Dim name = controls.OfType(Of Windows.Forms.ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = Windows.Forms.ComboBoxStyle.DropDown)
                                            Dim save = controls.OfType(Of Windows.Forms.Button).FirstOrDefault(Function(b) b.Text = "Save")
                                            If name Is Nothing OrElse save Is Nothing Then Return
                                            name.Text = hexFile
                                            save.PerformClick()
                                        End Sub
                answer.Start()

                PageReadFlashFile()
                answer.Stop()
            End Sub)
        job.SetApartmentState(Threading.ApartmentState.STA)
        job.Start()
        Assert.True(job.Join(60000))

        Dim lines = File.ReadAllLines(hexFile)
        Assert.Equal(4097, lines.Length)
        Assert.Equal(":00000001FF", lines(4096))
        Assert.Equal(":10001000E0" & New String("0"c, 30) & "00", lines(1))
        Dim read As New List(Of Byte)
        For i = 0 To 4095
            Dim line = lines(i)
            Dim b = Enumerable.Range(0, 21).Select(Function(k) Convert.ToByte(line.Substring(1 + 2 * k, 2), 16)).ToArray()
            Assert.Equal(":", line.Substring(0, 1))
            Assert.Equal(16, CInt(b(0)))
            Assert.Equal(16 * i, b(1) * 256 + b(2))
            Assert.Equal(0, CInt(b(3)))
            Assert.Equal(0, b.Sum(Function(x) CInt(x)) Mod 256)
            read.AddRange(b.Skip(4).Take(16))
        Next
        Assert.Equal(Device.Space(Ecu.CODE), read.ToArray())
    End Sub
End Class
