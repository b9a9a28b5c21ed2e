Partial Class frmMDIForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMDIForm))
        Me.mnuVertical.Name = "mnuVertical"
        Me.mnuVertical.Size = New System.Drawing.Size(129, 22)
        Me.mnuVertical.Text = "&Vertical"
        '
        'mnuHorizontal
        '
        Me.mnuHorizontal.Name = "mnuHorizontal"
        Me.mnuHorizontal.Size = New System.Drawing.Size(129, 22)
        Me.mnuHorizontal.Text = "&Horizontal"
        '
        'mnuCorner
        '
        Me.mnuCorner.Enabled = False
        Me.mnuCorner.Name = "mnuCorner"
        Me.mnuCorner.Size = New System.Drawing.Size(129, 22)
        Me.mnuCorner.Text = "&Corner"
        '
        'EditGraph
        '
        Me.EditGraph.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNumericMode, Me.mnuBreakpts, Me.ToolStripSeparator13, Me.mnuImportData, Me.mnuSmoothGraph, Me.mnuEditingKeys, Me.ToolStripSeparator65, Me.mnuRunSimulation, Me.ToolStripSeparator28, Me.mnuCloseMaps})
        Me.EditGraph.Name = "ContextMenuStrip1"
        Me.EditGraph.Size = New System.Drawing.Size(160, 176)
        '
        'mnuNumericMode
        '
        Me.mnuNumericMode.Image = CType(resources.GetObject("mnuNumericMode.Image"), System.Drawing.Image)
        Me.mnuNumericMode.Name = "mnuNumericMode"
        Me.mnuNumericMode.Size = New System.Drawing.Size(159, 22)
        Me.mnuNumericMode.Text = "&Show Grid"
        '
        'mnuBreakpts
        '
        Me.mnuBreakpts.Name = "mnuBreakpts"
        Me.mnuBreakpts.Size = New System.Drawing.Size(159, 22)
        Me.mnuBreakpts.Text = "Edit &Breakpoints"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(156, 6)
        '
        'mnuImportData
        '
        Me.mnuImportData.Name = "mnuImportData"
        Me.mnuImportData.Size = New System.Drawing.Size(159, 22)
        Me.mnuImportData.Text = "Import Data"
        '
        'mnuSmoothGraph
        '
        Me.mnuSmoothGraph.Name = "mnuSmoothGraph"
        Me.mnuSmoothGraph.Size = New System.Drawing.Size(159, 22)
        Me.mnuSmoothGraph.Text = "Smooth Graph"
        Me.mnuSmoothGraph.Visible = False
        '
        'mnuEditingKeys
        '
        Me.mnuEditingKeys.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IncrementToolStripMenuItem, Me.DecrementToolStripMenuItem, Me.ToolStripSeparator62, Me.MoveCursorLeftToolStripMenuItem, Me.MoveCursorRightToolStripMenuItem, Me.ToolStripSeparator63, Me.MoveCellToolStripMenuItem, Me.MoverCellRightToolStripMenuItem})
        Me.mnuEditingKeys.Name = "mnuEditingKeys"
        Me.mnuEditingKeys.Size = New System.Drawing.Size(159, 22)
        Me.mnuEditingKeys.Text = "Editing Keys"
        '
        'IncrementToolStripMenuItem
        '
        Me.IncrementToolStripMenuItem.Name = "IncrementToolStripMenuItem"
        Me.IncrementToolStripMenuItem.ShortcutKeyDisplayString = "F5"
        Me.IncrementToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.IncrementToolStripMenuItem.Text = "Increment Value"
        '
        'DecrementToolStripMenuItem
        '
        Me.DecrementToolStripMenuItem.Name = "DecrementToolStripMenuItem"
        Me.DecrementToolStripMenuItem.ShortcutKeyDisplayString = "F4"
        Me.DecrementToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.DecrementToolStripMenuItem.Text = "Decrement Value"
        '
        'ToolStripSeparator62
        '
        Me.ToolStripSeparator62.Name = "ToolStripSeparator62"
        Me.ToolStripSeparator62.Size = New System.Drawing.Size(246, 6)
        '
        'MoveCursorLeftToolStripMenuItem
        '
        Me.MoveCursorLeftToolStripMenuItem.Name = "MoveCursorLeftToolStripMenuItem"
        Me.MoveCursorLeftToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.MoveCursorLeftToolStripMenuItem.Text = "Move Cursor Left                  <"
        '
        'MoveCursorRightToolStripMenuItem
        '
        Me.MoveCursorRightToolStripMenuItem.Name = "MoveCursorRightToolStripMenuItem"
        Me.MoveCursorRightToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.MoveCursorRightToolStripMenuItem.Text = "Move Cursor Right                >"
        '
        'ToolStripSeparator63
        '
        Me.ToolStripSeparator63.Name = "ToolStripSeparator63"
        Me.ToolStripSeparator63.Size = New System.Drawing.Size(246, 6)
        '
        'MoveCellToolStripMenuItem
        '
        Me.MoveCellToolStripMenuItem.Name = "MoveCellToolStripMenuItem"
        Me.MoveCellToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.MoveCellToolStripMenuItem.Text = "Move Cell Left                       Ctrl <"
        '
        'MoverCellRightToolStripMenuItem
        '
        Me.MoverCellRightToolStripMenuItem.Name = "MoverCellRightToolStripMenuItem"
        Me.MoverCellRightToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.MoverCellRightToolStripMenuItem.Text = "Move Cell Right                    Ctrl >"
        '
        'ToolStripSeparator65
        '
        Me.ToolStripSeparator65.Name = "ToolStripSeparator65"
        Me.ToolStripSeparator65.Size = New System.Drawing.Size(156, 6)
        '
        'mnuRunSimulation
        '
        Me.mnuRunSimulation.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRealTime, Me.mnuHalfSpeed, Me.mnuQtrSpeed, Me.ToolStripSeparator66, Me.mnuStopSimulation})
        Me.mnuRunSimulation.Name = "mnuRunSimulation"
        Me.mnuRunSimulation.Size = New System.Drawing.Size(159, 22)
        Me.mnuRunSimulation.Text = "Run Simulation"
        '
        'mnuRealTime
        '
        Me.mnuRealTime.Image = CType(resources.GetObject("mnuRealTime.Image"), System.Drawing.Image)
        Me.mnuRealTime.Name = "mnuRealTime"
        Me.mnuRealTime.Size = New System.Drawing.Size(131, 22)
        Me.mnuRealTime.Tag = "0"
        Me.mnuRealTime.Text = "Real Time"
        '
        'mnuHalfSpeed
        '
        Me.mnuHalfSpeed.Name = "mnuHalfSpeed"
        Me.mnuHalfSpeed.Size = New System.Drawing.Size(131, 22)
        Me.mnuHalfSpeed.Tag = "1"
        Me.mnuHalfSpeed.Text = "Half Speed"
        '
        'mnuQtrSpeed
        '
        Me.mnuQtrSpeed.Name = "mnuQtrSpeed"
        Me.mnuQtrSpeed.Size = New System.Drawing.Size(131, 22)
        Me.mnuQtrSpeed.Tag = "2"
        Me.mnuQtrSpeed.Text = "Qtr Speed"
        '
        'ToolStripSeparator66
        '
        Me.ToolStripSeparator66.Name = "ToolStripSeparator66"
        Me.ToolStripSeparator66.Size = New System.Drawing.Size(128, 6)
        '
        'mnuStopSimulation
        '
        Me.mnuStopSimulation.Name = "mnuStopSimulation"
        Me.mnuStopSimulation.Size = New System.Drawing.Size(131, 22)
        Me.mnuStopSimulation.Text = "Stop"
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(156, 6)
        '
        'mnuCloseMaps
        '
        Me.mnuCloseMaps.Image = CType(resources.GetObject("mnuCloseMaps.Image"), System.Drawing.Image)
        Me.mnuCloseMaps.Name = "mnuCloseMaps"
        Me.mnuCloseMaps.Size = New System.Drawing.Size(159, 22)
        Me.mnuCloseMaps.Text = "&Close"
        '
        'EditGrid
        '
        Me.EditGrid.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShowGraphic, Me.mnuBreakpointsG, Me.ToolStripSeparator15, Me.mnuRunGridSimulation, Me.ToolStripSeparator67, Me.mnuCloseGrid})
        Me.EditGrid.Name = "mnuEditGrid"
        Me.EditGrid.Size = New System.Drawing.Size(160, 104)
        '
        'mnuShowGraphic
        '
        Me.mnuShowGraphic.Image = CType(resources.GetObject("mnuShowGraphic.Image"), System.Drawing.Image)
        Me.mnuShowGraphic.Name = "mnuShowGraphic"
        Me.mnuShowGraphic.Size = New System.Drawing.Size(159, 22)
        Me.mnuShowGraphic.Text = "&Show Graph"
        '
        'mnuBreakpointsG
        '
        Me.mnuBreakpointsG.Name = "mnuBreakpointsG"
        Me.mnuBreakpointsG.Size = New System.Drawing.Size(159, 22)
        Me.mnuBreakpointsG.Text = "Edit &Breakpoints"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(156, 6)
        '
        'mnuRunGridSimulation
        '
        Me.mnuRunGridSimulation.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RealTimeToolStripMenuItem, Me.HalfSpeedToolStripMenuItem, Me.QtrSpeedToolStripMenuItem, Me.ToolStripSeparator68, Me.StopToolStripMenuItem})
        Me.mnuRunGridSimulation.Name = "mnuRunGridSimulation"
        Me.mnuRunGridSimulation.Size = New System.Drawing.Size(159, 22)
        Me.mnuRunGridSimulation.Text = "Run Simulation"
        '
        'RealTimeToolStripMenuItem
        '
        Me.RealTimeToolStripMenuItem.Image = Global.talneNor.My.Resources.Resources.forward_blue
        Me.RealTimeToolStripMenuItem.Name = "RealTimeToolStripMenuItem"
        Me.RealTimeToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.RealTimeToolStripMenuItem.Tag = "0"
        Me.RealTimeToolStripMenuItem.Text = "Real Time"
        '
        'HalfSpeedToolStripMenuItem
        '
        Me.HalfSpeedToolStripMenuItem.Name = "HalfSpeedToolStripMenuItem"
        Me.HalfSpeedToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.HalfSpeedToolStripMenuItem.Tag = "1"
        Me.HalfSpeedToolStripMenuItem.Text = "Half Speed"
        '
        'QtrSpeedToolStripMenuItem
        '
        Me.QtrSpeedToolStripMenuItem.Name = "QtrSpeedToolStripMenuItem"
        Me.QtrSpeedToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.QtrSpeedToolStripMenuItem.Tag = "2"
        Me.QtrSpeedToolStripMenuItem.Text = "Qtr Speed"
        '
        'ToolStripSeparator68
        '
        Me.ToolStripSeparator68.Name = "ToolStripSeparator68"
        Me.ToolStripSeparator68.Size = New System.Drawing.Size(128, 6)
        '
        'StopToolStripMenuItem
        '
        Me.StopToolStripMenuItem.Name = "StopToolStripMenuItem"
        Me.StopToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.StopToolStripMenuItem.Text = "Stop"
        '
        'ToolStripSeparator67
        '
        Me.ToolStripSeparator67.Name = "ToolStripSeparator67"
        Me.ToolStripSeparator67.Size = New System.Drawing.Size(156, 6)
        '
        'mnuCloseGrid
        '
        Me.mnuCloseGrid.Image = CType(resources.GetObject("mnuCloseGrid.Image"), System.Drawing.Image)
        Me.mnuCloseGrid.Name = "mnuCloseGrid"
        Me.mnuCloseGrid.Size = New System.Drawing.Size(159, 22)
        Me.mnuCloseGrid.Text = "&Close"
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuLogger, Me.mnuConfig, Me.mnuTools, Me.mnuReports, Me.mnuSyscon, Me.mnuWindow, Me.mnuHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Padding = New System.Windows.Forms.Padding(4, 2, 0, 2)
        Me.MainMenu1.Size = New System.Drawing.Size(1315, 24)
        Me.MainMenu1.TabIndex = 13
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddFiles, Me.mnuReplaceFiles, Me.mnuSepSave, Me.mnuSaveFiles, Me.mnuSaveAs, Me.mnuSepWork, Me.mnuConnectECU, Me.mnuSynchronizeMap, Me.mnuWorkOffline, Me.mnuSepOptions, Me.mnuRegisterECU, Me.mnuOptions, Me.mnuSepPass, Me.mnuPort, Me.mnuLogin, Me.mnuPassword, Me.mnuSepPrint, Me.mnuPrintSetup, Me.mnuPrint, Me.mnuSepExit, Me.mnuRecentFiles, Me.ToolStripSeparator42, Me.mnuExit})
        Me.mnuFile.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuAddFiles
        '
        Me.mnuAddFiles.Image = CType(resources.GetObject("mnuAddFiles.Image"), System.Drawing.Image)
        Me.mnuAddFiles.Name = "mnuAddFiles"
        Me.mnuAddFiles.Size = New System.Drawing.Size(188, 22)
        Me.mnuAddFiles.Text = "&Add File"
        '
        'mnuReplaceFiles
        '
        Me.mnuReplaceFiles.Name = "mnuReplaceFiles"
        Me.mnuReplaceFiles.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.mnuReplaceFiles.Size = New System.Drawing.Size(188, 22)
        Me.mnuReplaceFiles.Text = "&Replace File"
        '
        'mnuSepSave
        '
        Me.mnuSepSave.Name = "mnuSepSave"
        Me.mnuSepSave.Size = New System.Drawing.Size(185, 6)
        '
        'mnuSaveFiles
        '
        Me.mnuSaveFiles.Enabled = False
        Me.mnuSaveFiles.Image = CType(resources.GetObject("mnuSaveFiles.Image"), System.Drawing.Image)
        Me.mnuSaveFiles.Name = "mnuSaveFiles"
        Me.mnuSaveFiles.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuSaveFiles.Size = New System.Drawing.Size(188, 22)
        Me.mnuSaveFiles.Text = "&Save File"
        '
        'mnuSaveAs
        '
        Me.mnuSaveAs.Enabled = False
        Me.mnuSaveAs.Name = "mnuSaveAs"
        Me.mnuSaveAs.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuSaveAs.Size = New System.Drawing.Size(188, 22)
        Me.mnuSaveAs.Text = "Save File &As"
        '
        'mnuSepWork
        '
        Me.mnuSepWork.Name = "mnuSepWork"
        Me.mnuSepWork.Size = New System.Drawing.Size(185, 6)
        '
        'mnuConnectECU
        '
        Me.mnuConnectECU.Name = "mnuConnectECU"
        Me.mnuConnectECU.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.mnuConnectECU.Size = New System.Drawing.Size(188, 22)
        Me.mnuConnectECU.Text = "Connect USB"
        '
        'mnuSynchronizeMap
        '
        Me.mnuSynchronizeMap.Name = "mnuSynchronizeMap"
        Me.mnuSynchronizeMap.Size = New System.Drawing.Size(188, 22)
        Me.mnuSynchronizeMap.Text = "Synchroni&ze"
        '
        'mnuWorkOffline
        '
        Me.mnuWorkOffline.Name = "mnuWorkOffline"
        Me.mnuWorkOffline.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mnuWorkOffline.Size = New System.Drawing.Size(188, 22)
        Me.mnuWorkOffline.Text = "Work Offline"
        '
        'mnuSepOptions
        '
        Me.mnuSepOptions.Name = "mnuSepOptions"
        Me.mnuSepOptions.Size = New System.Drawing.Size(185, 6)
        '
        'mnuRegisterECU
        '
        Me.mnuRegisterECU.Name = "mnuRegisterECU"
        Me.mnuRegisterECU.Size = New System.Drawing.Size(188, 22)
        Me.mnuRegisterECU.Text = "&Register ECU(s)"
        '
        'mnuOptions
        '
        Me.mnuOptions.Image = CType(resources.GetObject("mnuOptions.Image"), System.Drawing.Image)
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(188, 22)
        Me.mnuOptions.Text = "&Options"
        '
        'mnuSepPass
        '
        Me.mnuSepPass.Name = "mnuSepPass"
        Me.mnuSepPass.Size = New System.Drawing.Size(185, 6)
        '
        'mnuPort
        '
        Me.mnuPort.Name = "mnuPort"
        Me.mnuPort.Size = New System.Drawing.Size(188, 22)
        Me.mnuPort.Text = "&Port Settings"
        '
        'mnuLogin
        '
        Me.mnuLogin.Image = CType(resources.GetObject("mnuLogin.Image"), System.Drawing.Image)
        Me.mnuLogin.Name = "mnuLogin"
        Me.mnuLogin.Size = New System.Drawing.Size(188, 22)
        Me.mnuLogin.Text = "User &Login"
        '
        'mnuPassword
        '
        Me.mnuPassword.Name = "mnuPassword"
        Me.mnuPassword.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.mnuPassword.Size = New System.Drawing.Size(188, 22)
        Me.mnuPassword.Text = "&Set Password"
        '
        'mnuSepPrint
        '
        Me.mnuSepPrint.Name = "mnuSepPrint"
        Me.mnuSepPrint.Size = New System.Drawing.Size(185, 6)
        '
        'mnuPrintSetup
        '
        Me.mnuPrintSetup.Image = CType(resources.GetObject("mnuPrintSetup.Image"), System.Drawing.Image)
        Me.mnuPrintSetup.Name = "mnuPrintSetup"
        Me.mnuPrintSetup.Size = New System.Drawing.Size(188, 22)
        Me.mnuPrintSetup.Text = "Print &Setup"
        '
        'mnuPrint
        '
        Me.mnuPrint.Image = CType(resources.GetObject("mnuPrint.Image"), System.Drawing.Image)
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuPrint.Size = New System.Drawing.Size(188, 22)
        Me.mnuPrint.Text = "&Print"
        '
        'mnuSepExit
        '
        Me.mnuSepExit.Name = "mnuSepExit"
        Me.mnuSepExit.Size = New System.Drawing.Size(185, 6)
        '
        'mnuRecentFiles
        '
        Me.mnuRecentFiles.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuR0, Me.mnuR1, Me.mnuR2, Me.mnuR3, Me.mnuR4, Me.mnuR5, Me.mnuR6, Me.mnuR7, Me.mnuR8, Me.mnuR9})
        Me.mnuRecentFiles.Name = "mnuRecentFiles"
        Me.mnuRecentFiles.Size = New System.Drawing.Size(188, 22)
        Me.mnuRecentFiles.Text = "Recent Files"
        '
        'mnuR0
        '
        Me.mnuR0.Name = "mnuR0"
        Me.mnuR0.Size = New System.Drawing.Size(87, 22)
        Me.mnuR0.Tag = "0"
        Me.mnuR0.Text = "R0"
        '
        'mnuR1
        '
        Me.mnuR1.Name = "mnuR1"
        Me.mnuR1.Size = New System.Drawing.Size(87, 22)
        Me.mnuR1.Tag = "1"
        Me.mnuR1.Text = "R1"
        '
        'mnuR2
        '
        Me.mnuR2.Name = "mnuR2"
        Me.mnuR2.Size = New System.Drawing.Size(87, 22)
        Me.mnuR2.Tag = "2"
        Me.mnuR2.Text = "R2"
        '
        'mnuR3
        '
        Me.mnuR3.Name = "mnuR3"
        Me.mnuR3.Size = New System.Drawing.Size(87, 22)
        Me.mnuR3.Tag = "3"
        Me.mnuR3.Text = "R3"
        '
        'mnuR4
        '
        Me.mnuR4.Name = "mnuR4"
        Me.mnuR4.Size = New System.Drawing.Size(87, 22)
        Me.mnuR4.Tag = "4"
        Me.mnuR4.Text = "R4"
        '
        'mnuR5
        '
        Me.mnuR5.Name = "mnuR5"
        Me.mnuR5.Size = New System.Drawing.Size(87, 22)
        Me.mnuR5.Tag = "5"
        Me.mnuR5.Text = "R5"
        '
        'mnuR6
        '
        Me.mnuR6.Name = "mnuR6"
        Me.mnuR6.Size = New System.Drawing.Size(87, 22)
        Me.mnuR6.Tag = "6"
        Me.mnuR6.Text = "R6"
        '
        'mnuR7
        '
        Me.mnuR7.Name = "mnuR7"
        Me.mnuR7.Size = New System.Drawing.Size(87, 22)
        Me.mnuR7.Tag = "7"
        Me.mnuR7.Text = "R7"
        '
        'mnuR8
        '
        Me.mnuR8.Name = "mnuR8"
        Me.mnuR8.Size = New System.Drawing.Size(87, 22)
        Me.mnuR8.Tag = "8"
        Me.mnuR8.Text = "R8"
        '
        'mnuR9
        '
        Me.mnuR9.Name = "mnuR9"
        Me.mnuR9.Size = New System.Drawing.Size(87, 22)
        Me.mnuR9.Tag = "9"
        Me.mnuR9.Text = "R9"
        '
        'ToolStripSeparator42
        '
        Me.ToolStripSeparator42.Name = "ToolStripSeparator42"
        Me.ToolStripSeparator42.Size = New System.Drawing.Size(185, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.mnuExit.Size = New System.Drawing.Size(188, 22)
        Me.mnuExit.Text = "E&xit"
        '
        'mnuLogger
        '
        Me.mnuLogger.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDownload, Me.mnuStopDownload, Me.mnuAutoDownload, Me.mnuProtectData, Me.mnuSepInit, Me.mnuLoggingTable, Me.mnuOutingData, Me.mnuSepSendC, Me.mnuSendConfig, Me.mnuExtractConfig, Me.ToolStripSeparator25, Me.mnuSessionData})
        Me.mnuLogger.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuLogger.Name = "mnuLogger"
        Me.mnuLogger.Size = New System.Drawing.Size(56, 20)
        Me.mnuLogger.Text = "&Logger"
        '
        'mnuDownload
        '
        Me.mnuDownload.Image = CType(resources.GetObject("mnuDownload.Image"), System.Drawing.Image)
        Me.mnuDownload.Name = "mnuDownload"
        Me.mnuDownload.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuDownload.Size = New System.Drawing.Size(215, 22)
        Me.mnuDownload.Text = "&Download Logger"
        '
        'mnuStopDownload
        '
        Me.mnuStopDownload.Name = "mnuStopDownload"
        Me.mnuStopDownload.Size = New System.Drawing.Size(215, 22)
        Me.mnuStopDownload.Text = "&Stop Download"
        '
        'mnuAutoDownload
        '
        Me.mnuAutoDownload.Enabled = False
        Me.mnuAutoDownload.Name = "mnuAutoDownload"
        Me.mnuAutoDownload.Size = New System.Drawing.Size(215, 22)
        Me.mnuAutoDownload.Text = "&Auto Download"
        '
        'mnuProtectData
        '
        Me.mnuProtectData.Image = CType(resources.GetObject("mnuProtectData.Image"), System.Drawing.Image)
        Me.mnuProtectData.Name = "mnuProtectData"
        Me.mnuProtectData.Size = New System.Drawing.Size(215, 22)
        Me.mnuProtectData.Text = "&Protect Data"
        '
        'mnuSepInit
        '
        Me.mnuSepInit.Name = "mnuSepInit"
        Me.mnuSepInit.Size = New System.Drawing.Size(212, 6)
        '
        'mnuLoggingTable
        '
        Me.mnuLoggingTable.Image = Global.talneNor.My.Resources.Resources.LOGTABL
        Me.mnuLoggingTable.Name = "mnuLoggingTable"
        Me.mnuLoggingTable.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.mnuLoggingTable.Size = New System.Drawing.Size(215, 22)
        Me.mnuLoggingTable.Text = "Edit &Logger Setup"
        '
        'mnuOutingData
        '
        Me.mnuOutingData.Image = Global.talneNor.My.Resources.Resources.TRACK
        Me.mnuOutingData.Name = "mnuOutingData"
        Me.mnuOutingData.Size = New System.Drawing.Size(215, 22)
        Me.mnuOutingData.Text = "Set &Outing Data"
        '
        'mnuSepSendC
        '
        Me.mnuSepSendC.Name = "mnuSepSendC"
        Me.mnuSepSendC.Size = New System.Drawing.Size(212, 6)
        '
        'mnuSendConfig
        '
        Me.mnuSendConfig.Name = "mnuSendConfig"
        Me.mnuSendConfig.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnuSendConfig.Size = New System.Drawing.Size(215, 22)
        Me.mnuSendConfig.Text = "Send Logger &Setup"
        '
        'mnuExtractConfig
        '
        Me.mnuExtractConfig.Image = Global.talneNor.My.Resources.Resources.COMPARE
        Me.mnuExtractConfig.Name = "mnuExtractConfig"
        Me.mnuExtractConfig.Size = New System.Drawing.Size(215, 22)
        Me.mnuExtractConfig.Text = "&Extract Setup"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(212, 6)
        '
        'mnuSessionData
        '
        Me.mnuSessionData.Image = Global.talneNor.My.Resources.Resources.addlap
        Me.mnuSessionData.Name = "mnuSessionData"
        Me.mnuSessionData.Size = New System.Drawing.Size(215, 22)
        Me.mnuSessionData.Text = "Set Session &Data"
        '
        'mnuConfig
        '
        Me.mnuConfig.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuECUChannels, Me.mnuCANChannels, Me.mnuXWEDigitals, Me.mnuSensorCalibrator, Me.ToolStripSeparator44, Me.mnuComments, Me.mnuUnits, Me.ToolStripSeparator14, Me.mnuQuickTPS, Me.mnuSepAlarm, Me.mnuSystemAlarms, Me.mnuDashSetup, Me.mnuSepTelem, Me.mnuTelemetry, Me.CANBUSToolStripMenuItem})
        Me.mnuConfig.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuConfig.Name = "mnuConfig"
        Me.mnuConfig.Size = New System.Drawing.Size(49, 20)
        Me.mnuConfig.Text = "&Setup"
        '
        'mnuECUChannels
        '
        Me.mnuECUChannels.Image = Global.talneNor.My.Resources.Resources.chledit
        Me.mnuECUChannels.Name = "mnuECUChannels"
        Me.mnuECUChannels.Size = New System.Drawing.Size(195, 22)
        Me.mnuECUChannels.Text = "&ECU Calibrations"
        '
        'mnuCANChannels
        '
        Me.mnuCANChannels.Name = "mnuCANChannels"
        Me.mnuCANChannels.Size = New System.Drawing.Size(195, 22)
        Me.mnuCANChannels.Text = "Edit &CAN Channels"
        '
        'mnuXWEDigitals
        '
        Me.mnuXWEDigitals.Enabled = False
        Me.mnuXWEDigitals.Name = "mnuXWEDigitals"
        Me.mnuXWEDigitals.Size = New System.Drawing.Size(195, 22)
        Me.mnuXWEDigitals.Text = "XWE Digital Setup"
        '
        'mnuSensorCalibrator
        '
        Me.mnuSensorCalibrator.Name = "mnuSensorCalibrator"
        Me.mnuSensorCalibrator.Size = New System.Drawing.Size(195, 22)
        Me.mnuSensorCalibrator.Text = "Sensor Calibration Tool"
        '
        'ToolStripSeparator44
        '
        Me.ToolStripSeparator44.Name = "ToolStripSeparator44"
        Me.ToolStripSeparator44.Size = New System.Drawing.Size(192, 6)
        '
        'mnuComments
        '
        Me.mnuComments.Image = CType(resources.GetObject("mnuComments.Image"), System.Drawing.Image)
        Me.mnuComments.Name = "mnuComments"
        Me.mnuComments.Size = New System.Drawing.Size(195, 22)
        Me.mnuComments.Text = "&Edit Comments"
        '
        'mnuUnits
        '
        Me.mnuUnits.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuImperial, Me.mnuMetric, Me.mnuCustom, Me.ToolStripSeparator22, Me.FuelTypeToolStripMenuItem, Me.ToolStripSeparator16, Me.mnuAxisInBits})
        Me.mnuUnits.Name = "mnuUnits"
        Me.mnuUnits.Size = New System.Drawing.Size(195, 22)
        Me.mnuUnits.Text = "&System Units"
        '
        'mnuImperial
        '
        Me.mnuImperial.Name = "mnuImperial"
        Me.mnuImperial.Size = New System.Drawing.Size(156, 22)
        Me.mnuImperial.Tag = "0"
        Me.mnuImperial.Text = "&Imperial"
        '
        'mnuMetric
        '
        Me.mnuMetric.Name = "mnuMetric"
        Me.mnuMetric.Size = New System.Drawing.Size(156, 22)
        Me.mnuMetric.Tag = "1"
        Me.mnuMetric.Text = "&Metric"
        '
        'mnuCustom
        '
        Me.mnuCustom.Name = "mnuCustom"
        Me.mnuCustom.Size = New System.Drawing.Size(156, 22)
        Me.mnuCustom.Tag = "2"
        Me.mnuCustom.Text = "&Custom"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(153, 6)
        '
        'FuelTypeToolStripMenuItem
        '
        Me.FuelTypeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGasoline, Me.mnuMethanol})
        Me.FuelTypeToolStripMenuItem.Image = Global.talneNor.My.Resources.Resources.INJECTOR
        Me.FuelTypeToolStripMenuItem.Name = "FuelTypeToolStripMenuItem"
        Me.FuelTypeToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.FuelTypeToolStripMenuItem.Text = "Fuel Type"
        '
        'mnuGasoline
        '
        Me.mnuGasoline.Name = "mnuGasoline"
        Me.mnuGasoline.Size = New System.Drawing.Size(125, 22)
        Me.mnuGasoline.Tag = "0"
        Me.mnuGasoline.Text = "Gasoline"
        '
        'mnuMethanol
        '
        Me.mnuMethanol.Name = "mnuMethanol"
        Me.mnuMethanol.Size = New System.Drawing.Size(125, 22)
        Me.mnuMethanol.Tag = "1"
        Me.mnuMethanol.Text = "Methanol"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(153, 6)
        '
        'mnuAxisInBits
        '
        Me.mnuAxisInBits.Name = "mnuAxisInBits"
        Me.mnuAxisInBits.Size = New System.Drawing.Size(156, 22)
        Me.mnuAxisInBits.Text = "Calibrate in Bits"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(192, 6)
        '
        'mnuQuickTPS
        '
        Me.mnuQuickTPS.Enabled = False
        Me.mnuQuickTPS.Image = Global.talneNor.My.Resources.Resources.TPS
        Me.mnuQuickTPS.Name = "mnuQuickTPS"
        Me.mnuQuickTPS.Size = New System.Drawing.Size(195, 22)
        Me.mnuQuickTPS.Text = "&Quick TPS Cal"
        '
        'mnuSepAlarm
        '
        Me.mnuSepAlarm.Name = "mnuSepAlarm"
        Me.mnuSepAlarm.Size = New System.Drawing.Size(192, 6)
        '
        'mnuSystemAlarms
        '
        Me.mnuSystemAlarms.Image = Global.talneNor.My.Resources.Resources.eventlogWarn
        Me.mnuSystemAlarms.Name = "mnuSystemAlarms"
        Me.mnuSystemAlarms.Size = New System.Drawing.Size(195, 22)
        Me.mnuSystemAlarms.Text = "System &Alarms"
        '
        'mnuDashSetup
        '
        Me.mnuDashSetup.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLEDDash, Me.mnuLCDDash})
        Me.mnuDashSetup.Enabled = False
        Me.mnuDashSetup.Image = Global.talneNor.My.Resources.Resources.SWD
        Me.mnuDashSetup.Name = "mnuDashSetup"
        Me.mnuDashSetup.Size = New System.Drawing.Size(195, 22)
        Me.mnuDashSetup.Text = "&Dash Setup"
        '
        'mnuLEDDash
        '
        Me.mnuLEDDash.Name = "mnuLEDDash"
        Me.mnuLEDDash.Size = New System.Drawing.Size(125, 22)
        Me.mnuLEDDash.Tag = "0"
        Me.mnuLEDDash.Text = "LED Dash"
        '
        'mnuLCDDash
        '
        Me.mnuLCDDash.Name = "mnuLCDDash"
        Me.mnuLCDDash.Size = New System.Drawing.Size(125, 22)
        Me.mnuLCDDash.Tag = "1"
        Me.mnuLCDDash.Text = "LCD Dash"
        '
        'mnuSepTelem
        '
        Me.mnuSepTelem.Name = "mnuSepTelem"
        Me.mnuSepTelem.Size = New System.Drawing.Size(192, 6)
        '
        'mnuTelemetry
        '
        Me.mnuTelemetry.Enabled = False
        Me.mnuTelemetry.Image = Global.talneNor.My.Resources.Resources.Telemetry
        Me.mnuTelemetry.Name = "mnuTelemetry"
        Me.mnuTelemetry.Size = New System.Drawing.Size(195, 22)
        Me.mnuTelemetry.Text = "&Telemetry Setup"
        '
        'CANBUSToolStripMenuItem
        '
        Me.CANBUSToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuKBits250, Me.mnuKBits500, Me.ToolStripSeparator37, Me.mnuMBits1000})
        Me.CANBUSToolStripMenuItem.Name = "CANBUSToolStripMenuItem"
        Me.CANBUSToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.CANBUSToolStripMenuItem.Text = "CAN Interface"
        '
        'mnuKBits250
        '
        Me.mnuKBits250.Name = "mnuKBits250"
        Me.mnuKBits250.Size = New System.Drawing.Size(125, 22)
        Me.mnuKBits250.Text = "250 kBit/s"
        '
        'mnuKBits500
        '
        Me.mnuKBits500.Name = "mnuKBits500"
        Me.mnuKBits500.Size = New System.Drawing.Size(125, 22)
        Me.mnuKBits500.Text = "500 kBit/s"
        '
        'ToolStripSeparator37
        '
        Me.ToolStripSeparator37.Name = "ToolStripSeparator37"
        Me.ToolStripSeparator37.Size = New System.Drawing.Size(122, 6)
        '
        'mnuMBits1000
        '
        Me.mnuMBits1000.Name = "mnuMBits1000"
        Me.mnuMBits1000.Size = New System.Drawing.Size(125, 22)
        Me.mnuMBits1000.Text = "1 MBit/s"
        '
        'mnuTools
        '
        Me.mnuTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuExtractMap, Me.mnuCompareMap, Me.ToolStripSeparator21, Me.mnuExport, Me.mnuSepEditCom, Me.mnuProperties2, Me.mnuCompare, Me.mnuSepCR, Me.mnuMapping, Me.mnuSepLambda, Me.mnuShowEditedCells, Me.mnuActiveCursor, Me.ToolStripSeparator41, Me.mnuScanForBTDevices, Me.ConnectBT, Me.mnuAutoConnect, Me.ToolStripSeparator54, Me.mnuDisconnectBT})
        Me.mnuTools.Name = "mnuTools"
        Me.mnuTools.Size = New System.Drawing.Size(46, 20)
        Me.mnuTools.Text = "&Tools"
        '
        'mnuExtractMap
        '
        Me.mnuExtractMap.Name = "mnuExtractMap"
        Me.mnuExtractMap.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.mnuExtractMap.Size = New System.Drawing.Size(256, 22)
        Me.mnuExtractMap.Text = "&Extract Map"
        '
        'mnuCompareMap
        '
        Me.mnuCompareMap.Image = CType(resources.GetObject("mnuCompareMap.Image"), System.Drawing.Image)
        Me.mnuCompareMap.Name = "mnuCompareMap"
        Me.mnuCompareMap.Size = New System.Drawing.Size(256, 22)
        Me.mnuCompareMap.Text = "Extract &&& &Compare"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(253, 6)
        '
        'mnuExport
        '
        Me.mnuExport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuToServer, Me.ToolStripSeparator20, Me.SetupFileToolStripMenuItem, Me.mnuTestInternetConnection})
        Me.mnuExport.Name = "mnuExport"
        Me.mnuExport.Size = New System.Drawing.Size(256, 22)
        Me.mnuExport.Text = "Export"
        '
        'mnuToServer
        '
        Me.mnuToServer.Image = Global.talneNor.My.Resources.Resources.send
        Me.mnuToServer.Name = "mnuToServer"
        Me.mnuToServer.Size = New System.Drawing.Size(203, 22)
        Me.mnuToServer.Text = "To Server .."
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(200, 6)
        '
        'SetupFileToolStripMenuItem
        '
        Me.SetupFileToolStripMenuItem.Enabled = False
        Me.SetupFileToolStripMenuItem.Name = "SetupFileToolStripMenuItem"
        Me.SetupFileToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.SetupFileToolStripMenuItem.Text = "Setup File"
        '
        'mnuTestInternetConnection
        '
        Me.mnuTestInternetConnection.Name = "mnuTestInternetConnection"
        Me.mnuTestInternetConnection.Size = New System.Drawing.Size(203, 22)
        Me.mnuTestInternetConnection.Text = "Test Internet Connection"
        '
        'mnuSepEditCom
        '
        Me.mnuSepEditCom.Name = "mnuSepEditCom"
        Me.mnuSepEditCom.Size = New System.Drawing.Size(253, 6)
        '
        'mnuProperties2
        '
        Me.mnuProperties2.Image = Global.talneNor.My.Resources.Resources.PROP
        Me.mnuProperties2.Name = "mnuProperties2"
        Me.mnuProperties2.Size = New System.Drawing.Size(256, 22)
        Me.mnuProperties2.Text = "ECU Configuration"
        '
        'mnuCompare
        '
        Me.mnuCompare.Name = "mnuCompare"
        Me.mnuCompare.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.mnuCompare.Size = New System.Drawing.Size(256, 22)
        Me.mnuCompare.Text = "&Compare Maps"
        '
        'mnuSepCR
        '
        Me.mnuSepCR.Name = "mnuSepCR"
        Me.mnuSepCR.Size = New System.Drawing.Size(253, 6)
        '
        'mnuMapping
        '
        Me.mnuMapping.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCopyRight, Me.mnuWriteCell, Me.mnuSepTrim, Me.mnuGobalAdd, Me.mnuGlobalSubtract, Me.mnuGlobalReset, Me.mnuSepO, Me.mnuAdjustCellUp, Me.mnuAdjustCellDown, Me.ToolStripSeparator57, Me.mnuMoveBreakpointLeft, Me.mnuMoveBreakpointRight})
        Me.mnuMapping.Image = CType(resources.GetObject("mnuMapping.Image"), System.Drawing.Image)
        Me.mnuMapping.Name = "mnuMapping"
        Me.mnuMapping.Size = New System.Drawing.Size(256, 22)
        Me.mnuMapping.Text = "&Mapping Tools"
        '
        'mnuCopyRight
        '
        Me.mnuCopyRight.Image = Global.talneNor.My.Resources.Resources.copy
        Me.mnuCopyRight.Name = "mnuCopyRight"
        Me.mnuCopyRight.Size = New System.Drawing.Size(288, 22)
        Me.mnuCopyRight.Text = "&Copy Cell Up and Right                   F11"
        '
        'mnuWriteCell
        '
        Me.mnuWriteCell.Name = "mnuWriteCell"
        Me.mnuWriteCell.Size = New System.Drawing.Size(288, 22)
        Me.mnuWriteCell.Text = "Write to Cell                                     Enter"
        '
        'mnuSepTrim
        '
        Me.mnuSepTrim.Name = "mnuSepTrim"
        Me.mnuSepTrim.Size = New System.Drawing.Size(285, 6)
        '
        'mnuGobalAdd
        '
        Me.mnuGobalAdd.Name = "mnuGobalAdd"
        Me.mnuGobalAdd.Size = New System.Drawing.Size(288, 22)
        Me.mnuGobalAdd.Text = "Global Add                                       F9"
        '
        'mnuGlobalSubtract
        '
        Me.mnuGlobalSubtract.Name = "mnuGlobalSubtract"
        Me.mnuGlobalSubtract.Size = New System.Drawing.Size(288, 22)
        Me.mnuGlobalSubtract.Text = "Global Subtract                                F8"
        '
        'mnuGlobalReset
        '
        Me.mnuGlobalReset.Name = "mnuGlobalReset"
        Me.mnuGlobalReset.Size = New System.Drawing.Size(288, 22)
        Me.mnuGlobalReset.Text = "Reset                                                 Bksp"
        '
        'mnuSepO
        '
        Me.mnuSepO.Name = "mnuSepO"
        Me.mnuSepO.Size = New System.Drawing.Size(285, 6)
        '
        'mnuAdjustCellUp
        '
        Me.mnuAdjustCellUp.Name = "mnuAdjustCellUp"
        Me.mnuAdjustCellUp.Size = New System.Drawing.Size(288, 22)
        Me.mnuAdjustCellUp.Text = "Adjust Cell Up                                  F5"
        '
        'mnuAdjustCellDown
        '
        Me.mnuAdjustCellDown.Name = "mnuAdjustCellDown"
        Me.mnuAdjustCellDown.Size = New System.Drawing.Size(288, 22)
        Me.mnuAdjustCellDown.Text = "Adjust Cell Down                             F4"
        '
        'ToolStripSeparator57
        '
        Me.ToolStripSeparator57.Name = "ToolStripSeparator57"
        Me.ToolStripSeparator57.Size = New System.Drawing.Size(285, 6)
        '
        'mnuMoveBreakpointLeft
        '
        Me.mnuMoveBreakpointLeft.Name = "mnuMoveBreakpointLeft"
        Me.mnuMoveBreakpointLeft.Size = New System.Drawing.Size(288, 22)
        Me.mnuMoveBreakpointLeft.Text = "Move Breakpoint Left                     Ctrl +<"
        '
        'mnuMoveBreakpointRight
        '
        Me.mnuMoveBreakpointRight.Name = "mnuMoveBreakpointRight"
        Me.mnuMoveBreakpointRight.Size = New System.Drawing.Size(288, 22)
        Me.mnuMoveBreakpointRight.Text = "Move Breakpoint Right                  Ctrl +>"
        '
        'mnuSepLambda
        '
        Me.mnuSepLambda.Name = "mnuSepLambda"
        Me.mnuSepLambda.Size = New System.Drawing.Size(253, 6)
        '
        'mnuShowEditedCells
        '
        Me.mnuShowEditedCells.Name = "mnuShowEditedCells"
        Me.mnuShowEditedCells.Size = New System.Drawing.Size(256, 22)
        Me.mnuShowEditedCells.Text = "Show Edited Cells"
        '
        'mnuActiveCursor
        '
        Me.mnuActiveCursor.Image = Global.talneNor.My.Resources.Resources.measure
        Me.mnuActiveCursor.Name = "mnuActiveCursor"
        Me.mnuActiveCursor.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuActiveCursor.Size = New System.Drawing.Size(256, 22)
        Me.mnuActiveCursor.Text = "&Active Cursor"
        '
        'ToolStripSeparator41
        '
        Me.ToolStripSeparator41.Name = "ToolStripSeparator41"
        Me.ToolStripSeparator41.Size = New System.Drawing.Size(253, 6)
        '
        'mnuScanForBTDevices
        '
        Me.mnuScanForBTDevices.Image = Global.talneNor.My.Resources.Resources.bluetooth
        Me.mnuScanForBTDevices.Name = "mnuScanForBTDevices"
        Me.mnuScanForBTDevices.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.mnuScanForBTDevices.Size = New System.Drawing.Size(256, 22)
        Me.mnuScanForBTDevices.Text = "Scan for Bluetooth Devices"
        '
        'ConnectBT
        '
        Me.ConnectBT.Name = "ConnectBT"
        Me.ConnectBT.Size = New System.Drawing.Size(256, 22)
        Me.ConnectBT.Text = "Connect"
        '
        'mnuAutoConnect
        '
        Me.mnuAutoConnect.Name = "mnuAutoConnect"
        Me.mnuAutoConnect.Size = New System.Drawing.Size(256, 22)
        Me.mnuAutoConnect.Text = "Auto Connect to Paired ECU"
        '
        'ToolStripSeparator54
        '
        Me.ToolStripSeparator54.Name = "ToolStripSeparator54"
        Me.ToolStripSeparator54.Size = New System.Drawing.Size(253, 6)
        '
        'mnuDisconnectBT
        '
        Me.mnuDisconnectBT.Name = "mnuDisconnectBT"
        Me.mnuDisconnectBT.Size = New System.Drawing.Size(256, 22)
        Me.mnuDisconnectBT.Text = "Disconnect Bluetooth"
        '
        'mnuReports
        '
        Me.mnuReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuExcelReports, Me.ToolStripSeparator48, Me.mnuNitrousCalculator, Me.mnuSetupSheet, Me.mnuDensityAltitude, Me.ToolStripSeparator51, Me.mnuImportBinary, Me.ToolStripSeparator64, Me.mnuCloseReports})
        Me.mnuReports.Name = "mnuReports"
        Me.mnuReports.Size = New System.Drawing.Size(59, 20)
        Me.mnuReports.Text = "Reports"
        '
        'mnuExcelReports
        '
        Me.mnuExcelReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CustomizeToolStripMenuItem, Me.ToolStripSeparator61, Me.mnuNitrousSettings, Me.mnuShiftControl, Me.mnuChassisControl, Me.ToolStripSeparator53, Me.mnuRefreshReports})
        Me.mnuExcelReports.Image = Global.talneNor.My.Resources.Resources.excel_table
        Me.mnuExcelReports.Name = "mnuExcelReports"
        Me.mnuExcelReports.Size = New System.Drawing.Size(194, 22)
        Me.mnuExcelReports.Text = "Excel Reports"
        '
        'CustomizeToolStripMenuItem
        '
        Me.CustomizeToolStripMenuItem.Name = "CustomizeToolStripMenuItem"
        Me.CustomizeToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.CustomizeToolStripMenuItem.Text = "Setup"
        '
        'ToolStripSeparator61
        '
        Me.ToolStripSeparator61.Name = "ToolStripSeparator61"
        Me.ToolStripSeparator61.Size = New System.Drawing.Size(158, 6)
        '
        'mnuNitrousSettings
        '
        Me.mnuNitrousSettings.Image = Global.talneNor.My.Resources.Resources.Nitrous
        Me.mnuNitrousSettings.Name = "mnuNitrousSettings"
        Me.mnuNitrousSettings.Size = New System.Drawing.Size(161, 22)
        Me.mnuNitrousSettings.Tag = "0"
        Me.mnuNitrousSettings.Text = "Nitrous Settings"
        '
        'mnuShiftControl
        '
        Me.mnuShiftControl.Image = Global.talneNor.My.Resources.Resources.DIGITAL
        Me.mnuShiftControl.Name = "mnuShiftControl"
        Me.mnuShiftControl.Size = New System.Drawing.Size(161, 22)
        Me.mnuShiftControl.Tag = "1"
        Me.mnuShiftControl.Text = "Shift Control"
        '
        'mnuChassisControl
        '
        Me.mnuChassisControl.Name = "mnuChassisControl"
        Me.mnuChassisControl.Size = New System.Drawing.Size(161, 22)
        Me.mnuChassisControl.Tag = "2"
        Me.mnuChassisControl.Text = "Chassis Controls"
        '
        'ToolStripSeparator53
        '
        Me.ToolStripSeparator53.Name = "ToolStripSeparator53"
        Me.ToolStripSeparator53.Size = New System.Drawing.Size(158, 6)
        '
        'mnuRefreshReports
        '
        Me.mnuRefreshReports.Image = Global.talneNor.My.Resources.Resources.WispRefresh
        Me.mnuRefreshReports.Name = "mnuRefreshReports"
        Me.mnuRefreshReports.Size = New System.Drawing.Size(161, 22)
        Me.mnuRefreshReports.Text = "Refresh Reports"
        '
        'ToolStripSeparator48
        '
        Me.ToolStripSeparator48.Name = "ToolStripSeparator48"
        Me.ToolStripSeparator48.Size = New System.Drawing.Size(191, 6)
        '
        'mnuNitrousCalculator
        '
        Me.mnuNitrousCalculator.Name = "mnuNitrousCalculator"
        Me.mnuNitrousCalculator.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuNitrousCalculator.Size = New System.Drawing.Size(194, 22)
        Me.mnuNitrousCalculator.Text = "Nitrous Report"
        '
        'mnuSetupSheet
        '
        Me.mnuSetupSheet.Name = "mnuSetupSheet"
        Me.mnuSetupSheet.Size = New System.Drawing.Size(194, 22)
        Me.mnuSetupSheet.Text = "Setup Sheet"
        '
        'mnuDensityAltitude
        '
        Me.mnuDensityAltitude.Name = "mnuDensityAltitude"
        Me.mnuDensityAltitude.Size = New System.Drawing.Size(194, 22)
        Me.mnuDensityAltitude.Text = "Weather Calculator"
        '
        'ToolStripSeparator51
        '
        Me.ToolStripSeparator51.Name = "ToolStripSeparator51"
        Me.ToolStripSeparator51.Size = New System.Drawing.Size(191, 6)
        '
        'mnuImportBinary
        '
        Me.mnuImportBinary.Name = "mnuImportBinary"
        Me.mnuImportBinary.Size = New System.Drawing.Size(194, 22)
        Me.mnuImportBinary.Text = "Import Binary"
        '
        'ToolStripSeparator64
        '
        Me.ToolStripSeparator64.Name = "ToolStripSeparator64"
        Me.ToolStripSeparator64.Size = New System.Drawing.Size(191, 6)
        '
        'mnuCloseReports
        '
        Me.mnuCloseReports.Image = Global.talneNor.My.Resources.Resources.delete
        Me.mnuCloseReports.Name = "mnuCloseReports"
        Me.mnuCloseReports.Size = New System.Drawing.Size(194, 22)
        Me.mnuCloseReports.Text = "Close"
        '
        'mnuSyscon
        '
        Me.mnuSyscon.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFlashLoader, Me.mnuReadFlashFile, Me.mnuSepEdel, Me.mnuFlashR1z, Me.mnuSepExtract, Me.mnuInitializeECU, Me.mnuConfigureRN42, Me.ToolStripSeparator24, Me.mnuClearFuel, Me.mnuResetClock, Me.ToolStripSeparator43, Me.mnuUSACMonitor, Me.mnuFTDISettings, Me.ToolStripSeparator60, Me.mnuCalculator, Me.mnuSystemTestMode, Me.ToolStripSeparator31, Me.ChangeSettingsToolStripMenuItem})
        Me.mnuSyscon.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuSyscon.Name = "mnuSyscon"
        Me.mnuSyscon.Size = New System.Drawing.Size(56, 20)
        Me.mnuSyscon.Text = "&Syscon"
        '
        'mnuFlashLoader
        '
        Me.mnuFlashLoader.Image = Global.talneNor.My.Resources.Resources.hotplug
        Me.mnuFlashLoader.Name = "mnuFlashLoader"
        Me.mnuFlashLoader.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.mnuFlashLoader.Size = New System.Drawing.Size(215, 22)
        Me.mnuFlashLoader.Text = "&Flash File Loader"
        '
        'mnuReadFlashFile
        '
        Me.mnuReadFlashFile.Name = "mnuReadFlashFile"
        Me.mnuReadFlashFile.Size = New System.Drawing.Size(215, 22)
        Me.mnuReadFlashFile.Text = "&Read Flash File"
        '
        'mnuSepEdel
        '
        Me.mnuSepEdel.Name = "mnuSepEdel"
        Me.mnuSepEdel.Size = New System.Drawing.Size(212, 6)
        '
        'mnuFlashR1z
        '
        Me.mnuFlashR1z.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFlashR1zMap, Me.mnuFlashR1zFirmware, Me.ToolStripSeparator39, Me.ExtractR1Map, Me.ExtractCompareToolStripMenuItem})
        Me.mnuFlashR1z.Name = "mnuFlashR1z"
        Me.mnuFlashR1z.Size = New System.Drawing.Size(215, 22)
        Me.mnuFlashR1z.Text = "Flash R1 ECU"
        '
        'mnuFlashR1zMap
        '
        Me.mnuFlashR1zMap.Name = "mnuFlashR1zMap"
        Me.mnuFlashR1zMap.Size = New System.Drawing.Size(175, 22)
        Me.mnuFlashR1zMap.Text = "Map"
        '
        'mnuFlashR1zFirmware
        '
        Me.mnuFlashR1zFirmware.Image = Global.talneNor.My.Resources.Resources.hotplug
        Me.mnuFlashR1zFirmware.Name = "mnuFlashR1zFirmware"
        Me.mnuFlashR1zFirmware.Size = New System.Drawing.Size(175, 22)
        Me.mnuFlashR1zFirmware.Text = "Firmware"
        '
        'ToolStripSeparator39
        '
        Me.ToolStripSeparator39.Name = "ToolStripSeparator39"
        Me.ToolStripSeparator39.Size = New System.Drawing.Size(172, 6)
        '
        'ExtractR1Map
        '
        Me.ExtractR1Map.Name = "ExtractR1Map"
        Me.ExtractR1Map.Size = New System.Drawing.Size(175, 22)
        Me.ExtractR1Map.Text = "Extract Map"
        '
        'ExtractCompareToolStripMenuItem
        '
        Me.ExtractCompareToolStripMenuItem.Name = "ExtractCompareToolStripMenuItem"
        Me.ExtractCompareToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.ExtractCompareToolStripMenuItem.Text = "Extract &&& Compare"
        '
        'mnuSepExtract
        '
        Me.mnuSepExtract.Name = "mnuSepExtract"
        Me.mnuSepExtract.Size = New System.Drawing.Size(212, 6)
        '
        'mnuInitializeECU
        '
        Me.mnuInitializeECU.Enabled = False
        Me.mnuInitializeECU.Name = "mnuInitializeECU"
        Me.mnuInitializeECU.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.mnuInitializeECU.Size = New System.Drawing.Size(215, 22)
        Me.mnuInitializeECU.Text = "&Initialize ECU"
        '
        'mnuConfigureRN42
        '
        Me.mnuConfigureRN42.Enabled = False
        Me.mnuConfigureRN42.Image = Global.talneNor.My.Resources.Resources.bluetooth
        Me.mnuConfigureRN42.Name = "mnuConfigureRN42"
    End Sub

End Class
