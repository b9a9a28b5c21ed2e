' Holds the shared channel tables and the one list view that shows live channel values, and loads
' and saves the per-layout display files named by number (001.DSP, 002.DSP…) in SetupDirectory.
' LoadDataControls makes one tab per existing file and picks the starting layout. OpenCommsSetup
' and LoadCommsSetup read a header and then 1281 Monitor records, and InitializeWindow rebuilds
' the list on the selected tab from those records. ShowChannelData then refreshes values by row
' position, so it depends on the row order InitializeWindow created. SaveCommsSetup writes the
' same header-then-records layout, and IdentifyChannels assigns function types to channels by
' their labels.
Option Strict Off
Option Explicit On

Friend Module Display

    ''' <summary>
    ''' Describes one acquired channel, indexed the same way as Monitor. The fixed-length strings
    ''' are padded with spaces, which is why labels are RTrimmed before they are compared or shown.
    ''' </summary>
    Public Structure ChannelRecord
        <VBFixedString(32)> Public Label As String
        <VBFixedString(16)> Public Units As String
        ''' <summary>
        ''' Members of a Structure declared with Dim are Public, so these fields are as reachable as
        ''' Label and Units.
        ''' </summary>
        Dim ID As Short ' Channel ID
        Dim Type As Short 'Channel function type
        Dim DataLength As Short
        Dim Enabled As Boolean
        Dim BitData As Integer
        Dim CalData As Single 'calibrated data
        Dim RecordNumber As Short ' 0 based record in Monitor()
        Dim AutoScale As Short ' 0 Filter, 1 Upper and Lower, 2 Offset
        Dim UpperLimit As Single
        Dim LowerLimit As Single
        Dim ChlColor As Short
        Dim Group As Short
        Dim Displayed As Boolean
    End Structure

    ''' <summary>
    ''' Written first in every .DSP file. The fixed widths keep the header the same size, so the
    ''' Monitor records that follow always start at the same offset.
    ''' </summary>
    Public Structure DisplayHeader
        <VBFixedString(32)> Public Name As String
        <VBFixedString(8)> Public Version As String
        <VBFixedString(16)> Public FileName As String
        <VBFixedString(72)> Public Spare As String
    End Structure

    ''' <summary>
    ''' Per-channel display settings for one layout. Monitor(i) applies to Channel(i), and this is
    ''' the only record type stored after the header in a .DSP file.
    ''' </summary>
    Public Structure DisplayRecord
        Dim Displayed As Boolean
        Dim UpperLimit As Single
        Dim LowerLimit As Single
        Dim Color As Integer ' Foreground
        Dim Alarm As Boolean ' uses UpperLimit and LowerLimit
        Dim RPMQualified As Boolean
        Dim RPMLimit As Single
        Dim Position As Short ' position in cycle
        <VBFixedString(8)> Public Spare As String
    End Structure

    ''' <summary>
    ''' Bounds 0 to 1280 give 1281 entries. Every file loop below uses exactly this range, so
    ''' resizing the array changes the .DSP file format.
    ''' </summary>
    Public Monitor(1280) As DisplayRecord
    Public Channel(1280) As ChannelRecord
    Public cHeader As DisplayHeader
    Public SelectedArray() As Boolean
    ''' <summary>
    ''' -1 means no row has been picked yet. The selection handler replaces it with the channel
    ''' index stored in the row's Tag.
    ''' </summary>
    Public CurrentChannel As Integer = -1
    Public HoldDisplay As Boolean
    ' Chart properties
    Public StripColor As Integer
    Public StripHGrid As Boolean
    Public StripVGrid As Boolean
    Public DistanceColor As Integer
    Public DistHGrid As Boolean
    Public DistVGrid As Boolean
    Public AlarmColor As Integer
    Public FlashAlarm As Boolean
    ' Layout channel ID
    Public GForceChannel As Short
    Public Distancechannel As Short
    Public FuelUsedChannel As Short
    Public GyroChannel As Short
    Public SpeedChannel As Short
    Public LapCountChannel As Short
    Public LapTimeChannel As Short
    Public SplitTimeChannel As Short
    Public BoxSerialChannel As Short
    Public EngineRPMChannel As Short
    Public MPGChannel As Short
    Public LapDistanceChannel As Short
    Public ThrottleChannel As Short
    Public ManifoldChannel As Short
    Public GPSLatChannel As Short
    Public GPSLongChannel As Short
    Public GPSAltChannel As Short
    Public DriveShaftChannel As Short
    Public SparkAdvanceChannel As Short
    Public WarnOnDiags As Boolean
    Public AutoCreateFolder As Boolean
    Public DisplayCANChannels As Boolean
    Public CurrentTemplate As Short
    Public ShowGrid As Boolean
    Public SnapGrid As Short
    Public CurrentControl As Control
    Public LayoutLocked As Boolean
    Public LastTemperature As Single
    Public LastPressure As Single
    Public LastHumidity As Single
    Public CommsFontSize As Integer
    ''' <summary>
    ''' A single list view shared by all tabs. InitializeWindow moves it onto whichever tab is
    ''' selected and refills it.
    ''' </summary>
    Public lvwComms As New ListViewDoubleBuffered

    ''' <summary>
    ''' These are channel indices into Channel and Monitor, not function-type codes.
    ''' InitializeWindow uses them to choose row icons.
    ''' </summary>
    Public Const ENGINERPMID As Short = 128
    Public Const BATTERYID As Short = 129
    Public Const THROTTLEID As Short = 130
    Public Const AIRBOXID As Short = 131
    Public Const CRANKCASEID As Short = 132
    Public Const FUELPRESSUREID As Short = 133
    Public Const OILPRESSUREID As Short = 134
    Public Const FUELTEMPID As Short = 136
    Public Const AIRTEMPID As Short = 137
    Public Const WATERTEMPID As Short = 138
    Public Const OILTEMPID As Short = 139
    Public Const LAMBDA1ID As Short = 141
    Public Const LAMBDA2ID As Short = 142
    Public Const LAMCOR1ID As Short = 156
    Public Const LAMCOR2ID As Short = 174
    Public Const SETPOINTID As Short = 157
    Private Const RIGHTLEGEND As Integer = 10
    Private Const TOPLEGEND As Integer = 10
    Private Const BOTTOMLEGEND As Integer = 25
    Private Const LEFTLEGEND As Integer = 35
    Private MouseX As Integer
    Private MouseY As Integer

    ''' <summary>
    ''' Scans only indices 0 to 1023, so the math channels at 1024 and above never get a function
    ''' type here. If two enabled channels share a recognised label, the higher index wins because
    ''' the loop overwrites the earlier match. Disabled channels keep whatever Type they already
    ''' had.
    ''' </summary>
    Public Sub IdentifyChannels()
        ' ****************** ENUMERATION *********************
        ' 0 No Function - SEE ModGlobals  NO_FUNCTION = 0
        ' 1 GForce - Lateral
        ' 2 Distance
        ' 3 Fuel Used
        ' 4 Gyro
        ' 5 Speed
        ' 6 Lap Count
        ' 7 Lap Time
        ' 8 Split Time
        ' 9 Box Serial#
        ' 10 Engine RPM
        ' 11 MPG - Miles per Gallon
        ' 12 Lap Distance
        ' 13 Throttle
        ' 14 Manifold/AirBox Pressure
        ' 15 GPS Lat
        ' 16 GPS Long
        ' 17 GPS Alt
        ' 18 DriveShaft RPM
        ' 19 Spark Advance

        On Error GoTo PROC_ERR
        ' Every function slot is reset first, so a function that no enabled channel provides ends
        ' up as 0, meaning not found.
        GForceChannel = 0
        Distancechannel = 0
        FuelUsedChannel = 0
        GyroChannel = 0
        SpeedChannel = 0
        LapCountChannel = 0
        LapTimeChannel = 0
        SplitTimeChannel = 0
        BoxSerialChannel = 0
        EngineRPMChannel = 0
        MPGChannel = 0
        LapDistanceChannel = 0
        ThrottleChannel = 0
        ManifoldChannel = 0
        GPSLatChannel = 0
        GPSLongChannel = 0
        GPSAltChannel = 0
        DriveShaftChannel = 0
        SparkAdvanceChannel = 0
        Dim b As Short
        For b = 0 To 1023
            If Channel(b).Enabled = True Then
                ' Trailing padding is removed and case is ignored. For example, "Lap Time" padded
                ' to 32 characters becomes "LAP TIME", which sets LapTimeChannel to that index and
                ' Type to 7.
                Select Case UCase(RTrim(Channel(b).Label))
                    Case "LATERAL G", "ECU LAT G"
                        GForceChannel = b
                        Channel(b).Type = 1
                    Case "DISTANCE"
                        Distancechannel = b
                        Channel(b).Type = 2
                    Case "FUEL USED", "FUEL", "ALL-FUEL"
                        FuelUsedChannel = b
                        Channel(b).Type = 3
                    Case "GYRO"
                        GyroChannel = b
                        Channel(b).Type = 4
                    Case "SYSTEM SPEED"
                        SpeedChannel = b
                        Channel(b).Type = 5
                    Case "LAP COUNT"
                        LapCountChannel = b
                        Channel(b).Type = 6
                    Case "LAP TIME"
                        LapTimeChannel = b
                        Channel(b).Type = 7
                    Case "SPLIT TIME"
                        SplitTimeChannel = b
                        Channel(b).Type = 8
                    Case "BOX SERIAL #"
                        BoxSerialChannel = b
                        Channel(b).Type = 9
                    Case "RPM"
                        EngineRPMChannel = b
                        Channel(b).Type = 10
                    Case "MPG"
                        MPGChannel = b
                        Channel(b).Type = 11
                    Case "LAP DISTANCE"
                        LapDistanceChannel = b
                        Channel(b).Type = 12
                    Case "THROTTLE"
                        ThrottleChannel = b
                        Channel(b).Type = 13
                    Case "AIRBOX PRESSURE", "MANIFOLD PRESSURE", "MAP"
                        ManifoldChannel = b
                        Channel(b).Type = 14
                    Case "GPS_LAT"
                        GPSLatChannel = b
                        Channel(b).Type = 15
                    Case "GPS_LONG"
                        GPSLongChannel = b
                        Channel(b).Type = 16
                    Case "GPS_ALT"
                        GPSAltChannel = b
                        Channel(b).Type = 17
                    Case "DRIVESHAFT"
                        DriveShaftChannel = b
                        Channel(b).Type = 18
                    Case "SPARK ADVANCE"
                        SparkAdvanceChannel = b
                        Channel(b).Type = 19
                    Case Else
                        Channel(b).Type = 0
                End Select
            End If
        Next b
        ' Any runtime error jumps to the empty handler and leaves the sub quietly, so slots
        ' assigned before the error keep their new values.
        Exit Sub
PROC_ERR:
    End Sub

    ''' <summary>
    ''' Math channels occupy Channel(1024 + b). For example, math channel 2 writes Channel(1026). A
    ''' negative calibration id marks the channel as uncalibrated with CalData = -1.
    ''' </summary>
    Public Sub CalibrateMathChannels()

        On Error GoTo PROC_ERR
        Dim b As Short
        Dim CalID As Short
        For b = 0 To MathChannels - 1
            CalID = CalibrateMathValue(b)
            If CalID >= 0 Then
                Channel(1024 + b).CalData = MathCV(CalID)
            Else
                Channel(1024 + b).CalData = -1
            End If
        Next b
        Exit Sub
PROC_ERR:
    End Sub

    ''' <summary>
    ''' The read order (header, then Monitor(0) through Monitor(1280)) must match SaveCommsSetup
    ''' exactly, because binary FileGet reads sequentially with no markers. A missing file changes
    ''' nothing and shows no message.
    ''' </summary>
    Public Sub LoadCommsSetup(ByVal FileName As String)

        On Error GoTo PROC_ERR
        Dim FileNumber As Short
        Dim i As Short
        If FileExists(FileName) = True Then
            FileNumber = CShort(FreeFile())
            Call FileOpen(FileNumber, FileName, OpenMode.Binary, OpenAccess.Default)
            FileGet(FileNumber, cHeader)
            For i = 0 To 1280
                FileGet(FileNumber, Monitor(i))
            Next i
            FileClose(FileNumber)
            ' Rebuilds the list from the newly loaded Displayed flags before the setup is marked
            ' loaded.
            InitializeWindow()
            ComSetupLoaded = True
        End If
        Exit Sub
PROC_ERR:
        ' FileNumber is still 0 if the error happened before FreeFile, so no file needs closing in
        ' that case.
        If FileNumber > 0 Then FileClose(FileNumber)
        MsgBox("Can't open file: " + FileName, MsgBoxStyle.Exclamation, "Load Setup")
    End Sub

    ''' <summary>
    ''' The number is zero-padded to three digits, so 3 becomes "003.DSP". The header read here is
    ''' discarded when LoadCommsSetup reopens the file and reads it again from the start.
    ''' </summary>
    Public Sub OpenCommsSetup(ByVal i As Short)

        On Error GoTo PROC_ERR
        Dim fileNumber As Short
        Dim FileName As String
        FileName = SetupDirectory & "\" & Format(i, "000") & ".DSP"
        If FileExists(FileName) = True Then
            fileNumber = CShort(FreeFile())
            Call FileOpen(fileNumber, FileName, OpenMode.Binary, OpenAccess.Default)
            FileGet(fileNumber, cHeader)
            FileClose(fileNumber)
            ' CurrentTemplate is updated even if the later load fails, because the load errors are
            ' handled inside LoadCommsSetup.
            CurrentTemplate = i
            LoadCommsSetup(FileName)
        Else
            MsgBox("File Not Found", MsgBoxStyle.Exclamation, "Load Setup")
        End If
        Exit Sub
PROC_ERR:
    End Sub

    ''' <summary>
    ''' Layout numbers start at 1 but tab indices start at 0. The tab for LayoutNumber must already
    ''' exist, because its caption is stored as the header FileName, padded or cut to 16 characters.
    ''' </summary>
    Public Sub SaveCommsSetup(ByVal LayoutNumber As Short)
        Dim i As Short
        Dim FileName As String
        Dim FileNumber As Short
        On Error GoTo PROC_ERR
        FileName = SetupDirectory & "\" & Format(LayoutNumber, "000") & ".DSP"
        FileNumber = CShort(FreeFile())
        Call FileOpen(FileNumber, FileName, OpenMode.Binary, OpenAccess.Default)
        ' Name and Version are overwritten on every save, whatever the file held before.
        cHeader.Name = "EFI V9.0 Comms"
        cHeader.Version = "9.0"
        cHeader.FileName = My.Forms.frmMDIForm.tbsViews.TabPages(LayoutNumber - 1).Text
        FilePut(FileNumber, cHeader)
        For i = 0 To 1280
            FilePut(FileNumber, Monitor(i))
        Next i
        Call FileClose(FileNumber)
        Exit Sub
PROC_ERR:
        If FileNumber > 0 Then FileClose(FileNumber)
        MsgBox("Can't save file: " + FileName, MsgBoxStyle.Exclamation, "Save Setup")
    End Sub

    ''' <summary>
    ''' Reads only the header and returns its trimmed FileName field, or an empty string when the
    ''' file is absent. It also overwrites the global cHeader as a side effect.
    ''' </summary>
    Public Function GetTemplateName(ByVal i As Short) As String
        Dim FileName As String
        Dim fileNumber As Short
        FileName = SetupDirectory & "\" & Format(i, "000") & ".DSP"
        If FileExists(FileName) = True Then
            fileNumber = CShort(FreeFile())
            Call FileOpen(fileNumber, FileName, OpenMode.Binary, OpenAccess.Default)
            FileGet(fileNumber, cHeader)
            FileClose(fileNumber)
            GetTemplateName = RTrim(cHeader.FileName)
        Else
            GetTemplateName = ""
        End If
    End Function

    ''' <summary>
    ''' Builds one tab per existing file from 001 to 015. File 001 labels the tab the form already
    ''' has, and each later existing file appends a new tab, so the tab count equals the number of
    ''' files found plus any tab 001 did not use.
    ''' </summary>
    Public Sub LoadDataControls()
        On Error GoTo PROC_ERR
        Dim sMsg As String

        With My.Forms.frmMDIForm

            ' check for templates
            Dim FileName As String
            For i As Short = 1 To 15
                FileName = SetupDirectory & "\" & Format(i, "000") & ".DSP"
                If FileExists(FileName) = True Then
                    If i > 1 Then
                        .tbsViews.TabPages.Add(i)
                    End If
                    .tbsViews.TabPages(.tbsViews.TabPages.Count - 1).Text = GetTemplateName(i)
                    .tbsViews.TabPages(.tbsViews.TabPages.Count - 1).BackColor = System.Drawing.Color.White
                    .tbsViews.TabPages(.tbsViews.TabPages.Count - 1).ImageIndex = 28
                End If
            Next i

            ' The saved value defaults to 0 when the registry has no entry. 0 is treated as first
            ' run, which selects layout 1 and creates 001.DSP if it is missing.
            CurrentTemplate = CShort(GetSetting("Power to Win 9.0\Editor", "SetupFile", "CurrentTemplate", 0))
            If CurrentTemplate = 0 Then
                CurrentTemplate = 1
                FileName = SetupDirectory & "\" & "001.DSP"
                If FileExists(FileName) = False Then
                    ' Seeds the default layout by showing channels 128 to 191 and then hiding the
                    ' set listed in DisableChannels, before the first save.
                    For x As Short = 128 To 191
                        Display.Monitor(x).Displayed = True
                        DisableChannels()
                    Next x
                    SaveCommsSetup(CurrentTemplate)
                End If
            End If
            ' Clamps a stored layout number that no longer has a tab. For example, a saved 7 with
            ' only 4 tabs becomes 4.
            If CurrentTemplate > .tbsViews.TabCount Then
                CurrentTemplate = CShort(.tbsViews.TabCount)
            End If
            .tbsViews.SelectedIndex = CurrentTemplate - 1
            If .tbsViews.SelectedIndex = 0 Then
                OpenCommsSetup(CurrentTemplate)
            End If
            sMsg = ">Loading data controls"
            .lstMessages.Items.Add(sMsg)
            .lstMessages.TopIndex = .lstMessages.Items.Count - 1
        End With
        Exit Sub
PROC_ERR:
        MsgBox("Error loading screen setup file(s)", MsgBoxStyle.Exclamation, "Data Controls")
    End Sub

    ''' <summary>
    ''' Rebuilds the shared list on the selected tab. It copies each Monitor Displayed flag into
    ''' Channel, then adds one row for each channel that is both enabled and displayed, in ascending
    ''' index order.
    ''' </summary>
    Public Sub InitializeWindow()
        Dim b As New ListViewItem
        Dim CurrentTab As Integer
        Dim i As Integer

        CurrentTab = My.Forms.frmMDIForm.tbsViews.SelectedIndex
        ' Adding lvwComms to this tab below also takes it off any tab that held it before.
        My.Forms.frmMDIForm.tbsViews.TabPages(CurrentTab).Controls.Clear()
        ' The handler is detached while the list is cleared and refilled, so rebuilding does not
        ' change CurrentChannel, and it is reattached at the end.
        RemoveHandler lvwComms.SelectedIndexChanged, AddressOf lvwcomms_SelectedIndexChanged
        For i = 0 To 1280
            If Monitor(i).Displayed = True Then
                Channel(i).Displayed = True
            Else
                Channel(i).Displayed = False
            End If
        Next i

        ' Clear removes columns as well as items, so the three columns are recreated each time.
        lvwComms.Clear()
        lvwComms.Columns.Add("Channel", 150, HorizontalAlignment.Left)
        lvwComms.Columns.Add("Value", 80, HorizontalAlignment.Left)
        lvwComms.Columns.Add("Units", 80, HorizontalAlignment.Left)

        With lvwComms
            .Dock = DockStyle.Fill
            .HeaderStyle = ColumnHeaderStyle.Nonclickable
            .Location = New Point(3, 3)
            .MultiSelect = False
            .Name = "lvwComms"
            .SmallImageList = My.Forms.frmMDIForm.ImageList3
            .TabIndex = 13
            .UseCompatibleStateImageBehavior = False
            .View = View.Details
            .ContextMenuStrip = My.Forms.frmMDIForm.EditComms
            If ShowGrid = True Then
                .GridLines = True
            Else
                .GridLines = False
            End If
        End With
        ' Sizes 0 to 3 map to 8.25, 9, 10 and 12 points. Any other value leaves the current font
        ' unchanged.
        Select Case CommsFontSize
            Case 0
                lvwComms.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            Case 1
                lvwComms.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            Case 2
                lvwComms.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            Case 3
                lvwComms.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        End Select
        My.Forms.frmMDIForm.tbsViews.TabPages(CurrentTab).Controls.Add(lvwComms)
        For i = 0 To 1280
            If Display.Channel(i).Enabled = True And Display.Channel(i).Displayed = True Then
                b = lvwComms.Items.Add("")
                ' The first matching case sets the icon. For example, 130 to 135 use icon 15, 136
                ' to 140 use icon 12, and every index above 255, including the math channels, uses
                ' icon 9. Indices not listed, such as 0 to 63, keep the default image.
                Select Case i
                    Case 64 To 69, ENGINERPMID, 149, 150, 151, 152, 168, 175, 180, 188, 189
                        b.ImageIndex = 0
                    Case BATTERYID
                        b.ImageIndex = 17
                    Case THROTTLEID To 135, 176, 177, 191
                        b.ImageIndex = 15
                    Case FUELTEMPID To 140, 143
                        b.ImageIndex = 12
                    Case LAMBDA1ID, LAMBDA2ID, LAMCOR1ID, SETPOINTID, 170, LAMCOR2ID, 179
                        b.ImageIndex = 8
                    Case 224 To 255
                        b.ImageIndex = 21
                    Case 144
                        b.ImageIndex = 1
                    Case 145, 166, 167
                        b.ImageIndex = 13
                    Case 147, 165
                        b.ImageIndex = 20
                    Case 146, 148, 172, 173, 185
                        b.ImageIndex = 19
                    Case 153, 154, 184
                        b.ImageIndex = 7
                    Case 155
                        b.ImageIndex = 14
                    Case 158, 159, 178
                        b.ImageIndex = 10
                    Case 160 To 164, 181, 182
                        b.ImageIndex = 2
                    Case Is > 255
                        b.ImageIndex = 9
                End Select
                b.Text = RTrim(Channel(i).Label)
                ' The Tag holds the channel index. The selection handler copies it into
                ' CurrentChannel.
                b.Tag = i
                ' A placeholder value until ShowChannelData fills in the real reading.
                b.SubItems.Add("0.00")
                b.SubItems.Add(Channel(i).Units)
            End If
        Next i
        lvwComms.Visible = True
        AddHandler lvwComms.SelectedIndexChanged, AddressOf lvwcomms_SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Takes the first selected row. When the selection is cleared, no row matches and
    ''' CurrentChannel keeps its previous value.
    ''' </summary>
    Private Sub lvwcomms_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Short
        For i = 0 To CShort(lvwComms.Items.Count - 1)
            If lvwComms.Items(i).Selected = True Then
                CurrentChannel = lvwComms.Items(i).Tag
                Exit Sub
            End If
        Next i
    End Sub

    ''' <summary>
    ''' An empty name, which is also what InputBox returns on Cancel, stops before anything changes.
    ''' Otherwise a tab is added and numbered one past the current count, and a layout showing only
    ''' channels 128 to 137 is saved for it.
    ''' </summary>
    Public Sub NewTemplate()
        Dim LayoutNumber As Integer
        Dim fname As String

        With My.Forms.frmMDIForm
            fname = InputBox("Enter new folder name", "Edit Name", "new", -1, -1)
            If Not fname = "" Then
                LayoutNumber = .tbsViews.TabCount + 1
                .tbsViews.TabPages.Add(LayoutNumber)
                .tbsViews.TabPages(.tbsViews.TabPages.Count - 1).Text = RTrim(fname)
                .tbsViews.TabPages(.tbsViews.TabPages.Count - 1).BackColor = System.Drawing.Color.White
            Else
                Exit Sub
            End If
            ' LayoutNumber is stored here before the same variable is reused as the loop counter
            ' below.
            CurrentTemplate = CShort(LayoutNumber)
            For LayoutNumber = 0 To 1280
                Monitor(LayoutNumber).Displayed = False
            Next LayoutNumber
            For LayoutNumber = 128 To 137
                Monitor(LayoutNumber).Displayed = True
            Next LayoutNumber
            ' This must come after the tab is added, because SaveCommsSetup reads the caption of
            ' tab CurrentTemplate - 1.
            SaveCommsSetup(CurrentTemplate)
            .tbsViews.SelectedIndex = CurrentTemplate - 1
        End With
    End Sub

    ''' <summary>
    ''' Rows are matched by counting, not by Tag. The Enabled and Displayed flags must therefore be
    ''' unchanged since the last InitializeWindow, or the row index drifts from the channel or runs
    ''' past the end of the list.
    ''' </summary>
    Public Sub ShowChannelData()
        Dim b As Integer
        Dim TabNum As Integer
        TabNum = My.Forms.frmMDIForm.tbsViews.SelectedIndex
        ' This overwrites the selected tab index just read, because the counter must start at row
        ' 0 of the shared list.
        TabNum = 0
        For b = 0 To 1280
            If Channel(b).Enabled = True And Channel(b).Displayed = True Then
                ' Shows either the raw integer reading or the formatted calibrated value for every
                ' row.
                If ShowRawData = True Then
                    lvwComms.Items(TabNum).SubItems.Item(1).Text = Channel(b).BitData
                Else
                    lvwComms.Items(TabNum).SubItems.Item(1).Text = FormatDecimal(Channel(b).CalData)
                End If
                lvwComms.Items(TabNum).SubItems.Item(2).Text = Channel(b).Units
                TabNum = TabNum + 1
            End If
        Next b
    End Sub

    ''' <summary>
    ''' Returns the low eight bits, most significant first, followed by "B". With Option Strict Off,
    ''' And converts the value to a whole number first. For example, 5 gives "00000101B" and 300
    ''' gives "00101100B", because bit 8 is not shown. Any conversion error returns an empty string.
    ''' </summary>
    Public Function ReturnBinary(ByVal sData As Single) As String
        Dim M As String
        Dim i As Integer

        On Error GoTo PROC_ERR
        M = ""
        For i = 7 To 0 Step -1
            If (sData And (2 ^ i)) > 0 Then
                M = M & "1"
            Else
                M = M & "0"
            End If
        Next i
        ReturnBinary = M + "B"
        Exit Function
PROC_ERR:
        ReturnBinary = ""
    End Function

    ''' <summary>
    ''' Clears only the Displayed flag for a fixed set of indices. It is used when the default
    ''' layout is seeded, after the 128 to 191 range has been switched on.
    ''' </summary>
    Public Sub DisableChannels()
        'The following channels are not part of the system
        Monitor(135).Displayed = False ' PORTMGR_135
        Monitor(136).Displayed = False 'BARO_PSI
        Monitor(143).Displayed = False 'BSTSOL_DUTY
        Monitor(144).Displayed = False 'EXTBSTFUEL_PRESS
        Monitor(146).Displayed = False 'KNOCKRPM_148
        Monitor(147).Displayed = False 'MinDsrpmLamCrUR_149
        Monitor(148).Displayed = False 'NO_FUEL_CRANK_RPM
        Monitor(149).Displayed = False 'NO_FUEL_CRANK_RPM
        Monitor(150).Displayed = False 'NO_FUEL_CRANK_RPM
        Monitor(152).Displayed = False 'NO_FUEL_RUN_RPM
        Monitor(156).Displayed = False 'ENGTEMP_LAM1_CORRECTION
        Monitor(157).Displayed = False 'ENGTEMP_LAM1_SETPOINT
        Monitor(160).Displayed = False ' GENERAL_160
        Monitor(161).Displayed = False ' GENERAL_161
        Monitor(162).Displayed = False 'HICAM_THST
        Monitor(163).Displayed = False 'HIGHCAM_DETECT
        Monitor(164).Displayed = False 'HIGHCAM_THROTTLE
        Monitor(166).Displayed = False 'HiPres_High_P
        Monitor(167).Displayed = False 'HiPres_Low_P
        Monitor(169).Displayed = False 'GENERAL_169
        Monitor(170).Displayed = False 'ENGTEMP_LAM_CORRECTION
        Monitor(171).Displayed = False 'LOWCAM_THST
        Monitor(173).Displayed = False 'LowPres_High_P
        Monitor(174).Displayed = False 'ENGTEMP_LAM2_CORRECTION
        Monitor(175).Displayed = False 'LowPres_High_P
        Monitor(176).Displayed = False 'MAN_MIN
        Monitor(177).Displayed = False 'MANIFOLD_PULSECURR
        Monitor(179).Displayed = False 'MGD_ENGTEMP_CORRECTION
        Monitor(180).Displayed = False 'MGD_PROX_CORRECTION
        Monitor(183).Displayed = False 'No_Inj_RPM
        Monitor(186).Displayed = False 'No_Inj_RPM
        Monitor(187).Displayed = False 'No_Inj_RPM
        Monitor(188).Displayed = False 'OXYDUTY1
        Monitor(190).Displayed = False 'HISPD_BOOSTCORR
    End Sub

    ''' <summary>
    ''' DoubleBuffered is a protected property, so a subclass is needed to turn it on and reduce
    ''' flicker during frequent value updates.
    ''' </summary>
    Public Class ListViewDoubleBuffered
        Inherits ListView

        Public Sub New()
            DoubleBuffered = True
            ' Starts hidden. InitializeWindow shows it only after the rows have been filled.
            Me.Visible = False
        End Sub
    End Class
End Module
