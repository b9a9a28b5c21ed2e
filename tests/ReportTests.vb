<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class ReportTests
    ' The shipped sample map, loaded as the start does, and an empty template in a folder of its own.
    Private Shared Function OpenSample(ByVal template As String) As String
        SetupDirectory = Path.Combine(StartTests.DataFolder(), "Setup")
        MapDirectory = Path.Combine(StartTests.DataFolder(), "Maps")
        ReadChannelNames()
        EnableChannels()
        IdentifyChannels()
        OpenSetupFile()
        Assert.True(LoadDataFile(MapDirectory & "\sample.tab"))
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "ReportTests")).FullName
        File.WriteAllText(Path.Combine(folder, template), "")
        Return Path.Combine(folder, template)
    End Function

    ' The row whose first cell is label, in the text file the stand-in writes for a sheet.
    Private Shared Function Row(ByVal template As String, ByVal sheet As String, ByVal label As String) As String()
        Return File.ReadAllLines(Path.ChangeExtension(template, sheet & ".txt")).Select(Function(l) l.Split(vbTab)).First(Function(c) c(0) = label)
    End Function

    <Fact>
    Public Sub NitrousReportHoldsTheStageConstantsAndRunningTotals()
        ExcelReportName = OpenSample("Report.xls")
        OpenExcelReports()
        eReports(0).Loaded = True
        DoExcelReports()
        CloseExcelReports()

        ' Stage fuel 1800 x 0.1 lb/hr; stage 8 retard 60 x 0.1 deg (sample.tab bytes 1054 and 1172).
        Assert.Equal({"Stage 1", "180.0", "180.0", "1.100", "1.000", "2.500", "2.500", "6.500", "0.500", "0.110"}, Row(ExcelReportName, "Nitrous", "Stage 1"))
        Assert.Equal({"Stage 8", "30.00", "660.0", "5.300", "5.200", "6.000", "34.00", "10.00", "4.000", "0.180"}, Row(ExcelReportName, "Nitrous", "Stage 8"))
        Assert.Equal("sample.tab", Row(ExcelReportName, "Nitrous", "Filename:")(1))
    End Sub

    <Fact>
    Public Sub RefreshReportsShowsAChangedConstant()
        ExcelReportName = OpenSample("Report.xls")
        OpenExcelReports()
        eReports(0).Loaded = True
        DoExcelReports()
        mFile(FileID).FileData(FunctionGroup(12).ConBlock(1).Constant(0).FileOffset) = 2000 Mod 256
        DoExcelReports()
        CloseExcelReports()

        Assert.Equal("200.0", Row(ExcelReportName, "Nitrous", "Stage 1")(1))
        Assert.Equal("320.0", Row(ExcelReportName, "Nitrous", "Stage 2")(2))
    End Sub

    <Fact>
    Public Sub ShiftReportGoesBesideTheTemplateChosenInReportSetup()
        Dim template = OpenSample("Shift.xls")
        Dim setup As New frmReportSetup
        setup.Show()
        setup.txtTemplate.Text = template
        setup.cmdOK.PerformClick()
        OpenExcelReports()
        eReports(1).Loaded = True
        DoExcelReports()
        CloseExcelReports()

        ' Shift rpm 7400 x 1 and lamp 7200 x 1; lockup 250 x 0.01 sec (bytes 1214, 1232 and 1286).
        Assert.Equal({"1st Gear", "7400", "1.200", "0.050", "8.000", "0.200", "7200"}, Row(ExcelReportName, "Shift", "1st Gear").Take(7))
        Assert.Equal({"4th Gear", "7100", "5.700", "0.080", "5.000", "0.350", "6900"}, Row(ExcelReportName, "Shift", "4th Gear").Take(7))
        Assert.Equal("Lockup (sec)", Row(ExcelReportName, "Shift", "Converter")(1))
        Assert.Equal("2.500", Row(ExcelReportName, "Shift", "Stage 2")(1))
    End Sub

    <Fact>
    Public Sub SetupSheetSavesVehicleWeatherAndTimeSlipToTheSetupFile()
        OpenSample("Report.xls")
        SetupDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "ReportTests", "Setup")).FullName
        Dim sheet As New frmSetup
        sheet.Show()
        sheet.DGSetup.Rows(0).Cells(0).Value = "Dragster"
        sheet.DGSetup.Rows(14).Cells(0).Value = "75.5"
        sheet.DGSetup.Rows(33).Cells(0).Value = "10.512"
        sheet.DGSetup.Rows(35).Cells(0).Value = "Lane two"
        sheet.cmdOK.PerformClick()

        SetupData.Vehicle.VType = ""
        SetupData.Weather.Temperature = 0
        OpenSetupFile()
        Assert.Equal("Dragster", RTrim(SetupData.Vehicle.VType))
        Assert.Equal(7550, CInt(SetupData.Weather.Temperature))
        Assert.Equal(10512, CInt(SetupData.TimeSlip.Elapsed))
        Assert.Equal("Lane two", RTrim(SetupData.TimeSlip.Comments))
    End Sub

    <Fact>
    Public Sub StandardDeviationIsTakenOverTheChannelSamples()
        ReDim ImportChannelData(1)
        ImportChannelData(1).Data = New Single() {9, 2, 4, 6, 9}
        Assert.Equal(2.0F, GetStdDeviation(1, 4, 0, 0, 1))
    End Sub
End Class
