''' <summary>
''' The Setup menu's dialogs and the display templates, on the shipped CHANNEL.DSC and a copy of the
''' shipped ECU.Cal in a folder of the tests' own.
''' </summary>
Public Class SetupTests
    Private Shared Sub OpenSetup()
        SetupDirectory = Path.Combine(StartTests.DataFolder(), "Setup")
        ReadChannelNames()
        EnableChannels()
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "talneNor-setup-tests")).FullName
        File.Copy(Path.Combine(SetupDirectory, "ECU.Cal"), Path.Combine(folder, "ECU.Cal"), True)
        SetupDirectory = folder
        OpenSetupFile()
    End Sub

    <Fact>
    Public Sub AlarmEditStoresRawLimitsMaskAndFlagsInTheSetupFile()
        OpenSetup()
        SetupData.ECUCal(2).EScale = 0.5 : SetupData.ECUCal(2).EOffset = -40
        Using alarms As New frmAlarms
            alarms.Show()
            alarms.lvwAlarms.SelectedItems.Clear() ' a click on the third row selects it alone
            alarms.lvwAlarms.Items(2).Selected = True
            Using edit As New frmAlarmEdit
                edit.Show()
                Assert.Equal("THROTTLE", edit.txtChannel.Text)
                ' Typed in display units; each box's Leave turns it back into raw counts.
                edit.ActiveControl = edit.txtUpper
                edit.txtUpper.Text = "100"
                edit.ActiveControl = edit.txtLower
                Assert.Equal(" 100.0", edit.txtUpper.Text)
                edit.txtLower.Text = "12.3"
                edit.ActiveControl = edit.txtMask
                edit.txtMask.Text = "45"
                edit.chkEnable.Checked = True
                edit.chkRPM.Checked = True
                edit.txtRPM.Text = "4500"
                edit.cmdOK.PerformClick()
            End Using
            alarms.cmdOK.PerformClick()
        End Using

        SetupData.Alarms(2) = New AlarmRecord
        OpenSetupFile()
        ' Upper (100 + 40) / 0.5 = 280 saturates at 255; lower 104.6 rounds to 105; 45 s caps at 30 s.
        Assert.Equal(255, CInt(SetupData.Alarms(2).UpperLimit))
        Assert.Equal(105, CInt(SetupData.Alarms(2).LowerLimit))
        Assert.Equal(30000, CInt(SetupData.Alarms(2).MaskTime))
        Assert.Equal(4500, CInt(SetupData.Alarms(2).EnableRPM))
        Assert.Equal(&HC0, CInt(SetupData.Alarms(2).Config))
    End Sub

    <Fact>
    Public Sub AlarmEditSaturatesALimitPastTheShortRange()
        OpenSetup()
        SetupData.ECUCal(2).EScale = 0.01 : SetupData.ECUCal(2).EOffset = 0
        SelectedChannel = 2
        Using edit As New frmAlarmEdit
            edit.Show()
            edit.ActiveControl = edit.txtUpper
            edit.txtUpper.Text = "500"
            edit.ActiveControl = edit.txtLower
            edit.cmdOK.PerformClick()
        End Using
        ' 500 / 0.01 is 50000 raw counts, past a Short; it saturates at 255.
        Assert.Equal(255, CInt(SetupData.Alarms(2).UpperLimit))
    End Sub

    <Fact>
    Public Sub AlarmEnableHoldsTheSpeedTo295()
        OpenSetup()
        Using f As New frmAlarmOn
            f.Show()
            f.ActiveControl = f.txtSpeed
            f.txtSpeed.Text = "1000"
            f.ActiveControl = f.txtDelay
            f.cmdOK.PerformClick()
        End Using
        Assert.Equal(295, CInt(SetupData.AlarmSpeed))
    End Sub

    <Fact>
    Public Sub ECUCalibrationScalesTheRawValueTheChannelListShows()
        OpenSetup()
        For i = 0 To 1280 : Monitor(i).Displayed = (i = THROTTLEID) : Next
        InitializeWindow()
        ShowRawData = False
        For p = 0 To 3 : ChannelData(p) = New String(Chr(0), 64) : Next
        Mid(ChannelData(1), 4, 1) = Chr(100) ' live page 1, byte 4: THROTTLE
        Mid(ChannelData(1), 46, 1) = Chr(100) ' live page 1, byte 46: channel 191, the last ECU channel
        CalibrateDisplayData()
        ShowChannelData()
        Assert.Equal(" 100.0", lvwComms.Items(0).SubItems(1).Text)

        Using cal As New frmECUCal
            cal.Show()
            cal.DGMaps.Item(1, THROTTLEID - 128).Value = "0.5"
            cal.DGMaps.Item(2, THROTTLEID - 128).Value = "-10"
            cal.DGMaps.Item(1, 63).Value = "0.5"
            cal.DGMaps.Item(2, 63).Value = "-10"
            cal.cmdOK.PerformClick()
        End Using
        CalibrateDisplayData()
        ShowChannelData()
        Assert.Equal(" 40.00", lvwComms.Items(0).SubItems(1).Text)
        Assert.Equal(40.0, CDbl(Display.Channel(191).CalData))
    End Sub

    <Fact>
    Public Sub ExpansionDigitalKeepsTheFallingTriggerItWasSavedWith()
        OpenSetup()
        Using dig As New frmDigital4
            dig.Show()
            dig.cboType2.SelectedIndex = 2 ' Speed
            dig.cboTrig2.SelectedIndex = 1 ' Falling
            dig.cmdSave.PerformClick()
        End Using

        SetupData.Digital(2) = New DigitalRecord
        OpenSetupFile()
        Assert.Equal(4 + 512, CInt(SetupData.Digital(2).Type))
        Using dig As New frmDigital4
            dig.Show()
            Assert.Equal("Falling", dig.cboTrig2.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CalibratorGivesSlopeAndOffsetOverTenBitCounts()
        Using cal As New Calibrator
            cal.Show()
            cal.txtMIn.Text = "1" : cal.txtV1.Text = "10"
            cal.txtMax.Text = "4" : cal.txtV2.Text = "100"
            cal.cmdCalculate.PerformClick()
            ' 1 V and 4 V are counts 204.8 and 819.2 of 1024: 90 / 614.4 a count; 100 - 819.2 x that = -20.
            Assert.Equal(" 0.146", cal.txtScale.Text)
            Assert.Equal("-20.00", cal.txtOffset.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TemplateChannelsAndNameReadBackFromItsFile()
        OpenSetup()
        talneNor.My.MyProject.Forms.frmMDIForm.tbsViews.TabPages(0).Text = "Dyno"
        For i = 0 To 1280 : Monitor(i).Displayed = (i = BATTERYID Or i = WATERTEMPID) : Next
        SaveCommsSetup(1)
        Monitor(BATTERYID).Displayed = False
        Monitor(OILTEMPID).Displayed = True

        OpenCommsSetup(1)
        Assert.Equal({"BATTERY", "WATER TEMPERATURE"}, lvwComms.Items.Cast(Of Windows.Forms.ListViewItem)().Select(Function(r) r.Text))
        Assert.Equal("Dyno", GetTemplateName(1))
    End Sub
End Class
