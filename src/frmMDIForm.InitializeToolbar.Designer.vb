Partial Class frmMDIForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMDIForm))
        Me.mnuConfigureRN42.Size = New System.Drawing.Size(215, 22)
        Me.mnuConfigureRN42.Text = "Configure RN-42"
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(212, 6)
        Me.mnuClearFuel.Image = Global.talneNor.My.Resources.Resources.INJECTOR
        Me.mnuClearFuel.Name = "mnuClearFuel"
        Me.mnuClearFuel.Size = New System.Drawing.Size(215, 22)
        Me.mnuClearFuel.Text = "Clear &Fuel Counter"
        Me.mnuResetClock.Name = "mnuResetClock"
        Me.mnuResetClock.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.mnuResetClock.Size = New System.Drawing.Size(215, 22)
        Me.mnuResetClock.Text = "Reset Engine &Clock"
        Me.ToolStripSeparator43.Name = "ToolStripSeparator43"
        Me.ToolStripSeparator43.Size = New System.Drawing.Size(212, 6)
        Me.mnuUSACMonitor.Enabled = False
        Me.mnuUSACMonitor.Name = "mnuUSACMonitor"
        Me.mnuUSACMonitor.Size = New System.Drawing.Size(215, 22)
        Me.mnuUSACMonitor.Text = "USAC Monitor"
        Me.mnuFTDISettings.Name = "mnuFTDISettings"
        Me.mnuFTDISettings.Size = New System.Drawing.Size(215, 22)
        Me.mnuFTDISettings.Text = "FTDI Settings"
        Me.ToolStripSeparator60.Name = "ToolStripSeparator60"
        Me.ToolStripSeparator60.Size = New System.Drawing.Size(212, 6)
        Me.mnuCalculator.Image = Global.talneNor.My.Resources.Resources.calculator
        Me.mnuCalculator.Name = "mnuCalculator"
        Me.mnuCalculator.Size = New System.Drawing.Size(215, 22)
        Me.mnuCalculator.Text = "Open Calculator"
        Me.mnuSystemTestMode.Name = "mnuSystemTestMode"
        Me.mnuSystemTestMode.Size = New System.Drawing.Size(215, 22)
        Me.mnuSystemTestMode.Text = "System Test Mode"
        Me.ToolStripSeparator31.Name = "ToolStripSeparator31"
        Me.ToolStripSeparator31.Size = New System.Drawing.Size(212, 6)
        Me.ChangeSettingsToolStripMenuItem.Name = "ChangeSettingsToolStripMenuItem"
        Me.ChangeSettingsToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.ChangeSettingsToolStripMenuItem.Text = "Change R1e Settings"
        Me.ChangeSettingsToolStripMenuItem.Visible = False
        Me.mnuWindow.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRestoreAll, Me.mnuLockLayout, Me.ToolStripSeparator34, Me.mnuCloseWindow, Me.mnuCloseAll, Me.mnuSepList})
        Me.mnuWindow.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuWindow.Name = "mnuWindow"
        Me.mnuWindow.Size = New System.Drawing.Size(63, 20)
        Me.mnuWindow.Text = "&Window"
        '
        'mnuRestoreAll
        '
        Me.mnuRestoreAll.Name = "mnuRestoreAll"
        Me.mnuRestoreAll.Size = New System.Drawing.Size(150, 22)
        Me.mnuRestoreAll.Text = "&Restore All"
        '
        'mnuLockLayout
        '
        Me.mnuLockLayout.Image = CType(resources.GetObject("mnuLockLayout.Image"), System.Drawing.Image)
        Me.mnuLockLayout.Name = "mnuLockLayout"
        Me.mnuLockLayout.Size = New System.Drawing.Size(150, 22)
        Me.mnuLockLayout.Text = "&Freeze Panes"
        '
        'ToolStripSeparator34
        '
        Me.ToolStripSeparator34.Name = "ToolStripSeparator34"
        Me.ToolStripSeparator34.Size = New System.Drawing.Size(147, 6)
        '
        'mnuCloseWindow
        '
        Me.mnuCloseWindow.Name = "mnuCloseWindow"
        Me.mnuCloseWindow.Size = New System.Drawing.Size(150, 22)
        Me.mnuCloseWindow.Text = "Close Window"
        '
        'mnuCloseAll
        '
        Me.mnuCloseAll.Image = Global.talneNor.My.Resources.Resources.delete
        Me.mnuCloseAll.Name = "mnuCloseAll"
        Me.mnuCloseAll.Size = New System.Drawing.Size(150, 22)
        Me.mnuCloseAll.Text = "Close All"
        '
        'mnuSepList
        '
        Me.mnuSepList.Name = "mnuSepList"
        Me.mnuSepList.Size = New System.Drawing.Size(147, 6)
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuContents, Me.mnuIndex, Me.mnuSearch, Me.mnuSepReg, Me.mnuCheckForUpdates, Me.mnuEmailSupport, Me.mnuSepAbout, Me.mnuLicenseStatus, Me.mnuPurchaseProduct, Me.ToolStripSeparator55, Me.mnuGoogleRemote, Me.ToolStripSeparator38, Me.mnuAbout})
        Me.mnuHelp.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "&Help"
        '
        'mnuContents
        '
        Me.mnuContents.Image = CType(resources.GetObject("mnuContents.Image"), System.Drawing.Image)
        Me.mnuContents.Name = "mnuContents"
        Me.mnuContents.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.mnuContents.Size = New System.Drawing.Size(182, 22)
        Me.mnuContents.Text = "&Contents"
        '
        'mnuIndex
        '
        Me.mnuIndex.Image = CType(resources.GetObject("mnuIndex.Image"), System.Drawing.Image)
        Me.mnuIndex.Name = "mnuIndex"
        Me.mnuIndex.Size = New System.Drawing.Size(182, 22)
        Me.mnuIndex.Text = "&Index"
        '
        'mnuSearch
        '
        Me.mnuSearch.Image = CType(resources.GetObject("mnuSearch.Image"), System.Drawing.Image)
        Me.mnuSearch.Name = "mnuSearch"
        Me.mnuSearch.Size = New System.Drawing.Size(182, 22)
        Me.mnuSearch.Text = "&Search"
        '
        'mnuSepReg
        '
        Me.mnuSepReg.Name = "mnuSepReg"
        Me.mnuSepReg.Size = New System.Drawing.Size(179, 6)
        '
        'mnuCheckForUpdates
        '
        Me.mnuCheckForUpdates.Enabled = False
        Me.mnuCheckForUpdates.Name = "mnuCheckForUpdates"
        Me.mnuCheckForUpdates.Size = New System.Drawing.Size(182, 22)
        Me.mnuCheckForUpdates.Text = "Check for &Updates"
        '
        'mnuEmailSupport
        '
        Me.mnuEmailSupport.Image = CType(resources.GetObject("mnuEmailSupport.Image"), System.Drawing.Image)
        Me.mnuEmailSupport.Name = "mnuEmailSupport"
        Me.mnuEmailSupport.Size = New System.Drawing.Size(182, 22)
        Me.mnuEmailSupport.Text = "&E-mail Support"
        '
        'mnuSepAbout
        '
        Me.mnuSepAbout.Name = "mnuSepAbout"
        Me.mnuSepAbout.Size = New System.Drawing.Size(179, 6)
        '
        'mnuLicenseStatus
        '
        Me.mnuLicenseStatus.Name = "mnuLicenseStatus"
        Me.mnuLicenseStatus.Size = New System.Drawing.Size(182, 22)
        Me.mnuLicenseStatus.Text = "License Status"
        '
        'mnuPurchaseProduct
        '
        Me.mnuPurchaseProduct.Name = "mnuPurchaseProduct"
        Me.mnuPurchaseProduct.Size = New System.Drawing.Size(182, 22)
        Me.mnuPurchaseProduct.Text = "Purchase Product"
        '
        'ToolStripSeparator55
        '
        Me.ToolStripSeparator55.Name = "ToolStripSeparator55"
        Me.ToolStripSeparator55.Size = New System.Drawing.Size(179, 6)
        '
        'mnuGoogleRemote
        '
        Me.mnuGoogleRemote.Image = Global.talneNor.My.Resources.Resources.internetconnection
        Me.mnuGoogleRemote.Name = "mnuGoogleRemote"
        Me.mnuGoogleRemote.Size = New System.Drawing.Size(182, 22)
        Me.mnuGoogleRemote.Text = "&Remote Desktop"
        '
        'ToolStripSeparator38
        '
        Me.ToolStripSeparator38.Name = "ToolStripSeparator38"
        Me.ToolStripSeparator38.Size = New System.Drawing.Size(179, 6)
        '
        'mnuAbout
        '
        Me.mnuAbout.Image = Global.talneNor.My.Resources.Resources.about
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(182, 22)
        Me.mnuAbout.Text = "&About System Editor"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripSeparator23, Me.ToolStripButton6, Me.ToolStripButton7, Me.ToolStripButton15, Me.ToolStripButton8, Me.ToolStripButton5, Me.ToolStripSeparator27, Me.ToolStripButton13, Me.ToolStripButton14, Me.ToolStripSeparator30, Me.ToolStripButton9, Me.ToolStripButton18, Me.ToolStripButton10, Me.ToolStripButton11, Me.ToolStripSeparator26, Me.ToolStripButton27, Me.ToolStripButton26, Me.ToolStripButton25, Me.ToolStripButton17})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1315, 25)
        Me.ToolStrip1.TabIndex = 15
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStripButton1.ToolTipText = "Replace File"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "ToolStripButton2"
        Me.ToolStripButton2.ToolTipText = "Save File"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "ToolStripButton3"
        Me.ToolStripButton3.ToolTipText = "Print"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "ToolStripButton4"
        Me.ToolStripButton4.ToolTipText = "Edit Comments"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton6.Text = "ToolStripButton6"
        Me.ToolStripButton6.ToolTipText = "Download Logger"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = Global.talneNor.My.Resources.Resources.LOGTABL
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton7.Text = "ToolStripButton7"
        Me.ToolStripButton7.ToolTipText = "Logger Setup"
        '
        'ToolStripButton15
        '
        Me.ToolStripButton15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton15.Image = Global.talneNor.My.Resources.Resources.send
        Me.ToolStripButton15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton15.Text = "ToolStripButton15"
        Me.ToolStripButton15.ToolTipText = "Send Setup"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Image = Global.talneNor.My.Resources.Resources.TRACK
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton8.Text = "ToolStripButton8"
        Me.ToolStripButton8.ToolTipText = "Outing Data"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = Global.talneNor.My.Resources.Resources.addlap
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton5.Text = "Load"
        Me.ToolStripButton5.ToolTipText = "Session Data"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton13.Image = Global.talneNor.My.Resources.Resources.hotplug
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton13.Text = "Load Flash File"
        '
        'ToolStripButton14
        '
        Me.ToolStripButton14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton14.Image = Global.talneNor.My.Resources.Resources.bluetooth
        Me.ToolStripButton14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton14.Text = "Scan for Devices"
        '
        'ToolStripSeparator30
        '
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        Me.ToolStripSeparator30.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = Global.talneNor.My.Resources.Resources.chledit
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton9.Text = "ToolStripButton9"
        Me.ToolStripButton9.ToolTipText = "ECU Calibrations"
        '
        'ToolStripButton18
        '
        Me.ToolStripButton18.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton18.Image = Global.talneNor.My.Resources.Resources.eventlogWarn
        Me.ToolStripButton18.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton18.Name = "ToolStripButton18"
        Me.ToolStripButton18.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton18.Text = "ToolStripButton18"
        Me.ToolStripButton18.ToolTipText = "System Alarms"
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton10.Image = Global.talneNor.My.Resources.Resources.SWD
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton10.Text = "ToolStripButton10"
        Me.ToolStripButton10.ToolTipText = "Dash Setup"
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton11.Image = Global.talneNor.My.Resources.Resources.Telemetry
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton11.Text = "ToolStripButton11"
        Me.ToolStripButton11.ToolTipText = "Telemetry"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton27
        '
        Me.ToolStripButton27.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton27.Image = Global.talneNor.My.Resources.Resources.search
        Me.ToolStripButton27.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton27.Name = "ToolStripButton27"
        Me.ToolStripButton27.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton27.Text = "Search"
        '
        'ToolStripButton26
        '
        Me.ToolStripButton26.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton26.Image = Global.talneNor.My.Resources.Resources.calculator
        Me.ToolStripButton26.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton26.Name = "ToolStripButton26"
        Me.ToolStripButton26.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton26.Text = "ToolStripButton26"
        Me.ToolStripButton26.ToolTipText = "Calculator"
        '
        'ToolStripButton25
        '
        Me.ToolStripButton25.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton25.Image = Global.talneNor.My.Resources.Resources.internetconnection
        Me.ToolStripButton25.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton25.Name = "ToolStripButton25"
        Me.ToolStripButton25.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton25.Text = "Remote Desktop"
        '
        'ToolStripButton17
        '
        Me.ToolStripButton17.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton17.Image = Global.talneNor.My.Resources.Resources.contents
        Me.ToolStripButton17.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton17.Name = "ToolStripButton17"
        Me.ToolStripButton17.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton17.Text = "Help"
        '
        'Timer2
        '
        Me.Timer2.Interval = 200
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(181, 22)
        Me.ToolStripMenuItem7.Text = "ToolStripMenuItem7"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(181, 22)
        Me.ToolStripMenuItem8.Text = "ToolStripMenuItem8"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(32, 19)
        Me.ToolStripMenuItem9.Text = "ToolStripMenuItem9"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(181, 22)
        Me.ToolStripMenuItem2.Text = "ToolStripMenuItem2"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(181, 22)
        Me.ToolStripMenuItem4.Text = "ToolStripMenuItem4"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(32, 19)
        Me.ToolStripMenuItem6.Text = "ToolStripMenuItem6"
        '
        'GraphEdit
        '
        Me.GraphEdit.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMultiplyGraph, Me.mnuFillGraph, Me.mnuOffsetGraph, Me.ToolStripSeparator7, Me.mnuInterpolateGraph})
        Me.GraphEdit.Name = "GraphEdit"
        Me.GraphEdit.Size = New System.Drawing.Size(155, 98)
        '
        'mnuMultiplyGraph
        '
        Me.mnuMultiplyGraph.Name = "mnuMultiplyGraph"
        Me.mnuMultiplyGraph.Size = New System.Drawing.Size(154, 22)
        Me.mnuMultiplyGraph.Text = "Multiply Range"
        '
        'mnuFillGraph
        '
        Me.mnuFillGraph.Image = Global.talneNor.My.Resources.Resources.constant
        Me.mnuFillGraph.Name = "mnuFillGraph"
        Me.mnuFillGraph.Size = New System.Drawing.Size(154, 22)
        Me.mnuFillGraph.Text = "Fill Range"
        '
        'mnuOffsetGraph
        '
        Me.mnuOffsetGraph.Name = "mnuOffsetGraph"
        Me.mnuOffsetGraph.Size = New System.Drawing.Size(154, 22)
        Me.mnuOffsetGraph.Text = "Offset Range"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(151, 6)
        '
        'mnuInterpolateGraph
        '
        Me.mnuInterpolateGraph.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuVerticalGraph, Me.mnuHorizontalGraph, Me.CornerToolStripMenuItem})
        Me.mnuInterpolateGraph.Enabled = False
        Me.mnuInterpolateGraph.Image = Global.talneNor.My.Resources.Resources.math
        Me.mnuInterpolateGraph.Name = "mnuInterpolateGraph"
        Me.mnuInterpolateGraph.Size = New System.Drawing.Size(154, 22)
        Me.mnuInterpolateGraph.Text = "Interpolate"
        '
        'mnuVerticalGraph
        '
        Me.mnuVerticalGraph.Name = "mnuVerticalGraph"
        Me.mnuVerticalGraph.Size = New System.Drawing.Size(129, 22)
        Me.mnuVerticalGraph.Text = "&Vertical"
        '
        'mnuHorizontalGraph
        '
        Me.mnuHorizontalGraph.Name = "mnuHorizontalGraph"
        Me.mnuHorizontalGraph.Size = New System.Drawing.Size(129, 22)
        Me.mnuHorizontalGraph.Text = "&Horizontal"
        '
        'CornerToolStripMenuItem
        '
        Me.CornerToolStripMenuItem.Enabled = False
        Me.CornerToolStripMenuItem.Name = "CornerToolStripMenuItem"
        Me.CornerToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.CornerToolStripMenuItem.Text = "&Corner"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(115, 20)
        Me.ToolStripMenuItem1.Text = "ToolStripMenuItem1"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(96, 17)
        Me.ToolStripStatusLabel2.Text = "For Help, press F1"
        '
        'SelfEdit
        '
        Me.SelfEdit.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRefresh, Me.ToolStripSeparator47, Me.mnuCopySelfLearn, Me.PasteSelfLearn, Me.ToolStripSeparator19, Me.mnuSelfActiveCursor, Me.ToolStripSeparator32, Me.mnuResetSelfLearn, Me.mnuSettings, Me.ToolStripSeparator18, Me.mnuApplySelfLearn})
        Me.SelfEdit.Name = "SelfEdit"
        Me.SelfEdit.Size = New System.Drawing.Size(153, 204)
        '
        'mnuRefresh
        '
        Me.mnuRefresh.Name = "mnuRefresh"
        Me.mnuRefresh.Size = New System.Drawing.Size(152, 22)
        Me.mnuRefresh.Text = "Refresh"
        '
        'ToolStripSeparator47
        '
        Me.ToolStripSeparator47.Name = "ToolStripSeparator47"
        Me.ToolStripSeparator47.Size = New System.Drawing.Size(149, 6)
        '
        'mnuCopySelfLearn
        '
        Me.mnuCopySelfLearn.Enabled = False
        Me.mnuCopySelfLearn.Image = Global.talneNor.My.Resources.Resources.copy
        Me.mnuCopySelfLearn.Name = "mnuCopySelfLearn"
        Me.mnuCopySelfLearn.Size = New System.Drawing.Size(152, 22)
        Me.mnuCopySelfLearn.Text = "Copy"
        '
        'PasteSelfLearn
        '
        Me.PasteSelfLearn.Enabled = False
        Me.PasteSelfLearn.Image = Global.talneNor.My.Resources.Resources.paste
        Me.PasteSelfLearn.Name = "PasteSelfLearn"
        Me.PasteSelfLearn.Size = New System.Drawing.Size(152, 22)
        Me.PasteSelfLearn.Text = "Paste"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(149, 6)
        '
        'mnuSelfActiveCursor
        '
        Me.mnuSelfActiveCursor.Name = "mnuSelfActiveCursor"
        Me.mnuSelfActiveCursor.Size = New System.Drawing.Size(152, 22)
        Me.mnuSelfActiveCursor.Text = "Active Cursor"
        '
        'ToolStripSeparator32
        '
        Me.ToolStripSeparator32.Name = "ToolStripSeparator32"
        Me.ToolStripSeparator32.Size = New System.Drawing.Size(149, 6)
        '
        'mnuResetSelfLearn
        '
        Me.mnuResetSelfLearn.Name = "mnuResetSelfLearn"
        Me.mnuResetSelfLearn.Size = New System.Drawing.Size(152, 22)
        Me.mnuResetSelfLearn.Text = "Reset"
        '
        'mnuSettings
        '
        Me.mnuSettings.Image = Global.talneNor.My.Resources.Resources.PROP
        Me.mnuSettings.Name = "mnuSettings"
        Me.mnuSettings.Size = New System.Drawing.Size(152, 22)
        Me.mnuSettings.Text = "Edit Settings"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(149, 6)
        '
        'mnuApplySelfLearn
        '
        Me.mnuApplySelfLearn.Enabled = False
        Me.mnuApplySelfLearn.Name = "mnuApplySelfLearn"
        Me.mnuApplySelfLearn.Size = New System.Drawing.Size(152, 22)
        Me.mnuApplySelfLearn.Text = "Apply"
        '
        'EditComms
        '
        Me.EditComms.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNewTemplate, Me.mnuSaveTemplate, Me.mnuSaveTemplateAs, Me.ToolStripSeparator58, Me.mnuAddChannel, Me.mnuSetAlarm, Me.mnuRawData, Me.ToolStripSeparator40, Me.mnuSelectFont, Me.mnuShowGrid, Me.ToolStripSeparator56, Me.mnuDeleteChannel})
        Me.EditComms.Name = "ContextMenuStrip1"
        Me.EditComms.Size = New System.Drawing.Size(156, 220)
        '
        'mnuNewTemplate
        '
        Me.mnuNewTemplate.Name = "mnuNewTemplate"
        Me.mnuNewTemplate.Size = New System.Drawing.Size(155, 22)
        Me.mnuNewTemplate.Text = "New Folder"
        '
        'mnuSaveTemplate
        '
        Me.mnuSaveTemplate.Image = Global.talneNor.My.Resources.Resources.save
        Me.mnuSaveTemplate.Name = "mnuSaveTemplate"
        Me.mnuSaveTemplate.Size = New System.Drawing.Size(155, 22)
        Me.mnuSaveTemplate.Text = "Save"
        '
        'mnuSaveTemplateAs
        '
        Me.mnuSaveTemplateAs.Name = "mnuSaveTemplateAs"
        Me.mnuSaveTemplateAs.Size = New System.Drawing.Size(155, 22)
        Me.mnuSaveTemplateAs.Text = "Save As .."
        '
        'ToolStripSeparator58
        '
        Me.ToolStripSeparator58.Name = "ToolStripSeparator58"
        Me.ToolStripSeparator58.Size = New System.Drawing.Size(152, 6)
        '
        'mnuAddChannel
        '
        Me.mnuAddChannel.Image = Global.talneNor.My.Resources.Resources.chladd
        Me.mnuAddChannel.Name = "mnuAddChannel"
        Me.mnuAddChannel.Size = New System.Drawing.Size(155, 22)
        Me.mnuAddChannel.Text = "Add Channel"
        '
        'mnuSetAlarm
        '
        Me.mnuSetAlarm.Name = "mnuSetAlarm"
        Me.mnuSetAlarm.Size = New System.Drawing.Size(155, 22)
        Me.mnuSetAlarm.Text = "Set Alarm"
        '
        'mnuRawData
        '
        Me.mnuRawData.Name = "mnuRawData"
        Me.mnuRawData.Size = New System.Drawing.Size(155, 22)
        Me.mnuRawData.Text = "Show Raw Data"
        '
        'ToolStripSeparator40
        '
        Me.ToolStripSeparator40.Name = "ToolStripSeparator40"
        Me.ToolStripSeparator40.Size = New System.Drawing.Size(152, 6)
        '
        'mnuSelectFont
        '
        Me.mnuSelectFont.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSmall, Me.mnuMedium, Me.mnuLarge, Me.mnuExtraLarge})
        Me.mnuSelectFont.Name = "mnuSelectFont"
        Me.mnuSelectFont.Size = New System.Drawing.Size(155, 22)
        Me.mnuSelectFont.Text = "Select Font"
        '
        'mnuSmall
        '
        Me.mnuSmall.Name = "mnuSmall"
        Me.mnuSmall.Size = New System.Drawing.Size(132, 22)
        Me.mnuSmall.Tag = "0"
        Me.mnuSmall.Text = "Small"
        '
        'mnuMedium
        '
        Me.mnuMedium.Name = "mnuMedium"
        Me.mnuMedium.Size = New System.Drawing.Size(132, 22)
        Me.mnuMedium.Tag = "1"
        Me.mnuMedium.Text = "Medium"
        '
        'mnuLarge
        '
        Me.mnuLarge.Name = "mnuLarge"
        Me.mnuLarge.Size = New System.Drawing.Size(132, 22)
        Me.mnuLarge.Tag = "2"
        Me.mnuLarge.Text = "Large"
        '
        'mnuExtraLarge
        '
        Me.mnuExtraLarge.Name = "mnuExtraLarge"
        Me.mnuExtraLarge.Size = New System.Drawing.Size(132, 22)
        Me.mnuExtraLarge.Tag = "3"
        Me.mnuExtraLarge.Text = "Extra Large"
        '
        'mnuShowGrid
        '
        Me.mnuShowGrid.Image = Global.talneNor.My.Resources.Resources.print_setup
        Me.mnuShowGrid.Name = "mnuShowGrid"
        Me.mnuShowGrid.Size = New System.Drawing.Size(155, 22)
        Me.mnuShowGrid.Text = "Show Grid"
        '
        'ToolStripSeparator56
        '
        Me.ToolStripSeparator56.Name = "ToolStripSeparator56"
        Me.ToolStripSeparator56.Size = New System.Drawing.Size(152, 6)
        '
        'mnuDeleteChannel
        '
        Me.mnuDeleteChannel.Image = Global.talneNor.My.Resources.Resources.delete
        Me.mnuDeleteChannel.Name = "mnuDeleteChannel"
        Me.mnuDeleteChannel.Size = New System.Drawing.Size(155, 22)
        Me.mnuDeleteChannel.Text = "Delete"
        '
        'ImageList3
        '
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList3.Images.SetKeyName(0, "DIGITAL.ico")
        Me.ImageList3.Images.SetKeyName(1, "Accel.ico")
        Me.ImageList3.Images.SetKeyName(2, "add-lap.ico")
        Me.ImageList3.Images.SetKeyName(3, "Car.ico")
        Me.ImageList3.Images.SetKeyName(4, "DCMotor.ico")
        Me.ImageList3.Images.SetKeyName(5, "DIGITAL.ico")
        Me.ImageList3.Images.SetKeyName(6, "gear.ico")
        Me.ImageList3.Images.SetKeyName(7, "INJECTOR.ico")
        Me.ImageList3.Images.SetKeyName(8, "Lambda.ico")
        Me.ImageList3.Images.SetKeyName(9, "math.ico")
        Me.ImageList3.Images.SetKeyName(10, "Nitrous.ico")
        Me.ImageList3.Images.SetKeyName(11, "Root.ico")
        Me.ImageList3.Images.SetKeyName(12, "Sensor.ico")
        Me.ImageList3.Images.SetKeyName(13, "services.ico")
        Me.ImageList3.Images.SetKeyName(14, "Spark.ico")
        Me.ImageList3.Images.SetKeyName(15, "TPS.ico")
        Me.ImageList3.Images.SetKeyName(16, "Vanos.ico")
        Me.ImageList3.Images.SetKeyName(17, "battery.ico")
        Me.ImageList3.Images.SetKeyName(18, "bargraph.ico")
        Me.ImageList3.Images.SetKeyName(19, "PDU.ico")
        Me.ImageList3.Images.SetKeyName(20, "Turbo.ico")
        Me.ImageList3.Images.SetKeyName(21, "insert.ico")
        '
        'FillGraph
        '
        Me.FillGraph.Image = CType(resources.GetObject("FillGraph.Image"), System.Drawing.Image)
        Me.FillGraph.Name = "FillGraph"
        Me.FillGraph.Size = New System.Drawing.Size(155, 22)
        Me.FillGraph.Text = "Fill Range"
        '
        'InterpolateGraph
        '
        Me.InterpolateGraph.Image = CType(resources.GetObject("InterpolateGraph.Image"), System.Drawing.Image)
        Me.InterpolateGraph.Name = "InterpolateGraph"
        Me.InterpolateGraph.Size = New System.Drawing.Size(155, 22)
        Me.InterpolateGraph.Text = "Interpolate"
        '
        'frmMDIForm
        '
        Me.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.ClientSize = New System.Drawing.Size(1315, 621)
        Me.Controls.Add(Me.splitMain)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.stbComms)
        Me.IsMdiContainer = True
        Me.Location = New System.Drawing.Point(47, 111)
        Me.Name = "frmMDIForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "0"
        Me.Text = "System Editor"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tabMaps.ResumeLayout(False)
        Me.mnuGraphs.ResumeLayout(False)
        Me.stbComms.ResumeLayout(False)
        Me.stbComms.PerformLayout()
        Me.OpenFile.ResumeLayout(False)
        Me.OpenGroup.ResumeLayout(False)
        Me.EditMaps.ResumeLayout(False)
        Me.EditConstants.ResumeLayout(False)
        Me.splitMain.Panel1.ResumeLayout(False)
        Me.splitMain.Panel2.ResumeLayout(False)
        CType(Me.splitMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitMain.ResumeLayout(False)
        Me.SplitFolder.Panel1.ResumeLayout(False)
        Me.SplitFolder.Panel1.PerformLayout()
        Me.SplitFolder.Panel2.ResumeLayout(False)
        CType(Me.SplitFolder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitFolder.ResumeLayout(False)
        Me.stbFiles.ResumeLayout(False)
        Me.stbFiles.PerformLayout()
        CType(Me.DGFolder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitMaps.Panel1.ResumeLayout(False)
        Me.splitMaps.Panel2.ResumeLayout(False)
        CType(Me.splitMaps, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitMaps.ResumeLayout(False)
        Me.SplitControls.Panel1.ResumeLayout(False)
        Me.SplitControls.Panel1.PerformLayout()
        Me.SplitControls.Panel2.ResumeLayout(False)
        Me.SplitControls.Panel2.PerformLayout()
        CType(Me.SplitControls, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitControls.ResumeLayout(False)
        CType(Me.picMap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGMaps, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbsViews.ResumeLayout(False)
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.tabBottom.ResumeLayout(False)
        Me.tabMessage.ResumeLayout(False)
        Me.Messages.ResumeLayout(False)
        Me.ssMessage.ResumeLayout(False)
        Me.ssMessage.PerformLayout()
        Me.tabDiags.ResumeLayout(False)
        Me.Diagnostics.ResumeLayout(False)
        Me.ssDiagnostics.ResumeLayout(False)
        Me.ssDiagnostics.PerformLayout()
        Me.tabLambda.ResumeLayout(False)
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ssLambda.ResumeLayout(False)
        Me.ssLambda.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.tabADC.ResumeLayout(False)
        Me.ssADCMonitor.ResumeLayout(False)
        Me.ssADCMonitor.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.tabFlags.ResumeLayout(False)
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.tabMemory.ResumeLayout(False)
        Me.mnuMemory.ResumeLayout(False)
        Me.ssAddress.ResumeLayout(False)
        Me.ssAddress.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.BlockEdit.ResumeLayout(False)
        Me.EditGraph.ResumeLayout(False)
        Me.EditGrid.ResumeLayout(False)
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GraphEdit.ResumeLayout(False)
        Me.SelfEdit.ResumeLayout(False)
        Me.EditComms.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
