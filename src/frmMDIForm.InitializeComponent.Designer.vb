Partial Friend Class frmMDIForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMDIForm))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tabMaps = New System.Windows.Forms.TabControl
        Me.mnuGraphs = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuGraphSave = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator35 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuGraphClose = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGraphCloseAllenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator36 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuGraphPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.AlmTimer = New System.Windows.Forms.Timer(Me.components)
        Me.stbComms = New System.Windows.Forms.StatusStrip
        Me.stbComms1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.stbComms2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.stbComms3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.stbComms4 = New System.Windows.Forms.ToolStripStatusLabel
        Me.stbComms5 = New System.Windows.Forms.ToolStripStatusLabel
        Me.stbComms6 = New System.Windows.Forms.ToolStripStatusLabel
        Me.stbComms7 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.CMDialog1Open = New System.Windows.Forms.OpenFileDialog
        Me.CMDialog1Save = New System.Windows.Forms.SaveFileDialog
        Me.CMDialog1Color = New System.Windows.Forms.ColorDialog
        Me.OpenFile = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAddFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReplaceFile = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSaveFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSaveFileAs_2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator52 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuProperties = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEditComments = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuDeleteFile = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenGroup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuOpenGroup = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCopyGroup = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPasteGroup = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuProtectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator59 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCloseGroup = New System.Windows.Forms.ToolStripMenuItem
        Me.EditMaps = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuOpenMaps = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCopyMap = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPasteMap = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuMapSecurity = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator49 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCloseMap = New System.Windows.Forms.ToolStripMenuItem
        Me.EditConstants = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuOpenConstant = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCopyConst = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPasteConst = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuConstantSecurity = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator50 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCloseConst = New System.Windows.Forms.ToolStripMenuItem
        Me.splitMain = New System.Windows.Forms.SplitContainer
        Me.SplitFolder = New System.Windows.Forms.SplitContainer
        Me.tvwMaps = New System.Windows.Forms.TreeView
        Me.stbFiles = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.cboFiles = New System.Windows.Forms.ComboBox
        Me.DGFolder = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.splitMaps = New System.Windows.Forms.SplitContainer
        Me.SplitControls = New System.Windows.Forms.SplitContainer
        Me.lblImport = New System.Windows.Forms.Label
        Me.lblToolTip = New System.Windows.Forms.Label
        Me.picMap = New System.Windows.Forms.PictureBox
        Me.DGMaps = New System.Windows.Forms.DataGridView
        Me.XColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tbsViews = New System.Windows.Forms.TabControl
        Me.tabControl1 = New System.Windows.Forms.TabPage
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton19 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton20 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator45 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton21 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton22 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton23 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator46 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton24 = New System.Windows.Forms.ToolStripButton
        Me.tabBottom = New System.Windows.Forms.TabControl
        Me.tabMessage = New System.Windows.Forms.TabPage
        Me.lstMessages = New System.Windows.Forms.ListBox
        Me.Messages = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCopyMessage = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSelectMessage = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuClearMessage = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelpMessage = New System.Windows.Forms.ToolStripMenuItem
        Me.ssMessage = New System.Windows.Forms.StatusStrip
        Me.ssMessage1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.tabDiags = New System.Windows.Forms.TabPage
        Me.lvwDiagnostics = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.Diagnostics = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuResetDiagnostics = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrintDiags = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuClearResets = New System.Windows.Forms.ToolStripMenuItem
        Me.ssDiagnostics = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.tabLambda = New System.Windows.Forms.TabPage
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.txtL2 = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtL1 = New System.Windows.Forms.TextBox
        Me.ssLambda = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.lblLambda6 = New System.Windows.Forms.Label
        Me.lblLambda5 = New System.Windows.Forms.Label
        Me.lblLambda4 = New System.Windows.Forms.Label
        Me.lblLambda3 = New System.Windows.Forms.Label
        Me.lblLambda2 = New System.Windows.Forms.Label
        Me.lblLambda1 = New System.Windows.Forms.Label
        Me.cmdLambda = New System.Windows.Forms.Button
        Me.tabADC = New System.Windows.Forms.TabPage
        Me.ssADCMonitor = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.opt10Bit = New System.Windows.Forms.RadioButton
        Me.opt8Bit = New System.Windows.Forms.RadioButton
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblData = New System.Windows.Forms.Label
        Me.cboChannel = New System.Windows.Forms.ComboBox
        Me.tabFlags = New System.Windows.Forms.TabPage
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.cmdFlag10_7 = New System.Windows.Forms.Button
        Me.cmdFlag10_6 = New System.Windows.Forms.Button
        Me.cmdFlag10_5 = New System.Windows.Forms.Button
        Me.cmdFlag10_4 = New System.Windows.Forms.Button
        Me.cmdFlag10_3 = New System.Windows.Forms.Button
        Me.cmdFlag10_2 = New System.Windows.Forms.Button
        Me.cmdFlag10_1 = New System.Windows.Forms.Button
        Me.cmdFlag10_0 = New System.Windows.Forms.Button
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.cmdFlag9_7 = New System.Windows.Forms.Button
        Me.cmdFlag9_6 = New System.Windows.Forms.Button
        Me.cmdFlag9_5 = New System.Windows.Forms.Button
        Me.cmdFlag9_4 = New System.Windows.Forms.Button
        Me.cmdFlag9_3 = New System.Windows.Forms.Button
        Me.cmdFlag9_2 = New System.Windows.Forms.Button
        Me.cmdFlag9_1 = New System.Windows.Forms.Button
        Me.cmdFlag9_0 = New System.Windows.Forms.Button
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.cmdFlag8_7 = New System.Windows.Forms.Button
        Me.cmdFlag8_6 = New System.Windows.Forms.Button
        Me.cmdFlag8_5 = New System.Windows.Forms.Button
        Me.cmdFlag8_4 = New System.Windows.Forms.Button
        Me.cmdFlag8_3 = New System.Windows.Forms.Button
        Me.cmdFlag8_2 = New System.Windows.Forms.Button
        Me.cmdFlag8_1 = New System.Windows.Forms.Button
        Me.cmdFlag8_0 = New System.Windows.Forms.Button
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.cmdFlag7_7 = New System.Windows.Forms.Button
        Me.cmdFlag7_6 = New System.Windows.Forms.Button
        Me.cmdFlag7_5 = New System.Windows.Forms.Button
        Me.cmdFlag7_4 = New System.Windows.Forms.Button
        Me.cmdFlag7_3 = New System.Windows.Forms.Button
        Me.cmdFlag7_2 = New System.Windows.Forms.Button
        Me.cmdFlag7_1 = New System.Windows.Forms.Button
        Me.cmdFlag7_0 = New System.Windows.Forms.Button
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.cmdFlag6_7 = New System.Windows.Forms.Button
        Me.cmdFlag6_6 = New System.Windows.Forms.Button
        Me.cmdFlag6_5 = New System.Windows.Forms.Button
        Me.cmdFlag6_4 = New System.Windows.Forms.Button
        Me.cmdFlag6_3 = New System.Windows.Forms.Button
        Me.cmdFlag6_2 = New System.Windows.Forms.Button
        Me.cmdFlag6_1 = New System.Windows.Forms.Button
        Me.cmdFlag6_0 = New System.Windows.Forms.Button
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.cmdFlag5_7 = New System.Windows.Forms.Button
        Me.cmdFlag5_6 = New System.Windows.Forms.Button
        Me.cmdFlag5_5 = New System.Windows.Forms.Button
        Me.cmdFlag5_4 = New System.Windows.Forms.Button
        Me.cmdFlag5_3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.cmdFlag5_2 = New System.Windows.Forms.Button
        Me.cmdFlag5_1 = New System.Windows.Forms.Button
        Me.cmdFlag5_0 = New System.Windows.Forms.Button
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.cmdFlag4_7 = New System.Windows.Forms.Button
        Me.cmdFlag4_6 = New System.Windows.Forms.Button
        Me.cmdFlag4_5 = New System.Windows.Forms.Button
        Me.cmdFlag4_4 = New System.Windows.Forms.Button
        Me.cmdFlag4_3 = New System.Windows.Forms.Button
        Me.cmdFlag4_2 = New System.Windows.Forms.Button
        Me.cmdFlag4_1 = New System.Windows.Forms.Button
        Me.cmdFlag4_0 = New System.Windows.Forms.Button
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.cmdFlag3_7 = New System.Windows.Forms.Button
        Me.cmdFlag3_6 = New System.Windows.Forms.Button
        Me.cmdFlag3_5 = New System.Windows.Forms.Button
        Me.cmdFlag3_4 = New System.Windows.Forms.Button
        Me.cmdFlag3_3 = New System.Windows.Forms.Button
        Me.cmdFlag3_2 = New System.Windows.Forms.Button
        Me.cmdFlag3_1 = New System.Windows.Forms.Button
        Me.cmdFlag3_0 = New System.Windows.Forms.Button
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.cmdFlag2_7 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.cmdFlag2_6 = New System.Windows.Forms.Button
        Me.cmdFlag2_5 = New System.Windows.Forms.Button
        Me.cmdFlag2_4 = New System.Windows.Forms.Button
        Me.cmdFlag2_3 = New System.Windows.Forms.Button
        Me.cmdFlag2_2 = New System.Windows.Forms.Button
        Me.cmdFlag2_1 = New System.Windows.Forms.Button
        Me.cmdFlag2_0 = New System.Windows.Forms.Button
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.cmdFlag1_7 = New System.Windows.Forms.Button
        Me.cmdFlag1_6 = New System.Windows.Forms.Button
        Me.cmdFlag1_5 = New System.Windows.Forms.Button
        Me.cmdFlag1_4 = New System.Windows.Forms.Button
        Me.cmdFlag1_3 = New System.Windows.Forms.Button
        Me.cmdFlag1_2 = New System.Windows.Forms.Button
        Me.cmdFlag1_1 = New System.Windows.Forms.Button
        Me.cmdFlag1_0 = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.cmdFlag0_7 = New System.Windows.Forms.Button
        Me.cmdFlag0_6 = New System.Windows.Forms.Button
        Me.cmdFlag0_5 = New System.Windows.Forms.Button
        Me.cmdFlag0_4 = New System.Windows.Forms.Button
        Me.cmdFlag0_3 = New System.Windows.Forms.Button
        Me.cmdFlag0_2 = New System.Windows.Forms.Button
        Me.cmdFlag0_1 = New System.Windows.Forms.Button
        Me.cmdFlag0_0 = New System.Windows.Forms.Button
        Me.tabMemory = New System.Windows.Forms.TabPage
        Me.lstData = New System.Windows.Forms.ListBox
        Me.mnuMemory = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCopyList = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator33 = New System.Windows.Forms.ToolStripSeparator
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ssAddress = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cboBlockWR = New System.Windows.Forms.ComboBox
        Me.txtData = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmdWrite = New System.Windows.Forms.Button
        Me.txtWrite = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cboBlockRD = New System.Windows.Forms.ComboBox
        Me.cmdRead = New System.Windows.Forms.Button
        Me.txtRead = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.stbFiles1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.BlockEdit = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuBlockCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBlockPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuMultiply = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFillRange = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOffset = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuInterpolate = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuVertical = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHorizontal = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCorner = New System.Windows.Forms.ToolStripMenuItem
        Me.EditGraph = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuNumericMode = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBreakpts = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuImportData = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSmoothGraph = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEditingKeys = New System.Windows.Forms.ToolStripMenuItem
        Me.IncrementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DecrementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator62 = New System.Windows.Forms.ToolStripSeparator
        Me.MoveCursorLeftToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MoveCursorRightToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator63 = New System.Windows.Forms.ToolStripSeparator
        Me.MoveCellToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MoverCellRightToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator65 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuRunSimulation = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRealTime = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHalfSpeed = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuQtrSpeed = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator66 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuStopSimulation = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCloseMaps = New System.Windows.Forms.ToolStripMenuItem
        Me.EditGrid = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuShowGraphic = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBreakpointsG = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuRunGridSimulation = New System.Windows.Forms.ToolStripMenuItem
        Me.RealTimeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HalfSpeedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.QtrSpeedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator68 = New System.Windows.Forms.ToolStripSeparator
        Me.StopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator67 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCloseGrid = New System.Windows.Forms.ToolStripMenuItem
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAddFiles = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReplaceFiles = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepSave = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSaveFiles = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSaveAs = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepWork = New System.Windows.Forms.ToolStripSeparator
        Me.mnuConnectECU = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSynchronizeMap = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuWorkOffline = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepOptions = New System.Windows.Forms.ToolStripSeparator
        Me.mnuRegisterECU = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepPass = New System.Windows.Forms.ToolStripSeparator
        Me.mnuPort = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLogin = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPassword = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepPrint = New System.Windows.Forms.ToolStripSeparator
        Me.mnuPrintSetup = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepExit = New System.Windows.Forms.ToolStripSeparator
        Me.mnuRecentFiles = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuR0 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuR1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuR2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuR3 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuR4 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuR5 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuR6 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuR7 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuR8 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuR9 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator42 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLogger = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDownload = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuStopDownload = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAutoDownload = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuProtectData = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepInit = New System.Windows.Forms.ToolStripSeparator
        Me.mnuLoggingTable = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOutingData = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepSendC = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSendConfig = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExtractConfig = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSessionData = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuConfig = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuECUChannels = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCANChannels = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuXWEDigitals = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSensorCalibrator = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator44 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuComments = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuUnits = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuImperial = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMetric = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCustom = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator
        Me.FuelTypeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGasoline = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMethanol = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAxisInBits = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuQuickTPS = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepAlarm = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSystemAlarms = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDashSetup = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLEDDash = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLCDDash = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepTelem = New System.Windows.Forms.ToolStripSeparator
        Me.mnuTelemetry = New System.Windows.Forms.ToolStripMenuItem
        Me.CANBUSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuKBits250 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuKBits500 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator37 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuMBits1000 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTools = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExtractMap = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCompareMap = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuExport = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuToServer = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator
        Me.SetupFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTestInternetConnection = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepEditCom = New System.Windows.Forms.ToolStripSeparator
        Me.mnuProperties2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCompare = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepCR = New System.Windows.Forms.ToolStripSeparator
        Me.mnuMapping = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCopyRight = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuWriteCell = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepTrim = New System.Windows.Forms.ToolStripSeparator
        Me.mnuGobalAdd = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGlobalSubtract = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGlobalReset = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepO = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAdjustCellUp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAdjustCellDown = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator57 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuMoveBreakpointLeft = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMoveBreakpointRight = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepLambda = New System.Windows.Forms.ToolStripSeparator
        Me.mnuShowEditedCells = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuActiveCursor = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator41 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuScanForBTDevices = New System.Windows.Forms.ToolStripMenuItem
        Me.ConnectBT = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAutoConnect = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator54 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuDisconnectBT = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReports = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExcelReports = New System.Windows.Forms.ToolStripMenuItem
        Me.CustomizeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator61 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuNitrousSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuShiftControl = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuChassisControl = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator53 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuRefreshReports = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator48 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuNitrousCalculator = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSetupSheet = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDensityAltitude = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator51 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuImportBinary = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator64 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCloseReports = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSyscon = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFlashLoader = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReadFlashFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepEdel = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFlashR1z = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFlashR1zMap = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFlashR1zFirmware = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator39 = New System.Windows.Forms.ToolStripSeparator
        Me.ExtractR1Map = New System.Windows.Forms.ToolStripMenuItem
        Me.ExtractCompareToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepExtract = New System.Windows.Forms.ToolStripSeparator
        Me.mnuInitializeECU = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuConfigureRN42 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuClearFuel = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuResetClock = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator43 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuUSACMonitor = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFTDISettings = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator60 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCalculator = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSystemTestMode = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator31 = New System.Windows.Forms.ToolStripSeparator
        Me.ChangeSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuWindow = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRestoreAll = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLockLayout = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator34 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCloseWindow = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCloseAll = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepList = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuContents = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuIndex = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSearch = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepReg = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCheckForUpdates = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEmailSupport = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSepAbout = New System.Windows.Forms.ToolStripSeparator
        Me.mnuLicenseStatus = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPurchaseProduct = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator55 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuGoogleRemote = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator38 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton18 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton27 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton26 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton25 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton17 = New System.Windows.Forms.ToolStripButton
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.GraphEdit = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuMultiplyGraph = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFillGraph = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOffsetGraph = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuInterpolateGraph = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuVerticalGraph = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHorizontalGraph = New System.Windows.Forms.ToolStripMenuItem
        Me.CornerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.SelfEdit = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuRefresh = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator47 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCopySelfLearn = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteSelfLearn = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSelfActiveCursor = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator32 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuResetSelfLearn = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuApplySelfLearn = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument
        Me.BTimer = New System.Windows.Forms.Timer(Me.components)
        Me.EditComms = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuNewTemplate = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSaveTemplate = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSaveTemplateAs = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator58 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAddChannel = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSetAlarm = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRawData = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator40 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSelectFont = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSmall = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMedium = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLarge = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExtraLarge = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuShowGrid = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator56 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuDeleteChannel = New System.Windows.Forms.ToolStripMenuItem
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.FillGraph = New System.Windows.Forms.ToolStripMenuItem
        Me.InterpolateGraph = New System.Windows.Forms.ToolStripMenuItem
        Me.tabMaps.SuspendLayout()
        Me.mnuGraphs.SuspendLayout()
        Me.stbComms.SuspendLayout()
        Me.OpenFile.SuspendLayout()
        Me.OpenGroup.SuspendLayout()
        Me.EditMaps.SuspendLayout()
        Me.EditConstants.SuspendLayout()
        CType(Me.splitMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitMain.Panel1.SuspendLayout()
        Me.splitMain.Panel2.SuspendLayout()
        Me.splitMain.SuspendLayout()
        CType(Me.SplitFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitFolder.Panel1.SuspendLayout()
        Me.SplitFolder.Panel2.SuspendLayout()
        Me.SplitFolder.SuspendLayout()
        Me.stbFiles.SuspendLayout()
        CType(Me.DGFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.splitMaps, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitMaps.Panel1.SuspendLayout()
        Me.splitMaps.Panel2.SuspendLayout()
        Me.splitMaps.SuspendLayout()
        CType(Me.SplitControls, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitControls.Panel1.SuspendLayout()
        Me.SplitControls.Panel2.SuspendLayout()
        Me.SplitControls.SuspendLayout()
        CType(Me.picMap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGMaps, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbsViews.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.tabBottom.SuspendLayout()
        Me.tabMessage.SuspendLayout()
        Me.Messages.SuspendLayout()
        Me.ssMessage.SuspendLayout()
        Me.tabDiags.SuspendLayout()
        Me.Diagnostics.SuspendLayout()
        Me.ssDiagnostics.SuspendLayout()
        Me.tabLambda.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.ssLambda.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.tabADC.SuspendLayout()
        Me.ssADCMonitor.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.tabFlags.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.tabMemory.SuspendLayout()
        Me.mnuMemory.SuspendLayout()
        Me.ssAddress.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.BlockEdit.SuspendLayout()
        Me.EditGraph.SuspendLayout()
        Me.EditGrid.SuspendLayout()
        Me.MainMenu1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.GraphEdit.SuspendLayout()
        Me.SelfEdit.SuspendLayout()
        Me.EditComms.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabMaps
        '
        Me.tabMaps.ContextMenuStrip = Me.mnuGraphs
        Me.tabMaps.Controls.Add(Me.TabPage1)
        Me.tabMaps.Dock = System.Windows.Forms.DockStyle.Top
        Me.tabMaps.ImageList = Me.ImageList2
        Me.tabMaps.ItemSize = New System.Drawing.Size(42, 18)
        Me.tabMaps.Location = New System.Drawing.Point(0, 0)
        Me.tabMaps.Name = "tabMaps"
        Me.tabMaps.SelectedIndex = 0
        Me.tabMaps.Size = New System.Drawing.Size(806, 22)
        Me.tabMaps.TabIndex = 13
        '
        'mnuGraphs
        '
        Me.mnuGraphs.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGraphSave, Me.ToolStripSeparator35, Me.mnuGraphClose, Me.mnuGraphCloseAllenuItem, Me.ToolStripSeparator36, Me.mnuGraphPrint})
        Me.mnuGraphs.Name = "mnuGraphs"
        Me.mnuGraphs.Size = New System.Drawing.Size(189, 104)
        '
        'mnuGraphSave
        '
        Me.mnuGraphSave.Image = My.Resources.Resources.save
        Me.mnuGraphSave.Name = "mnuGraphSave"
        Me.mnuGraphSave.Size = New System.Drawing.Size(188, 22)
        Me.mnuGraphSave.Text = "Save Image"
        '
        'ToolStripSeparator35
        '
        Me.ToolStripSeparator35.Name = "ToolStripSeparator35"
        Me.ToolStripSeparator35.Size = New System.Drawing.Size(185, 6)
        '
        'mnuGraphClose
        '
        Me.mnuGraphClose.Name = "mnuGraphClose"
        Me.mnuGraphClose.Size = New System.Drawing.Size(188, 22)
        Me.mnuGraphClose.Text = "Close Window"
        '
        'mnuGraphCloseAllenuItem
        '
        Me.mnuGraphCloseAllenuItem.Name = "mnuGraphCloseAllenuItem"
        Me.mnuGraphCloseAllenuItem.Size = New System.Drawing.Size(188, 22)
        Me.mnuGraphCloseAllenuItem.Text = "Close All but this One"
        '
        'ToolStripSeparator36
        '
        Me.ToolStripSeparator36.Name = "ToolStripSeparator36"
        Me.ToolStripSeparator36.Size = New System.Drawing.Size(185, 6)
        '
        'mnuGraphPrint
        '
        Me.mnuGraphPrint.Image = My.Resources.Resources.print
        Me.mnuGraphPrint.Name = "mnuGraphPrint"
        Me.mnuGraphPrint.Size = New System.Drawing.Size(188, 22)
        Me.mnuGraphPrint.Text = "Print"
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(798, 0)
        Me.TabPage1.TabIndex = 0
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.White
        Me.ImageList2.Images.SetKeyName(0, "Root.ico")
        Me.ImageList2.Images.SetKeyName(1, "Car.ico")
        Me.ImageList2.Images.SetKeyName(2, "Fuel Injection")
        Me.ImageList2.Images.SetKeyName(3, "Spark Advance")
        Me.ImageList2.Images.SetKeyName(4, "Boost Control")
        Me.ImageList2.Images.SetKeyName(5, "Lambda Control")
        Me.ImageList2.Images.SetKeyName(6, "Idle Speed")
        Me.ImageList2.Images.SetKeyName(7, "Sensor Calibration")
        Me.ImageList2.Images.SetKeyName(8, "Correction Tables")
        Me.ImageList2.Images.SetKeyName(9, "Accel / Decel")
        Me.ImageList2.Images.SetKeyName(10, "System Constants")
        Me.ImageList2.Images.SetKeyName(11, "VANOS Control")
        Me.ImageList2.Images.SetKeyName(12, "Traction Control")
        Me.ImageList2.Images.SetKeyName(13, "DC Motor")
        Me.ImageList2.Images.SetKeyName(14, "Nitrous Functions")
        Me.ImageList2.Images.SetKeyName(15, "Engine Protection")
        Me.ImageList2.Images.SetKeyName(16, "")
        Me.ImageList2.Images.SetKeyName(17, "")
        Me.ImageList2.Images.SetKeyName(18, "2DMap.ico")
        Me.ImageList2.Images.SetKeyName(19, "3DMap.ico")
        Me.ImageList2.Images.SetKeyName(20, "constant.ico")
        Me.ImageList2.Images.SetKeyName(21, "Control.ico")
        Me.ImageList2.Images.SetKeyName(22, "add-lap.ico")
        Me.ImageList2.Images.SetKeyName(23, "Library.ico")
        Me.ImageList2.Images.SetKeyName(24, "Group.ico")
        Me.ImageList2.Images.SetKeyName(25, "Sensor.ico")
        Me.ImageList2.Images.SetKeyName(26, "Launch Control")
        Me.ImageList2.Images.SetKeyName(27, "Shift Control")
        Me.ImageList2.Images.SetKeyName(28, "Chassis Functions")
        Me.ImageList2.Images.SetKeyName(29, "Security")
        Me.ImageList2.Images.SetKeyName(30, "Wheelie Control")
        Me.ImageList2.Images.SetKeyName(31, "Blower Injection")
        Me.ImageList2.Images.SetKeyName(32, "Gear Shift Corrections")
        Me.ImageList2.Images.SetKeyName(33, "Expansion Module")
        Me.ImageList2.Images.SetKeyName(34, "Dash Control")
        '
        'AlmTimer
        '
        Me.AlmTimer.Interval = 1000
        '
        'stbComms
        '
        Me.stbComms.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stbComms.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stbComms1, Me.stbComms2, Me.stbComms3, Me.stbComms4, Me.stbComms5, Me.stbComms6, Me.stbComms7})
        Me.stbComms.Location = New System.Drawing.Point(0, 598)
        Me.stbComms.Name = "stbComms"
        Me.stbComms.Size = New System.Drawing.Size(1315, 23)
        Me.stbComms.TabIndex = 2
        '
        'stbComms1
        '
        Me.stbComms1.AutoSize = False
        Me.stbComms1.BackColor = System.Drawing.SystemColors.Control
        Me.stbComms1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.stbComms1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stbComms1.Margin = New System.Windows.Forms.Padding(0)
        Me.stbComms1.Name = "stbComms1"
        Me.stbComms1.Size = New System.Drawing.Size(150, 23)
        Me.stbComms1.Text = "For Help, press F1"
        Me.stbComms1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'stbComms2
        '
        Me.stbComms2.AutoSize = False
        Me.stbComms2.BackColor = System.Drawing.SystemColors.Control
        Me.stbComms2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.stbComms2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stbComms2.Margin = New System.Windows.Forms.Padding(0)
        Me.stbComms2.Name = "stbComms2"
        Me.stbComms2.Size = New System.Drawing.Size(850, 23)
        Me.stbComms2.Spring = True
        Me.stbComms2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'stbComms3
        '
        Me.stbComms3.AutoSize = False
        Me.stbComms3.BackColor = System.Drawing.SystemColors.Control
        Me.stbComms3.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.stbComms3.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.stbComms3.Name = "stbComms3"
        Me.stbComms3.Size = New System.Drawing.Size(100, 18)
        Me.stbComms3.Text = "Connected"
        '
        'stbComms4
        '
        Me.stbComms4.AutoSize = False
        Me.stbComms4.BackColor = System.Drawing.SystemColors.Control
        Me.stbComms4.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.stbComms4.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.stbComms4.Name = "stbComms4"
        Me.stbComms4.Size = New System.Drawing.Size(100, 18)
        Me.stbComms4.Text = "Work Offline"
        '
        'stbComms5
        '
        Me.stbComms5.AutoSize = False
        Me.stbComms5.BackColor = System.Drawing.SystemColors.Control
        Me.stbComms5.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.stbComms5.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.stbComms5.Name = "stbComms5"
        Me.stbComms5.Size = New System.Drawing.Size(100, 18)
        Me.stbComms5.Text = "Closed Loop"
        '
        'stbComms6
        '
        Me.stbComms6.AutoSize = False
        Me.stbComms6.BackColor = System.Drawing.SystemColors.Control
        Me.stbComms6.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.stbComms6.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.stbComms6.Name = "stbComms6"
        Me.stbComms6.Size = New System.Drawing.Size(100, 18)
        Me.stbComms6.Text = "Active Cursor"
        '
        'stbComms7
        '
        Me.stbComms7.AutoSize = False
        Me.stbComms7.BackColor = System.Drawing.SystemColors.Control
        Me.stbComms7.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.stbComms7.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.stbComms7.Name = "stbComms7"
        Me.stbComms7.Size = New System.Drawing.Size(100, 18)
        Me.stbComms7.Text = "Auto BT"
        '
        'OpenFile
        '
        Me.OpenFile.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddFile, Me.mnuReplaceFile, Me.ToolStripSeparator1, Me.mnuSaveFile, Me.mnuSaveFileAs_2, Me.ToolStripSeparator52, Me.mnuProperties, Me.mnuEditComments, Me.ToolStripSeparator2, Me.mnuDeleteFile})
        Me.OpenFile.Name = "ContextMenuStrip1"
        Me.OpenFile.Size = New System.Drawing.Size(157, 176)
        '
        'mnuAddFile
        '
        Me.mnuAddFile.Image = CType(resources.GetObject("mnuAddFile.Image"), System.Drawing.Image)
        Me.mnuAddFile.Name = "mnuAddFile"
        Me.mnuAddFile.Size = New System.Drawing.Size(156, 22)
        Me.mnuAddFile.Text = "&Add File"
        '
        'mnuReplaceFile
        '
        Me.mnuReplaceFile.Name = "mnuReplaceFile"
        Me.mnuReplaceFile.Size = New System.Drawing.Size(156, 22)
        Me.mnuReplaceFile.Text = "&Replace File"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(153, 6)
        '
        'mnuSaveFile
        '
        Me.mnuSaveFile.Enabled = False
        Me.mnuSaveFile.Image = My.Resources.Resources.save
        Me.mnuSaveFile.Name = "mnuSaveFile"
        Me.mnuSaveFile.Size = New System.Drawing.Size(156, 22)
        Me.mnuSaveFile.Text = "&Save File"
        '
        'mnuSaveFileAs_2
        '
        Me.mnuSaveFileAs_2.Enabled = False
        Me.mnuSaveFileAs_2.Name = "mnuSaveFileAs_2"
        Me.mnuSaveFileAs_2.Size = New System.Drawing.Size(156, 22)
        Me.mnuSaveFileAs_2.Text = "Save File &As"
        '
        'ToolStripSeparator52
        '
        Me.ToolStripSeparator52.Name = "ToolStripSeparator52"
        Me.ToolStripSeparator52.Size = New System.Drawing.Size(153, 6)
        '
        'mnuProperties
        '
        Me.mnuProperties.Image = My.Resources.Resources.PROP
        Me.mnuProperties.Name = "mnuProperties"
        Me.mnuProperties.Size = New System.Drawing.Size(156, 22)
        Me.mnuProperties.Text = "&Properties"
        '
        'mnuEditComments
        '
        Me.mnuEditComments.Image = CType(resources.GetObject("mnuEditComments.Image"), System.Drawing.Image)
        Me.mnuEditComments.Name = "mnuEditComments"
        Me.mnuEditComments.Size = New System.Drawing.Size(156, 22)
        Me.mnuEditComments.Text = "Edit &Comments"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(153, 6)
        '
        'mnuDeleteFile
        '
        Me.mnuDeleteFile.Image = CType(resources.GetObject("mnuDeleteFile.Image"), System.Drawing.Image)
        Me.mnuDeleteFile.Name = "mnuDeleteFile"
        Me.mnuDeleteFile.Size = New System.Drawing.Size(156, 22)
        Me.mnuDeleteFile.Text = "&Delete"
        '
        'OpenGroup
        '
        Me.OpenGroup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpenGroup, Me.ToolStripSeparator3, Me.mnuCopyGroup, Me.mnuPasteGroup, Me.ToolStripSeparator4, Me.mnuProtectAll, Me.ToolStripSeparator59, Me.mnuCloseGroup})
        Me.OpenGroup.Name = "OpenGroup"
        Me.OpenGroup.Size = New System.Drawing.Size(140, 132)
        '
        'mnuOpenGroup
        '
        Me.mnuOpenGroup.Name = "mnuOpenGroup"
        Me.mnuOpenGroup.Size = New System.Drawing.Size(139, 22)
        Me.mnuOpenGroup.Text = "Open &Group"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(136, 6)
        '
        'mnuCopyGroup
        '
        Me.mnuCopyGroup.Image = CType(resources.GetObject("mnuCopyGroup.Image"), System.Drawing.Image)
        Me.mnuCopyGroup.Name = "mnuCopyGroup"
        Me.mnuCopyGroup.Size = New System.Drawing.Size(139, 22)
        Me.mnuCopyGroup.Text = "&Copy"
        '
        'mnuPasteGroup
        '
        Me.mnuPasteGroup.Enabled = False
        Me.mnuPasteGroup.Image = CType(resources.GetObject("mnuPasteGroup.Image"), System.Drawing.Image)
        Me.mnuPasteGroup.Name = "mnuPasteGroup"
        Me.mnuPasteGroup.Size = New System.Drawing.Size(139, 22)
        Me.mnuPasteGroup.Text = "&Paste"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(136, 6)
        '
        'mnuProtectAll
        '
        Me.mnuProtectAll.Name = "mnuProtectAll"
        Me.mnuProtectAll.Size = New System.Drawing.Size(139, 22)
        Me.mnuProtectAll.Text = "Protect All"
        '
        'ToolStripSeparator59
        '
        Me.ToolStripSeparator59.Name = "ToolStripSeparator59"
        Me.ToolStripSeparator59.Size = New System.Drawing.Size(136, 6)
        '
        'mnuCloseGroup
        '
        Me.mnuCloseGroup.Name = "mnuCloseGroup"
        Me.mnuCloseGroup.Size = New System.Drawing.Size(139, 22)
        Me.mnuCloseGroup.Text = "Clos&e All"
        '
        'EditMaps
        '
        Me.EditMaps.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpenMaps, Me.ToolStripSeparator5, Me.mnuCopyMap, Me.mnuPasteMap, Me.ToolStripSeparator6, Me.mnuMapSecurity, Me.ToolStripSeparator49, Me.mnuCloseMap})
        Me.EditMaps.Name = "EditMaps"
        Me.EditMaps.Size = New System.Drawing.Size(131, 132)
        '
        'mnuOpenMaps
        '
        Me.mnuOpenMaps.Name = "mnuOpenMaps"
        Me.mnuOpenMaps.Size = New System.Drawing.Size(130, 22)
        Me.mnuOpenMaps.Text = "&Open Map"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(127, 6)
        '
        'mnuCopyMap
        '
        Me.mnuCopyMap.Image = CType(resources.GetObject("mnuCopyMap.Image"), System.Drawing.Image)
        Me.mnuCopyMap.Name = "mnuCopyMap"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
