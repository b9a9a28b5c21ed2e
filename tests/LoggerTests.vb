Public Class LoggerTests
    Private Shared Function TempFolder() As String
        Dim dir = Path.Combine(Path.GetTempPath(), "talneNor-logger-tests")
        Directory.CreateDirectory(dir)
        Return dir
    End Function

    <Fact>
    Public Sub PartitionMemorySharesMemoryByRateAndLength()
        SetupDirectory = TempFolder()
        SetupData.Initialize()
        SetupData.StandardChannels = 2
        SetupData.SampleRate(0).SampleRate = 3 ' 100 Hz
        SetupData.SampleRate(0).DataLength = 1
        SetupData.SampleRate(1).SampleRate = 4 ' 50 Hz
        SetupData.SampleRate(1).DataLength = 6

        PartitionMemory(1048576 + 2)

        ' Channel 0 starts after the 16 KB header; the rest is shared 100 : 300, each share rounded
        ' down to a multiple of 4, so the 2 spare bytes stay unused.
        Assert.Equal(0, CInt(SetupData.SampleRate(0).StartAddress))
        Assert.Equal(1, CInt(SetupData.SampleRate(0).StartExtAddress))
        Assert.Equal(12288, CInt(SetupData.SampleRate(1).StartAddress))
        Assert.Equal(16, CInt(SetupData.SampleRate(1).StartExtAddress))
        Assert.Equal(SetupData.SampleRate(1).StartAddress, SetupData.SampleRate(1).CurrentAddress)
        Assert.Equal(SetupData.SampleRate(1).StartExtAddress, SetupData.SampleRate(1).CurrentExtAddress)
        ' The entry after the last channel marks the end of the shared memory.
        Assert.Equal(0, CInt(SetupData.SampleRate(2).StartAddress))
        Assert.Equal(64, CInt(SetupData.SampleRate(2).StartExtAddress))
        Assert.Equal(1008, CInt(SetupData.Channel1Mem))
        Dim lines = File.ReadAllLines(Path.Combine(SetupDirectory, "HEADER.TXT"))
        Assert.Equal(4, lines.Length)
        Assert.Equal("1, 4, 3000, 16, 1032192, 774144", lines(2))
    End Sub

    ''' <summary>
    ''' A logger image on the ECU stand-in: two cyclic channels, the second running over two segment
    ''' ends, each with its write pointer inside its region.
    ''' </summary>
    Private Shared Function LoggerImage() As Ecu
        Dim h As New SetupRecord
        h.Initialize()
        h.SerialNumber = 77 : h.Timer32Bit = 5000 : h.CyclicCounter = 1 : h.StandardChannels = 2
        SetPointers(h.SampleRate(0), 0, 1, 300, 1)
        SetPointers(h.SampleRate(1), 2048, 1, 100, 3)
        SetPointers(h.SampleRate(2), 4000, 3, 4000, 3)
        Dim ecu As New Ecu()
        Dim image = Path.Combine(TempFolder(), "header.bin")
        File.Delete(image)
        Dim fn = FreeFile()
        FileOpen(fn, image, OpenMode.Binary)
        FilePut(fn, h)
        FileClose(fn)
        File.ReadAllBytes(image).CopyTo(ecu.Space(4), 0)
        For a = 16384 To 4 * 16384 - 1
            ecu.Space(4)(a) = CByte(a * 31 Mod 251)
        Next
        Return ecu
    End Function

    ''' <summary>Download Logger against the ECU stand-in on one end of a socat pty pair.</summary>
    Private Shared Sub Download(ecu As Ecu, folder As String)
        Dim pty = Path.Combine(TempFolder(), "tty")
        File.Delete(pty & "A") : File.Delete(pty & "B")
        Dim socat = Process.Start("socat", "pty,link=" & pty & "A,rawer pty,link=" & pty & "B,rawer")
        Try
            Do Until File.Exists(pty & "A") And File.Exists(pty & "B")
                Threading.Thread.Sleep(50)
            Loop
            Dim serve As New Threading.Thread(Sub() ecu.Serve(New FileStream(pty & "B", FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1),
                                                            New FileStream(pty & "B", FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1), "$"c))
            serve.IsBackground = True
            serve.Start()
            Environment.SetEnvironmentVariable("COM1", pty & "A")
            SaveSetting(AppPath & "\Editor\ECUs", "Serial1", "Serial", "77")
            SaveSetting(AppPath & "\Editor\ECUs", "Serial1", "Download", folder)
            ecu.Answer("$"c, "$"c, Nothing) ' compiled before the host's 50 ms wait for the first answer
            MSComm1 = New MSCommLib.MSComm()
            MSComm1.PortOpen = True
            ChannelData(2) = New String(Chr(0), 64)
            ProtectData = False

            DownLoadLogger()
        Finally
            socat.Kill()
            DeleteSetting(AppPath & "\Editor\ECUs", "Serial1")
        End Try
    End Sub

    <Fact>
    Public Sub DownloadWritesHeaderAndRotatedChannelsToTheRegisteredFolder()
        Dim folder = Path.Combine(TempFolder(), "ecu77")
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Directory.CreateDirectory(folder)
        Dim ecu = LoggerImage()
        Dim before = ecu.Space(4).Take(16384).ToArray()
        AutoCreateFolder = False
        Download(ecu, folder)
        ' Named month, day (hex) and seconds of the day (5 hex digits), in the folder registered for
        ' the logger's serial number; the settings point at it.
        Dim files = Directory.GetFiles(folder)
        Assert.Single(files)
        Dim name = Path.GetFileName(files(0))
        Assert.Matches("^" & Hex(Today.Month) & Hex(Today.Day).PadLeft(2, "0"c) & "[0-9A-F]{5}\.DAT$", name)
        Assert.Equal(files(0), GetSetting(AppSetup, "Logger", "Download").Replace("\", "/"))
        ' The header as read, but for the end time (bytes 24-31); then each channel from its write
        ' pointer on, followed by the part before it.
        Dim dat = File.ReadAllBytes(files(0))
        Assert.Equal(before.Take(24), dat.Take(24))
        Assert.Equal(before.Skip(32), dat.Skip(32).Take(16384 - 32))
        Dim ch0 = ecu.Space(4).Skip(16384).Take(2048).ToArray()
        Dim ch1 = ecu.Space(4).Skip(16384 + 2048).Take(2 * 16384 + 4000 - 2048).ToArray()
        Dim expected = ch0.Skip(300).Concat(ch0.Take(300)).Concat(ch1.Skip(30820)).Concat(ch1.Take(30820))
        Assert.Equal(expected, dat.Skip(16384))
        ' Without Protect Data each channel's write pointer is put back to its start.
        Assert.Equal(ecu.Space(4).Skip(2564).Take(4), ecu.Space(4).Skip(2568).Take(4))
        Assert.Equal(ecu.Space(4).Skip(2576).Take(4), ecu.Space(4).Skip(2580).Take(4))
    End Sub

    ''' <summary>
    ''' Edit Logger Setup's OK with an empty track name, then the setup file read back as Send Logger
    ''' Setup reads it: the download goes to the data folder's year\Unknown.
    ''' </summary>
    <Fact>
    Public Sub DownloadAfterSetupWithoutTrackNameLandsInUnknown()
        SetupDirectory = TempFolder()
        For Each f In {"ECU.Cal", "CHANNEL.DSC"}
            File.Copy(Path.Combine(StartTests.DataFolder(), "Setup", f), Path.Combine(SetupDirectory, f), True)
        Next
        ReadChannelNames()
        EnableChannels()
        OpenSetupFile()
        Using form As New frmLogTable
            form.Show()
            form.txtName.Text = ""
            form.cmdOK.PerformClick()
        End Using
        OpenSetupFile()
        Assert.Equal("", RTrim(SetupData.TrackName)) ' else the download stops at its error message
        DataDirectory = Path.Combine(TempFolder(), "Data")
        If Directory.Exists(DataDirectory) Then Directory.Delete(DataDirectory, True)
        AutoCreateFolder = True
        Download(LoggerImage(), "")

        Assert.Single(Directory.GetFiles(Path.Combine(DataDirectory, Today.ToString("yyyy"), "Unknown")))
    End Sub

    Private Shared Sub SetPointers(ByRef r As logChannelRecord, start As Short, startExt As Short, current As Short, currentExt As Short)
        r.StartAddress = start : r.StartExtAddress = startExt
        r.CurrentAddress = current : r.CurrentExtAddress = currentExt
    End Sub
End Class
