' Loads the editor's saved preferences into shared state in modEditor, modComms and Display, and
' mirrors them onto menu checks, splitters and the status bar. It also gates menu items by
' security level and refreshes alarm highlighting and connection indicators on each timer tick.
' When the form closes, it offers to save each loaded file that has changes. At startup the data
' goes one way: GetSetting returns the stored string or the given default, the string is converted
' to its field's type, and then the matching control is updated. The six-slot mFile array, indexed
' 0 to 5, is shared by the compare dialog and the closing handler.
Option Strict Off
Option Explicit On
Partial Friend Class frmMDIForm
    Inherits System.Windows.Forms.Form

#Region "Declarations"
#End Region

	''' <summary>
	''' Each value is read with GetSetting(application, section, key, default), which uses VB's
	''' per-user program-settings store and returns the default string when the key is absent.
	''' Values are converted with CBool, CShort, CInt, CLng or CSng. This method has no error
	''' handler, so a stored string that does not convert raises an exception to the caller, and the
	''' settings after it stay unread.
	''' </summary>
	Public Sub ReadRegistryData()

        ' Defaults are passed through CStr because GetSetting takes and returns strings. A first
        ' run gets a rotation of -10 and a tilt of 20.
        modEditor.RotateAngle = CShort(GetSetting("Power to Win 9.0\Editor", "Graph", "RotateAngle", CStr(-10)))
        modEditor.TiltAngle = CShort(GetSetting("Power to Win 9.0\Editor", "Graph", "TiltAngle", CStr(20)))
        modEditor.OfflineAlertOff = CBool(GetSetting("Power to Win 9.0\Editor", "Graph", "OfflineAlertOff", CStr(False)))
        modComms.ActiveCursor = CBool(GetSetting("Power to Win 9.0\Editor", "Graph", "ActiveCursor", CStr(False)))
        ' The menu check is set from the value just loaded, so the menu matches the stored state
        ' without any event logic.
        mnuActiveCursor.Checked = modComms.ActiveCursor
        modComms.SelfActiveCursor = CBool(GetSetting("Power to Win 9.0\Editor", "Graph", "SelfActiveCursor", CStr(False)))
        mnuSelfActiveCursor.Checked = modComms.SelfActiveCursor
        modEditor.StatusBarOn = CBool(GetSetting("Power to Win 9.0\Editor", "Graph", "StatusBar", CStr(True)))
        stbComms.Visible = modEditor.StatusBarOn
        modEditor.VerticalGrid = CBool(GetSetting("Power to Win 9.0\Editor", "Graph", "VerticalGrid", CStr(True)))
        modEditor.HorizontalGrid = CBool(GetSetting("Power to Win 9.0\Editor", "Graph", "HorizontalGrid", CStr(True)))
        modEditor.ShowAxisLabels = CBool(GetSetting("Power to Win 9.0\Editor", "Graph", "ShowAxisLabels", CStr(True)))

        modComms.AutoDownload = CBool(GetSetting("Power to Win 9.0\Editor", "UserOptions", "AutoDownload", CStr(False)))
        mnuAutoDownload.Checked = modComms.AutoDownload
        modComms.ProtectData = CBool(GetSetting("Power to Win 9.0\Editor", "UserOptions", "ProtectData", CStr(False)))
        mnuProtectData.Checked = modComms.ProtectData

        ' Colours are stored as ARGB integers. The black default becomes the string "-16777216",
        ' which CInt turns back into the same integer.
        Display.StripColor = CInt(GetSetting("Power to Win 9.0\Editor", "UserOptions", "StripColor", CStr(Color.Black.ToArgb())))
        Display.StripHGrid = CBool(GetSetting("Power to Win 9.0\Editor", "UserOptions", "StripHGrid", CStr(True)))
        Display.StripVGrid = CBool(GetSetting("Power to Win 9.0\Editor", "UserOptions", "StripVGrid", CStr(True)))
        Display.DistanceColor = CInt(GetSetting("Power to Win 9.0\Editor", "UserOptions", "DistanceColor", CStr(Color.Black.ToArgb())))
        Display.DistHGrid = CBool(GetSetting("Power to Win 9.0\Editor", "UserOptions", "DistHGrid", CStr(True)))
        Display.DistVGrid = CBool(GetSetting("Power to Win 9.0\Editor", "UserOptions", "DistVGrid", CStr(True)))
        ' The snap grid spacing defaults to 25 and is held as a Short, so a stored value outside
        ' the Short range fails in CShort.
        Display.SnapGrid = CShort(GetSetting("Power to Win 9.0\Editor", "UserOptions", "SnapGrid", CStr(25)))
        Display.ShowGrid = CBool(GetSetting("Power to Win 9.0\Editor", "UserOptions", "ShowGrid", CStr(False)))
        mnuShowGrid.Checked = Display.ShowGrid

        Display.AlarmColor = CInt(GetSetting("Power to Win 9.0\Editor", "UserOptions", "AlarmColor", CStr(Color.Red.ToArgb())))
        Display.FlashAlarm = CBool(GetSetting("Power to Win 9.0\Editor", "UserOptions", "FlashAlarm", CStr(False)))
        Display.WarnOnDiags = CBool(GetSetting("Power to Win 9.0\Editor", "UserOptions", "WarnOnDiags", CStr(False)))
        Display.AutoCreateFolder = CBool(GetSetting("Power to Win 9.0\Editor", "UserOptions", "AutoCreateFolder", CStr(True)))
        Display.DisplayCANChannels = CBool(GetSetting("Power to Win 9.0\Editor", "UserOptions", "DisplayCANChannels", CStr(True)))

        modEditor.SyncOnConnect = CBool(GetSetting("Power to Win 9.0\Editor", "UserOptions", "SyncOnConnect", CStr(False)))
        modEditor.AutoBTConnect = CBool(GetSetting("Power to Win 9.0\Editor", "UserOptions", "AutoBTConnect", CStr(False)))
        mnuAutoConnect.Checked = modEditor.AutoBTConnect

        modComms.CopyCellRight = CBool(GetSetting("Power to Win 9.0\Editor", "UserOptions", "CopyCellRight", CStr(False)))
        modComms.CopyCellUp = CBool(GetSetting("Power to Win 9.0\Editor", "UserOptions", "CopyCellUp", CStr(False)))
        modComms.CopyCellCount = CShort(GetSetting("Power to Win 9.0\Editor", "UserOptions", "CopyCellCount", CStr(1)))
        modEditor.ShowChangedCells = CBool(GetSetting("Power to Win 9.0\Editor", "UserOptions", "ShowChangedCells", CStr(True)))
        mnuShowEditedCells.Checked = modEditor.ShowChangedCells

        modEditor.RainbowGraph = CBool(GetSetting("Power to Win 9.0\Editor", "UserOptions", "RainbowGraph", CStr(False)))
        modEditor.SolidModelGraph = CBool(GetSetting("Power to Win 9.0\Editor", "UserOptions", "SolidModelGraph", CStr(True)))
        modEditor.GraphColor = CInt(GetSetting("Power to Win 9.0\Editor", "UserOptions", "GraphColor", CStr(Color.Blue.ToArgb())))

        modEditor.Dotson2DGraph = CBool(GetSetting("Power to Win 9.0\Editor", "UserOptions", "Dotson2DGraph", CStr(False)))

        modEditor.FuelDisplayMode = CInt(GetSetting("Power to Win 9.0\Editor", "UserOptions", "FuelDisplayMode", CStr(0)))
        modEditor.FuelToolTip = CInt(GetSetting("Power to Win 9.0\Editor", "UserOptions", "FuelToolTip", CStr(1)))
        modEditor.NumberInjectors = CInt(GetSetting("Power to Win 9.0\Editor", "UserOptions", "NumberInjectors", CStr(8)))

        ' The unit system is stored as the integer value of eUnits. A stored value that matches
        ' none of the three cases leaves every units menu item as it was.
        modEditor.SystemUnits = CInt(GetSetting("Power to Win 9.0\Editor", "UserOptions", "SystemUnits", CStr(eUnits.euInch_Pound)))

        Select Case modEditor.SystemUnits
            Case eUnits.euInch_Pound : mnuImperial.Checked = True
            Case eUnits.euMetric : mnuMetric.Checked = True
            Case eUnits.euCustom : mnuCustom.Checked = True
        End Select

        modEditor.FuelType = CInt(GetSetting("Power to Win 9.0\Editor", "UserOptions", "FuelType", CStr(0)))

        ' Unlike the units case, any FuelType that is neither gas nor methanol still checks the
        ' gasoline item. The stored number is kept unchanged in modEditor.FuelType.
        Select Case modEditor.FuelType
            Case eFuel.efGas : mnuGasoline.Checked = True
            Case eFuel.efMethanol : mnuMethanol.Checked = True
            Case Else : mnuGasoline.Checked = True
        End Select

        modEditor.TempUnits = CInt(GetSetting("Power to Win 9.0\Editor", "UserOptions", "TempUnits", CStr(eTemp.ET_F)))
        modEditor.AirboxUnits = CInt(GetSetting("Power to Win 9.0\Editor", "UserOptions", "AirboxUnits", CStr(eFlow.EA_SCFM)))
        modEditor.PressureUnits = CInt(GetSetting("Power to Win 9.0\Editor", "UserOptions", "PressureUnits", CStr(ePressure.GP_PSIG)))
        modEditor.LambdaUnits = CInt(GetSetting("Power to Win 9.0\Editor", "UserOptions", "LambdaUnits", CStr(eAFR.Lambda)))
        modEditor.EGTScale = CSng(GetSetting("Power to Win 9.0\Editor", "UserOptions", "EGTScale", CStr(1)))
        modEditor.EGTOffset = CSng(GetSetting("Power to Win 9.0\Editor", "UserOptions", "EGTOffset", CStr(0)))

        modEditor.AxisinBits = CBool(GetSetting("Power to Win 9.0\Editor", "UserOptions", "AxisinBits", CStr(False)))
        mnuAxisInBits.Checked = modEditor.AxisinBits

        Display.LayoutLocked = CBool(GetSetting("Power to Win 9.0\Editor", "UserOptions", "LayoutLocked", CStr(False)))
        ' SetLayoutLocks is called right after the lock flag and its menu check are loaded.
        mnuLockLayout.Checked = Display.LayoutLocked : SetLayoutLocks()

        ' Splitter positions are kept as strings in modEditor and converted only when applied. A
        ' SplitContainer needs each distance to fit its current size, so a value saved from a
        ' larger window can fail here.
        modEditor.MainSplitterSize = GetSetting("Power to Win 9.0\Editor", "Display", "MainSplitterSize", "220")
        splitMain.SplitterDistance = CInt(modEditor.MainSplitterSize)

        modEditor.MapSplitterSize = GetSetting("Power to Win 9.0\Editor", "Display", "MapSplitterSize", "675")
        splitMaps.SplitterDistance = CInt(modEditor.MapSplitterSize)

        modEditor.ControlSplitterSize = GetSetting("Power to Win 9.0\Editor", "Display", "ControlSplitterSize", "790")
        SplitControls.SplitterDistance = CInt(modEditor.ControlSplitterSize)

        modEditor.FolderSplitterSize = GetSetting("Power to Win 9.0\Editor", "Display", "FolderSplitterSize", "430")
        SplitFolder.SplitterDistance = CInt(modEditor.FolderSplitterSize)

        Display.CommsFontSize = CInt(GetSetting("Power to Win 9.0\Editor", "Display", "CommsFontSize", CStr(eFontSize.Small)))

        ' The file paths fall back to fixed default locations on drive C when nothing has been
        ' saved.
        modEditor.IniHexFile = GetSetting("Power to Win 9.0\Editor", "UserOptions", "HexFile", "C:\Power to Win 9.0\R1z_ECU.Hex")
        modEditor.IniMapFile = GetSetting("Power to Win 9.0\Editor", "UserOptions", "MapFile", "C:\Power to Win 9.0\Maps\R1z_burn-in.tab")
        ' The serial number is read as a Long, and the ECU type defaults to the St348 member of
        ' ECUSetup.ECU.
        modEditor.IniSerial = CLng(GetSetting("Power to Win 9.0\Editor", "UserOptions", "Serial", CStr(0)))
        modEditor.IniType = CInt(GetSetting("Power to Win 9.0\Editor", "UserOptions", "ECUType", CStr(ECUSetup.ECU.St348)))

        ' The report template and the spreadsheet program path are stored in a separate Reports
        ' section.
        modExcelReports.ExcelReportName = GetSetting("Power to Win 9.0\Editor", "Reports", "Template", "C:\Power to Win 9.0\Reports\Report.xls")
        modExcelReports.ExcelPathName = GetSetting("Power to Win 9.0\Editor", "Reports", "AppPath", "C:\Program Files\Microsoft Office 15\root\office15\excel.exe")

        ' This log line appears only if every read and conversion above succeeded.
        lstMessages.Items.Add(">Reading registry data")

    End Sub

	''' <summary>
	''' Checks only the slot selected by FileID and opens the comment editor modally.
	''' </summary>
	Public Sub OpenCommentWindow()
        If (mFile(FileID).FileLoaded) Then
            frmComments.ShowDialog()
        Else
            MsgBox("No Data File Loaded", MsgBoxStyle.Exclamation, "Comments")
        End If
    End Sub

    Public Sub OpenCompareWindow()
        ' The compare form is created before the checks, so it exists even when one of the
        ' messages is shown instead.
        Dim Compare As New frmCompare

        If (mFile(FileID).FileLoaded) Then
            ' The dialog opens as soon as any slot other than the selected one holds a loaded file.
            For Temp As Short = 0 To 5
                ' For example, with FileID = 2 and only slots 2 and 4 loaded, the loop reaches
                ' Temp = 4, shows the dialog and returns.
                If (Temp <> FileID AndAlso mFile(Temp).FileLoaded) Then Compare.ShowDialog() : Return
            Next Temp
            ' Reached only when no slot other than FileID holds a loaded file.
            MsgBox("At least 2 maps must be loaded to use this function", MsgBoxStyle.Exclamation, "Compare Maps")
        Else
            MsgBox("No Data File Loaded", MsgBoxStyle.Exclamation, "BreakPoints")
        End If
    End Sub

    ''' <summary>
    ''' Levels 0, 1 and 2 each set a fixed group of menu items. Any other SecurityLevel changes
    ''' nothing.
    ''' </summary>
    Public Sub SetSecurityLevel()

        Select Case SecurityLevel
            Case 0
                mnuInitializeECU.Enabled = False
                mnuConfigureRN42.Enabled = False
                mnuSmoothGraph.Visible = False
                mnuUSACMonitor.Enabled = False
            ' Level 1 unlocks ECU initialisation, RN42 configuration and graph smoothing, but
            ' keeps the USAC monitor disabled. Only level 2 enables it.
            Case 1
                mnuInitializeECU.Enabled = True
                mnuConfigureRN42.Enabled = True
                mnuSmoothGraph.Visible = True
                ToolStripButton14.Enabled = True
                mnuUSACMonitor.Enabled = False
            Case 2
                mnuInitializeECU.Enabled = True
                mnuConfigureRN42.Enabled = True
                mnuSmoothGraph.Visible = True
                ToolStripButton14.Enabled = True
                mnuUSACMonitor.Enabled = True

        End Select

    End Sub

    ''' <summary>
    ''' Runs on every AlmTimer tick to recolour alarmed channel rows and update status-bar panels 3,
    ''' 4, 6 and 7. Any runtime error jumps to AlarmError and ends the tick silently, skipping the
    ''' rest of that tick's updates.
    ''' </summary>
    Private Sub AlmTimer_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AlmTimer.Tick
        On Error GoTo AlarmError

        Dim ItemIndex As Short

        For Each Item As ListViewItem In lvwComms.Items
            ' Each list item's Tag holds the channel index, which is used for both the Monitor and
            ' the Channel arrays.
            ItemIndex = Item.Tag

            ' Rows whose monitor has no alarm are not recoloured, so they keep whatever colour
            ' they already have.
            If (Monitor(ItemIndex).Alarm) Then

                ' An RPM-qualified alarm can only fire above the RPM limit. With limits 10 to 100,
                ' a reading of 120 and RPMLimit 2000, the row turns coral at 3000 RPM and stays
                ' white at 1500 RPM.
                If (Monitor(ItemIndex).RPMQualified) Then
                    If (Channel(EngineRPMChannel).CalData > Monitor(ItemIndex).RPMLimit) Then
                        ' The limits are exclusive: a reading equal to UpperLimit or LowerLimit
                        ' counts as within range.
                        If (Channel(ItemIndex).CalData > Monitor(ItemIndex).UpperLimit Or Channel(ItemIndex).CalData < Monitor(ItemIndex).LowerLimit) Then
                            Item.BackColor = Color.LightCoral
                        Else
                            Item.BackColor = Color.White
                        End If
                    Else
                        Item.BackColor = Color.White
                    End If
                Else
                    If (Channel(ItemIndex).CalData > Monitor(ItemIndex).UpperLimit Or Channel(ItemIndex).CalData < Monitor(ItemIndex).LowerLimit) Then
                        Item.BackColor = Color.LightCoral
                    Else
                        Item.BackColor = Color.White
                    End If
                End If
            End If
        Next

        ' These panels are recomputed on every tick, so changes in the connection or menu state
        ' show up within one timer interval.
        If (Connected = True) Then
            stbComms3.Text = "ECU Connected"
            stbComms3.BackColor = Color.LawnGreen
        Else
            stbComms3.Text = "Not Connected"
            stbComms3.BackColor = Color.Red
        End If

        If (mnuWorkOffline.Checked) Then
            stbComms4.BackColor = Color.LawnGreen
        Else
            stbComms4.BackColor = SystemColors.Control
        End If

        If (mnuActiveCursor.Checked) Then
            stbComms6.BackColor = Color.LawnGreen
        Else
            stbComms6.BackColor = SystemColors.Control
        End If

        If (modEditor.AutoBTConnect) Then
            stbComms7.BackColor = Color.LawnGreen
        Else
            stbComms7.BackColor = SystemColors.Control
        End If

        ' The map folder's property display is also refreshed on every tick.
        MapFolder.ShowProperties()

        Exit Sub

AlarmError:
    End Sub

	''' <summary>
	''' Returns the colour picked in the shared colour dialog, or OldColor when the dialog is
	''' dismissed. OldColor is never assigned, despite being passed ByRef.
	''' </summary>
	Public Function GetPaletteColor(ByRef OldColor As Color) As Color

        If CMDialog1Color.ShowDialog() = Windows.Forms.DialogResult.OK Then
            GetPaletteColor = CMDialog1Color.Color
        Else
            GetPaletteColor = OldColor
        End If

    End Function
	
	''' <summary>
	''' Walks slots 0 to 5 in order and asks about each loaded file whose FileChanged flag is set.
	''' Files without changes close without a prompt.
	''' </summary>
	Private Sub frmMDIForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim MapName As String

        For FileNo As Short = 0 To 5
            If (mFile(FileNo).FileLoaded = True) Then
                ' The prompt shows the file's name, taken from its path and converted to upper
                ' case.
                MapName = UCase(modGlobals.ExtractName(mFile(FileNo).DataFileName))
                If (mFile(FileNo).FileChanged = True) Then
                    Select Case MsgBox("Save changes to : " & MapName, MsgBoxStyle.ApplicationModal Or MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "Save Changes")
                        Case MsgBoxResult.Cancel
                            ' Cancel keeps the form open and stops the loop, so later slots are
                            ' not asked about.
                            e.Cancel = True
                            Exit For

                        Case MsgBoxResult.Yes
                            Dim SaveName As String = ""
                            ' Yes saves through SaveDataFile, and No moves on to the next slot
                            ' without saving.
                            SaveDataFile(SaveName)

                        Case MsgBoxResult.No
                    End Select
                End If
            End If
        Next FileNo

        ' Reached after the loop in every case, including after Cancel.
        CloseSetupFile()

    End Sub

End Class
