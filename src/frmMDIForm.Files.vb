' Manages the main window's map data files, the map tabs, the map data grid, the help menus and
' what gets saved on shutdown. Files live in mFile slots 0 to 5, and FileID names the current
' slot. FindCurrentFile, NextAvailableID and MapNotLoaded search those slots. LoadFileComboBox
' mirrors the loaded slots into cboFiles, and cboFilesData maps each combo position back to its
' slot. The add, replace and delete flows pick or clear a slot, load through LoadDataFile, then
' rebuild the combo, whose selection handler reloads the map tree.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Drawing.Point
Imports System.IO.Ports
Partial Class frmMDIForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves state in a fixed order: the comms setup for the current template, then the directory
    ''' data and the map registry, then each option as text in the registry under the Graph,
    ''' FilesOpen, UserOptions, SetupFile, Reports and Display groups. CStr stores Booleans as
    ''' "True" or "False" and numbers as their text, so the code that reads them back must use the
    ''' same section and key names.
    ''' </summary>
    Private Sub frmMDIForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Display.SaveCommsSetup(Display.CurrentTemplate)
        SaveDirectoryData()
        SaveMapRegistry()
        SaveSetting("Power to Win 9.0\Editor", "Graph", "RotateAngle", CStr(RotateAngle))
        SaveSetting("Power to Win 9.0\Editor", "Graph", "TiltAngle", CStr(TiltAngle))
        SaveSetting("Power to Win 9.0\Editor", "Graph", "OfflineAlertOff", CStr(OfflineAlertOff))
        SaveSetting("Power to Win 9.0\Editor", "Graph", "ActiveCursor", CStr(ActiveCursor))
        SaveSetting("Power to Win 9.0\Editor", "Graph", "SelfActiveCursor", CStr(SelfActiveCursor))
        SaveSetting("Power to Win 9.0\Editor", "Graph", "StatusBar", CStr(StatusBarOn))
        SaveSetting("Power to Win 9.0\Editor", "Graph", "VerticalGrid", CStr(VerticalGrid))
        SaveSetting("Power to Win 9.0\Editor", "Graph", "HorizontalGrid", CStr(HorizontalGrid))
        SaveSetting("Power to Win 9.0\Editor", "Graph", "ShowAxisLabels", CStr(ShowAxisLabels))
        ' The datum file saved is always slot 0's file name, whichever slot is current.
        SaveSetting("Power to Win 9.0\Editor", "FilesOpen", "DatumFile", mFile(0).DataFileName)
        SaveSetting("Power to Win 9.0\Editor", "FilesOpen", "ImportFile", ImportFile)
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "AutoDownload", CStr(AutoDownload))
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "ProtectData", CStr(ProtectData))
        SaveSetting("Power to Win 9.0\Editor", "SetupFile", "CurrentTemplate", CStr(Display.CurrentTemplate))
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "StripColor", CStr(Display.StripColor))
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "StripHGrid", CStr(Display.StripHGrid))
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "StripVGrid", CStr(Display.StripVGrid))
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "DistanceColor", CStr(Display.DistanceColor))
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "DistHGrid", CStr(Display.DistHGrid))
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "DistVGrid", CStr(Display.DistVGrid))
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "ShowGrid", CStr(Display.ShowGrid))
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "SnapGrid", CStr(Display.SnapGrid))
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "AlarmColor", CStr(Display.AlarmColor))
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "FlashAlarm", CStr(Display.FlashAlarm))
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "WarnOnDiags", CStr(Display.WarnOnDiags))
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "AutoCreateFolder", CStr(Display.AutoCreateFolder))
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "DisplayCANChannels", CStr(Display.DisplayCANChannels))
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "SyncOnConnect", CStr(SyncOnConnect))
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "AutoBTConnect", CStr(AutoBTConnect))
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "CopyCellRight", CStr(CopyCellRight))
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "CopyCellUp", CStr(CopyCellUp))
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "CopyCellCount", CStr(CopyCellCount))
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "ShowChangedCells", CStr(ShowChangedCells))

        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "RainbowGraph", CStr(RainbowGraph))
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "SolidModelGraph", CStr(SolidModelGraph))
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "GraphColor", CStr(GraphColor))
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "Dotson2DGraph", CStr(Dotson2DGraph))

        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "FuelDisplayMode", CStr(FuelDisplayMode))
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "FuelToolTip", CStr(FuelToolTip))
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "NumberInjectors", CStr(NumberInjectors))
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "SystemUnits", CStr(SystemUnits))
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "FuelType", CStr(FuelType))
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "AxisinBits", CStr(AxisinBits))
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "TempUnits", CStr(TempUnits))
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "AirboxUnits", CStr(AirboxUnits))
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "PressureUnits", CStr(PressureUnits))
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "LambdaUnits", CStr(LambdaUnits))
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "EGTScale", CStr(EGTScale))
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "EGTOffset", CStr(EGTOffset))
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "LayoutLocked", CStr(Display.LayoutLocked))
        SaveSetting("Power to Win 9.0\Editor", "Display", "MainSplitterSize", CStr(MainSplitterSize))
        SaveSetting("Power to Win 9.0\Editor", "Display", "MapSplitterSize", CStr(MapSplitterSize))
        SaveSetting("Power to Win 9.0\Editor", "Display", "ControlSplitterSize", CStr(ControlSplitterSize))
        SaveSetting("Power to Win 9.0\Editor", "Display", "FolderSplitterSize", CStr(FolderSplitterSize))
        SaveSetting("Power to Win 9.0\Editor", "Display", "CommsFontSize", CStr(Display.CommsFontSize))

        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "HexFile", IniHexFile)
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "MapFile", IniMapFile)
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "Serial", CStr(IniSerial))
        SaveSetting("Power to Win 9.0\Editor", "UserOptions", "ECUType", CStr(IniType))

        SaveSetting("Power to Win 9.0\Editor", "Reports", "Template", ExcelReportName)
        SaveSetting("Power to Win 9.0\Editor", "Reports", "AppPath", ExcelPathName)
        ' The timers are stopped before the comm port closes, so no timer tick starts after the
        ' port is gone.
        Timer1.Enabled = False
        Timer2.Enabled = False
        AlmTimer.Enabled = False
        CloseCommPort()
        ' Only an evaluation license that is still valid is written back, aliases first and then
        ' the license file at the configured path; any other license is left as it is.
        If (Softwarekey.m_IsEvaluation AndAlso Softwarekey.m_IsLicenseValid) Then
            Dim bytesRead As Integer
            Dim bytesWritten As Integer
            Softwarekey.m_EvaluationLicense.WriteAliases(bytesRead, bytesWritten)
            Softwarekey.m_EvaluationLicense.WriteLicenseFile(LicenseConfiguration.LicenseFilePath)
        End If

    End Sub

    ''' <summary>
    ''' Needs a live ECU connection. The chosen .TAB file is first loaded into the editor and listed
    ''' in the combo, and only if that load succeeds is it sent with K0R_LoadFlashMap. Cancelling
    ''' the dialog does nothing.
    ''' </summary>
    Private Sub mnuFlashR1zMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFlashR1zMap.Click
        Dim FileName As String

        If Connected Then
            CMDialog1Open.ShowReadOnly = False
            CMDialog1Open.InitialDirectory = MapDirectory
            CMDialog1Open.FileName = ""
            CMDialog1Open.Title = "Load Flash Map"
            CMDialog1Open.Filter = "Flash Files (*.TAB)|*.TAB"
            If (CMDialog1Open.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                FileName = CMDialog1Open.FileName
                ' The chosen folder becomes MapDirectory, so the next open dialog starts there,
                ' even if the load then fails.
                MapDirectory = ExtractDirectory(FileName)
                If LoadDataFile(FileName) Then
                    LoadFileComboBox()

                    ' Bypass Timer 1 during this programming process
                    Timer1.Enabled = False
                    K0R_LoadFlashMap(FileName, False)
                    Timer1.Enabled = True
                Else
                    MsgBox("Error loading Map in Editor", MsgBoxStyle.Exclamation, "Loading Map")
                End If
            End If
        Else
            MsgBox("ECU not Connected", MsgBoxStyle.Exclamation, "Connect")
        End If
    End Sub

    Public Sub mnuSystemAlarms_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSystemAlarms.Click, ToolStripButton18.Click
        frmAlarms.ShowDialog()
    End Sub

    Public Sub mnuTelemetry_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTelemetry.Click
        frmMRTelem.ShowDialog()
    End Sub

    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        DisplayPageData()
    End Sub

    Private Sub mnuEditComments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditComments.Click
        OpenCommentWindow()
    End Sub

    Private Sub mnuUnload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Closes the current slot's file and marks the slot unloaded. If any slot is still loaded,
    ''' FindCurrentFile makes the lowest one current and the combo is rebuilt; otherwise the tree,
    ''' the combo and all open maps are cleared.
    ''' </summary>
    Public Sub DeleteCurrentFile()
        Dim file(0) As Integer

        file(0) = FileID
        ' FileClose takes a ParamArray of file numbers, so this one-element array closes the file
        ' number equal to FileID.
        FileClose(file)
        mFile(FileID).FileLoaded = False

        If FindCurrentFile() Then
            LoadFileComboBox()
        Else
            tvwMaps.Nodes.Clear()
            cboFiles.Items.Clear()
            MapFolder.LoadTreeData()
            MapFolder.CloseAllMaps()
        End If
    End Sub

    ''' <summary>
    ''' Loads one more .TAB file into a free slot and keeps the current file open.
    ''' </summary>
    Public Sub AddAnotherFile()
        Dim FileName As String
        Dim SaveFileID As Short

        ' And does not short-circuit, so FindCurrentFile always runs and moves FileID to the
        ' lowest loaded slot before WorkOffline is checked. With a file loaded and WorkOffline
        ' off, the add is refused.
        If FindCurrentFile() And Not WorkOffline Then
            MsgBox("Only one map allowed in the file folder unless the Work Offline menu is checked", MsgBoxStyle.Exclamation, "Add File")
            Exit Sub
        End If

        On Error GoTo CancelError
        CMDialog1Open.ShowReadOnly = False
        CMDialog1Open.InitialDirectory = MapDirectory
        CMDialog1Open.FileName = ""
        CMDialog1Open.Title = "Add Another File"
        CMDialog1Open.Filter = "Map Data (*.TAB)|*.TAB"
        If (CMDialog1Open.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            FileName = CMDialog1Open.FileName
            MapDirectory = ExtractDirectory(FileName)

            ' FileID points at the free slot before loading. It goes back to the saved slot if
            ' that slot is taken, if the same path is already open, or if LoadDataFile fails.
            ' Example: with all six slots loaded, NextAvailableID returns 0, slot 0 is loaded, so
            ' FileID reverts to SaveFileID.
            SaveFileID = FileID
            FileID = NextAvailableID()
            If Not mFile(FileID).FileLoaded AndAlso MapNotLoaded(FileName) Then
                If Not LoadDataFile(FileName) Then
                    FileID = SaveFileID
                End If
            Else
                FileID = SaveFileID
            End If
            ' The combo is rebuilt even when nothing new was loaded, and it reselects the slot
            ' FileID names.
            LoadFileComboBox()
        End If
        Exit Sub

CancelError:

        ' Resume Next continues with the statement after the one that raised error 76; any other
        ' error shows its description and the sub ends there.
        Select Case Err.Number
            Case 76
                CurDir(My.Application.Info.DirectoryPath)
                Resume Next
            Case Else
                MsgBox("Error : " & Err.Description, MsgBoxStyle.Exclamation, "File Open")

        End Select

    End Sub
    ''' <summary>
    ''' Loads a file into the current slot in place of the open one. It first offers to save unsaved
    ''' changes, and after a successful load it programs the file into the ECU with ProgramECU.
    ''' </summary>
    Public Sub ReplaceFile()
        Dim FileName As String
        Dim DiskName As String
        Dim MsgBoxAns As MsgBoxResult
        Dim BlankName As String

        On Error GoTo CancelError

        If (mFile(FileID).FileLoaded = True) Then
            DiskName = UCase(ExtractName(mFile(FileID).DataFileName))
            If (mFile(FileID).FileChanged = True) Then
                ' Yes saves through SaveDataFile. Any other answer clears the changed flag, so the
                ' edits are dropped without a second prompt.
                MsgBoxAns = MsgBox("Save changes to : " & DiskName, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Save Changes")
                Select Case MsgBoxAns
                    Case MsgBoxResult.Yes
                        BlankName = ""
                        SaveDataFile(BlankName)
                    Case Else
                        mFile(FileID).FileChanged = False
                End Select
            End If
        End If

        CMDialog1Open.ShowReadOnly = False
        CMDialog1Open.InitialDirectory = MapDirectory
        CMDialog1Open.FileName = ""
        CMDialog1Open.Title = "Replace File"
        CMDialog1Open.Filter = "Map Data (*.TAB)|*.TAB"
        If (CMDialog1Open.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            FileName = CMDialog1Open.FileName
            MapDirectory = ExtractDirectory(FileName)
            If LoadDataFile(FileName) Then
                LoadFileComboBox()
                ProgramECU(FileName)
            End If
        End If
        Exit Sub
CancelError:

        ' Only error 76 resumes. Any other error is reported and ends the sub.
        Select Case Err.Number
            Case 76
                CurDir(My.Application.Info.DirectoryPath)
                Resume Next
            Case Else
                MsgBox("Error : " & Err.Description, MsgBoxStyle.Exclamation, "Replace File")
        End Select

    End Sub

    ''' <summary>
    ''' Returns False as soon as a loaded slot's DataFileName equals FileName. It uses plain string
    ''' equality on the whole path, so only an identical path counts as already loaded.
    ''' </summary>
    Public Function MapNotLoaded(ByRef FileName As String) As Boolean

        Dim j As Short

        MapNotLoaded = True
        For j = 0 To 5
            If mFile(j).FileLoaded = True Then
                If FileName = mFile(j).DataFileName Then
                    MapNotLoaded = False
                    Exit For
                End If
            End If
        Next j

        Exit Function

    End Function

    ''' <summary>
    ''' Rebuilds cboFiles from slots 0 to 5 in slot order, stores each item's slot in cboFilesData
    ''' at the item's position, and reselects the current slot. Example: slots 1 and 4 loaded with
    ''' FileID 4 gives cboFilesData(0)=1, cboFilesData(1)=4, ReLoad=2 and SelectedIndex 1. If
    ''' FileID's slot is not loaded, ReLoad stays 0, so SelectedIndex becomes -1 and nothing is
    ''' selected.
    ''' </summary>
    Public Sub LoadFileComboBox()
        Dim j As Short
        Dim DiskName As String
        Dim ReLoad As Short

        'Rebuilds the file combo box
        cboFiles.Items.Clear()
        For j = 0 To 5
            If (mFile(j).FileLoaded = True) Then
                DiskName = UCase(ExtractName(mFile(j).DataFileName))
                cboFiles.Items.Add(DiskName)
                cboFilesData(cboFiles.Items.Count - 1) = j
                If FileID = j Then
                    ReLoad = cboFiles.Items.Count
                End If
            End If
        Next j
        cboFiles.SelectedIndex = ReLoad - 1
        Exit Sub

    End Sub

    ''' <summary>
    ''' Turns the combo position back into a slot through cboFilesData, makes that slot current and
    ''' reloads the map tree for it.
    ''' </summary>
    Private Sub cboFiles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFiles.SelectedIndexChanged
        FileID = cboFilesData(cboFiles.SelectedIndex)
        MapFolder.LoadTreeData()
    End Sub

    ''' <summary>
    ''' Returns True and makes the lowest loaded slot current. With no slot loaded it returns the
    ''' default False and leaves FileID unchanged.
    ''' </summary>
    Public Function FindCurrentFile() As Boolean
        Dim j As Short

        For j = 0 To 5
            If (mFile(j).FileLoaded = True) Then
                FindCurrentFile = True
                FileID = j
                Exit For
            End If
        Next j

    End Function

    ''' <summary>
    ''' Returns the lowest unloaded slot, or the Short default 0 when all six slots are loaded, so
    ''' callers still check that slot's FileLoaded.
    ''' </summary>
    Public Function NextAvailableID() As Short
        Dim j As Short

        For j = 0 To 5
            If mFile(j).FileLoaded = False Then
                NextAvailableID = j
                Exit For
            End If
        Next j
    End Function

    Private Sub tabMaps_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs)
    End Sub

    ''' <summary>
    ''' Shows a Close Window tooltip while the pointer is over a 15 by 15 hotspot at the selected
    ''' tab's top-right corner, and clears it elsewhere. Example: a tab rectangle with Right 200 and
    ''' Top 2 gives a hotspot covering x 185 to 199 and y 2 to 16.
    ''' </summary>
    Private Sub tabMaps_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tabMaps.MouseMove
        Dim r As System.Drawing.Rectangle = tabMaps.GetTabRect(tabMaps.SelectedIndex)
        Dim x As New System.Drawing.Rectangle(r.Right - 15, r.Top, 15, 15)
        Dim fnt As New System.Drawing.Font("Microsoft Sans Serif", 11, FontStyle.Regular)
        If x.Contains(e.Location) Then
            If ToolTip1.GetToolTip(tabMaps) <> "Close Window" Then
                ToolTip1.SetToolTip(tabMaps, "Close Window")
            End If
        Else
            ToolTip1.SetToolTip(tabMaps, "")
        End If
        fnt.Dispose()
    End Sub

    ''' <summary>
    ''' A click in the same hotspot closes the selected tab. The last tab is never removed; instead
    ''' the map picture is hidden and its caption blanked, so the control keeps one page.
    ''' </summary>
    Private Sub tabMaps_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tabMaps.MouseDown
        Dim r As System.Drawing.Rectangle = tabMaps.GetTabRect(tabMaps.SelectedIndex)
        Dim x As New System.Drawing.Rectangle(r.Right - 15, r.Top, 15, 15)
        If x.Contains(e.Location) Then
            If tabMaps.TabCount = 1 Then
                picMap.Visible = False
                tabMaps.TabPages(0).Text = ""
            Else
                tabMaps.TabPages.Remove(tabMaps.SelectedTab)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Passes every key, with the Control state, to the graph handler, then marks the key handled
    ''' so it gets no further default processing.
    ''' </summary>
    Private Sub tabMaps_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tabMaps.KeyDown
        MapGraph.ProcessGraphKeys(e.KeyCode, e.Control)
        e.Handled = True
    End Sub

    Private Sub picMap_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picMap.MouseWheel
        Dim MouseScrollValue As Integer
        MouseScrollValue = e.Delta
        If (FunctionGroup(FGIndex).MapBlock(MBIndex).Dimensions = 2) Then
        End If
    End Sub

    Private Sub tabMaps_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabMaps.SelectedIndexChanged
        MapFolder.OpenSelectedTab()
    End Sub

    Private Sub mnuAddFile_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddFile.Click
        AddAnotherFile()
    End Sub

    Private Sub mnuReplaceFile_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReplaceFile.Click
        ReplaceFile()
    End Sub


    Private Sub mnuDeleteFile_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteFile.Click
        DeleteCurrentFile()
    End Sub

    ''' <summary>
    ''' The file name reaches the properties dialog through the shared ReturnString field; nothing
    ''' opens when the current slot is empty.
    ''' </summary>
    Private Sub mnuProperties_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuProperties.Click, mnuProperties2.Click
        If mFile(FileID).FileLoaded = True Then
            ReturnString = mFile(FileID).DataFileName
            frmProperties.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Builds the hover tooltip for a map cell from its calibrated value. Any runtime error jumps
    ''' to Done and leaves the tooltip unchanged.
    ''' </summary>
    Private Sub DGMaps_CellMouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGMaps.CellMouseEnter
        On Error GoTo Done
        Dim XValue As Single
        Dim YValue As Single
        Dim FlowRate As Single
        Dim ColumnIndex As Integer
        Dim RowIndex As Integer

        lblToolTip.Visible = False
        ColumnIndex = e.ColumnIndex
        RowIndex = e.RowIndex
        ' Calibrated data uses 1-based indices: 2D maps pass the column and row, 1D maps pass the
        ' row and a fixed 1.
        If (FunctionGroup(FGIndex).MapBlock(MBIndex).Dimensions = 2) Then
            XValue = CalibrateData(FGIndex, MBIndex, CShort(ColumnIndex + 1), CShort(RowIndex + 1))
        Else
            XValue = CalibrateData(FGIndex, MBIndex, CShort(RowIndex + 1), 1)
        End If
        ' Only the first map of the first function group gets fuel units, chosen by FuelToolTip: 0
        ' shows milliseconds, and 1 and 2 convert to flow. Any other value keeps the text
        ' Callbacks.txt already held.
        If FGIndex = 0 And MBIndex = 0 Then
            Select Case FuelToolTip
                Case 0
                    Callbacks.txt = FormatDecimal(XValue) & " mSec"
                Case 1
                    YValue = CalibrateXAxis(FGIndex, MBIndex, CShort(ColumnIndex + 1))
                    FlowRate = CalibrateConstant(0, 0, 11) / 10 ' Flow Rate
                    ' Example: 5 mSec at an X-axis value of 6000, a flow constant of 300 (FlowRate
                    ' 30) and 4 injectors gives 5*6000*30*4/120000 = 30 lb/hr.
                    XValue = XValue * YValue * FlowRate * NumberInjectors / 120000
                    Callbacks.txt = FormatDecimal(XValue) & " lb/hr"
                Case 2
                    YValue = CalibrateXAxis(FGIndex, MBIndex, CShort(ColumnIndex + 1))
                    FlowRate = CalibrateConstant(0, 0, 11) / 10 ' Flow Rate
                    XValue = XValue * YValue * FlowRate * NumberInjectors / 120000
                    ' Continuing the example, 30 / 397.8 is about 0.075 Gal/Min.
                    XValue = XValue / 397.8 ' Convert to Gallons per min. 
                    Callbacks.txt = FormatDecimal(XValue) & " Gal/Min"
            End Select
        Else
            Callbacks.txt = FormatDecimal(XValue)
        End If
        DGMaps.Item(ColumnIndex, RowIndex).ToolTipText = Callbacks.txt
Done:
    End Sub

    ''' <summary>
    ''' Val reads the leading number of the text ("12.5abc" gives 12.5, text that isn't a number
    ''' gives 0). UnitDeConversion turns the displayed unit back into the stored form using the
    ''' 1-based column, and UpdateMap stores it and returns the stored value. That value is
    ''' converted back and formatted, so the cell shows what UpdateMap returned rather than what was
    ''' typed.
    ''' </summary>
    Private Sub DGMaps_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGMaps.CellEndEdit
        Dim XValue As Single
        Dim YValue As Single
        Dim ColIndex As Integer
        Dim RowIndex As Integer

        Dim Temp As Single
        ColIndex = e.ColumnIndex
        RowIndex = e.RowIndex
        YValue = Val(DGMaps(ColIndex, RowIndex).Value)
        Temp = UnitDeConversion(YValue, FGIndex, MBIndex, ColIndex + 1)
        XValue = DataGrid.UpdateMap(ColIndex, RowIndex, Temp)
        XValue = UnitConversion(XValue, FGIndex, MBIndex, ColIndex + 1)
        DGMaps(ColIndex, RowIndex).Value = FormatDecimal(XValue)
    End Sub

    ''' <summary>
    ''' Offers the block edit menu only for selections of more than one cell, and only with
    ''' ActiveCursor off; with it on, such a selection is cleared.
    ''' </summary>
    Private Sub DGMaps_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGMaps.MouseUp
        Dim Cells As Integer

        If DGMaps.SelectedCells.Count > 1 Then
            If ActiveCursor = False Then
                If My.Computer.Clipboard.ContainsText Then mnuBlockPaste.Enabled = True Else mnuBlockPaste.Enabled = False
                ' 2D maps allow both vertical and horizontal block operations; 1D maps allow only
                ' vertical ones.
                If FunctionGroup(FGIndex).MapBlock(MBIndex).Dimensions = 2 Then
                    mnuVertical.Enabled = True
                    mnuHorizontal.Enabled = True
                Else
                    mnuVertical.Enabled = True
                    mnuHorizontal.Enabled = False
                End If
                ' The popup point is the mouse position plus the grid's location, shifted right by
                ' the splitter distance and down by the splitter's top.
                Dim menuX As Integer = splitMain.SplitterDistance + DGMaps.Location.X + e.Location.X, _
                menuY As Integer = splitMain.Location.Y + DGMaps.Location.Y + e.Location.Y
                BlockEdit.Show(menuX, menuY)
            Else
                DGMaps.ClearSelection()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The selected map is reopened only when the dialog returns OK, so a cancel leaves the open
    ''' map as it is.
    ''' </summary>
    Private Sub mnuBreakpointsG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBreakpointsG.Click
        If frmBreakPoints.ShowDialog() = Windows.Forms.DialogResult.OK Then
            MapFolder.OpenSelectedTab()
        End If
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        frmAbout.ShowDialog()
    End Sub

    Private Sub mnuContents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuContents.Click, ToolStripButton17.Click
        ' Each help item calls HtmlHelp with this form's window handle and the help file; only the
        ' command value differs between them.
        HtmlHelp(Handle.ToInt32, HelpFileName, 1, 0)
    End Sub

    Private Sub mnuIndex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuIndex.Click
        HtmlHelp(Handle.ToInt32, HelpFileName, 2, 0)
    End Sub

    Private Sub mnuSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSearch.Click
        HtmlHelp(Handle.ToInt32, HelpFileName, 3, 0)
    End Sub

    Private Sub mnuReplaceFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReplaceFiles.Click, ToolStripButton1.Click
        ReplaceFile()
    End Sub
End Class
