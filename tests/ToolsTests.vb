''' <summary>
''' The tools: system units, the weather calculator, binary import with its replay, and the session
''' counters the ECU keeps (through the ECU stand-in's core, stubs/EcuStandIn/Ecu.vb, on a socat pty pair).
''' </summary>
Public Class ToolsTests
    Private Shared Function TempFolder() As String
        Return Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "talneNor-tools-tests")).FullName
    End Function

    <Fact>
    Public Sub MetricAndCustomUnitsShowTemperatureChannelsInCelsius()
        EditorTests.LoadSample()
        Dim main = talneNor.My.MyProject.Forms.frmMDIForm
        ' Raw 100 on a temperature channel (136-140): 100 x 1.8 - 58 = 122 deg F, 100 - 50 = 50 deg C.
        main.mnuImperial.PerformClick()
        Assert.Equal("deg F", RTrim(Channel(136).Units))
        Assert.Equal(122.0F, CalibrateValue(100, 136), 3)
        main.mnuMetric.PerformClick()
        Assert.Equal("deg C", RTrim(Channel(136).Units))
        Assert.Equal(50.0F, CalibrateValue(100, 136), 3)
        main.mnuImperial.PerformClick()

        ' Custom opens its dialog modally; it runs on a window thread of its own, with its own main
        ' window, and the dialog is answered as a user would: deg C, then OK.
        TempUnits = 1
        Dim job As New Threading.Thread(
            Sub()
                Dim answer As New Windows.Forms.Timer With {.Interval = 200}
                AddHandler answer.Tick, Sub()
                                            Dim dialog = Windows.Forms.Application.OpenForms.OfType(Of frmCustomUnits).FirstOrDefault(Function(f) f.Visible)
                                            If dialog Is Nothing Then Return
                                            answer.Stop()
                                            dialog.cboTemp.SelectedIndex = 0
                                            dialog.cmdOK.PerformClick()
                                        End Sub
                answer.Start()
                Using custom As New frmMDIForm
                    custom.mnuCustom.PerformClick()
                End Using
            End Sub)
        job.SetApartmentState(Threading.ApartmentState.STA)
        job.Start()
        Assert.True(job.Join(30000))
        Assert.Equal(2, CInt(SystemUnits))
        Assert.Equal("deg C", RTrim(Channel(136).Units))
        Assert.Equal(50.0F, CalibrateValue(100, 136), 3)
    End Sub

    <Fact>
    Public Sub WeatherCalculatorGivesDensityAltitudeAndCorrection()
        ' 95 deg F, 28.50 In Hg and 40 % humidity, stored in hundredths.
        SetupData.Weather.Temperature = 9500
        SetupData.Weather.Barometer = 2850
        SetupData.Weather.Humidity = 4000
        Using calculator As New DensityAltitude
            calculator.Show()
            calculator.cmdCalculate.PerformClick()
            calculator.cmdClose.PerformClick()
        End Using
        ' Vapour pressure 6.1078 x 10^(7.5 T / (237.3 + T)) hPa at 35 deg C, 40 % of it in In Hg
        ' is 0.664: dry air 27.84; correction sqrt(308 / 289) x 29.92 / 27.84 = 1.110; density
        ' altitude (1 - (17.326 x 28.5 / 554)^0.235) x 145442.16 = 3880 ft; dew point 66.92 deg F.
        Assert.Equal(2784, CInt(SetupData.Weather.DryAir))
        Assert.Equal(111, CInt(SetupData.Weather.Correction))
        Assert.Equal(3880, CInt(SetupData.Weather.DensityAltitude))
        Assert.Equal(6692, CInt(SetupData.Weather.DewPoint))
    End Sub

    <Fact>
    Public Sub ImportedRunReplaysOnTheGridToTheCellOfItsLastSample()
        EditorTests.LoadSample()
        FGIndex = 0 : MBIndex = 0
        Load3DMap()
        ' A run file as the import reads it: the header at the start, then from byte 1024 each
        ' channel's record followed by its samples (one more than Samples).
        Dim run = Path.Combine(TempFolder(), "RUN.BIN")
        Dim rpm = New Single() {500, 1500, 3000, 4200, 0}
        Dim throttle = New Single() {5, 20, 35, 97, 0}
        Dim header As New ImportHeaderRecord With {.Channels = 2}
        Dim fn = FreeFile()
        File.Delete(run)
        FileOpen(fn, run, OpenMode.Binary)
        FilePut(fn, header, 1)
        Seek(fn, 1024)
        For Each ch In {("RPM", rpm), ("Throttle", throttle)}
            FilePut(fn, New DataHeaderRecord With {.Label = ch.Item1, .Frequency = 0.1, .Samples = 4})
            FilePut(fn, ch.Item2)
        Next
        FileClose(fn)
        Dim main = talneNor.My.MyProject.Forms.frmMDIForm
        main.ImportBinaryData(run)
        Assert.Equal("Throttle", RTrim(ImportChannelRecord(1).Label))

        main.RealTimeToolStripMenuItem.PerformClick()

        ' The last sample replayed (3; Samples counts one more) is 0.03 s in at 0.1 sample per ms.
        ' 4200 rpm is nearest the 4000 rpm column; throttle 97, capped at 89, the 90.8 % row.
        Assert.Equal(7, main.DGMaps.CurrentCell.ColumnIndex)
        Assert.Equal(10, main.DGMaps.CurrentCell.RowIndex)
        Assert.Equal("Simulation Time : 00.03 sec", main.lblImport.Text)
    End Sub

    <Fact>
    Public Sub ReplayOfRpmSampledFasterThanThrottleRunsToTheLastThrottleSample()
        EditorTests.LoadSample()
        FGIndex = 0 : MBIndex = 0
        Load3DMap()
        ' RPM at twice the throttle rate: throttle sample n reads RPM sample 2n.
        Dim run = Path.Combine(TempFolder(), "RUN2.BIN")
        Dim rpm = New Single() {500, 0, 1500, 0, 3000, 0, 4200, 0, 0}
        Dim throttle = New Single() {5, 20, 35, 97, 0}
        Dim fn = FreeFile()
        File.Delete(run)
        FileOpen(fn, run, OpenMode.Binary)
        FilePut(fn, New ImportHeaderRecord With {.Channels = 2}, 1)
        Seek(fn, 1024)
        FilePut(fn, New DataHeaderRecord With {.Label = "RPM", .Frequency = 0.2, .Samples = 8})
        FilePut(fn, rpm)
        FilePut(fn, New DataHeaderRecord With {.Label = "Throttle", .Frequency = 0.1, .Samples = 4})
        FilePut(fn, throttle)
        FileClose(fn)
        Dim main = talneNor.My.MyProject.Forms.frmMDIForm
        main.ImportBinaryData(run)

        ' Both replays end on throttle sample 3 (0.03 s at 0.1 sample per ms) with 4200 rpm.
        main.RealTimeToolStripMenuItem.PerformClick()
        Assert.Equal(7, main.DGMaps.CurrentCell.ColumnIndex)
        Assert.Equal(10, main.DGMaps.CurrentCell.RowIndex)
        Assert.Equal("Simulation Time : 00.03 sec", main.lblImport.Text)
        main.lblImport.Text = ""
        MapGraph.Load3DGraph()
        main.mnuRealTime.PerformClick()
        Assert.Equal("Simulation Time : 00.03 sec", main.lblImport.Text)
    End Sub

    <Fact>
    Public Sub SessionDataIsShownOneBasedAndWrittenToTheLoggerHeader()
        Dim device As New Ecu()
        Dim header = device.Space(Ecu.LOGGER)
        ' Laps this session 3 (0x4A), session 4, outing 1, total laps 10, pace laps 2 (0x7C).
        header(&H4A) = 3 : header(&H4C) = 4 : header(&H4E) = 1 : header(&H50) = 10 : header(&H7C) = 2
        FlashTests.Link(device, 13)
        ClientConnected = False
        MSComm1 = New MSCommLib.MSComm
        MSComm1.CommPort = 13
        MSComm1.PortOpen = True

        Using session As New frmSession
            session.Show()
            Assert.Equal({"005", "002", "014", "002"}, {session.txtSession.Text, session.txtOuting.Text, session.txtLaps.Text, session.txtPace.Text})
            session.txtSession.Text = "300"
            session.txtOuting.Text = "3"
            session.txtLaps.Text = "20"
            session.txtPace.Text = "5"
            session.cmdSave.PerformClick()
        End Using

        ' Stored zero-based; the laps less this session's 3 laps; the session's own count unchanged.
        Assert.Equal(New Byte() {3, 0, 43, 1, 2, 0, 16, 0}, header.Skip(&H4A).Take(8).ToArray())
        Assert.Equal(New Byte() {5, 0}, header.Skip(&H7C).Take(2).ToArray())
    End Sub

    <Fact>
    Public Sub SystemTestKeepsTheOutputsThatShareAPortAndGivesEngineControlBackWhenClosed()
        Dim device As New Ecu()
        Dim ram = device.Space(Ecu.RAM)
        FlashTests.Link(device, 14)
        ClientConnected = False
        MSComm1 = New MSCommLib.MSComm
        MSComm1.CommPort = 14
        MSComm1.PortOpen = True

        Using test As New frmSystemTest
            test.Show()
            Assert.Equal(New Byte() {&HAA, &H55, &HFF, &HA0}, ram.Skip(&HF7A2).Take(4).ToArray())
            ' Each box writes its whole port: Shift Output 1 and Water Injection share 0xFF09,
            ' Trans brake and Auxiliary 1 0xFF0D, Converter 1 and Chute Release 0xFF03, Purge Valve 1
            ' and Fuel Pump 0xFF06.
            test.CB1.Checked = True
            test.WO1.Checked = True
            Assert.Equal(&H12, CInt(ram(&HFF09)))
            test.CB2.Checked = True
            Assert.Equal(&H32, CInt(ram(&HFF09)))
            test.LO1.Checked = True
            test.SO1.Checked = True
            Assert.Equal(&H5, CInt(ram(&HFF0D)))
            test.CB1.Checked = False
            Assert.Equal(&H5, CInt(ram(&HFF0D)))
            test.CO1.Checked = True
            test.SO3.Checked = True
            Assert.Equal(&H50, CInt(ram(&HFF03)))
            test.CO2.Checked = True
            Assert.Equal(&H70, CInt(ram(&HFF03)))
            test.PO1.Checked = True
            test.SO4.Checked = True
            Assert.Equal(&H5, CInt(ram(&HFF06)))
            test.PO2.Checked = True
            Assert.Equal(&HD, CInt(ram(&HFF06)))

            ' The ignition timer's writes to 0xFF03 keep the converters and the chute.
            test.G01.Checked = True
            test.GO9.Checked = True
            Dim until = DateTime.Now.AddMilliseconds(500)
            Do While DateTime.Now < until
                Windows.Forms.Application.DoEvents()
            Loop
            Assert.Equal(&H70, CInt(ram(&HFF03)))

            ' Closing the form other than by its Close button also sends "-", which clears the code bytes.
            test.Close()
        End Using
        Assert.Equal(New Byte() {0, 0, 0, 0}, ram.Skip(&HF7A2).Take(4).ToArray())
    End Sub
End Class
