Public Class EditorTests
    ' Loads the shipped sample map and CONTROL.DEF through the program's own start path.
    Friend Shared Sub LoadSample()
        SetupDirectory = Path.Combine(StartTests.DataFolder(), "Setup")
        MapDirectory = Path.Combine(StartTests.DataFolder(), "Maps")
        ReadChannelNames()
        EnableChannels()
        IdentifyChannels()
        OpenSetupFile()
        FileID = 0
        SystemUnits = 1
        FuelDisplayMode = 0
        Assert.True(LoadDataFile(MapDirectory & "\sample.tab"))
    End Sub

    <Fact>
    Public Sub MapOffsetsFollowTheControlFileLayout()
        LoadSample()
        ' Injection Map: 16 X + 12 Y breakpoints + 16 x 12 cells from 128; then the 1-D curves
        ' (8 X + 8 data each), then the group's constants at 2 bytes each.
        Assert.Equal(220, CInt(FunctionGroup(0).MapBlock(0).BlockSize))
        Assert.Equal(348, CInt(FunctionGroup(0).MapBlock(1).FileOffset))
        Assert.Equal(16, CInt(FunctionGroup(0).MapBlock(1).BlockSize))
        Assert.Equal(396, CInt(FunctionGroup(0).ConBlock(0).Constant(0).FileOffset))
        Assert.Equal(422, CInt(FunctionGroup(0).ConBlock(1).Constant(1).FileOffset))
        Assert.Equal(424, CInt(FunctionGroup(1).MapBlock(0).FileOffset))
        Assert.Equal(ConstantTypes.UBit, CType(FunctionGroup(0).ConBlock(1).Constant(0).Type, ConstantTypes))
        Assert.Equal(ConstantTypes.FixedOption, CType(FunctionGroup(1).ConBlock(0).Constant(4).Type, ConstantTypes))
    End Sub

    <Fact>
    Public Sub CellsCalibrateAndDecalibrateInTheMapUnits()
        LoadSample()
        ' Cell (3,2) of the Injection Map sits after 16 X and 12 Y bytes, one row of 16 in.
        DecalibrateData(0, 0, 3, 2, 7.5)
        Assert.Equal(75, CInt(mFile(0).FileData(128 + 16 + 12 + 16 + 2)))
        Assert.Equal(7.5F, CalibrateData(0, 0, 3, 2), 3)
        DecalibrateData(0, 0, 3, 2, 99)
        Assert.Equal(255, CInt(mFile(0).FileData(174)))
        DecalibrateData(0, 0, 3, 2, -4)
        Assert.Equal(0, CInt(mFile(0).FileData(174)))
        ' A constant keeps its rounded raw value in two bytes: Stage 1 Fuel 25.59 / 0.1 rounds to 256.
        DecalibrateConstant(12, 1, 0, 25.59)
        Assert.Equal(0, CInt(mFile(0).FileData(1054)))
        Assert.Equal(1, CInt(mFile(0).FileData(1055)))
        ' Temperature axes follow the system units: metric reads deg C, imperial deg F.
        Dim celsius As Single = CalibrateXAxis(0, 1, 1)
        SystemUnits = 0
        LoadScaleUnits()
        Assert.Equal(celsius * 1.8F + 32, CalibrateXAxis(0, 1, 1), 1)
        Assert.Equal("deg F", RTrim(ScaleIDBlocks(6).Units))
        ' Fuel display units apply to the Injection Map only, and convert back exactly.
        FuelDisplayMode = 1
        NumberInjectors = 8
        Dim shown As Single = UnitConversion(5, 0, 0, 3)
        Assert.NotEqual(5.0F, shown)
        Assert.Equal(5.0F, UnitDeConversion(shown, 0, 0, 3), 3)
        Assert.Equal(5.0F, UnitConversion(5, 1, 0, 3))
        FuelDisplayMode = 0
    End Sub

    <Fact>
    Public Sub GridKeysAndInterpolationWriteTheMap()
        LoadSample()
        FGIndex = 0 : MBIndex = 0
        Load3DMap()
        Dim g = talneNor.My.MyProject.Forms.frmMDIForm.DGMaps
        ' F5 with Ctrl adds ten counts (1.0 mS) to the cell under the grid cursor.
        Dim before As Single = CalibrateData(0, 0, 2, 1)
        ProcessDataGridKeys(1, 0, Windows.Forms.Keys.F5, True)
        Assert.Equal(before + 1.0F, CalibrateData(0, 0, 2, 1), 3)
        ' Row 0 from column 0 (3.0) to column 4, set to 7.0: the cells between become 4, 5, 6.
        g.Item(4, 0).Value = "7.000"
        g.ClearSelection()
        g.Item(0, 0).Selected = True
        g.Item(4, 0).Selected = True
        InterpolateHorizontalGrid()
        Assert.Equal(40, CInt(mFile(0).FileData(156 + 1)))
        Assert.Equal(60, CInt(mFile(0).FileData(156 + 3)))
        ' Column 0 from row 0 (3.0) down to row 3, set to 6.0: rows 1 and 2 become 4 and 5.
        g.Item(0, 3).Value = "6.000"
        g.Item(0, 0).Selected = True
        g.Item(0, 3).Selected = True
        InterpolateVerticalGrid()
        Assert.Equal(40, CInt(mFile(0).FileData(156 + 16)))
        Assert.Equal(50, CInt(mFile(0).FileData(156 + 32)))
    End Sub

    <Fact>
    Public Sub EscapeInTheBlockEditDialogLeavesTheGridRange()
        LoadSample()
        FGIndex = 0 : MBIndex = 0
        Load3DMap()
        Dim g = talneNor.My.MyProject.Forms.frmMDIForm.DGMaps
        g.ClearSelection()
        g.Item(1, 0).Selected = True
        Dim before As Byte = mFile(0).FileData(156 + 1)
        ' The fill value is typed, then Escape, which presses the dialog's cancel button.
        Dim dialog = talneNor.My.MyProject.Forms.frmBlockEdit
        Dim answer As New Windows.Forms.Timer With {.Interval = 200}
        AddHandler answer.Tick, Sub()
                                    If Not dialog.Visible Then Return
                                    answer.Stop()
                                    dialog.NumericUpDown.Value = 9
                                    dialog.CancelButton.PerformClick()
                                End Sub
        answer.Start()
        FillGridRange()
        Assert.Equal(before, mFile(0).FileData(156 + 1))
    End Sub

    ' The given columns of each row of a result list, joined by "|".
    Friend Shared Function Rows(ByVal list As Windows.Forms.ListView, ParamArray columns() As Integer) As String()
        Return list.Items.Cast(Of Windows.Forms.ListViewItem).Select(Function(r) String.Join("|", columns.Select(Function(c) r.SubItems(c).Text.TrimEnd()))).ToArray()
    End Function

    <Fact>
    Public Sub CompareListsEachCellAndConstantThatDiffersWithBothValues()
        LoadSample()
        ' A second copy of the map in slot 1: Injection Map cell (3, 2) 4.4 to 7.5, Stage 1 Fuel 1800 to
        ' 2000 x 0.1 (low byte at 1054).
        FileID = 1
        Assert.True(LoadDataFile(MapDirectory & "\sample.tab"))
        DecalibrateData(0, 0, 3, 2, 7.5)
        mFile(1).FileData(FunctionGroup(12).ConBlock(1).Constant(0).FileOffset) = 2000 Mod 256
        FileID = 0
        Using f As New frmCompare
            f.Show()
            Assert.Equal("Compare Result - 2 Locations Different", f.Text)
            Assert.Equal({"Injection Map| 4.400| 7.500", "Stage 1 Fuel| 180.0| 200.0"}, Rows(f.lvwMap, 2, 5, 6))
        End Using
        mFile(1).FileLoaded = False
    End Sub

    <Fact>
    Public Sub CompareListsAFileInSlotTwoUnderItsOwnHeaderWhileSlotOneIsEmpty()
        LoadSample()
        mFile(1).FileLoaded = False
        FileID = 2
        Assert.True(LoadDataFile(MapDirectory & "\sample.tab"))
        DecalibrateData(0, 0, 3, 2, 7.5)
        FileID = 0
        Using f As New frmCompare
            f.Show()
            Assert.Equal("Compare Result - 1 Locations Different", f.Text)
            Assert.Equal("sample.tab", f.lvwMap.Columns(7).Text)
            Assert.Equal({"Injection Map| 4.400| 7.500"}, Rows(f.lvwMap, 2, 5, 7))
        End Using
        mFile(2).FileLoaded = False
    End Sub

    <Fact>
    Public Sub SearchFindsTheCellsAndConstantsOfAValueOrARange()
        LoadSample()
        Using f As New frmSearch
            f.Show()
            f.chkInclude.Checked = True
            f.rbExact.Checked = True
            f.txtExact.Text = "1.5"
            f.cmdSearch.PerformClick()
            ' Raw 15 x 0.1 at bytes 1045 and 1096, 150 x 0.01 at 1284.
            Assert.Equal({"1.5|Nitrous|Nitrous Retard (Time)", "1.5|Nitrous|Stage 3 Offset", "1.5|Converter|Stage 1 Lockup Time"}, Rows(f.lvwSearch, 0, 1, 2))
            ' A range leaves out its bounds (Stage 3 Fuel 100 and an Air Temperature cell 122). Water and
            ' air 160 and 154 less 50 deg C at bytes 752 and 768, Stage 2 Fuel 1200 x 0.1 at 1070.
            f.rbRange.Checked = True
            f.TextBox1.Text = "100"
            f.TextBox2.Text = "122"
            f.cmdSearch.PerformClick()
            Assert.Equal({"110|Sensor Calibration|Water Temperature", "104|Sensor Calibration|Air Temperature", "120|Nitrous|Stage 2 Fuel"}, Rows(f.lvwSearch, 0, 1, 2))
            Assert.Equal("Search Result - 3 Matches Found", f.ToolStripStatusLabel1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AMapTooLongToLoadLeavesTheOpenMapAsItWas()
        LoadSample()
        DecalibrateData(0, 0, 3, 2, 7.5)
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "talneNor-editor-tests")).FullName
        File.WriteAllBytes(Path.Combine(folder, "long.tab"), New Byte(16384) {})
        ' The error message is answered as a user would.
        Dim answer As New Windows.Forms.Timer With {.Interval = 300}
        AddHandler answer.Tick, Sub()
                                    Dim box = Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form).FirstOrDefault(Function(f) f.Visible AndAlso f.Text = "File Open")
                                    If box IsNot Nothing Then box.Close()
                                End Sub
        answer.Start()
        Assert.False(LoadDataFile(folder & "\long.tab"))
        answer.Stop()
        Assert.Equal(75, CInt(mFile(0).FileData(174)))
    End Sub

    <Fact>
    Public Sub SaveWritesTheEditedCellTheCommentsAndTheFileNameInPlace()
        LoadSample()
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "talneNor-editor-tests")).FullName
        File.Copy(Path.Combine(MapDirectory, "CONTROL.DEF"), Path.Combine(folder, "CONTROL.DEF"), True)
        File.Copy(Path.Combine(MapDirectory, "sample.tab"), Path.Combine(folder, "edited.tab"), True)
        MapDirectory = folder
        Assert.True(LoadDataFile(folder & "\edited.tab"))
        DecalibrateData(0, 0, 3, 2, 7.5)
        Using f As New frmComments
            f.Show()
            f.txtComments1.Text = "Dyno run 3"
            f.cmdOK.PerformClick()
        End Using
        SaveDataFile("")

        ' The name fills the 64-byte header, the cell its byte, comment line 1 the second 32 bytes from 16128.
        Dim saved = File.ReadAllBytes(Path.Combine(folder, "edited.tab"))
        Assert.Equal(16384, saved.Length)
        Assert.Equal("edited.tab".PadRight(64), Text.Encoding.ASCII.GetString(saved, 0, 64))
        Assert.Equal(75, CInt(saved(174)))
        Assert.Equal("Dyno run 3".PadRight(32), Text.Encoding.ASCII.GetString(saved, 16128 + 32, 32))
    End Sub
End Class
