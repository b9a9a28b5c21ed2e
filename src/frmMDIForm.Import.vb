' Menu and toolbar handlers for the main form: display toggles, font size, fuel type, alarms,
' tools, file imports and a replay of logged data. Display changes flip a shared flag, sync the
' menu check mark and rebuild through InitializeWindow. The importers write into the map picked by
' FGIndex and MBIndex through DecalibrateXAxis and DecalibrateData, then redraw with
' DoSelectedMap. ImportBinaryData fills dFile, ImportChannelRecord and ImportChannelData, and
' ProcessRunData and ProcessGridRunData read those arrays, so a binary import must come before
' either replay. A replay runs on the UI thread, pumping events each step so that StopSimulation
' can end it.
Option Strict Off
Option Explicit On

Partial Friend Class frmMDIForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves to the current template without asking for a name.
    ''' </summary>
    Private Sub mnuSaveTemplate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSaveTemplate.Click, ToolStripButton20.Click
        Display.SaveCommsSetup(Display.CurrentTemplate)
    End Sub

    Private Sub mnuSaveTemplateAs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSaveTemplateAs.Click
        Dim NewName As String

        ' The prompt defaults to the selected tab's caption. Cancel or an empty entry returns an
        ' empty string, which skips both the rename and the save.
        NewName = InputBox("Enter new folder name", "Edit Name", tbsViews.TabPages(tbsViews.SelectedIndex).Text)
        If NewName <> "" Then
            ' RTrim strips trailing spaces only, so leading spaces stay in the caption.
            tbsViews.TabPages(tbsViews.SelectedIndex).Text = RTrim(NewName)
            Display.SaveCommsSetup(Display.CurrentTemplate)
        End If

    End Sub

    'Show raw comms data screen
    Private Sub mnuDisplaySettings_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRawData.Click
        ' The menu check mark is set from the flag after each toggle so the two stay in step.
        ShowRawData = Not ShowRawData
        mnuRawData.Checked = ShowRawData
    End Sub

    'Add a new channel to display
    Private Sub mnuAddChannel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAddChannel.Click, ToolStripButton21.Click

        ' Nothing changes unless the dialog returns OK and ChannelChanged is set.
        If frmChlsOn.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If ChannelChanged Then
                Dim Tag, J As Integer
                ' The loop stops at UBound - 1, so the array's last element is not visited. With
                ' UBound 5, indices 0 to 4 are marked. This loop only sets channels to displayed
                ' and clears none.
                For J = 0 To UBound(TagIDArray) - 1
                    Tag = TagIDArray(J)
                    Monitor(Tag).Displayed = True
                Next
                ' Rebuilds the window so the newly marked channels appear.
                InitializeWindow()
            End If
        End If

    End Sub

    'Delete a channel from the display
    Private Sub mnuDeleteChannel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDeleteChannel.Click, ToolStripButton24.Click
        ' -1 means no channel is selected, and then nothing is hidden.
        If CurrentChannel = -1 Then Exit Sub
        Monitor(CurrentChannel).Displayed = False
        InitializeWindow()
    End Sub

    'Turn on/off the graph grid lines
    Private Sub mnuShowGrid_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuShowGrid.Click, ToolStripButton23.Click
        ' The grid setting only shows after InitializeWindow redraws the window.
        ShowGrid = Not ShowGrid
        mnuShowGrid.Checked = ShowGrid
        InitializeWindow()
    End Sub

    Private Sub mnuDisplaySettings_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub

    'Set label sizes
    Private Sub mnuSmall_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSmall.Click, mnuMedium.Click, mnuLarge.Click, mnuExtraLarge.Click
        ' Tag is read late-bound as Object, which Option Strict Off allows, and each comparison
        ' below converts it. Tags 0 to 3 map straight to CommsFontSize. Any other tag leaves the
        ' size as it was but still redraws.
        Dim OptionIndex As Object = eventSender.tag

        If OptionIndex = 0 Then
            CommsFontSize = 0
        ElseIf OptionIndex = 1 Then
            CommsFontSize = 1
        ElseIf OptionIndex = 2 Then
            CommsFontSize = 2
        ElseIf OptionIndex = 3 Then
            CommsFontSize = 3
        End If
        InitializeWindow()
    End Sub

    Private Sub mnuSelectFont_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSelectFont.DropDownOpening
        Dim idx As Integer

        ' Sets the check marks from CommsFontSize each time the submenu opens, so they match a
        ' size loaded from elsewhere. A value outside 0 to 3 leaves the marks unchanged.
        idx = CommsFontSize
        Select Case idx
            Case 0
                mnuSmall.Checked = True
                mnuMedium.Checked = False
                mnuLarge.Checked = False
                mnuExtraLarge.Checked = False
            Case 1
                mnuSmall.Checked = False
                mnuMedium.Checked = True
                mnuLarge.Checked = False
                mnuExtraLarge.Checked = False
            Case 2
                mnuSmall.Checked = False
                mnuMedium.Checked = False
                mnuLarge.Checked = True
                mnuExtraLarge.Checked = False
            Case 3
                mnuSmall.Checked = False
                mnuMedium.Checked = False
                mnuLarge.Checked = False
                mnuExtraLarge.Checked = True
        End Select
    End Sub

    'Set alarms
    Private Sub mnuSetAlarm_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSetAlarm.Click
        ' Alarms apply to the selected channel, so the dialog opens only when one is selected.
        If CurrentChannel = -1 Then Exit Sub
        frmSetAlarm.ShowDialog()

    End Sub

    'Updload to server
    Private Sub mnuToServer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToServer.Click
        ' Uploads the data file recorded for the entry at FileID in mFile.
        UploadToCloud(mFile(FileID).DataFileName)
    End Sub

    'Toggle axis in bits mode
    Private Sub mnuAxisInBits_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAxisInBits.Click
        ' Scale units are reloaded before the tab is reopened, so the redraw uses the new axis
        ' mode.
        AxisinBits = Not AxisinBits
        mnuAxisInBits.Checked = AxisinBits
        LoadScaleUnits()
        OpenSelectedTab()
    End Sub

    Private Sub mnuGasoline_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGasoline.Click, mnuMethanol.Click
        ' Tag 0 checks Gasoline and tag 1 checks Methanol. FuelType takes the tag even for other
        ' values, and then no check mark changes.
        FuelType = eventSender.tag
        Select Case FuelType
            Case 0
                mnuGasoline.Checked = True
                mnuMethanol.Checked = False
            Case 1
                mnuGasoline.Checked = False
                mnuMethanol.Checked = True
        End Select
        LoadScaleUnits()
        OpenSelectedTab()
    End Sub

    'Auto connect for bluetooth
    Private Sub mnuAutoConnect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAutoConnect.Click
        AutoBTConnect = Not AutoBTConnect
        mnuAutoConnect.Checked = AutoBTConnect
    End Sub

    Private Sub mnuImportData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuImportData.Click
        ' The function group decides which importer runs: group 10 reads driveshaft text and group
        ' 14 reads grid CSV. Any other group does nothing.
        Select Case FGIndex
            Case 10
                OpenDriveShaft()
            Case 14
                OpenGridFile()
        End Select
    End Sub

    'Open grid file
    Sub OpenGridFile()

        ' On error 76 the handler calls CurDir and resumes at the statement after the failing one.
        ' Any other error number falls through the Select and ends the sub with no message.
        On Error GoTo OpenError
        CMDialog1Open.ShowReadOnly = 0
        CMDialog1Open.InitialDirectory = GridDirectory
        CMDialog1Open.FileName = ""
        CMDialog1Open.Title = "Import Data"
        CMDialog1Open.Filter = "Grid Data (*.CSV)|*.CSV"
        If CMDialog1Open.ShowDialog() = DialogResult.OK Then
            Dim FileName As String
            FileName = CMDialog1Open.FileName
            ' Remembers the chosen folder so the next grid import opens there.
            GridDirectory = ExtractDirectory(FileName)
            ImportLaunchTable(FileName)
        End If
        Exit Sub
OpenError:
        Select Case Err.Number
            Case 76 ' Path doesn't exist.
                CurDir(My.Application.Info.DirectoryPath)
                Resume Next
        End Select

    End Sub

    'Import launch table data
    Sub ImportLaunchTable(ByRef FileName As String)
        Dim Temp, TmpStr As String
        Dim handle As Short
        Dim TempShort As Integer
        Dim Count, J, I As Integer
        Dim FileTitle As String = ""
        Dim Position As Integer
        Dim RPM As Single

        On Error GoTo RestoreError

        handle = FreeFile()
        If FileExists(FileName) Then
            FileOpen(handle, FileName, OpenMode.Input)
            ' Skips lines until one contains "Retard vs. Time". If no line matches, this loop
            ' reaches end of file and the data loop below reads nothing.
            Do While Not (EOF(handle))
                FileTitle = LineInput(handle)
                Position = InStr(FileTitle, "Retard vs. Time")
                If Position Then Exit Do
            Loop
            ' Every column is reset first, with the X axis at 10 and data at 0, so columns the
            ' file does not reach keep those values. Columns are addressed from 1.
            For Count = 0 To FunctionGroup(FGIndex).MapBlock(MBIndex).XDim - 1
                DecalibrateXAxis(FGIndex, MBIndex, Count + 1, 10)
                DecalibrateData(FGIndex, MBIndex, Count + 1, 1, 0)
            Next
            Count = 0
            ' Reads one column per line until a "Notes" line, end of file, or XDim lines. For the
            ' line "X,1500,12.5", characters 3 to 6 give RPM 1500, and the text from character 8
            ' (length 11 - 7 = 4) gives "12.5".
            Do While Not (EOF(handle))
                FileTitle = LineInput(handle)
                If FileTitle = "Notes" Then Exit Do
                TmpStr = Mid(FileTitle, 3, 4)
                RPM = CSng(Val(TmpStr))
                TempShort = Len(FileTitle) - 7
                Temp = Mid(FileTitle, 8, TempShort)
                DecalibrateXAxis(FGIndex, MBIndex, Count + 1, RPM)
                ' A non-numeric value, or a line shorter than 7 characters (negative Mid length),
                ' raises an error and jumps to RestoreError.
                DecalibrateData(FGIndex, MBIndex, Count + 1, 1, CSng(Temp))
                Count = Count + 1
                If Count = FunctionGroup(FGIndex).MapBlock(MBIndex).XDim Then Exit Do
            Loop
            FileClose(New Integer() {handle})
            ' Redraws the map only after the file is closed and every column is written.
            DoSelectedMap()
        End If
        Exit Sub


RestoreError:
        ' Columns written before the error stay in the map, because the earlier writes are not
        ' undone.
        FileClose(New Integer() {handle})
        MsgBox("Error loading data", MsgBoxStyle.Exclamation, "Launch Table")
    End Sub

    'Open driveshaft file
    Sub OpenDriveShaft()

        On Error GoTo OpenError
        CMDialog1Open.ShowReadOnly = 0
        CMDialog1Open.InitialDirectory = TrackDirectory
        CMDialog1Open.FileName = ""
        CMDialog1Open.Title = "Import Data"
        CMDialog1Open.Filter = "Driveshaft (*.TXT)|*.TXT"
        If CMDialog1Open.ShowDialog() = DialogResult.OK Then
            Dim FileName As String
            FileName = CMDialog1Open.FileName
            ImportDriveshaft(FileName)
        End If
        Exit Sub
OpenError:
        Select Case Err.Number
            Case 76 ' Path doesn't exist.
                CurDir(My.Application.Info.DirectoryPath)
                Resume Next
        End Select

    End Sub

    'Import Driveshaft data
    Sub ImportDriveshaft(ByRef FileName As String)
        On Error GoTo RestoreError
        Dim TmpStr As String
        Dim handle As Short
        Dim Position As Short
        Dim RPM, Tmpsng As Single
        Dim Temp, TempIdx As Short
        Dim Offset As Single
        Dim Value As Single
        Dim Tmp As String = ""
        ' The wait cursor is set back to the default on both the normal and the error exit.
        Me.Cursor = Cursors.WaitCursor
        handle = FreeFile()
        If FileExists(FileName) Then
            FileOpen(handle, FileName, OpenMode.Input)
            Do While Not (EOF(handle))
                TmpStr = LineInput(handle)
                ' Title lines are skipped.
                If InStr(TmpStr, "Export Driveshaft Data") > 0 Then Continue Do
                ' Position 0 means the line has no comma, and 1 means the RPM field is empty.
                ' Either way the line is skipped.
                Position = InStr(TmpStr, ",")
                If Position <= 1 Then Continue Do
                ' Text before the first comma is the RPM, and CSng raises an error on non-numeric
                ' text.
                RPM = CSng(Strings.Left(TmpStr, Position - 1))
                For TempIdx = 1 To FunctionGroup(FGIndex).MapBlock(MBIndex).XDim
                    ' Column offsets are measured from the first column's calibrated X value, so
                    ' file RPMs are relative. With an axis of 1000, 1500 and 2000, the offsets are
                    ' 0, 500 and 1000, and the line "500, 3.2" writes 3.2 to column 2.
                    Offset = CalibrateXAxis(FGIndex, MBIndex, TempIdx) - CalibrateXAxis(FGIndex, MBIndex, 1)
                    ' A match must fall within 0.01 of an offset. The first matching column takes
                    ' the value, and a line matching no column is ignored.
                    If RPM > Offset - 0.01 And RPM < Offset + 0.01 Then
                        ' Takes the text after the comma and trims spaces, so "500, 3.2" yields
                        ' "3.2".
                        Tmp = LTrim(Strings.Right(TmpStr, Len(TmpStr) - Position))
                        Value = CSng(Tmp)
                        DecalibrateData(FGIndex, MBIndex, TempIdx, 1, Value)
                        Exit For
                    End If
                Next
            Loop
            FileClose(New Integer() {handle})
            DoSelectedMap()
        End If
        Me.Cursor = Cursors.Default
        Exit Sub


RestoreError:
        FileClose(New Integer() {handle})
        Me.Cursor = Cursors.Default
        MsgBox("Error loading data", MsgBoxStyle.Exclamation, "Driveshaft")
    End Sub

    Private Sub mnuProtectAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuProtectAll.Click
        ' Characters 4 and 5 of NodeTag give the function group. From "ABC12X", Val returns 12.
        ' Val returns 0 for non-numeric text, which selects group 0.
        Dim FGIdx As Integer = Val(Mid(NodeTag, 4, 2))
        Dim MBIdx As Integer
        Dim CBIdx As Integer

        For MBIdx = 0 To FunctionGroup(FGIdx).NumberMaps - 1
            FunctionGroup(FGIdx).MapBlock(MBIdx).Security = True
            ' Each map is marked secure and saved at once, with -1 in the con-block index slot.
            SaveSecurityBytes(FGIdx, MBIdx, -1)
        Next
        For CBIdx = 0 To FunctionGroup(FGIdx).NumberCons - 1
            FunctionGroup(FGIdx).ConBlock(CBIdx).Security = True
            ' Con blocks follow the same pattern, with -1 in the map index slot.
            SaveSecurityBytes(FGIdx, -1, CBIdx)
        Next
    End Sub

    Private Sub mnuLEDDash_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuLCDDash.Click, mnuLEDDash.Click
        Dim Idx As Integer = eventSender.tag
        Select Case Idx
            Case 0
            Case 1
            Case 2
        End Select
    End Sub

    'Run calculator
    Private Sub mnuCalculator_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCalculator.Click, ToolStripButton26.Click
        On Error GoTo errHandler
        ' Runs the calculator from a fixed system path. Any failure reports the error number and
        ' description.
        Process.Start("C:\Windows\system32\calc.exe")
        Exit Sub
errHandler:
        MsgBox("Error : " & Err.Number & " - " & Err.Description, MsgBoxStyle.Exclamation, "Calculator")
    End Sub

    'Run test mode form
    Private Sub mnuSystemTestMode_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSystemTestMode.Click
        ' Test mode needs a connected ECU and then the user's OK on the warning. Cancel aborts.
        If Not Connected Then
            MsgBox("ECU not Connected", MsgBoxStyle.Exclamation, "Connect")
            Exit Sub
        End If

        ' Any answer other than OK leaves without opening the form.
        If MsgBox("WARNING: Engine cannot be running when using test mode.", vbOKCancel + vbQuestion, "System Test") <> MsgBoxResult.Ok Then Exit Sub
        frmSystemTest.ShowDialog()

    End Sub

    'Setup sheet
    Private Sub mnuSetupSheet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSetupSheet.Click
        frmSetup.ShowDialog()
    End Sub

    Private Sub CustomizeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomizeToolStripMenuItem.Click
        frmReportSetup.ShowDialog()
    End Sub

    'Work offline
    Private Sub mnuWorkOffline_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuWorkOffline.Click
        WorkOffline = Not WorkOffline
        mnuWorkOffline.Checked = WorkOffline
    End Sub

    'Test internet connection
    Private Sub mnuTestInternetConnection_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTestInternetConnection.Click
        CheckForInternetConnection()
    End Sub

    Private Sub mnuXWEDigitals_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuXWEDigitals.Click
        frmDigital4.ShowDialog()
    End Sub

    'Start sensor calibrator form
    Private Sub mnuSensorCalibrator_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSensorCalibrator.Click
        Calibrator.ShowDialog()
    End Sub

    Private Sub ToolStripButton27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton27.Click
        Dim frm As New frmSearch
        frmSearch.ShowDialog()
    End Sub

    Private Sub mnuImportBinary_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuImportBinary.Click
        ImportLoggerData()
    End Sub

    'Load binary data file
    Sub ImportLoggerData()

        On Error GoTo OpenError
        CMDialog1Open.InitialDirectory = DataDirectory
        CMDialog1Open.FileName = ""
        CMDialog1Open.Title = "Import Data"
        CMDialog1Open.Filter = "Binary Data (*.BIN)|*.BIN"
        If CMDialog1Open.ShowDialog() = DialogResult.OK Then
            ' ImportFile holds the chosen path. ImportBinaryData clears it when the import fails.
            ImportFile = CMDialog1Open.FileName
            ImportBinaryData(ImportFile)
        End If
        Exit Sub
OpenError:
        Select Case Err.Number
            Case 76 ' Path doesn't exist.
                CurDir(My.Application.Info.DirectoryPath)
                Resume Next
        End Select

    End Sub

    'Import Data from file into arrays
    Sub ImportBinaryData(ByVal FileName As String)

        On Error GoTo RestoreError
        Me.Cursor = Cursors.WaitCursor
        Dim Chl, handle As Integer
        Dim Samples As Long

        handle = FreeFile()
        If FileExists(FileName) Then
            FileOpen(handle, FileName, OpenMode.Binary)
            ' File positions are 1-based, so the header record dFile is read from the very start.
            Seek(handle, 1)
            FileGet(handle, dFile)
            'Load first header record
            Seek(handle, 1024)
            ' ImportChannelRecord gets one element per channel (0 to Channels - 1).
            ' ImportChannelData gets one more than that.
            ReDim ImportChannelRecord(dFile.Channels - 1)
            ReDim ImportChannelData(dFile.Channels)
            ' Each channel's record is followed directly by its samples, so the layout is record,
            ' data, record, data.
            For Chl = 0 To dFile.Channels - 1
                FileGet(handle, ImportChannelRecord(Chl))
                Samples = ImportChannelRecord(Chl).Samples
                ' ReDim gives an upper bound of Samples, so 1000 samples makes 1001 elements.
                ' FileGet fills the whole array, so 1001 values are read before the next record.
                ReDim ImportChannelData(Chl).Data(Samples)
                FileGet(handle, ImportChannelData(Chl).Data)
            Next Chl
            FileClose(New Integer() {handle})
        Else
            ' A missing file clears ImportFile without a message.
            ImportFile = ""
        End If
        Me.Cursor = Cursors.Default
        Exit Sub

RestoreError:
        ' Any read error shows a message and clears ImportFile, so a partial import is not kept as
        ' the current file.
        MsgBox("Error loading binary data", MsgBoxStyle.Exclamation, "Load Data")
        FileClose(New Integer() {handle})
        ImportFile = ""
        Me.Cursor = Cursors.Default
    End Sub

    Sub ProcessRunData(ByVal speed As Integer)
        Dim Counter As Integer
        Dim FirstSample, LastSample As Long
        Dim Time, TimeFactor As Single
        Dim ThrottleValue, MAPValue As Single
        Dim TPSChannel As Integer
        Dim RPMChannel As Integer
        Dim NumRows As Integer
        Dim NumCols As Integer
        Dim MapCounter, RowCounter As Integer

        On Error GoTo RestoreError

        ' Cleared at the start so a stop from an earlier run does not end this one at once.
        StopSimulation = False
        lblImport.Visible = True
        lblImport.Left = 60
        lblImport.Top = 60
        lblImport.Text = Callbacks.txt
        lblImport.BringToFront()

        ' Channels are found by trimmed label, and the last match wins. When a label is absent its
        ' index stays 0, so channel 0 is used.
        For Counter = 0 To dFile.channels - 1
            If RTrim(ImportChannelRecord(Counter).Label) = "Throttle" Then TPSChannel = Counter
            If RTrim(ImportChannelRecord(Counter).Label) = "RPM" Then RPMChannel = Counter
        Next

        'Calibrate axis
        NumCols = FunctionGroup(FGIndex).MapBlock(MBIndex).XDim
        NumRows = FunctionGroup(FGIndex).MapBlock(MBIndex).YDim
        ' The axis arrays are used from index 1 to match the map's 1-based columns and rows. Index
        ' 0 stays unused.
        ReDim Xaxis(NumCols)
        ReDim Yaxis(NumRows)
        For MapCounter = 1 To FunctionGroup(FGIndex).MapBlock(MBIndex).XDim
            Xaxis(MapCounter) = CalibrateXAxis(FGIndex, MBIndex, CShort(MapCounter))
        Next
        For RowCounter = 1 To FunctionGroup(FGIndex).MapBlock(MBIndex).YDim
            Yaxis(RowCounter) = CalibrateYAxis(FGIndex, MBIndex, CShort(RowCounter))
        Next
        ' TimeFactor maps a throttle sample index to the RPM sample taken at the same time. With
        ' RPM at twice the throttle frequency, throttle sample 10 reads RPM sample 20 after CInt
        ' rounding. ThrottleValue below holds that RPM sample and is matched against the X axis.
        TimeFactor = ImportChannelRecord(RPMChannel).Frequency / ImportChannelRecord(TPSChannel).Frequency
        LastSample = ImportChannelRecord(TPSChannel).Samples

        ' The loop runs once per throttle channel sample.
        For FirstSample = 0 To LastSample - 1

            'Calculate throttle angle
            ThrottleValue = ImportChannelData(RPMChannel).Data(CInt(TimeFactor * FirstSample))
            ' MAPValue holds the throttle channel's own sample, capped at 89 before the row
            ' lookup.
            MAPValue = ImportChannelData(TPSChannel).Data(CInt(FirstSample))
            If MAPValue > 89 Then MAPValue = 89
            'Find correct row and column
            For MapCounter = 1 To NumCols
                If ThrottleValue < Xaxis(MapCounter) Then
                    For RowCounter = 1 To NumRows
                        If MAPValue < Yaxis(RowCounter) Then
                            'Move cursor to correct cell
                            MoveCursor(MapCounter, RowCounter)
                            ' Elapsed time is the sample index divided by 1000 times Frequency.
                            ' With Frequency 0.05, sample 200 gives 200 / 50 = 4.00 sec.
                            Time = FirstSample * (1 / (1000 * ImportChannelRecord(TPSChannel).Frequency))
                            lblImport.Text = "Simulation Time : " & Format(Time, "00.00") & " sec"
                            ' Speed 0, 1 or 2 waits 20, 40 or 80 ms per step. Any other value runs
                            ' with no delay.
                            Select Case speed
                                Case 0
                                    System.Threading.Thread.Sleep(20)
                                Case 1
                                    System.Threading.Thread.Sleep(40)
                                Case 2
                                    System.Threading.Thread.Sleep(80)
                            End Select
                            ' Pumping events lets the form repaint and handle the click that sets
                            ' StopSimulation, which is checked right after.
                            System.Windows.Forms.Application.DoEvents()
                            If StopSimulation Then Exit Sub
                            Exit For
                        End If
                    Next
                    ' Once a column matches, the column search ends whether or not a row was
                    ' found.
                    Exit For
                End If
            Next
        Next
        lblImport.Visible = False
        Exit Sub

' Errors only hide the label, and no message is shown.
RestoreError:
        lblImport.Visible = False

    End Sub

    Sub ProcessGridRunData(ByVal speed As Integer)
        Dim Counter As Integer
        Dim FirstSample, LastSample As Long
        Dim Time, TimeFactor As Single
        Dim ThrottleValue, MAPValue As Single
        Dim TPSChannel As Integer
        Dim RPMChannel As Integer


        On Error GoTo RestoreError

        StopSimulation = False
        lblImport.Visible = True
        lblImport.Left = 60
        ' Same replay as ProcessRunData, but the label sits lower and the lookup is left to
        ' MoveGridCursor.
        lblImport.Top = 400
        lblImport.Text = Callbacks.txt
        lblImport.BringToFront()

        For Counter = 0 To dFile.channels - 1
            If RTrim(ImportChannelRecord(Counter).Label) = "Throttle" Then TPSChannel = Counter
            If RTrim(ImportChannelRecord(Counter).Label) = "RPM" Then RPMChannel = Counter
        Next


        TimeFactor = ImportChannelRecord(RPMChannel).Frequency / ImportChannelRecord(TPSChannel).Frequency
        LastSample = ImportChannelRecord(TPSChannel).Samples

        For FirstSample = 0 To LastSample - 1

            'Calculate throttle angle
            ThrottleValue = ImportChannelData(RPMChannel).Data(CInt(TimeFactor * FirstSample))
            MAPValue = ImportChannelData(TPSChannel).Data(CInt(FirstSample))
            If MAPValue > 89 Then MAPValue = 89
            ' Raw values are passed with no axis lookup here, so every sample waits and updates
            ' the time.
            MoveGridCursor(ThrottleValue, MAPValue)
            Time = FirstSample * (1 / (1000 * ImportChannelRecord(TPSChannel).Frequency))
            lblImport.Text = "Simulation Time : " & Format(Time, "00.00") & " sec"
            ' Speed 0, 1 or 2 waits 20, 40 or 80 ms per step. Any other value runs with no delay.
            Select Case speed
                Case 0
                    System.Threading.Thread.Sleep(20)
                Case 1
                    System.Threading.Thread.Sleep(40)
                Case 2
                    System.Threading.Thread.Sleep(80)
            End Select
            ' Lets the user stop the replay between samples.
            System.Windows.Forms.Application.DoEvents()
            If StopSimulation Then Exit Sub
        Next
        lblImport.Visible = False
        Exit Sub

RestoreError:
        ' Errors end the replay silently apart from hiding the label.
        lblImport.Visible = False

    End Sub

End Class
