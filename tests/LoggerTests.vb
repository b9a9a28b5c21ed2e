Public Class LoggerTests
    Private Shared Function TempFolder() As String
        Dim dir = Path.Combine(Path.GetTempPath(), "i6-logger-tests")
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
End Class
