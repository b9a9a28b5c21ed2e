' Handles the main window's menus, context menus and toolbar buttons. Most handlers check shared
' state first: whether the ECU link or wireless client is connected, whether a file is loaded in
' the current slot, and the password or security level. They then either hand off to routines
' elsewhere in the form or refresh the enabled, checked and visible state of menu items just
' before a menu opens. Screen captures are stored in memoryImage, which the print-page handler
' later draws. Security flags edited from the tree menus are written back into the loaded file's
' data by SaveSecurityBytes.
Option Strict Off
Option Explicit On
Imports System.Windows.Forms
Imports System.Diagnostics
Imports System.ComponentModel

Partial Friend Class frmMDIForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the selected message lines to the clipboard, one line per item each ending in a line
    ''' feed, then deselects everything. Messages_Opening disables this item when nothing is
    ''' selected, so from the menu the text is never empty.
    ''' </summary>
    Private Sub mnuCopyMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopyMessage.Click
        Dim data As String
        Dim item As Object
        Dim ind As Integer

        data = ""

        For Each item In lstMessages.SelectedItems
            data = data & item.ToString & vbLf
        Next item

        Clipboard.SetText(data)

        ' Clears each selection one by one, so the next copy starts from an empty selection.
        For ind = 0 To lstMessages.Items.Count - 1
            lstMessages.SetSelected(ind, False)
        Next ind
    End Sub

    ''' <summary>
    ''' Toggles the edited-cells flag and keeps the menu check mark in step with it.
    ''' </summary>
    Private Sub mnuShowEditedCells_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShowEditedCells.Click

        ShowChangedCells = Not (ShowChangedCells)

        mnuShowEditedCells.Checked = ShowChangedCells

    End Sub

    Private Sub mnuMultiplyGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMultiplyGraph.Click

        MultiplyGraphRange()

    End Sub


    Private Sub mnuFillGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFillGraph.Click

        FillGraphRange()

    End Sub


    Private Sub mnuOffsetGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOffsetGraph.Click

        OffsetGraphRange()

    End Sub
    Private Sub mnuSmoothGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSmoothGraph.Click

        SmoothMapSurface()

    End Sub


    ''' <summary>
    ''' Sets up the graph context menu for the map block that is currently selected, just before the
    ''' menu is shown.
    ''' </summary>
    Private Sub EditGraph_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles EditGraph.Opening

        ' RTrim removes trailing padding from the stored name so it can match the literal cases.
        ' Two of the names share the same import text and icon.
        Select Case RTrim(FunctionGroup(FGIndex).MapBlock(MBIndex).Name)

            Case "Target Driveshaft f(time)"

                mnuImportData.Enabled = True
                mnuImportData.Text = "Import Driveshaft Data"
                mnuImportData.Image = My.Resources.gear

            Case "Rev Limit Curve f(time)"

                mnuImportData.Enabled = True
                mnuImportData.Text = "Import Driveshaft Data"
                mnuImportData.Image = My.Resources.gear

            Case "Spark Retard f(time)"

                mnuImportData.Enabled = True
                mnuImportData.Text = "Import Launch Retard"
                mnuImportData.Image = My.Resources.MSD

            Case Else
                mnuImportData.Enabled = False
                mnuImportData.Text = "Import Data"
                mnuImportData.Image = Nothing

        End Select

        ' The simulation items need an import file to work on, so they stay disabled while
        ' ImportFile is empty.
        If ImportFile <> "" Then

            mnuRunSimulation.Enabled = True
            mnuRunGridSimulation.Enabled = True

        Else

            mnuRunSimulation.Enabled = False
            mnuRunGridSimulation.Enabled = False

        End If


    End Sub
    ''' <summary>
    ''' MXPos goes back to 0 whenever the graph menu closes or the main menu is clicked.
    ''' </summary>
    Private Sub EditGraph_Closed(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosedEventArgs) Handles EditGraph.Closed
        MXPos = 0

    End Sub

    Private Sub MainMenu1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainMenu1.Click
        MXPos = 0

    End Sub

    Private Sub mnuTelemetry_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTelemetry.Click

    End Sub

    Private Sub mnuHelpMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpMessage.Click

        Call HtmlHelp(Me.Handle.ToInt32, HelpFileName, 2, 0)

    End Sub

    ''' <summary>
    ''' The copy item is usable only while at least one message is selected, which keeps
    ''' mnuCopyMessage_Click from copying an empty string.
    ''' </summary>
    Private Sub Messages_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Messages.Opening

        If lstMessages.SelectedItems.Count > 0 Then
            mnuCopyMessage.Enabled = True
        Else
            mnuCopyMessage.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Fresh page and printer settings each time mean earlier choices are not carried over. Only
    ''' the orientation is passed to PrintDocument1, and then printing starts as if Print had been
    ''' clicked.
    ''' </summary>
    Private Sub mnuPrintSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintSetup.Click

        PageSetupDialog1.PageSettings = New System.Drawing.Printing.PageSettings
        PageSetupDialog1.PrinterSettings = New System.Drawing.Printing.PrinterSettings

        If PageSetupDialog1.ShowDialog = DialogResult.OK Then

            PrintDocument1.DefaultPageSettings.Landscape = PageSetupDialog1.PageSettings.Landscape

            Call mnuPrint.PerformClick()

        End If

    End Sub
    ''' <summary>
    ''' Shared by two menu items and a toolbar button. It captures the control panel's on-screen
    ''' pixels into memoryImage, then prints it.
    ''' </summary>
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGraphPrint.Click, mnuPrint.Click, ToolStripButton3.Click

        Dim canvasWidth As Integer = SplitControls.Panel1.Size.Width
        Dim canvasHeight As Integer = SplitControls.Panel1.Size.Height

        memoryImage = New Bitmap(canvasWidth, canvasHeight)

        Dim GraphicImage As Graphics = Graphics.FromImage(memoryImage)

        ' CopyFromScreen copies whatever is visible at the panel's screen position, so any window
        ' lying over the panel is captured as well.
        GraphicImage.CopyFromScreen(SplitControls.Panel1.PointToScreen(Point.Empty), Point.Empty, New System.Drawing.Size(canvasWidth, canvasHeight))

        ' Print raises PrintPage, which reads memoryImage, so the capture has to be finished
        ' before this call.
        PrintDocument1.Print()

        GraphicImage.Dispose()

    End Sub
    ''' <summary>
    ''' Scales the captured bitmap to fill the page margins. The image's aspect ratio is not kept.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        e.Graphics.DrawImage(memoryImage, e.MarginBounds)

    End Sub

    Private Sub mnuLockLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLockLayout.Click

        LayoutLocked = Not (LayoutLocked)
        mnuLockLayout.Checked = LayoutLocked

        SetLayoutLocks()

    End Sub

    ''' <summary>
    ''' Applies LayoutLocked to all four splitters at once. Because it is public, the saved lock
    ''' state can be applied without the menu click.
    ''' </summary>
    Public Sub SetLayoutLocks()

        If LayoutLocked = True Then

            Me.splitMain.IsSplitterFixed = True
            Me.SplitFolder.IsSplitterFixed = True
            Me.splitMaps.IsSplitterFixed = True
            Me.SplitControls.IsSplitterFixed = True

        Else

            Me.splitMain.IsSplitterFixed = False
            Me.SplitFolder.IsSplitterFixed = False
            Me.splitMaps.IsSplitterFixed = False
            Me.SplitControls.IsSplitterFixed = False
        End If

    End Sub
    Private Sub ResetSelfLearn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuResetSelfLearn.Click

        Call InitSelfLearn()

    End Sub

    Private Sub mnuSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSettings.Click

        Call ChangeSettings()

    End Sub
    Private Sub DGSelfLearn_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub

    Private Sub mnuCopySelfLearn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub ActiveCursorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        SelfActiveCursor = Not (SelfActiveCursor)
        mnuSelfActiveCursor.Checked = SelfActiveCursor


    End Sub
    Private Sub mnuApplySelfLearn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Call ApplySelfLearn()

    End Sub
    ''' <summary>
    ''' Runs only while the ECU is connected and after the user confirms. It then sends the "~"
    ''' control character to the transceiver, and nothing happens afterward whatever SendControlChr
    ''' returns.
    ''' </summary>
    Private Sub mnuConfigureRN42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConfigureRN42.Click

        If Connected = True Then

            If MsgBox("OK to configure the RN-42 transceiver?", vbYesNo + vbQuestion, "Configure RN-42") = vbYes Then

                Dim shipment As String = "~"

                If SendControlChr(shipment) Then

                End If

            End If

        Else

            MsgBox("ECU not Connected", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Connect")
        End If

    End Sub
    ''' <summary>
    ''' Copies every line of lstData, not just the selected ones, each followed by a line feed.
    ''' </summary>
    Private Sub mnuCopyList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopyList.Click

        Dim text As String
        Dim item As Object

        text = ""

        For Each item In lstData.Items
            text = text & item.ToString & vbLf
        Next

        ' SetText refuses an empty string, so an empty list leaves the clipboard as it was.
        If text <> "" Then Clipboard.SetText(text, TextDataFormat.Text)

    End Sub
    ''' <summary>
    ''' Captures the visible map picture and writes it as a GIF in a fixed folder. The file is named
    ''' after the selected tab's caption.
    ''' </summary>
    Private Sub mnuGraphSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGraphSave.Click

        Dim canvasWidth As Integer = picMap.Size.Width
        Dim canvasHeight As Integer = picMap.Size.Height

        memoryImage = New Bitmap(canvasWidth, canvasHeight)

        Dim GraphicImage As Graphics = Graphics.FromImage(memoryImage)

        GraphicImage.CopyFromScreen(picMap.PointToScreen(Point.Empty), Point.Empty, New System.Drawing.Size(canvasWidth, canvasHeight))

        Dim filename As String = "C:\Power to Win 9.0\"

        ' The tab caption becomes the file name. A caption with characters that are not allowed in
        ' file names, or no selected tab, raises an exception that nothing here catches.
        filename = filename & tabMaps.TabPages(tabMaps.SelectedIndex).Text & ".gif"

        ' FileMode.Create replaces any file with the same name.
        Using fs As New IO.FileStream(filename, IO.FileMode.Create)
            memoryImage.Save(fs, System.Drawing.Imaging.ImageFormat.Gif)
        End Using

        GraphicImage.Dispose()


    End Sub
    ''' <summary>
    ''' Closes every map tab whose caption differs from the selected tab's caption.
    ''' </summary>
    Private Sub mnuGraphCloseAllenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGraphCloseAllenuItem.Click

        Dim tName As String
        Dim tindex As Short

        On Error GoTo quit

        tName = tabMaps.TabPages(tabMaps.SelectedIndex).Text

        tindex = 0

        ' A removal shifts the later tabs down, so tindex moves forward only past a tab that is
        ' kept. Example with tabs A, B, C and B selected: A is removed at index 0, B is kept and
        ' tindex becomes 1, C is removed, and the loop stops at one tab. If several tabs share the
        ' selected caption, tindex runs past the end, and the error handler ends the method with
        ' those tabs still open.
        While tabMaps.TabCount > 1

            If (tName <> tabMaps.TabPages(tindex).Text) Then

                tabMaps.TabPages.Remove(tabMaps.TabPages(tindex))

            Else
                tindex = tindex + 1
            End If

        End While

quit:

    End Sub
    Private Sub mnuCheckForUpdates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCheckForUpdates.Click

        Call CheckForUpdates()

    End Sub
    ''' <summary>
    ''' Replacing a file only makes sense once a file is loaded in the current slot.
    ''' </summary>
    Private Sub OpenFile_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFile.Opening

        If mFile(FileID).FileLoaded = False Then
            mnuReplaceFile.Enabled = False
        Else
            mnuReplaceFile.Enabled = True

        End If

    End Sub
    Private Sub mnuLicenseStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLicenseStatus.Click

        LicenseStatus.ShowDialog()


    End Sub
    Private Sub mnuPurchaseProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPurchaseProduct.Click

        PurchaseLicense()

    End Sub
    ''' <summary>
    ''' Evaluation copies cannot check for updates.
    ''' </summary>
    Private Sub mnuHelp_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHelp.DropDownOpening

        If m_IsEvaluation Then
            mnuCheckForUpdates.Enabled = False
        Else
            mnuCheckForUpdates.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Shared by a menu item and a toolbar button. The progress line is added to the message list
    ''' after K0R_LoadFlashFile returns, then the list is scrolled so that line shows.
    ''' </summary>
    Private Sub mnuFlashLoader_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFlashLoader.Click, ToolStripButton13.Click

        Dim txt As String

        If Connected = True Then

            Call K0R_LoadFlashFile(1)

            txt = ">Updating ECU firmware"
            lstMessages.Items.Add(txt)
            ' Setting TopIndex to the last index scrolls the list to the newest message. The same
            ' pattern is used after every message added in this file.
            lstMessages.TopIndex = lstMessages.Items.Count() - 1

        Else

            MsgBox("ECU not Connected", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Connect")
        End If


    End Sub
    ''' <summary>
    ''' Does nothing while a download is in progress. Otherwise it reads map page 0, but only if
    ''' connected.
    ''' </summary>
    Private Sub ExtractR1Map_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExtractR1Map.Click

        If Downloading = False Then

            If Connected = True Then

                Call PageReadMap(0)

            Else

                MsgBox("ECU not Connected", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Connect")
            End If


        End If

    End Sub
    ''' <summary>
    ''' Called only when the first file slot is empty. It shows an alert, then loads sample.tab from
    ''' MapDirectory, and on success refreshes the file combo box and restores the last saved view.
    ''' Any runtime error silently ends the method.
    ''' </summary>
    Public Sub LoadSampleData()

        On Error GoTo quit

        If mFile(0).FileLoaded = False Then

            Alert.Caption = "Load Map"
            Alert.Label = "No maps are currently loaded: The application will load the sample map"
            frmAlert.ShowDialog()

            If Alert.DontAsk = True Then


            End If

            Dim filename As String = MapDirectory & "\" & "sample.tab"

            If LoadDataFile(filename) Then

                LoadFileComboBox()

                OpenLastState()

            End If

        End If

quit:

    End Sub
    Private Sub mnuFlashR1zFirmware_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFlashR1zFirmware.Click

        Dim txt As String

        If Connected = True Then

            Call K0R_LoadFlashFile(0)

            txt = ">Updating ECU firmware"
            lstMessages.Items.Add(txt)
            lstMessages.TopIndex = lstMessages.Items.Count() - 1

        Else

            MsgBox("ECU not Connected", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Connect")
        End If

    End Sub
    ''' <summary>
    ''' Same flow as the flash handlers, but it loads firmware through LoadHexFile instead.
    ''' </summary>
    Private Sub mnuLoadHexFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim txt As String

        If Connected = True Then

            Call LoadHexFile()

            txt = ">Updating ECU firmware"
            lstMessages.Items.Add(txt)
            lstMessages.TopIndex = lstMessages.Items.Count() - 1

        Else

            MsgBox("ECU not Connected", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Connect")
        End If

    End Sub
    Private Sub mnuResetDiagnostics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuResetDiagnostics.Click

        Call ClearDiagnostics()

    End Sub
    Private Sub mnuPrintDiags_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintDiags.Click

        PrintDocument2.Print()

    End Sub
    ''' <summary>
    ''' Draws the diagnostics report on a single page. First come the date/time and ECU serial
    ''' number, then one line per list row with the row text and its first two subitems.
    ''' </summary>
    Private Sub PrintDocument2_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument2.PrintPage

        Dim printFont As New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
        Dim yPos As Integer
        Dim t As Short
        Dim txt As String

        On Error GoTo EndPrintErr

        ' Lines are placed by a running vertical offset. The header is at 10 and the serial at 30,
        ' then a 30-unit gap puts the first diagnostic row at 60, and each later row is 20 units
        ' lower.
        yPos = 10

        txt = "Diagnostics - " & Today() & ":" & TimeOfDay()
        e.Graphics.DrawString(txt, printFont, System.Drawing.Brushes.Black, 10, yPos)
        yPos = yPos + 20

        txt = "ECU Serial # - " & ECUData.Number
        e.Graphics.DrawString(txt, printFont, System.Drawing.Brushes.Black, 10, yPos)
        yPos = yPos + 30

        ' HasMorePages is never set, so rows past the bottom of the page are not printed on
        ' another page.
        For t = 0 To lvwDiagnostics.Items.Count - 1

            txt = lvwDiagnostics.Items(t).Text & " - " &
            lvwDiagnostics.Items(t).SubItems(1).Text & " - " &
            lvwDiagnostics.Items(t).SubItems(2).Text

            e.Graphics.DrawString(txt, printFont, System.Drawing.Brushes.Black, 10, yPos)
            yPos = yPos + 20

        Next t

        Exit Sub

' Any drawing error, such as a row with fewer than three columns, shows its description here.
EndPrintErr:

        MsgBox(Err.Description, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Printing")

    End Sub
    ''' <summary>
    ''' The background timer is stopped before a manual scan, so an automatic scan cannot start
    ''' while this one runs. Nothing here turns the timer back on.
    ''' </summary>
    Private Sub mnuScanForBTDevices_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuScanForBTDevices.Click, ToolStripButton14.Click

        BTimer.Enabled = False

        Try

            ManualScanForBTDevices()

        Catch ex As Exception
            Dim txt As String

            txt = ">Error: " & ex.Message
            lstMessages.Items.Add(txt)
            lstMessages.TopIndex() = lstMessages.Items.Count() - 1

        End Try

    End Sub
    ''' <summary>
    ''' Starts an automatic scan on each tick only while auto-connect is on and no client is
    ''' connected.
    ''' </summary>
    Private Sub BTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTimer.Tick

        If AutoBTConnect = True Then

            If ClientConnected = False Then

                ' Stopping the timer before the scan keeps further ticks from starting a second
                ' scan. The timer stays off unless something else enables it again.
                BTimer.Enabled = False

                Try

                    AutoScanForBTDevices()

                Catch ex As Exception
                    Dim txt As String

                    txt = ">Error: " & ex.Message
                    lstMessages.Items.Add(txt)
                    lstMessages.TopIndex() = lstMessages.Items.Count() - 1

                End Try

            End If

        End If

        ' The interval is reset to 5 seconds on every tick, whatever the earlier value was.
        Me.BTimer.Interval = 5000

    End Sub
    ''' <summary>
    ''' Refreshes the File menu as it opens. It enables file replacement, rebuilds the recent-files
    ''' list and enables password entry based on the current state.
    ''' </summary>
    Private Sub mnuFile_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFile.DropDownOpening

        Dim t As Integer

        If mFile(FileID).FileLoaded = False Then
            mnuReplaceFiles.Enabled = False
        Else
            mnuReplaceFiles.Enabled = True

        End If


        ' All ten recent-file entries are hidden first, so an entry whose slot has been cleared
        ' does not show stale text.
        For t = 0 To 9

            mnuRecentFiles.DropDownItems(t).Visible = False

        Next t


        For t = 0 To 9

            If (RecentFiles(t) <> "") Then

                mnuRecentFiles.DropDownItems(t).Visible = True
                mnuRecentFiles.DropDownItems(t).Text = RecentFiles(t)

            End If

        Next t

        ' Password entry is available once this file's password is verified or the security level
        ' is above zero.
        If mFile(FileID).VerifiedPassword Or SecurityLevel > 0 Then
            mnuPassword.Enabled = True
        Else
            mnuPassword.Enabled = False

        End If

    End Sub
    ''' <summary>
    ''' Shared by the ten recent-file items. Each item's Tag holds its index into RecentFiles, read
    ''' late-bound because Option Strict is Off.
    ''' </summary>
    Private Sub mnuR0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuR0.Click, mnuR9.Click, mnuR8.Click, mnuR7.Click, mnuR6.Click, mnuR5.Click, mnuR4.Click, mnuR3.Click, mnuR2.Click, mnuR1.Click

        Dim maintenance As String

        maintenance = RecentFiles(sender.tag)

        ' The recent file opens only when a file is already loaded in the current slot. Its folder
        ' becomes MapDirectory, and after a successful load the file is also sent to the ECU.
        If mFile(FileID).FileLoaded Then

            MapDirectory = ExtractDirectory(maintenance)

            If LoadDataFile(maintenance) Then

                LoadFileComboBox()

                Call ProgramECU(maintenance)

            Else

            End If

        End If

    End Sub
    Private Sub mnuUSACMonitor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUSACMonitor.Click

        If Connected = True Then

            frmUSAC.ShowDialog()

        Else

            MsgBox("ECU not Connected", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Connect")
        End If


    End Sub
    Private Sub mnuVerticalGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVerticalGraph.Click

        Call InterpolateVerticalGraph()

    End Sub
    Private Sub mnuHorizontalGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHorizontalGraph.Click

        Call InterpolateHorizontalGraph()

    End Sub
    ''' <summary>
    ''' Closing the port before opening it means a reconnect always starts from a fresh port, even
    ''' if one was already open.
    ''' </summary>
    Private Sub mnuConnectECU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConnectECU.Click

        Call CloseCommPort()

        Call OpenCommPort()

    End Sub
    Private Sub mnuRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefresh.Click

        Call UpdateSelfLearn()

    End Sub
    Private Sub mnuFTDISettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFTDISettings.Click
        FTDI.ShowDialog()

    End Sub
    Private Sub mnuCloseReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCloseReports.Click

        Call CloseExcelReports()

    End Sub
    ''' <summary>
    ''' Copying a group needs a verified password or a security level above zero.
    ''' </summary>
    Private Sub OpenGroup_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenGroup.Opening

        If mFile(FileID).VerifiedPassword = True Or SecurityLevel > 0 Then
            mnuCopyGroup.Enabled = True
        Else
            mnuCopyGroup.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Mirrors the selected map block's security flag in the menu check mark, and enables the
    ''' security and copy items only for verified or privileged users.
    ''' </summary>
    Private Sub EditMaps_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles EditMaps.Opening
        Dim fgIndex, mbIndex As Integer

        ' Group and block indexes are read from characters 4-5 and 7-8 of NodeTag. For example,
        ' "03" and "12" at those positions give group 3 and block 12. Val returns 0 for text that
        ' is not a number.
        fgIndex = Val(Mid(NodeTag, 4, 2))
        mbIndex = Val(Mid(NodeTag, 7, 2))

        If FunctionGroup(fgIndex).MapBlock(mbIndex).Security = True Then
            mnuMapSecurity.Checked = True
        Else
            mnuMapSecurity.Checked = False
        End If

        If mFile(FileID).VerifiedPassword = True Or SecurityLevel > 0 Then
            mnuMapSecurity.Enabled = True
            mnuCopyMap.Enabled = True
        Else
            mnuMapSecurity.Enabled = False
            mnuCopyMap.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Works the same way as EditMaps_Opening, but for constant blocks.
    ''' </summary>
    Private Sub EditConstants_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles EditConstants.Opening
        Dim fgIndex, mbIndex As Integer

        fgIndex = Val(Mid(NodeTag, 4, 2))
        mbIndex = Val(Mid(NodeTag, 7, 2))

        If FunctionGroup(fgIndex).ConBlock(mbIndex).Security = True Then
            mnuConstantSecurity.Checked = True
        Else
            mnuConstantSecurity.Checked = False
        End If

        If mFile(FileID).VerifiedPassword = True Or SecurityLevel > 0 Then
            mnuConstantSecurity.Enabled = True
            mnuCopyConst.Enabled = True
        Else
            mnuConstantSecurity.Enabled = False
            mnuCopyConst.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Flips the selected map block's security flag and its check mark together, then rewrites the
    ''' security bytes.
    ''' </summary>
    Private Sub mnuMapSecurity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMapSecurity.Click

        Dim fgIndex, mbIndex As Integer

        fgIndex = Val(Mid(NodeTag, 4, 2))
        mbIndex = Val(Mid(NodeTag, 7, 2))

        If mnuMapSecurity.Checked = True Then

            FunctionGroup(fgIndex).MapBlock(mbIndex).Security = False
            mnuMapSecurity.Checked = False
        Else

            FunctionGroup(fgIndex).MapBlock(mbIndex).Security = True
            mnuMapSecurity.Checked = True
        End If

        ' Passing -1 for the constant index means only the changed map's byte is sent live.
        Call SaveSecurityBytes(fgIndex, mbIndex, -1)

    End Sub
    Private Sub mnuConstantSecurity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConstantSecurity.Click

        Dim fgIndex, cbIndex As Integer

        fgIndex = Val(Mid(NodeTag, 4, 2))
        cbIndex = Val(Mid(NodeTag, 7, 2))

        If mnuConstantSecurity.Checked = True Then

            FunctionGroup(fgIndex).ConBlock(cbIndex).Security = False
            mnuConstantSecurity.Checked = False
        Else

            FunctionGroup(fgIndex).ConBlock(cbIndex).Security = True
            mnuConstantSecurity.Checked = True
        End If

        Call SaveSecurityBytes(fgIndex, -1, cbIndex)

    End Sub
    ''' <summary>
    ''' Rewrites every map and constant security flag into FileData as one byte per block. Only the
    ''' byte for the block given by f with m or c is also pushed through FileLiveUpdate.
    ''' </summary>
    Public Sub SaveSecurityBytes(ByVal f As Integer, ByVal m As Integer, ByVal c As Integer)

        Dim i, j, n As Integer

        ' The bytes start at index 15872 and are packed by group, with that group's map flags
        ' first and then its constant flags. Example: if group 0 has 3 maps and 2 constants, it
        ' fills 15872-15876, and group 1 starts at 15877.
        n = 15872
        For i = 0 To NumberFunctionGroups - 1

            For j = 0 To FunctionGroup(i).NumberMaps - 1

                mFile(FileID).FileData(n) = FunctionGroup(i).MapBlock(j).Security
                ' A -1 index never equals a loop counter, so that side of the check never triggers
                ' a live update.
                If f = i And m = j Then Call FileLiveUpdate(n, mFile(FileID).FileData(n))
                n = n + 1

            Next j
            For j = 0 To FunctionGroup(i).NumberCons - 1

                mFile(FileID).FileData(n) = FunctionGroup(i).ConBlock(j).Security
                If f = i And c = j Then Call FileLiveUpdate(n, mFile(FileID).FileData(n))
                n = n + 1

            Next j
        Next i

    End Sub
    Private Sub mnuDensityAltitude_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDensityAltitude.Click

        DensityAltitude.ShowDialog()

    End Sub
    ''' <summary>
    ''' Shared by three menu items. Each item's Tag selects which report in eReports is marked
    ''' loaded before the reports are rebuilt. Errors skip the rest silently.
    ''' </summary>
    Private Sub NitrousSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNitrousSettings.Click, mnuShiftControl.Click, mnuChassisControl.Click

        Dim tag As Double = Val(sender.tag)

        On Error GoTo bye

        If mFile(FileID).FileLoaded Then

            Call OpenExcelReports()

            eReports(tag).Loaded = True
            Call DoExcelReports()

        End If
bye:

    End Sub
    Private Sub mnuDisconnectBT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDisconnectBT.Click

        DisconnectBT()

    End Sub
    ''' <summary>
    ''' Public, so the socket can be closed without the menu. It acts only while a client is
    ''' connected, and any failure is shown in the message list instead of being thrown.
    ''' </summary>
    Public Sub DisconnectBT()


        If ClientConnected = True Then

            Try

                DisconnectSocket()

            Catch ex As Exception
                Dim txt As String

                txt = ">Error: " & ex.Message
                lstMessages.Items.Add(txt)
                lstMessages.TopIndex() = lstMessages.Items.Count() - 1

            End Try

        End If

    End Sub
    ''' <summary>
    ''' Starts the same automatic scan the timer uses, but only while no client is connected. The
    ''' timer is stopped first so the two scans cannot overlap.
    ''' </summary>
    Private Sub ConnectBT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectBT.Click


        If ClientConnected = False Then

            BTimer.Enabled = False

            Try

                AutoScanForBTDevices()

            Catch ex As Exception

                txt = ">Error: " & ex.Message
                lstMessages.Items.Add(txt)
                lstMessages.TopIndex() = lstMessages.Items.Count() - 1

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Exactly one of connect and disconnect is enabled, depending on whether a client is
    ''' connected.
    ''' </summary>
    Private Sub mnuTools_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTools.DropDownOpening

        If ClientConnected = True Then

            ConnectBT.Enabled = False
            mnuDisconnectBT.Enabled = True
        Else

            ConnectBT.Enabled = True
            mnuDisconnectBT.Enabled = False

        End If

    End Sub
    ''' <summary>
    ''' The report opens when constant block 0 of group 12 is not protected, or when the password is
    ''' verified or the security level is above zero.
    ''' </summary>
    Private Sub mnuNitrousCalculator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNitrousCalculator.Click

        If FunctionGroup(12).ConBlock(0).Security = False Or mFile(FileID).VerifiedPassword = True Or SecurityLevel > 0 Then

            frmInformation.ShowDialog()

        Else

            MsgBox("This report is unavailable due to its protected mode status.", MsgBoxStyle.Information, "Nitrous Report")

        End If

    End Sub
    ''' <summary>
    ''' Pings a public host before opening the remote desktop page, so users who are offline get a
    ''' message instead of a browser error. Ping and launch failures go to the error handler.
    ''' </summary>
    Private Sub mnuGoogleRemote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGoogleRemote.Click, ToolStripButton25.Click

        Dim site As String

        On Error GoTo errHandler
        site = "https://remotedesktop.google.com/access/"

        If My.Computer.Network.Ping("www.google.com") Then

            Process.Start(site)
        Else
            MsgBox("You are currently not connected to the Internet", MsgBoxStyle.Information, "Internet")
        End If
        Exit Sub
errHandler:
        MsgBox("Error : " & Err.Number & " - " & Err.Description, MsgBoxStyle.Exclamation, "Remote Desktop")

    End Sub
    ''' <summary>
    ''' Opens a remote-support tool. It refuses if a process with that name is already running, then
    ''' tries two install paths, and finally offers to download the installer.
    ''' </summary>
    Private Sub mnuTeamviewer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim OK_to_Run As Boolean = False

        Dim download_site As String = "https://download.teamviewer.com/download/TeamViewer_Setup_en-jip.exe"

        Dim exe_path1 As String = "C:\Program Files (x86)\TeamViewer\teamviewer.exe"

        Dim exe_path2 As String = "C:\Program Files\TeamViewer\teamviewer.exe"

        ' GetProcessesByName compares the process name without its ".exe" extension.
        Dim this_app As Process() = System.Diagnostics.Process.GetProcessesByName("teamviewer")

        If (this_app.Length > 0) Then

            MsgBox("An instance of TeamViewer is already running on this computer.", MsgBoxStyle.Information, "TeamViewer")

        Else

            ' The Try covers launch failures only. A missing program is handled by the download
            ' prompt instead.
            Try

                If My.Computer.FileSystem.FileExists(exe_path1) Then

                    Process.Start(exe_path1)

                ElseIf My.Computer.FileSystem.FileExists(exe_path2) Then

                    Process.Start(exe_path2)

                Else

                    If MsgBox("Unable to locate or start TeamViewer. Do you want to download and install this application now ?", MsgBoxStyle.YesNo, "Teamviewer") = MsgBoxResult.Yes Then

                        Process.Start(download_site)

                    End If

                End If

            Catch ex As Exception

                MsgBox("There was a problem starting this application.", MsgBoxStyle.Critical, "Teamviewer")

            End Try

        End If

    End Sub
    Private Sub mnuRefreshReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefreshReports.Click

        Call DoExcelReports()

    End Sub
    Private Sub mnuNewTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewTemplate.Click, ToolStripButton19.Click

        Call NewTemplate()

    End Sub

End Class
