''' <summary>
''' The framing and checksum rules of the ECU link, through modComms' own routines and the program's
''' MSComm on one end of a socat pty pair. The other end is served by the ECU stand-in's core
''' (stubs/EcuStandIn/Ecu.vb), or by a test's own Reply where it plays a faulty ECU.
''' </summary>
Public Class CommsTests
    Private Shared ReadOnly Device As New Ecu()
    Private Shared Reply As Func(Of Char, IO.Stream, Byte())
    Private Shared Started As Boolean

    Public Sub New()
        Reply = Nothing
        ClientConnected = False
        If Started Then Return
        Started = True
        Dim pair = IO.Path.Combine(IO.Path.GetTempPath(), "talneNor-comms-" & Process.GetCurrentProcess().Id)
        ' socat ends itself after 20 s without traffic, once the tests are done.
        Process.Start("socat", "-T 20 pty,link=" & pair & "-ecu,raw,echo=0 pty,link=" & pair & "-com,raw,echo=0")
        Do Until IO.File.Exists(pair & "-ecu") And IO.File.Exists(pair & "-com")
            Threading.Thread.Sleep(50)
        Loop
        Dim link = New IO.FileStream(pair & "-ecu", IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite, 1)
        Dim replies = New IO.FileStream(pair & "-ecu", IO.FileMode.Open, IO.FileAccess.Write, IO.FileShare.ReadWrite, 1)
        Dim t As New Threading.Thread(
            Sub()
                Do
                    Dim c = ChrW(link.ReadByte())
                    Dim r = If(Reply Is Nothing, Device.Answer(c, "$"c, link), Reply(c, link))
                    replies.Write(r, 0, r.Length)
                    replies.Flush()
                Loop
            End Sub)
        t.IsBackground = True
        t.Start()
        Environment.SetEnvironmentVariable("COM9", pair & "-com")
        MSComm1 = New MSCommLib.MSComm
        MSComm1.CommPort = 9
        MSComm1.Settings = "115200,N,8,2"
        MSComm1.PortOpen = True
    End Sub

    Private Shared Function Bytes(s As String) As Byte()
        Return s.Select(Function(ch) CByte(Asc(ch))).ToArray()
    End Function

    <Fact>
    Public Sub WritesAreFramedWithCountAddressControlDataAndChecksum()
        ECUData.Errors = ""
        DataBytes(0) = &H34 : DataBytes(1) = &H12
        K0R_BlockWriteData(2, TOTALFUELUSED, 15)
        Assert.Equal(&H1234, Device.Word(Ecu.RAM, TOTALFUELUSED))
        Assert.Equal("", ECUData.Errors)

        Dim sent As New List(Of Byte)
        Reply = Function(c, link)
                    sent.Add(AscW(c))
                    Dim n = link.ReadByte()
                    sent.Add(n)
                    For i = 1 To n : sent.Add(link.ReadByte()) : Next
                    Return Bytes(ErrorChr)
                End Function
        ClearFuelUsed()
        Assert.Equal(New Byte() {&H3A, 7, &HF8, &HF5, 15, 0, 0, 0, 3}, sent.ToArray())
        Assert.Equal("FAILED", ECUData.Errors)

        Reply = Function(c, link) New Byte() {}
        Assert.False(SendControlChr(SYNCHRONIZE))
        Assert.Equal("NO REPLY", ECUData.Errors)
    End Sub

    <Fact>
    Public Sub MapIsWrittenInFramesAndReadBackInCheckedBlocks()
        Dim map(ECUMAPSIZE - 1) As Byte
        Call New Random(4).NextBytes(map)
        Dim file = IO.Path.GetTempFileName()
        IO.File.WriteAllBytes(file, map)
        PageWriteEEprom(file)
        Assert.Equal(map, Device.Space(Ecu.MAPSTORE))

        DataBytes(0) = 0 : DataBytes(1) = 4 : DataBytes(2) = 255 : DataBytes(3) = 3 : DataBytes(4) = 0 : DataBytes(5) = FLASHBLOCK_5
        Assert.True(BlockReadData())
        Assert.Equal(map.Skip(1024).Take(1024).ToArray(), Bytes(PageData))

        Reply = Function(c, link)
                    If c = StartChr Then
                        For i = 0 To link.ReadByte() - 1 : link.ReadByte() : Next
                        Return Bytes(RespondChr)
                    End If
                    Dim frame = Device.Answer(c, "$"c, link)
                    frame(frame.Length - 1) += CByte(1)
                    Return frame
                End Function
        ECUData.Errors = ""
        Assert.False(BlockReadData())
        Assert.Equal("CRC ERROR", ECUData.Errors)
    End Sub

    <Fact>
    Public Sub LivePageIsTheSelectedPageOfTheECURam()
        Device.SetWord(Ecu.RAM, ECUSERIAL, 4321)
        DataBytes(0) = PageThree
        K0R_BlockWriteData(1, TXDCONTROLADDRESS, 15)
        ActivePage = 2
        Assert.True(RequestDataPage())
        Assert.Equal(64, CInt(PageLength))
        Assert.Equal(4321, Asc(Mid(ChannelData(2), 33, 1)) + 256 * Asc(Mid(ChannelData(2), 34, 1)))

        Device.SetWord(Ecu.RAM, ECUSERIAL, 1234)
        Assert.True(RequestDataPage())
        Assert.Equal(1234, Asc(Mid(ChannelData(2), 33, 1)) + 256 * Asc(Mid(ChannelData(2), 34, 1)))

        ' A reply with a bad checksum leaves the page as it was.
        Device.SetWord(Ecu.RAM, ECUSERIAL, 999)
        Reply = Function(c, link)
                    Dim frame = Device.Answer(c, "$"c, link)
                    If c = PageRequest Then frame(frame.Length - 1) = frame(frame.Length - 1) Xor CByte(1)
                    Return frame
                End Function
        Assert.False(RequestDataPage())
        Assert.Equal(1234, Asc(Mid(ChannelData(2), 33, 1)) + 256 * Asc(Mid(ChannelData(2), 34, 1)))
    End Sub

    <Fact>
    Public Sub DiagnosticsListEachSensorErrorAndTheSkippedIgnitionCount()
        Device.Space(Ecu.RAM)(Ecu.PAGES + 46) = &H60 ' page 0, byte 47: lambda input and fuel pressure errors
        Device.Space(Ecu.RAM)(Ecu.PAGES + 3 * 64 + 12) = 5 ' page 3, byte 13: skipped ignition events
        For Each page In {PageOne, PageTwo, PageThree, PageFour}
            DataBytes(0) = page
            K0R_BlockWriteData(1, TXDCONTROLADDRESS, 15)
            ActivePage = Array.IndexOf({PageOne, PageTwo, PageThree, PageFour}, page)
            Assert.True(RequestDataPage())
        Next
        Device.Space(Ecu.RAM)(Ecu.PAGES + 46) = 0
        Device.Space(Ecu.RAM)(Ecu.PAGES + 3 * 64 + 12) = 0
        LoadDiagnostics()
        Dim rows = talneNor.My.MyProject.Forms.frmMDIForm.lvwDiagnostics.Items.Cast(Of Windows.Forms.ListViewItem)()
        Assert.Contains(">Lambda Input Error", rows.Select(Function(r) r.Text))
        Assert.Contains(">Fuel Pressure Sensor Error", rows.Select(Function(r) r.Text))
        Assert.Equal("5", rows.Single(Function(r) r.Text = "Skipped ignition events").SubItems(2).Text)
    End Sub

    ''' <summary>
    ''' Runs a job with the ECU connected, on a window thread of its own as the program's menu would, with
    ''' its own main window; answer sees each open window while the job waits on one.
    ''' </summary>
    Private Shared Sub RunJob(job As Action, Optional answer As Action(Of Windows.Forms.Form) = Nothing)
        Dim t As New Threading.Thread(
            Sub()
                Dim tick As New Windows.Forms.Timer With {.Interval = 300}
                AddHandler tick.Tick, Sub() Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form).Where(Function(f) f.Visible).ToList().ForEach(answer)
                If answer IsNot Nothing Then tick.Start()
                Connected = True
                job()
                Connected = False
                tick.Stop()
            End Sub)
        t.SetApartmentState(Threading.ApartmentState.STA)
        t.Start()
        Assert.True(t.Join(60000))
    End Sub

    Private Shared Function AllControls(c As Windows.Forms.Control) As IEnumerable(Of Windows.Forms.Control)
        Return c.Controls.Cast(Of Windows.Forms.Control).SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    <Fact>
    Public Sub ExtractAndCompareListsTheChangedByteAtItsAddress()
        EditorTests.LoadSample()
        Dim map = IO.File.ReadAllBytes(IO.Path.Combine(MapDirectory, "sample.tab"))
        map.CopyTo(Device.Space(Ecu.MAPSTORE), 0)
        map(174) = 75
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "talneNor-compare.tab")
        IO.File.WriteAllBytes(file, map)
        Dim rows As String() = Nothing
        ' The user picks the file in the Compare Map dialog, reads the list and closes it.
        RunJob(AddressOf ExtractandCompareMap,
               Sub(f)
                   Dim compare = TryCast(f, frmMapCompare)
                   If compare IsNot Nothing AndAlso compare.stbFile.Text.EndsWith("Failed") Then
                       rows = {compare.stbFile.Text}.Concat(EditorTests.Rows(compare.lvwMap, 0, 1, 2, 3, 4, 5)).ToArray()
                       compare.cmdCancel.PerformClick()
                   ElseIf f.Text = "Compare Map" Then
                       Dim name = AllControls(f).OfType(Of Windows.Forms.ComboBox).FirstOrDefault(Function(b) b.DropDownStyle = Windows.Forms.ComboBoxStyle.DropDown)
                       Dim open = AllControls(f).OfType(Of Windows.Forms.Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Open")
                       If name IsNot Nothing And open IsNot Nothing Then name.Text = file : open.PerformClick()
                   End If
               End Sub)
        ' Byte 174 (80AEH in the ECU) is the Injection Map cell at x 3 (1500 rpm), y 2 (9.2): ECU 44, file 75.
        Assert.Equal({"1 Bytes Failed", "80AEH|2CH|4BH|Injection Map|1500|9.2"}, rows)
    End Sub

    <Fact>
    Public Sub SynchronizeLeavesAnEqualMapAndWritesTheECUMapUnderItsHeaderName()
        EditorTests.LoadSample()
        Dim map = IO.File.ReadAllBytes(IO.Path.Combine(MapDirectory, "sample.tab"))
        map.CopyTo(Device.Space(Ecu.MAPSTORE), 0)
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "talneNor-sync-tests")
        If IO.Directory.Exists(folder) Then IO.Directory.Delete(folder, True)
        IO.Directory.CreateDirectory(folder)
        For Each name In {"CONTROL.DEF", "sample.tab"}
            IO.File.Copy(IO.Path.Combine(MapDirectory, name), IO.Path.Combine(folder, name))
        Next
        Dim saved = IO.Path.Combine(folder, "sample.tab")
        IO.File.SetLastWriteTime(saved, New DateTime(2020, 1, 1))
        MapDirectory = folder
        ' The map named in the ECU's header (sample.tab) is on disk and equal: nothing is written, it is opened.
        mFile(0).FileLoaded = False
        RunJob(AddressOf SynchronizeMaps)
        Assert.Equal(New DateTime(2020, 1, 1), IO.File.GetLastWriteTime(saved))
        Assert.Equal(2, IO.Directory.GetFiles(folder).Length)
        Assert.True(mFile(0).FileLoaded)
        ' No map under that name: the ECU's map, with a changed cell, is written there and opened.
        IO.File.Delete(saved)
        Device.Space(Ecu.MAPSTORE)(174) = 75
        RunJob(AddressOf SynchronizeMaps)
        Assert.Equal(Device.Space(Ecu.MAPSTORE), IO.File.ReadAllBytes(saved))
        Assert.Equal(folder & "\sample.tab", mFile(0).DataFileName)
        Assert.Equal(75, CInt(mFile(0).FileData(174)))
    End Sub

    <Fact>
    Public Sub MemoryListIsCopiedAndAnEmptyListLeavesTheClipboard()
        Dim main = talneNor.My.MyProject.Forms.frmMDIForm
        Device.Space(Ecu.RAM)(&HF000) = 65
        MonitorReadBlock = 15
        MonitorReadAddress = &HF000
        DisplayMemory()
        main.mnuCopyList.PerformClick()
        Assert.StartsWith("Address" & vbTab, Windows.Forms.Clipboard.GetText())
        Assert.Contains("F000H" & vbTab & "065" & vbTab, Windows.Forms.Clipboard.GetText())

        ' A read past the end of the RAM window fails and leaves the list empty.
        MonitorReadAddress = &HFFF0
        DisplayMemory()
        Assert.Equal(0, main.lstData.Items.Count)
        main.mnuCopyList.PerformClick()
        Assert.Contains("F000H", Windows.Forms.Clipboard.GetText())
    End Sub
End Class
