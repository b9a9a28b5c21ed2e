Public Class StartTests
    Friend Shared Function DataFolder() As String
        Dim dir = AppDomain.CurrentDomain.BaseDirectory
        Do Until Directory.Exists(Path.Combine(dir, "src", "Data"))
            dir = Path.GetDirectoryName(dir.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Return Path.Combine(dir, "src", "Data")
    End Function

    <Fact>
    Public Sub ShippedSampleLoadsThroughTheStartPath()
        SetupDirectory = Path.Combine(DataFolder(), "Setup")
        MapDirectory = Path.Combine(DataFolder(), "Maps")
        Assert.True(ReadChannelNames())
        EnableChannels()
        IdentifyChannels()
        Assert.Equal(131, CInt(ManifoldChannel))
        OpenSetupFile()
        Assert.Equal(1.0F, SetupData.ECUCal(0).EScale)

        Assert.True(LoadDataFile(MapDirectory & "\sample.tab"))
        Assert.True(NumberFunctionGroups > 16)
        Assert.Equal("Injection Map", RTrim(FunctionGroup(0).MapBlock(0).Name))
        Assert.Equal(128, CInt(FunctionGroup(0).MapBlock(0).FileOffset))
        Assert.Equal(500.0F, CalibrateXAxis(0, 0, 1))
        Assert.Equal(180.0F, CalibrateConstant(12, 1, 0), 3)
        Assert.Equal(500.0F, CalibrateConstant(1, 0, 5), 3)
        Assert.Equal(1.5F, CalibrateConstant(16, 0, 6), 3)
    End Sub
End Class
