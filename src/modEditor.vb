Option Explicit On

Imports System.Threading
Module modEditor
    ''' <summary>
    ''' Registry application name used by SaveSetting, GetSetting and DeleteSetting. AppMaps nests
    ''' per-map settings one level below it, so DeleteSetting(AppName, "Maps") in SaveMapRegistry
    ''' removes every section written under AppMaps.
    ''' </summary>
    Public Const AppName = "Power to Win 9.0\Editor"
    Public Const AppMaps = AppName & "\Maps"
    Public Const AppECU = AppName & "\ECUs"

    ''' <summary>
    ''' Highest index of each file buffer. FileData is dimensioned 0 To 16383, so one map image is
    ''' 16384 bytes. The security flags (15872 to 16127) and the comment blocks (16128 to 16383) sit
    ''' at its top end.
    ''' </summary>
    Public Const MAPSIZE As Short = 16383
    ''' <summary>
    ''' The first 128 bytes of the image are the header. Bytes 0-63 hold the file name, 64-95 the
    ''' encoded password and 96-111 the version text. LoadMapOffsets places the first map block at
    ''' byte 128, just past this header.
    ''' </summary>
    Public Const HEADERSIZE As Short = 128
    Public Const NUMBEROFCOMMENTS As Short = 8
    ''' <summary>
    ''' Upper bound of mFile and cboFilesData, giving six file slots, 0 to 5. Slot 0 is the only one
    ''' whose loading also reads CONTROL.DEF.
    ''' </summary>
    Public Const MAXNUMBERFILES As Short = 5
    Public Const TURBOBIT As Short = 0
    Public Const MAXFILENAMESIZE As Short = 64
    ''' <summary>
    ''' One-based position for Seek, so it is byte offset 16128 of the image. Eight 32-byte comments
    ''' then end exactly at the last buffer byte (16128 + 8 * 32 = 16384).
    ''' </summary>
    Public Const COMMENTADDRESS As Integer = 16129
    ''' <summary>
    ''' Number of per-block security flags read by LoadSecurityBytes. EditData and EditAxis also use
    ''' it as the exclusive ceiling for a byte value, so a sum of 256 or more is clamped to 255.
    ''' </summary>
    Public Const SECURITYBYTES As Integer = 256
    ''' <summary>
    ''' Zero-based start of the security flags. 15872 + 256 ends at 16127, just before the comment
    ''' area, so blocks laid out by LoadMapOffsets have to end below this address to stay clear of
    ''' the flags.
    ''' </summary>
    Public Const SECURITYDATA As Integer = 15872

    Public Const DATUM As Short = 0
    ''' <summary>
    ''' Constant type codes kept in ConstantRecord.Type. LoadControlFile maps the two-letter codes
    ''' FB to 2, BB to 3, OB to 4, LB to 5 and anything else to 1. Only type 2 changes the
    ''' arithmetic: CalibrateConstant, DecalibrateConstant and ValidateConstant invert the raw value
    ''' for it. IdentifyMode searches among type 3 constants.
    ''' </summary>
    Public Const IDNORMALCONSTANT As Short = 1
    Public Const IDFREQUENCYCONSTANT As Short = 2
    Public Const IDBITCONSTANT As Short = 3
    Public Const IDOPTIONCONSTANT As Short = 4
    Public Const IDFIRORDCONSTANT As Short = 5

    Public Const MAXFUNCTIONGROUPS As Short = 16
    Public Const MAXNUMBERMAPS As Short = 8
    Public Const COMMENTLENGTH As Short = 32
    Public Const PASSWORDLENGTH As Short = 32

    Public dFile As ImportHeaderRecord
    ''' <summary>
    ''' Loaded map images, indexed by FileID. Every calibrate, decalibrate and edit routine below
    ''' reads or writes mFile(FileID), so FileID has to point at the intended slot before any of
    ''' them is called.
    ''' </summary>
    Public mFile(MAXNUMBERFILES) As OutingRecord
    Public ImportChannelRecord() As DataHeaderRecord
    Public ImportChannelData() As ImportDataRecord
    Public ImportFile As String
    Public StopSimulation As Boolean
    Public Xaxis() As Single
    Public Yaxis() As Single
    Public memoryImage As Bitmap
    Public cboFilesData(MAXNUMBERFILES) As Short
    Public xCursor As New PowerPacks.OvalShape
    Public yCursor As New PowerPacks.OvalShape

    ''' <summary>
    ''' Index of the active slot in mFile. ReadComments, LoadSecurityBytes, VerifyVersion,
    ''' InsertPassword and the other per-file helpers take no slot argument and use this value
    ''' instead.
    ''' </summary>
    Public FileID As Short
    ''' <summary>
    ''' Function groups built by LoadControlFile from CONTROL.DEF. They are shared by all file
    ''' slots, so every loaded image is interpreted through this one layout.
    ''' </summary>
    Public FunctionGroup() As FunctionGroupRecord
    ''' <summary>
    ''' Scale records indexed 1 to NumberScaleIDs; index 0 is allocated but never filled. A stored
    ''' byte or word converts to a display value as raw * ScaleVal + Offset. LoadScaleUnits rewrites
    ''' some entries for the chosen units.
    ''' </summary>
    Public ScaleIDBlocks() As ScaleIDRecord
    Public ControlName As String
    Public ControlVersion As Single
    Public NumberFunctionGroups As Short
    Public NumberScaleIDs As Short
    Public MapSecurity As Short
    ''' <summary>
    ''' FGIndex, MBIndex and MCIndex hold the currently selected group, map block and constant
    ''' block. DoSelectedMap, DoActiveCursor and EditData read them, and SaveMapRegistry overwrites
    ''' them while walking the open tabs.
    ''' </summary>
    Public FGIndex As Short
    Public MBIndex As Short
    Public MCIndex As Short
    Public CBIndex As Short
    Public MapChanged As Boolean
    Public BoolPassword As Boolean
    Public DatumFile As String
    Public TiltAngle As Short
    Public RotateAngle As Short
    Public MenuReturnIndex As Short
    'Main Form Parameters
    Public OfflineAlertOff As Boolean
    Public FileFolderOnTop As Boolean
    Public StatusBarOn As Boolean
    Public VerticalGrid As Boolean
    Public HorizontalGrid As Boolean
    Public ShowAxisLabels As Boolean
    Public SyncOnConnect As Boolean
    Public AutoBTConnect As Boolean
    Public SpeedDensity As Boolean
    Public ShowChangedCells As Boolean
    Public RainbowGraph As Boolean
    Public SolidModelGraph As Boolean
    Public Dotson2DGraph As Boolean
    Public GraphColor As Integer
    Public SystemUnits As Integer
    Public FuelType As Integer
    Public AxisinBits As Boolean
    Public FuelDisplayMode As Integer
    Public FuelToolTip As Integer
    Public NumberInjectors As Integer
    Public TempUnits As Integer
    Public AirboxUnits As Integer
    Public PressureUnits As Integer
    Public LambdaUnits As Integer
    Public EGTScale As Single
    Public EGTOffset As Single
    Public MainSplitterSize As Integer
    Public MapSplitterSize As Integer
    Public ControlSplitterSize As Integer
    Public FolderSplitterSize As Integer
    Public tmpFGIndex As Short
    Public tmpMBIndex As Short
    Public tmpMCIndex As Short
    Public CopyFileIndex As Short
    Public CopyFGIndex As Short
    Public CopyMBIndex As Short
    Public CopyMCIndex As Short
    Public NodeTag As String
    Public wXPos As Integer
    Public wYPos As Integer
    ''' <summary>
    ''' Cell the live cursor last pointed at, as a 1-based column and row (row 0 for one-dimensional
    ''' maps). DoActiveCursor compares against these so it redraws only when the cell changes.
    ''' </summary>
    Public CursorX As Short
    Public CursorY As Short
    Public MXPos As Single
    Public MyPos As Single
    Public LicenseDoNotWarn As Boolean
    Public Initialization As Boolean
    Public IniHexFile As String
    Public IniMapFile As String
    Public IniSerial As Long
    Public IniType As Integer

    ''' <summary>
    ''' First record read from CONTROL.DEF by FileGet. The field order and fixed string lengths
    ''' define its byte layout, so changing either shifts every later read in LoadControlFile.
    ''' </summary>
    Public Structure HeaderRecord
        <VBFixedString(3)> Public Type As String
        <VBFixedString(35)> Public Name As String
        'Unique name identifier. NOT used by computer
        Public Version As Single
        'Contolfile version number (value 3.000, 3.010, etc)
        Public NumberFB As Short
        'number of function blocks
        Public NumberSID As Short
        'Number of ScaleID
        Public Security As Short
        'Determines whether the map file is encrypted or not
    End Structure

    ''' <summary>
    ''' Per-group record in CONTROL.DEF. In the file it is followed by its NumberMaps map records,
    ''' then by its NumberCons constant block records.
    ''' </summary>
    Public Structure FBRecord
        <VBFixedString(2)> Public Type As String
        <VBFixedString(35)> Public Name As String
        'Function group name
        Public NumberMaps As Short
        'Number of maps included in function
        Public NumberCons As Short
        'Number of constants 
    End Structure

    ''' <summary>
    ''' In-memory function group. MapBlock and ConBlock are dimensioned with the count as upper
    ''' bound, so valid entries are 0 to count - 1 and the last element stays unused.
    ''' </summary>
    Public Structure FunctionGroupRecord
        Public ID As Short
        'Unique function group ID
        <VBFixedString(35)> Public Name As String
        Public NumberMaps As Short
        Public NumberCons As Short
        Public MapBlock() As MapBlockRecord
        Public ConBlock() As ConBlockRecord
    End Structure

    ''' <summary>
    ''' Map block as used at run time. FileOffset and BlockSize are set by LoadMapOffsets, Graphic
    ''' and Active come from the registry through LoadMapRegistry, and Security comes from the
    ''' image's security flags.
    ''' </summary>
    Public Structure MapBlockRecord
        <VBFixedString(35)> Public Name As String
        Public Security As Boolean
        Public Dimensions As Short
        'Dimensions of this map
        Public XScaleID As Short
        'Scale ID table matrix for X axis
        Public YScaleID As Short
        'Scale ID table matrix for Y axis
        Public DataScaleID As Short
        'Scale ID table matrix for Data
        Public XDim As Short
        'X axis dimension
        Public YDim As Short
        'Y axis dimension
        Public FileOffset As Short
        'Address of the block offset into the binary file
        Public BlockSize As Short
        Public Graphic As Boolean
        'Color status
        Public Active As Boolean
        'FileData used in Map View List not on controlfile
        Public Hidden As Boolean
        ''' <summary>
        ''' Change flags dimensioned (XDim, YDim) by LoadControlFile. Two-dimensional maps index
        ''' them by 1-based column and row; one-dimensional maps use column with row 0.
        ''' ResetMapChangedFlags clears every element.
        ''' </summary>
        Public MapChanged(,) As Boolean
        'Map has been changed
    End Structure

    ''' <summary>
    ''' Block of constants, where Dimensions is the number of constants. LoadMapOffsets lays the
    ''' constants out two bytes each, one after another.
    ''' </summary>
    Public Structure ConBlockRecord
        <VBFixedString(35)> Public Name As String
        Public Security As Boolean
        Public Dimensions As Short
        'Dimensions of this constant block
        Public Constant() As ConstantRecord
        Public Active As Boolean
        'FileData used in Map View List not in Control file
        Public Hidden As Boolean
    End Structure

    ''' <summary>
    ''' RepSID and SIDField let a constant supply a scale. When RepSID is above 0, LoadScaleUnits
    ''' writes the constant's calibrated value into ScaleIDBlocks(RepSID), as Offset for SIDField 1
    ''' or as ScaleVal for SIDField 2.
    ''' </summary>
    Public Structure ConstantRecord
        Public Type As Short
        'Type of constant. 1 = NC, 2 = FC, 3 = BC, 4 = OC, 5 = FO
        <VBFixedString(35)> Public Name As String
        Public RepSID As Short
        'ScaleID as written in map
        Public SIDField As Short
        'Which field scale that contains the SD record
        Public DataScaleID As Short
        'ScaleID as written in map
        Public MaxVal As Integer
        'If min=0, then it is a bit constant
        Public FileOffset As Short
        'position of constant in map
        Public ConstantChanged As Boolean
        'Data has changed
        Public Equate As String
        'Channel equate name (EQUATES.TXT)
    End Structure

    ''' <summary>
    ''' Map definition as stored in CONTROL.DEF. Hidden is a number on disk and becomes True in
    ''' MapBlockRecord when it is nonzero.
    ''' </summary>
    Public Structure MapRecord
        <VBFixedString(2)> Public Type As String
        <VBFixedString(35)> Public Name As String
        Public Hidden As Short
        'Hides map layer
        Public Dimensions As Short
        'Dimensions of this map
        Public XScaleID As Short
        'Scale table matrix for X axis
        Public XDim As Short
        'X axis dimension
        Public YScaleID As Short
        'Scale table matrix for Y axis
        Public YDim As Short
        'Y axis dimension
        Public DataScaleID As Short
        'Scale table matrix for Data
    End Structure

    Public Structure ConRecord
        <VBFixedString(2)> Public Type As String
        <VBFixedString(35)> Public Name As String
        Public Hidden As Short
        'Hides constant block
        Public Dimensions As Short
        'Dimensions of this constant block
    End Structure

    ''' <summary>
    ''' Constant definition, one per constant, following its ConRecord in CONTROL.DEF.
    ''' LoadControlFile turns the two-letter Type into the numeric code of ConstantRecord.
    ''' </summary>
    Public Structure ConDefinition
        <VBFixedString(2)> Public Type As String
        <VBFixedString(35)> Public Name As String
        Public RepSID As Short
        'Sale ID rtrim(as written in the map) for the constant
        Public SIDField As Short
        'Which field in the 10 byte record does the ScaleID sit
        Public DataScaleID As Short
        'Scale ID rtrim(as written in the map) for the constant
        Public MaxVal As Integer
        'Max allowed value of the constant, Min=0 is a bit constant
    End Structure

    ''' <summary>
    ''' Scale record read after all function groups. Its Scale field becomes ScaleIDRecord.ScaleVal.
    ''' </summary>
    Public Structure ScaleRecord
        <VBFixedString(2)> Public Type As String
        <VBFixedString(35)> Public Name As String
        <VBFixedString(20)> Public Units As String
        Public Offset As Single
        'Offset the data
        Public Scale As Single
        'Scale value for the data
    End Structure

    Public Structure ScaleIDRecord
        <VBFixedString(35)> Public Name As String
        <VBFixedString(20)> Public Units As String
        Public Offset As Single
        'Offset the data
        Public ScaleVal As Single
    End Structure

    ''' <summary>
    ''' State of one loaded map file. FileData is the byte image that SaveDataFile writes back
    ''' whole. Comments, Password and Version mirror parts of that image, and UserSecurity holds one
    ''' flag per map or constant block.
    ''' </summary>
    Public Structure OutingRecord
        Public DataFileName As String
        Public FileLoaded As Boolean
        Public FileSize As Single
        <VBFixedArray(MAPSIZE)> Public FileData() As Byte
        Public FileChanged As Boolean
        <VBFixedArray(NUMBEROFCOMMENTS - 1), VBFixedString(COMMENTLENGTH)> Public Comments() As String
        <VBFixedString(PASSWORDLENGTH)> Public Password As String
        <VBFixedString(16)> Public Version As String
        Public FuelChanged() As Boolean
        Public SparkChanged() As Boolean
        Public UserSecurity() As Boolean
        Public VerifiedPassword As Boolean

        ''' <summary>
        ''' Allocates fresh arrays instead of clearing the old ones, which LoadDataFile relies on: a
        ''' copy taken before the call keeps pointing at the previous arrays. UserSecurity gets 257
        ''' elements (0 to 256), of which LoadSecurityBytes fills 0 to 255.
        ''' </summary>
        Public Sub Initialize()
            ReDim FileData(MAPSIZE), Comments(NUMBEROFCOMMENTS - 1), UserSecurity(256)
        End Sub
    End Structure

    Public Structure DataHeaderRecord
        <VBFixedString(32)> Public Label As String
        <VBFixedString(16)> Public Units As String
        Public Frequency As Single
        Public Samples As Single
        <VBFixedString(72)> Public Buf As String
    End Structure

    Public Structure ImportHeaderRecord
        <VBFixedString(16)> Public Driver As String
        <VBFixedString(16)> Public Track As String
        <VBFixedString(32)> Public Comment1 As String
        <VBFixedString(32)> Public Comment2 As String
        Public Outing As Short
        'Outing ID
        Public Session As Short
        'Session ID
        Public StartLap As Short
        'Lap in which the file starts with
        Public CurrentLap As Short
        'Current lap number
        Public StartTime As Integer
        'Start time in seconds
        Public EndTime As Integer
        'End time in seconds
        Public Channels As Short
        'Channels are a measured value. (PW, RPM, TPS, etc)
    End Structure

    Public Structure ImportDataRecord
        Public Data() As Single
    End Structure

    ''' <summary>
    ''' Turns the global correction byte for Index into display text, with 128 as the neutral value
    ''' for indices 1 to 4. For example, 136 gives 2.00 for index 1 or 4, 130 gives 6.0 for index 2,
    ''' and 148 gives 0.10 for index 3. Index 0 divides by 128, so 128 shows 1.00. Any other index,
    ''' such as the 5 that CorrectionIndex returns for unmatched maps, gives an empty string.
    ''' </summary>
    Public Function FormatCorrection(ByVal gc As Short, ByVal Index As Short) As String
        Select Case Index
            Case 0 : FormatCorrection = Format((GlobalCorrection(Index) / 128), "0.00")
            Case 1 : FormatCorrection = Format((GlobalCorrection(Index) - 128) * 0.25, "0.00")
            Case 2 : FormatCorrection = Format((GlobalCorrection(Index) - 128) * 3, "0.0")
            Case 3 : FormatCorrection = Format((GlobalCorrection(Index) - 128) * 0.005, "0.00")
            Case 4 : FormatCorrection = Format((GlobalCorrection(Index) - 128) * 0.25, "0.00")
            Case Else : FormatCorrection = ""
        End Select
    End Function

    Public Function ReadChannelNames() As Boolean
        'name format:
        ' XNNN CCCCCCCCCCCCCCCC
        'X=channel type: C=Calibration E=ECU Extended sensor
        '   Q=ECU Cal.input channel U=User channel (may or may not have calibration data)
        'NNN=Channel Number
        'C*=Channel name, 16 char max
        Dim ChnName As String
        Dim Ch As ChannelDefRecord = New ChannelDefRecord
        Dim Header As DefHeaderRecord = New DefHeaderRecord
        Dim FN As Short
        Dim I As Short
        ReadChannelNames = False
        On Error GoTo BadExit
        ChnName = RTrim(SetupDirectory) & "\CHANNEL.DSC"
        FN = FreeFile()
        If FileExists(ChnName) Then
            FileOpen(FN, ChnName, OpenMode.Binary)
            ' The header supplies the definition version and ten group names. Reading it also
            ' leaves the file position at the first channel template.
            FileGet(FN, Header)
            ECUData.Config = ""
            ECUData.Version = Header.DefVersion
            For I = 0 To 9
                GroupNames(I) = RTrim(Header.Groups(I))
            Next I
            '---read the format records for channel name templates
            DefRecordCount = CShort((LOF(FN) - Len(Header)) / Len(Ch))
            ' The count above is the file length after the header divided by one template's
            ' length, rounded by CShort. ChannelDef is dimensioned with that count as upper bound,
            ' leaving one spare element.
            ReDim ChannelDef(DefRecordCount)
            '-process template records
            For I = 0 To Math.Min(1023, DefRecordCount - 1)
                FileGet(FN, ChannelDef(I))    '-get channel template data
                Channel(I).Label = ChannelDef(I).Label
                Channel(I).Units = ChannelDef(I).Units
                Channel(I).DataLength = ChannelDef(I).DataLength
                Channel(I).RecordNumber = ChannelDef(I).RecordNumber
                Channel(I).AutoScale = ChannelDef(I).AutoScale
                Channel(I).LowerLimit = ChannelDef(I).LowerLimit
                Channel(I).UpperLimit = ChannelDef(I).UpperLimit
                Channel(I).ChlColor = ChannelDef(I).ChlColor
                Channel(I).Group = ChannelDef(I).Group
            Next I
            FileClose(FN)
            ReadChannelNames = True
        Else
            MsgBox("Error: Channel descriptor file not found", vbExclamation, "Read Channels")
        End If
        ' Reached whether or not the file existed, so the list logs the processing line even after
        ' the not-found warning. The return value stays False in that case.
        With frmMDIForm.lstMessages.Items
            .Add(">Processing channel descriptor file")
            frmMDIForm.lstMessages.TopIndex = .Count - 1
        End With
        Exit Function
' Any read error closes the file, reports the error text and returns False. Templates read before
' the error stay in Channel.
BadExit:
        FileClose(FN)
        MsgBox("Error : " & Err.Description, vbExclamation, "Read Channels")
    End Function

    ''' <summary>
    ''' Inverse of CalibrateConstant: turns a display value into a raw word and stores it low byte
    ''' first at the constant's FileOffset. It subtracts the scale Offset and divides by ScaleVal.
    ''' It then takes the reciprocal for frequency constants or clamps negatives to 0 for the
    ''' others, and caps the result at MaxVal. Example: Offset 0, ScaleVal 0.5 and value 500 give
    ''' raw 1000.
    ''' </summary>
    Public Sub DecalibrateConstant(ByVal fg As Short, ByVal MC As Short, ByVal cb As Short, ByVal cv As Single)
        Dim TempValue As Single
        Dim Address As Short

        '---Decalibrate value
        On Error GoTo BadExit

        cv = cv - ScaleIDBlocks(FunctionGroup(fg).ConBlock(MC).Constant(cb).DataScaleID).Offset
        cv = cv / ScaleIDBlocks(FunctionGroup(fg).ConBlock(MC).Constant(cb).DataScaleID).ScaleVal
        If FunctionGroup(fg).ConBlock(MC).Constant(cb).Type = IDFREQUENCYCONSTANT Then
            If cv <> 0 Then cv = 1 / cv
        Else
            If cv < 0 Then cv = 0
        End If
        If cv > FunctionGroup(fg).ConBlock(MC).Constant(cb).MaxVal Then cv = FunctionGroup(fg).ConBlock(MC).Constant(cb).MaxVal

        Address = FunctionGroup(fg).ConBlock(MC).Constant(cb).FileOffset    '-calc file location

        ' Low byte first, in the order CalibrateConstant reads. The high byte is what remains
        ' after removing the low byte, divided by 256. For raw 1000: 1000 Mod 256 = 232, and (1000
        ' - 232) / 256 = 3.
        mFile(FileID).FileData(Address) = CInt(cv) Mod 256
        mFile(FileID).FileData(Address + 1) = CInt((cv - mFile(FileID).FileData(Address)) / 256)
        ' The two bytes are sent to a connected ECU separately, each with FileLiveUpdate's own
        ' pause.
        FileLiveUpdate(Address, mFile(FileID).FileData(Address))
        FileLiveUpdate(CShort(Address + 1), mFile(FileID).FileData(Address + 1))
        Exit Sub
' Errors end the routine without a message. Bytes already stored before the error remain in the
' buffer.
BadExit:
    End Sub

    ''' <summary>
    ''' Mirrors one changed buffer byte to the ECU while connected and not working offline;
    ''' otherwise the edit stays only in mFile. The byte travels in DataBytes(0) and the address
    ''' goes to K0R_BlockWriteData. A 5 ms sleep on the calling thread follows each write, so
    ''' changing N cells blocks the interface for at least N * 5 ms.
    ''' </summary>
    Public Sub FileLiveUpdate(ByVal Address As Short, ByVal BV As Byte)
        'Address to save at
        If Connected And WorkOffline = False Then
            Dim ioctl As Integer
            ioctl = 0 + Address
            DataBytes(0) = BV
            K0R_BlockWriteData(1, ioctl, 5)
            Thread.Sleep(5)
        End If
    End Sub

    ''' <summary>
    ''' Reads CONTROL.DEF from MapDirectory and rebuilds the map layout from it. LoadControlFile
    ''' continues reading where the header ended. LoadMapOffsets then places every block and calls
    ''' LoadScaleUnits, which reads constants at those offsets. IdentifyMode reads a constant
    ''' through the same offsets, and LoadMapRegistry restores the view settings. Returns True only
    ''' when all of this completed.
    ''' </summary>
    Public Function ProcessControlFile() As Boolean
        Dim FN As Short
        Dim fname As String
        Dim Header As HeaderRecord = New HeaderRecord

        ProcessControlFile = False
        fname = RTrim(MapDirectory)
        ' Avoids a doubled separator whether or not MapDirectory ends in a backslash.
        If Right(fname, 1) = "\" Then
            fname = RTrim(MapDirectory) & "CONTROL.DEF"
        Else
            fname = RTrim(MapDirectory) & "\CONTROL.DEF"
        End If
        FN = FreeFile()
        If FileExists(fname) Then
            FileOpen(FN, fname, OpenMode.Binary)
            FileGet(FN, Header)
            ' Versions below 3 are rejected before any global is changed. ControlVersion is only
            ' set for accepted files.
            If Header.Version < 3 Then
                MsgBox("Invalid control file format", vbExclamation)
                FileClose(FN)
                Exit Function
            Else
                ControlVersion = Header.Version
            End If

            ' The first control file just records its name. A later file with a different name
            ' closes every open map first, since those views were laid out from the old control
            ' file. The comparison uses the fixed 35-character field, trailing spaces included.
            If ControlName = Nothing Then
                ControlName = Header.Name
            ElseIf Header.Name <> ControlName Then
                CloseAllMaps()
                ControlName = Header.Name
            End If
            NumberFunctionGroups = Header.NumberFB
            NumberScaleIDs = Header.NumberSID
            MapSecurity = Header.Security
            If LoadControlFile(FN) Then
                LoadMapOffsets()
                IdentifyMode()
                LoadMapRegistry()
            Else
                MsgBox("Error loading file : CONTROL.DEF", vbExclamation)
                FileClose(FN)
                ' On failure the file is closed here, and the jump skips the second FileClose and
                ' returns False.
                GoTo JustExit
            End If
            FileClose(FN)
            ProcessControlFile = True
        Else
            MsgBox("Can't open file : " & fname, vbExclamation)
        End If
JustExit:
    End Function

    ''' <summary>
    ''' Fills mFile(FileID).Comments from a map file that is already open, so FileID has to be the
    ''' slot being loaded. Comment starts as 32 spaces because in binary mode FileGet reads as many
    ''' bytes as the string is long. Seek is one-based, so position 16129 is byte 16128 of the
    ''' image.
    ''' </summary>
    Public Sub ReadComments(ByRef FileNumber As Short)
        Dim Comment As String
        Dim I As Short

        Comment = Space(COMMENTLENGTH)
        Seek(FileNumber, COMMENTADDRESS)    'each block is 32 chars
        For I = 0 To NUMBEROFCOMMENTS - 1
            FileGet(FileNumber, Comment, , False)
            ' Each read assigns a new 32-character string, so all eight comments keep their
            ' trailing spaces.
            mFile(FileID).Comments(I) = Comment
        Next I
    End Sub

    ''' <summary>
    ''' Writes the eight comments from byte 16128 onward in a file SaveDataFile has just written,
    ''' replacing what the buffer held there. In binary mode a string is written as its characters
    ''' with no length prefix. The blocks therefore stay 32 bytes apart only while each comment is
    ''' 32 characters long, as ReadComments leaves them.
    ''' </summary>
    Public Sub SaveComments(ByRef FileNumber As Integer)
        Dim I As Short

        Seek(FileNumber, COMMENTADDRESS)    'each block is 32 chars
        For I = 0 To NUMBEROFCOMMENTS - 1
            FilePut(FileNumber, mFile(FileID).Comments(I), , False)
        Next I
    End Sub

    ''' <summary>
    ''' Sets SpeedDensity from bit 0 of the bit constant named ECU CONFIGURATION, found by a
    ''' case-insensitive search that ignores trailing spaces. When the bit is set, scale IDs 2 and 3
    ''' are exchanged on both axes of every map: an X axis using scale 2 switches to 3, and one
    ''' using 3 switches to 2. Without the constant, or with the bit clear, SpeedDensity stays False
    ''' and nothing is swapped.
    ''' </summary>
    Public Sub IdentifyMode()
        Dim I As Short
        Dim J As Short
        Dim JJ As Short
        Dim K As Short
        Dim KK As Short

        'Need to check the name of the MC
        'Need to check that the mode is definitely there
        SpeedDensity = False
        For I = 0 To NumberFunctionGroups - 1
            For J = 0 To FunctionGroup(I).NumberCons - 1
                For K = 0 To FunctionGroup(I).ConBlock(J).Dimensions - 1
                    If FunctionGroup(I).ConBlock(J).Constant(K).Type = IDBITCONSTANT Then
                        If UCase(RTrim(FunctionGroup(I).ConBlock(J).Constant(K).Name)) = "ECU CONFIGURATION" Then
                            ' The bit is tested on the calibrated value, which And converts to an
                            ' integer, not on the raw word.
                            If (CalibrateConstant(I, J, K) And 1) > 0 Then
                                SpeedDensity = True
                                'there are inconsistancies in control files where the scale ID's are being assigned to the wrong axis, so they need to be fixed here
                                For JJ = 0 To NumberFunctionGroups - 1
                                    For KK = 0 To FunctionGroup(JJ).NumberMaps - 1
                                        'correct fuel scaleids which take the x axis as an egr scaleID
                                        Select Case FunctionGroup(JJ).MapBlock(KK).XScaleID
                                            Case 2
                                                FunctionGroup(JJ).MapBlock(KK).XScaleID = 3
                                            Case 3
                                                FunctionGroup(JJ).MapBlock(KK).XScaleID = 2
                                        End Select
                                        Select Case FunctionGroup(JJ).MapBlock(KK).YScaleID
                                            'correct fuel y scaleids which take the x axis as an egr scaleID
                                            Case 2
                                                FunctionGroup(JJ).MapBlock(KK).YScaleID = 3
                                            Case 3
                                                FunctionGroup(JJ).MapBlock(KK).YScaleID = 2
                                        End Select
                                    Next KK
                                Next JJ
                                ' Leaving here makes the exchange happen once per call. A second
                                ' call on the same FunctionGroup data would swap the IDs back;
                                ' ProcessControlFile calls this right after LoadControlFile has
                                ' rebuilt the groups.
                                Exit Sub
                            End If
                        End If
                    End If
                Next K
            Next J
        Next I
    End Sub

    ''' <summary>
    ''' Reads one data cell and scales it with the map's DataScaleID. The block at FileOffset holds
    ''' XDim X-axis bytes, then YDim Y-axis bytes (two-dimensional maps only), then the data row by
    ''' row with XDim bytes per row. col and row are 1-based. Example: FileOffset 128, XDim 16, YDim
    ''' 12, col 3, row 2 gives 128 + 16 + 12 + 16 + 2 = 174. Errors return 0.
    ''' </summary>
    Public Function CalibrateData(ByVal fg As Short, ByVal mb As Short, ByVal col As Short, ByVal row As Short) As Single
        Dim cv As Single
        Dim TempValue As Single
        Dim ScaleID As Short
        Dim address As Short

        '---Calc the bank data address (start of function)
        On Error GoTo JustExit
        address = FunctionGroup(fg).MapBlock(mb).FileOffset
        address = address + FunctionGroup(fg).MapBlock(mb).XDim
        If FunctionGroup(fg).MapBlock(mb).Dimensions = 2 Then address = address + FunctionGroup(fg).MapBlock(mb).YDim
        address = address + ((row - 1) * FunctionGroup(fg).MapBlock(mb).XDim)
        address = address + (col - 1)
        '---Get the scaled value from the map file
        ScaleID = FunctionGroup(fg).MapBlock(mb).DataScaleID
        CalibrateData = mFile(FileID).FileData(address) * ScaleIDBlocks(ScaleID).ScaleVal + ScaleIDBlocks(ScaleID).Offset
        Exit Function
JustExit:
    End Function

    ''' <summary>
    ''' Converts a cell of map 0 in group 0 for display according to FuelDisplayMode; other maps and
    ''' mode 0 pass through unchanged. Modes 1 and 2 multiply by the X-axis value of column i, a
    ''' tenth of constant 11 in block 0, and the injector count, then divide by 120000. Mode 2 also
    ''' divides by 397.8. Example in mode 1: 10 with axis 6000, constant 30 and 4 injectors gives 10
    ''' * 6000 * 3 * 4 / 120000 = 6.
    ''' </summary>
    Function UnitConversion(ByVal cv As Single, ByVal fg As Integer, ByVal mb As Integer, ByVal i As Integer) As Single
        Dim cf As Single, R As Single
        'placeholder for imperial to metric conversions.
        If fg = 0 And mb = 0 Then
            Select Case FuelDisplayMode
                Case 0 'normal displaymode
                Case 1
                    R = CalibrateXAxis(fg, mb, i)
                    cf = CalibrateConstant(0, 0, 11) / 10
                    cv = (cv * R * cf) * NumberInjectors / 120000    'standardized to "Bar/tsp" in edit mode only (for cv reference only)
                Case 2 'g/h, cc/min, l/h, gal/h and kg/h.
                    R = CalibrateXAxis(fg, mb, i)
                    cf = CalibrateConstant(0, 0, 11) / 10
                    cv = (cv * R * cf) * NumberInjectors / 120000    'standardized to "Bar/tsp" in edit mode only (for cv reference only)
                    cv = cv / 397.8   '1bar/#/hr for a Subaru ~ 397.8 
            End Select
        End If
        UnitConversion = cv
    End Function

    ''' <summary>
    ''' Exact inverse of UnitConversion for the same fg, mb and column. A 6 with axis 6000, constant
    ''' 30 and 4 injectors goes back to 6 * 120000 / 6000 / 3 / 4 = 10. Mode 2 multiplies by 397.8
    ''' where the forward path divides. The two functions have to change together to stay inverse.
    ''' </summary>
    Function UnitDeConversion(ByVal cv As Single, ByVal fg As Integer, ByVal mb As Integer, ByVal i As Integer) As Single
        Dim cf As Single, R As Single
        'placeholder for imperial to metric conversions.
        If fg = 0 And mb = 0 Then
            Select Case FuelDisplayMode
                Case 0 'normal displaymode
                Case 1
                    R = CalibrateXAxis(fg, mb, i)
                    cf = CalibrateConstant(0, 0, 11) / 10
                    cv = (cv * 120000) / R / cf / NumberInjectors    'standardized to "Bar/tsp" in edit mode only (for cv reference only)
                Case 2 'g/h, cc/min, l/h, gal/h and kg/h.
                    R = CalibrateXAxis(fg, mb, i)
                    cf = CalibrateConstant(0, 0, 11) / 10
                    cv = (cv * 120000) / R / cf / NumberInjectors    'standardized to "Bar/tsp" in edit mode only (for cv reference only)
                    cv = cv * 397.8   '1bar/#/hr for a Subaru ~ 397.8 
            End Select
        End If
        UnitDeConversion = cv
    End Function

    ''' <summary>
    ''' Inverse of CalibrateData for one cell: (value - Offset) / ScaleVal, clamped to 0 to 255.
    ''' Example: Offset -50, ScaleVal 1 and value 20 store 70. The cell is flagged in MapChanged and
    ''' mirrored live. Unlike CalibrateData there is no error handler, so bad indices raise to the
    ''' caller.
    ''' </summary>
    Public Sub DecalibrateData(ByVal fg As Short, ByVal mb As Short, ByVal col As Short, ByVal row As Short, ByVal cv As Single)
        Dim address As Short
        Dim ScaleID As Short

        '---Calc the bank data address (start of function)
        address = FunctionGroup(fg).MapBlock(mb).FileOffset
        address = address + FunctionGroup(fg).MapBlock(mb).XDim
        If FunctionGroup(fg).MapBlock(mb).Dimensions = 2 Then address = address + FunctionGroup(fg).MapBlock(mb).YDim
        address = address + ((row - 1) * FunctionGroup(fg).MapBlock(mb).XDim)
        address = address + (col - 1)

        '---Set the byte in the buffer
        ScaleID = FunctionGroup(fg).MapBlock(mb).DataScaleID
        ' Conversion of the Single to the Byte rounds half to even, so 70.5 becomes 70 and 71.5
        ' becomes 72.
        cv = (cv - ScaleIDBlocks(ScaleID).Offset) / ScaleIDBlocks(ScaleID).ScaleVal
        If cv > 255 Then cv = 255
        If cv < 0 Then cv = 0
        mFile(FileID).FileData(address) = cv

        ' The flag position matches the 1-based col and row used for the address; one-dimensional
        ' maps use row 0.
        If FunctionGroup(fg).MapBlock(mb).Dimensions = 2 Then
            FunctionGroup(fg).MapBlock(mb).MapChanged(col, row) = True
        Else
            FunctionGroup(fg).MapBlock(mb).MapChanged(col, 0) = True
        End If
        FileLiveUpdate(address, mFile(FileID).FileData(address))
    End Sub

    ''' <summary>
    ''' X-axis breakpoints are the first XDim bytes of the block, so col 1 reads FileOffset itself.
    ''' The value is scaled with XScaleID, and errors return 0.
    ''' </summary>
    Public Function CalibrateXAxis(ByVal fg As Short, ByVal mb As Short, ByVal col As Short) As Single
        Dim address As Short
        Dim ScaleID As Short
        Dim cv As Single

        '---Calc the bank data address (start of function)
        On Error GoTo JustExit
        address = FunctionGroup(fg).MapBlock(mb).FileOffset
        address = address + (col - 1)
        '---Get the scaled value from the map file
        ScaleID = FunctionGroup(fg).MapBlock(mb).XScaleID
        CalibrateXAxis = mFile(FileID).FileData(address) * ScaleIDBlocks(ScaleID).ScaleVal + ScaleIDBlocks(ScaleID).Offset
        Exit Function
JustExit:
    End Function

    ''' <summary>
    ''' Inverse of CalibrateXAxis, with the same 0 to 255 clamp as DecalibrateData. It sets no
    ''' change flag.
    ''' </summary>
    Public Sub DecalibrateXAxis(ByVal fg As Short, ByVal mb As Short, ByVal col As Short, ByVal cv As Single)
        Dim address As Short
        Dim ScaleID As Short

        '---Calc the bank data address (start of function)
        address = FunctionGroup(fg).MapBlock(mb).FileOffset
        address = address + (col - 1)

        '---Set the byte in the buffer
        ScaleID = FunctionGroup(fg).MapBlock(mb).XScaleID
        cv = (cv - ScaleIDBlocks(ScaleID).Offset) / ScaleIDBlocks(ScaleID).ScaleVal
        If cv > 255 Then cv = 255
        If cv < 0 Then cv = 0
        mFile(FileID).FileData(address) = cv
        FileLiveUpdate(address, mFile(FileID).FileData(address))
    End Sub

    ''' <summary>
    ''' Y-axis breakpoints follow the XDim X-axis bytes, so row 1 reads FileOffset + XDim. Only
    ''' two-dimensional maps have this area.
    ''' </summary>
    Public Function CalibrateYAxis(ByVal fg As Short, ByVal mb As Short, ByVal row As Short) As Single
        Dim cv As Single
        Dim address As Short
        Dim ScaleID As Short

        '---Calc the bank data address (start of function)
        On Error GoTo JustExit
        address = FunctionGroup(fg).MapBlock(mb).FileOffset + FunctionGroup(fg).MapBlock(mb).XDim
        address = address + (row - 1)
        '---Get the scaled value from the map file
        ScaleID = FunctionGroup(fg).MapBlock(mb).YScaleID
        CalibrateYAxis = mFile(FileID).FileData(address) * ScaleIDBlocks(ScaleID).ScaleVal + ScaleIDBlocks(ScaleID).Offset
        Exit Function
JustExit:
    End Function

    ''' <summary>
    ''' Inverse of CalibrateYAxis. Errors end it silently, whereas DecalibrateXAxis has no handler.
    ''' </summary>
    Public Sub DecalibrateYAxis(ByVal fg As Short, ByVal mb As Short, ByVal row As Short, ByVal cv As Single)
        Dim address As Short
        Dim ScaleID As Short

        '---Calc the bank data address (start of function)
        On Error GoTo JustExit
        address = FunctionGroup(fg).MapBlock(mb).FileOffset + FunctionGroup(fg).MapBlock(mb).XDim
        address = address + (row - 1)

        '---Set the Y byte in the buffer
        ScaleID = FunctionGroup(fg).MapBlock(mb).YScaleID
        cv = (cv - ScaleIDBlocks(ScaleID).Offset) / ScaleIDBlocks(ScaleID).ScaleVal
        If cv > 255 Then cv = 255
        If cv < 0 Then cv = 0
        mFile(FileID).FileData(address) = cv
        FileLiveUpdate(address, mFile(FileID).FileData(address))
        Exit Sub
JustExit:
    End Sub

    ''' <summary>
    ''' Sends one correction byte for Index 0 to 4 straight to a fixed ECU RAM address, without
    ''' touching any map buffer; any other index sends nothing. It checks only Connected, not
    ''' WorkOffline as FileLiveUpdate does, and errors end it silently. The indices match
    ''' CorrectionIndex and FormatCorrection.
    ''' </summary>
    Public Sub DoGlobalCorrections(ByVal cv As Single, ByVal Index As Short)
        'decalibrate value
        On Error GoTo JustExit
        If Connected Then
            DataBytes(0) = cv
            SaturateByte(DataBytes(0))

            Select Case Index
                Case 0
                    K0R_BlockWriteData(1, 63376, 15) 'cooling fan RAM $F790
                Case 1
                    K0R_BlockWriteData(1, 63377, 15) 'battery relay correction RAM $F791
                Case 2
                    K0R_BlockWriteData(1, 63378, 15) 'purge frequency RAM $F792
                Case 3
                    K0R_BlockWriteData(1, 63379, 15) 'purge duty cycle RAM $F793
                Case 4
                    K0R_BlockWriteData(1, 63392, 15) 'lambda correction (100% = 128) RAM $F7A0
            End Select
        End If
JustExit:
        Exit Sub
    End Sub

    ''' <summary>
    ''' Round-trips a display value through the raw word without writing it, and returns what would
    ''' actually be stored. It decalibrates as DecalibrateConstant does, rounds and saturates to a
    ''' word, caps at MaxVal, then calibrates back. Example: Offset 0, ScaleVal 0.1 and input 12.34
    ''' give raw 123.4, rounded to 123 and returned as 12.3. Errors return 0.
    ''' </summary>
    Public Function ValidateConstant(ByVal fg As Short, ByVal MC As Short, ByVal cb As Short, ByVal cv As Single) As Single
        Dim SID As Short

        '---Calc the constant address, Can't just read word since the
        '   byte order for the constants is different
        On Error GoTo JustExit
        SID = FunctionGroup(fg).ConBlock(MC).Constant(cb).DataScaleID
        cv = cv - ScaleIDBlocks(SID).Offset
        cv = cv / ScaleIDBlocks(SID).ScaleVal
        If FunctionGroup(fg).ConBlock(MC).Constant(cb).Type = IDFREQUENCYCONSTANT Then
            If cv <> 0 Then cv = 1 / cv
        Else
            If cv < 0 Then cv = 0
        End If

        ' CInt rounds to the nearest integer, which is where the returned value can differ from
        ' the input.
        cv = SaturateWord(CInt(cv))
        If cv > FunctionGroup(fg).ConBlock(MC).Constant(cb).MaxVal Then cv = FunctionGroup(fg).ConBlock(MC).Constant(cb).MaxVal
        If cv < 0 Then cv = 0
        '---Calc value using scale ID record
        If FunctionGroup(fg).ConBlock(MC).Constant(cb).Type = IDFREQUENCYCONSTANT Then
            ' For frequency constants a raw 0 is returned as 0 without the scale Offset, as in
            ' CalibrateConstant.
            If cv <> 0 Then cv = 1 / cv * ScaleIDBlocks(SID).ScaleVal + ScaleIDBlocks(SID).Offset
        Else
            cv = cv * ScaleIDBlocks(SID).ScaleVal + ScaleIDBlocks(SID).Offset
        End If
        ValidateConstant = cv
        Exit Function
JustExit:
        Exit Function
    End Function

    ''' <summary>
    ''' Reads a constant's 16-bit raw value, low byte first, then scales it: raw * ScaleVal +
    ''' Offset, or ScaleVal / raw + Offset for frequency constants. Example: low byte 232 and high
    ''' byte 3 give raw 1000. A raw 0 on a frequency constant returns 0, and errors return 0.
    ''' DecalibrateConstant writes in the same byte order.
    ''' </summary>
    Public Function CalibrateConstant(ByVal fg As Short, ByVal MC As Short, ByVal cb As Short) As Single
        Dim TempValue As Single
        Dim SID As Short

        On Error GoTo BadExit
        '---Calc the constant address, Can't just read word since the byte order for the constants is different
        TempValue = mFile(FileID).FileData(FunctionGroup(fg).ConBlock(MC).Constant(cb).FileOffset + 1) 'high byte
        TempValue = TempValue * 256
        TempValue = TempValue + mFile(FileID).FileData(FunctionGroup(fg).ConBlock(MC).Constant(cb).FileOffset) 'low byte
        '---Calc value using scale ID record
        SID = FunctionGroup(fg).ConBlock(MC).Constant(cb).DataScaleID
        If FunctionGroup(fg).ConBlock(MC).Constant(cb).Type = IDFREQUENCYCONSTANT Then
            If TempValue <> 0 Then TempValue = 1 / TempValue * ScaleIDBlocks(SID).ScaleVal + ScaleIDBlocks(SID).Offset
        Else
            TempValue = TempValue * ScaleIDBlocks(SID).ScaleVal + ScaleIDBlocks(SID).Offset
        End If
        CalibrateConstant = TempValue
        Exit Function
BadExit:
        Exit Function
    End Function

    ''' <summary>
    ''' Steps one axis breakpoint by Inc and returns the new scaled value. col selects the axis (0
    ''' for X, 1 for Y) and row is a 0-based position along it. The address FileOffset + row + col *
    ''' XDim falls on the X axis, or past its XDim bytes on the Y axis; for example FileOffset 128,
    ''' XDim 16, col 1, row 2 gives 146. FileChanged is set and the byte is sent live. A Y row above
    ''' YDim returns 0 and changes nothing.
    ''' </summary>
    Public Function EditAxis(ByVal fg As Short, ByVal mb As Short, ByVal col As Short, ByVal row As Short, ByRef Inc As Short) As Single
        Dim address As Short
        Dim ScaleID As Short

        If col = 1 Then
            If row > FunctionGroup(fg).MapBlock(mb).YDim Then GoTo BadExit
        End If
        address = FunctionGroup(fg).MapBlock(mb).FileOffset
        address = address + row
        address = address + (col * FunctionGroup(fg).MapBlock(mb).XDim)

        If Inc > 0 Then
            ' Byte plus Short is computed as Short, so the sum can pass 255 without overflow
            ' before the test. For example, 250 + 10 = 260 is not below 256, so 255 is stored.
            If mFile(FileID).FileData(address) + Inc < SECURITYBYTES Then
                mFile(FileID).FileData(address) = mFile(FileID).FileData(address) + Inc
            Else
                mFile(FileID).FileData(address) = 255
            End If
        Else
            ' Going down, 3 - 5 = -2 fails the test and 0 is stored.
            If mFile(FileID).FileData(address) + Inc > -1 Then
                mFile(FileID).FileData(address) = mFile(FileID).FileData(address) + Inc
            Else
                mFile(FileID).FileData(address) = 0
            End If
        End If

        '---Get new value and display it
        If col = 0 Then
            ScaleID = FunctionGroup(fg).MapBlock(mb).XScaleID
        Else
            ScaleID = FunctionGroup(fg).MapBlock(mb).YScaleID
        End If
        EditAxis = mFile(FileID).FileData(address) * ScaleIDBlocks(ScaleID).ScaleVal + ScaleIDBlocks(ScaleID).Offset
        mFile(FileID).FileChanged = True
        FileLiveUpdate(address, mFile(FileID).FileData(address))
BadExit:
    End Function

    ''' <summary>
    ''' Loads a map image into slot FileID and validates it, restoring the slot on any failure. It
    ''' copies the raw bytes, derives the security flags, size and comments from them, and checks
    ''' the version. It then checks the password, which SecurityLevel 2 skips, and for slot 0 also
    ''' reloads CONTROL.DEF. Only after every check passes are the save menus enabled, the name
    ''' recorded and FileLoaded set.
    ''' </summary>
    Public Function LoadDataFile(ByRef FileName As String) As Boolean
        Dim FN As Short
        Dim I As Integer
        Dim unchanged As OutingRecord = New OutingRecord
        Dim strOutText As String = ""

        On Error GoTo BadFileOpen
        LoadDataFile = False
        unchanged.Initialize()
        ' The copy keeps the old slot's arrays, because Initialize on the next line gives
        ' mFile(FileID) new ones. Assigning unchanged back therefore restores the previous file
        ' exactly.
        unchanged = mFile(FileID)
        mFile(FileID).Initialize()

        FN = FreeFile()
        If FileExists(FileName) Then
            FileOpen(FN, FileName, OpenMode.Binary)
            ' Reads one byte at a time up to the file length. A file longer than 16384 bytes
            ' overruns FileData and the error path restores the slot; a shorter one leaves the
            ' remaining bytes at 0.
            For I = 0 To CInt(LOF(FN) - 1)
                FileGet(FN, mFile(FileID).FileData(I))
            Next I
            ' Has to come before ProcessControlFile below, since LoadControlFile copies
            ' UserSecurity into each block's Security flag.
            LoadSecurityBytes()
            mFile(FileID).FileSize = LOF(FN)
            ReadComments(FN)
            FileClose(FN)
            '----------------------------------------
            strOutText = "---"
            With frmMDIForm.lstMessages.Items
                .Add(strOutText)
                frmMDIForm.lstMessages.TopIndex = .Count - 1
            End With
            strOutText = ">Loading: " & FileName
            With frmMDIForm.lstMessages.Items
                .Add(strOutText)
                frmMDIForm.lstMessages.TopIndex = .Count - 1
            End With

            '----------------------------------------
            If Not VerifyVersion() Then
                mFile(FileID) = unchanged
                MsgBox("Unable to open - " & FileName & " - Version is invalid !", vbExclamation, "Version Error")
                Exit Function
            End If
            '----------------------------------------
            '---Check file for password protection
            If SecurityLevel <> 2 Then VerifyPassword() Else mFile(FileID).VerifiedPassword = True
            strOutText = ">Verifying password - ********"
            With frmMDIForm.lstMessages.Items
                .Add(strOutText)
                frmMDIForm.lstMessages.TopIndex = .Count - 1
            End With
            '----------------------------------------
            If FileID = 0 Then
                ' Only slot 0 reloads the control file. Other slots are read through the layout
                ' already built, so their images have to follow the same control file.
                If Not ProcessControlFile() Then
                    mFile(FileID) = unchanged
                    Exit Function
                End If
                strOutText = ">Processing control file: Control.def"
                With frmMDIForm.lstMessages.Items
                    .Add(strOutText)
                    frmMDIForm.lstMessages.TopIndex = .Count - 1
                End With
            End If
            frmMDIForm.mnuSaveFiles.Enabled = True
            frmMDIForm.mnuSaveFile.Enabled = True
            frmMDIForm.mnuSaveAs.Enabled = True
            frmMDIForm.mnuSaveFileAs_2.Enabled = True
            mFile(FileID).DataFileName = FileName
            mFile(FileID).FileLoaded = True
            mFile(FileID).FileChanged = False
            UpdateRecentFiles(FileName)
            LoadDataFile = True
        Else
            MsgBox("Can't open file: " & FileName, vbExclamation, "File Open")
        End If
        Exit Function
BadFileOpen:
        ' Error 76 calls CurDir and resumes after the failing statement. Any other error closes
        ' the file, restores the previous slot contents, reports the message and returns False.
        Select Case Err.Number
            Case 76
                CurDir(My.Application.Info.DirectoryPath)
                Resume Next
        End Select
        FileClose(FN)
        mFile(FileID) = unchanged
        MsgBox("Error : " & Err.Description, vbExclamation, "File Open")
        Exit Function
    End Function

    ''' <summary>
    ''' Copies bytes 96 to 111 into the slot's Version text. For SecurityLevel below 2 it accepts
    ''' the file only when that text begins with the character 9; level 2 and above accept any
    ''' version. InsertVersion fills the same 16 bytes on save.
    ''' </summary>
    Function VerifyVersion() As Boolean
        Dim I As Integer
        Dim BadVersion As Boolean
        Dim strVersion As String = ""

        For I = 0 To 15
            strVersion = strVersion & Chr(mFile(FileID).FileData(96 + I))
        Next I
        mFile(FileID).Version = strVersion
        If SecurityLevel < 2 Then
            If Left(strVersion, 1) = "9" Then
                VerifyVersion = True
            Else
                Exit Function
            End If
        Else
            VerifyVersion = True
        End If
    End Function

    ''' <summary>
    ''' Turns the 256 bytes at 15872 into flags, where any nonzero byte means True. Flag n belongs
    ''' to the nth block in CONTROL.DEF order, counting each group's maps and then its constant
    ''' blocks, as LoadControlFile's CurrentFileData counter walks them.
    ''' </summary>
    Public Sub LoadSecurityBytes()
        Dim I As Integer

        For I = 0 To 255
            If mFile(FileID).FileData(I + SECURITYDATA) <> 0 Then
                mFile(FileID).UserSecurity(I) = True
            Else
                mFile(FileID).UserSecurity(I) = False
            End If
        Next I
    End Sub

    ''' <summary>
    ''' Gives each map and constant block its byte position in the image, packed in control-file
    ''' order from byte 128. A map takes XDim axis bytes plus either YDim + XDim * YDim more (when
    ''' YDim is above 0) or XDim data bytes. Example: XDim 16 and YDim 12 at 128 use 16 + 12 + 192 =
    ''' 220 bytes, so the next block starts at 348. XDim 8 with YDim 0 uses 16, and each constant
    ''' takes 2.
    ''' </summary>
    Public Sub LoadMapOffsets()
        Dim Offset As Short
        Dim FG As Short
        Dim MapNumber As Short
        Dim I As Short
        Dim J As Short
        Dim XDim As Short
        Dim YDim As Short

        Offset = 128
        For FG = 0 To NumberFunctionGroups - 1
            For MapNumber = 0 To FunctionGroup(FG).NumberMaps - 1
                FunctionGroup(FG).MapBlock(MapNumber).FileOffset = Offset
                XDim = FunctionGroup(FG).MapBlock(MapNumber).XDim
                YDim = FunctionGroup(FG).MapBlock(MapNumber).YDim
                If XDim > 0 Then Offset = Offset + XDim
                'the next bit should be Ydim row by Xdim
                If YDim > 0 Then
                    Offset = Offset + YDim
                    Offset = Offset + (XDim * YDim)
                Else
                    Offset = Offset + XDim
                End If
                FunctionGroup(FG).MapBlock(MapNumber).BlockSize = Offset - FunctionGroup(FG).MapBlock(MapNumber).FileOffset
            Next MapNumber
            For J = 0 To FunctionGroup(FG).NumberCons - 1
                For I = 0 To FunctionGroup(FG).ConBlock(J).Dimensions - 1
                    FunctionGroup(FG).ConBlock(J).Constant(I).FileOffset = Offset
                    Offset = Offset + 2
                Next I
            Next J
        Next FG
        ' Called last because LoadScaleUnits reads constants through the FileOffset values just
        ' set.
        LoadScaleUnits()
    End Sub

    ''' <summary>
    ''' Finalises ScaleIDBlocks for display. First, constants that name a scale (RepSID above 0)
    ''' overwrite that scale's Offset or ScaleVal with their calibrated value, so the map image can
    ''' carry its own sensor scaling. Then fixed scales are set from the unit preferences, and the
    ''' results are copied into the ECU channel calibrations and unit labels. Because it reads the
    ''' image, the results depend on the slot FileID points at.
    ''' </summary>
    Public Sub LoadScaleUnits()
        Dim J As Short
        Dim K As Short
        Dim L As Short
        Dim I As Short

        'find all the scales
        For J = 0 To NumberFunctionGroups - 1
            For K = 0 To FunctionGroup(J).NumberCons - 1
                For L = 0 To FunctionGroup(J).ConBlock(K).Dimensions - 1
                    ' A constant is calibrated through its own DataScaleID, which can be a scale
                    ' already changed earlier in this loop, so the order of constants in
                    ' CONTROL.DEF can affect the result.
                    I = FunctionGroup(J).ConBlock(K).Constant(L).RepSID
                    If I > 0 Then
                        Select Case FunctionGroup(J).ConBlock(K).Constant(L).SIDField
                            Case 1 : ScaleIDBlocks(I).Offset = CalibrateConstant(J, K, L)
                            Case 2 : ScaleIDBlocks(I).ScaleVal = CalibrateConstant(J, K, L)
                        End Select
                    End If
                Next L
            Next K
        Next J

        'temp unit check
        Select Case SystemUnits
            ' Scale 6 converts temperature bytes. With Offset -50 and ScaleVal 1, a raw 70 reads
            ' 20 deg C. With Offset -58 and ScaleVal 1.8, the same raw 70 reads 68 deg F.
            Case 0 'US
                ScaleIDBlocks(6).Offset = -58   'F
                ScaleIDBlocks(6).ScaleVal = 1.8     'F
                ScaleIDBlocks(6).Units = "deg F"   'F
                ScaleIDBlocks(3).Offset = 0
                ' Scale 3 is divided in place, so its result depends on the ScaleVal it held on
                ' entry, whether that came from CONTROL.DEF or from a constant above.
                ScaleIDBlocks(3).ScaleVal = ScaleIDBlocks(3).ScaleVal / 2.02
                ScaleIDBlocks(3).Units = "psia"
            Case 1 ' Metric
                ScaleIDBlocks(6).Offset = -50   'C
                ScaleIDBlocks(6).ScaleVal = 1     'C
                ScaleIDBlocks(6).Units = "deg C"   'C
                ScaleIDBlocks(3).Units = "In Hg"     'in hg
            ' Mode 2 picks each quantity separately from TempUnits, AirboxUnits, PressureUnits and
            ' LambdaUnits. A value outside the listed cases leaves that scale as it was.
            Case 2 'Battle
                'Temp units
                Select Case TempUnits
                    Case 0
                        ScaleIDBlocks(6).Offset = -50   'C
                        ScaleIDBlocks(6).ScaleVal = 1     'C
                        ScaleIDBlocks(6).Units = "deg C"   'C
                    Case 1
                        ScaleIDBlocks(6).Offset = -58   'F
                        ScaleIDBlocks(6).ScaleVal = 1.8     'F
                        ScaleIDBlocks(6).Units = "deg F"   'F
                End Select
                'manifold pressure units
                Select Case AirboxUnits
                    Case 0
                        ScaleIDBlocks(3).Units = "In Hg"     'in hg
                    Case 1 'psi (psia)
                        ScaleIDBlocks(3).Offset = 0
                        ScaleIDBlocks(3).ScaleVal = ScaleIDBlocks(3).ScaleVal / 2.02
                        ScaleIDBlocks(3).Units = "psia"
                    Case 2 'Kpa
                        ScaleIDBlocks(3).Offset = 0
                        ScaleIDBlocks(3).ScaleVal = ScaleIDBlocks(3).ScaleVal * 3.386
                        ScaleIDBlocks(3).Units = "kpa" 'kpa
                End Select
                Select Case PressureUnits
                    Case 0
                        ScaleIDBlocks(14).Offset = 0
                        ScaleIDBlocks(14).ScaleVal = 1
                        ScaleIDBlocks(14).Units = "psi"
                    Case 1
                        ScaleIDBlocks(14).Offset = 0
                        ScaleIDBlocks(14).ScaleVal = 0.06894   'Bar
                        ScaleIDBlocks(14).Units = "Bar"
                End Select
                Select Case LambdaUnits
                    ' Scale 22 for FuelType 0: raw 80 reads 0.6 + 80 * 0.005 = 1.0 lambda, or 8.82
                    ' + 80 * 0.0735 = 14.7 AFR, so both unit choices agree on the same byte.
                    Case 0
                        If FuelType = 0 Then
                            ScaleIDBlocks(22).Offset = 0.6
                            ScaleIDBlocks(22).ScaleVal = 0.005
                        Else
                            'different for Meth & Ethanol
                            ScaleIDBlocks(22).Offset = 0.25
                            ScaleIDBlocks(22).ScaleVal = 0.005
                        End If
                        ScaleIDBlocks(22).Units = "lambda"
                    Case 1
                        If FuelType = 0 Then
                            ScaleIDBlocks(22).Offset = 8.82
                            ScaleIDBlocks(22).ScaleVal = 0.0735
                        Else
                            'different for Meth & Ethanol
                            ScaleIDBlocks(22).Offset = 1.625
                            ScaleIDBlocks(22).ScaleVal = 0.0325
                        End If
                        ScaleIDBlocks(22).Units = "AFR"
                End Select
        End Select

        'set unit strings as well
        For L = 136 To 140
            ' Channels 136 to 140 take the temperature scale 6. ECUCal is indexed relative to
            ' STARTECUCHANNELS.
            SetupData.ECUCal(L - STARTECUCHANNELS).EScale = ScaleIDBlocks(6).ScaleVal
            SetupData.ECUCal(L - STARTECUCHANNELS).EOffset = ScaleIDBlocks(6).Offset
            Channel(L).Units = ScaleIDBlocks(6).Units
        Next L

        SetupData.ECUCal(ManifoldChannel - STARTECUCHANNELS).EScale = ScaleIDBlocks(3).ScaleVal
        SetupData.ECUCal(ManifoldChannel - STARTECUCHANNELS).EOffset = ScaleIDBlocks(3).Offset
        Channel(ManifoldChannel).Units = ScaleIDBlocks(3).Units

        For L = 133 To 134
            SetupData.ECUCal(L - STARTECUCHANNELS).EScale = ScaleIDBlocks(14).ScaleVal
            SetupData.ECUCal(L - STARTECUCHANNELS).EOffset = ScaleIDBlocks(14).Offset
            Channel(L).Units = ScaleIDBlocks(14).Units
        Next L

        For L = 141 To 142
            SetupData.ECUCal(L - STARTECUCHANNELS).EScale = ScaleIDBlocks(22).ScaleVal
            SetupData.ECUCal(L - STARTECUCHANNELS).EOffset = ScaleIDBlocks(22).Offset
            Channel(L).Units = ScaleIDBlocks(22).Units
        Next L

        ' Channels 226 to 229 and 234 to 237 map to ECUExp entries 2 to 5 and 10 to 13, and all of
        ' them take the lambda scale 22.
        For L = 226 To 229
            SetupData.ECUExp(L - 224).EScale = ScaleIDBlocks(22).ScaleVal
            SetupData.ECUExp(L - 224).EOffset = ScaleIDBlocks(22).Offset
            Channel(L).Units = ScaleIDBlocks(22).Units
        Next L

        For L = 234 To 237
            SetupData.ECUExp(L - 224).EScale = ScaleIDBlocks(22).ScaleVal
            SetupData.ECUExp(L - 224).EOffset = ScaleIDBlocks(22).Offset
            Channel(L).Units = ScaleIDBlocks(22).Units
        Next L

        ' Scale 4 shows axis bytes either as counts or as volts. Raw 128 reads 512 bits, or about
        ' 2.5 volts (128 * 0.01953), matching the 1024 counts per 5 volts that DoQuickTPS uses.
        If AxisinBits Then
            ScaleIDBlocks(4).Offset = 0
            ScaleIDBlocks(4).ScaleVal = 4
            ScaleIDBlocks(4).Units = "Bits"
        Else
            ScaleIDBlocks(4).Offset = 0
            ScaleIDBlocks(4).ScaleVal = 0.01953
            ScaleIDBlocks(4).Units = "Volts"
        End If

    End Sub

    ''' <summary>
    ''' Writes slot FileID to disk. A non-empty FileName opens the Save dialog, saves under
    ''' MapDirectory with the chosen name passed through ExtractName and InsertUnderScore, and
    ''' afterwards calls ProgramECU. An empty FileName saves over DataFileName without that call.
    ''' The header bytes are rebuilt first, then the whole 16384-byte buffer is written, followed by
    ''' the comments over its last 256 bytes.
    ''' </summary>
    Public Sub SaveDataFile(ByRef FileName As String)
        Dim FN As Short
        Dim TempFileName As String
        Dim I As Short
        Dim NeedsProgramming As Boolean

        On Error GoTo BadFileOpen
        FN = FreeFile()
        If FileName <> vbNullString Then
            frmMDIForm.CMDialog1Save.OverwritePrompt = True
            frmMDIForm.CMDialog1Save.InitialDirectory = MapDirectory
            frmMDIForm.CMDialog1Save.Title = "Save Map"
            frmMDIForm.CMDialog1Save.Filter = "Map Files (*.TAB)|*.TAB"
            frmMDIForm.CMDialog1Save.FileName = FileName
            If frmMDIForm.CMDialog1Save.ShowDialog() = Windows.Forms.DialogResult.OK Then
                TempFileName = frmMDIForm.CMDialog1Save.FileName
                TempFileName = ExtractName(TempFileName)
                TempFileName = InsertUnderScore(TempFileName)
                FileName = MapDirectory & "\" & TempFileName
                NeedsProgramming = True
            Else
                ' Cancelling returns before anything is changed or shown.
                Exit Sub  'cancel save
            End If
        Else
            FileName = mFile(FileID).DataFileName
        End If
        frmDownload.Show()

        '---Change window's text
        frmDownload.Label1.Text = "Saving Map to disk ..."
        frmDownload.Refresh()

        ' Bytes 0 to 63 are reset to spaces before the name is copied in, so a shorter name leaves
        ' no trace of a longer previous one.
        TempFileName = ExtractName(FileName)
        '----------------------------------------
        'Default with spaces
        For I = 0 To 63
            mFile(FileID).FileData(I) = 32
        Next I

        For I = 0 To Len(TempFileName) - 1
            '---Fill in ID string
            mFile(FileID).FileData(I) = Asc(Mid(TempFileName, I + 1, 1))
        Next I

        ' Password and version go into the buffer after the name, rewriting bytes 64 to 111 on
        ' every save.
        InsertPassword()
        InsertVersion()

        '---Save data records and close file
        FileOpen(FN, FileName, OpenMode.Binary)
        FilePut(FN, mFile(FileID).FileData)    'put holding record to file

        SaveComments(FN)
        FileClose(FN)

        mFile(FileID).DataFileName = FileName
        mFile(FileID).FileChanged = False
        ' Clearing the flags after the write means cells show as unchanged relative to the saved
        ' file.
        ResetMapChangedFlags()
        If NeedsProgramming Then
            ProgramECU(FileName)
            frmMDIForm.tvwMaps.Nodes(0).Nodes(0).Text = UCase(ExtractName(FileName))
            frmMDIForm.cboFiles.Items.Item(FileID) = RTrim(TempFileName)
        End If
        ' Holds the progress window on screen for half a second before it closes.
        Thread.Sleep(500)
        frmDownload.Close()
        Exit Sub
BadFileOpen:
        ' Error 76 calls CurDir and resumes after the failing statement. Other errors report the
        ' message and close the progress window without clearing the change flags.
        Select Case Err.Number
            Case 76
                CurDir(My.Application.Info.DirectoryPath)
                Resume Next
        End Select
        MsgBox(Err.Description, vbExclamation, "Save File")
        frmDownload.Close()
    End Sub

    ''' <summary>
    ''' Encodes the 32 password characters into bytes 64 to 95 by XOR with the matching character of
    ''' the fixed key string. XOR with the same key reverses it, which VerifyPassword relies on.
    ''' Password has to hold at least 32 characters: Mid past the end returns an empty string, Asc
    ''' raises an error on it, and there is no handler here.
    ''' </summary>
    Public Sub InsertPassword()
        Dim I As Integer

        I = Len(mFile(FileID).Password)
        For I = 0 To 31
            '---Fill in ID string
            mFile(FileID).FileData(64 + I) = Asc(Mid(mFile(FileID).Password, I + 1, 1)) Xor Asc(Mid("KEYPLACEHOLDERxxxxxxxxxxxxxxxxxx", I + 1, 1))
        Next I
    End Sub

    ''' <summary>
    ''' Writes the running application's version as Major.Minor.Revision into bytes 96 to 111, after
    ''' clearing all 16 bytes to spaces. VerifyVersion later checks its first character. An error
    ''' leaves the bytes as far as they got.
    ''' </summary>
    Public Sub InsertVersion()
        Dim I As Integer
        Dim strAppVersion As String = ""

        On Error GoTo BadExit
        strAppVersion = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Revision
        For I = 0 To 15
            '---Fill in ID string
            mFile(FileID).FileData(96 + I) = 32
        Next I
        For I = 0 To Len(strAppVersion) - 1
            '---Fill in ID string
            mFile(FileID).FileData(96 + I) = Asc(Mid(strAppVersion, I + 1, 1))
        Next I
BadExit:
    End Sub

    ''' <summary>
    ''' Clears every map cell flag and every constant change flag. The map loops run from 0 to XDim
    ''' and 0 to YDim inclusive, matching MapChanged's bounds. This covers both the row 0 used by
    ''' one-dimensional maps and the 1-based cells of two-dimensional ones.
    ''' </summary>
    Public Sub ResetMapChangedFlags()
        Dim FG As Integer
        Dim MC As Integer
        Dim MB As Integer
        Dim col As Integer
        Dim row As Integer
        Dim cb As Integer

        For FG = 0 To NumberFunctionGroups - 1
            For MB = 0 To FunctionGroup(FG).NumberMaps - 1
                For col = 0 To FunctionGroup(FG).MapBlock(MB).XDim
                    For row = 0 To FunctionGroup(FG).MapBlock(MB).YDim
                        FunctionGroup(FG).MapBlock(MB).MapChanged(col, row) = False
                    Next row
                Next col
            Next MB
            For MC = 0 To FunctionGroup(FG).NumberCons - 1
                For cb = 0 To FunctionGroup(FG).ConBlock(MC).Dimensions - 1
                    FunctionGroup(FG).ConBlock(MC).Constant(cb).ConstantChanged = False
                Next cb
            Next MC
        Next FG
    End Sub

    ''' <summary>
    ''' Reads the rest of CONTROL.DEF from the current file position, which has to be just after the
    ''' header. For each group it reads the group record, its map records, then each constant block
    ''' record followed by that block's constant definitions. After all groups it reads
    ''' NumberScaleIDs scale records. Returns True only when every read succeeds; an error returns
    ''' False with FunctionGroup partly rebuilt.
    ''' </summary>
    Public Function LoadControlFile(ByRef FileNumber As Short) As Boolean
        Dim I As Integer
        Dim Con As ConRecord = New ConRecord
        Dim CD As ConDefinition = New ConDefinition
        Dim FB As FBRecord = New FBRecord
        Dim ii As Integer
        Dim Map As MapRecord = New MapRecord
        Dim JJ As Integer
        Dim SCL As ScaleRecord = New ScaleRecord
        Dim J As Integer
        Dim k As Integer
        Dim XDimension As Short
        Dim YDimension As Short
        Dim kk As Integer
        Dim FileIndex As Integer
        Dim CurrentFileData As Integer
        Dim tocompare As String

        On Error GoTo JustExit
        ReDim FunctionGroup(NumberFunctionGroups)
        FileIndex = 0
        CurrentFileData = 0
        For I = 0 To NumberFunctionGroups - 1
            FileGet(FileNumber, FB)
            FunctionGroup(I).Name = FB.Name
            FunctionGroup(I).NumberMaps = FB.NumberMaps
            FunctionGroup(I).NumberCons = FB.NumberCons
            ReDim FunctionGroup(I).MapBlock(FunctionGroup(I).NumberMaps)
            For J = 0 To FunctionGroup(I).NumberMaps - 1
                FileGet(FileNumber, Map)
                FunctionGroup(I).MapBlock(J).Name = Map.Name
                ' CurrentFileData counts blocks across all groups, maps before constant blocks
                ' within each group, so the nth block takes security flag n from the image.
                FunctionGroup(I).MapBlock(J).Security = mFile(FileID).UserSecurity(CurrentFileData)
                FunctionGroup(I).MapBlock(J).Dimensions = Map.Dimensions
                FunctionGroup(I).MapBlock(J).XScaleID = Map.XScaleID
                FunctionGroup(I).MapBlock(J).XDim = Map.XDim
                FunctionGroup(I).MapBlock(J).YScaleID = Map.YScaleID
                FunctionGroup(I).MapBlock(J).YDim = Map.YDim
                FunctionGroup(I).MapBlock(J).DataScaleID = Map.DataScaleID
                FunctionGroup(I).MapBlock(J).Hidden = Map.Hidden
                XDimension = FunctionGroup(I).MapBlock(J).XDim
                YDimension = FunctionGroup(I).MapBlock(J).YDim
                ' Both bounds are inclusive, so one-dimensional maps (YDim 0) still get a row 0
                ' for their flags.
                ReDim FunctionGroup(I).MapBlock(J).MapChanged(XDimension, YDimension)
                CurrentFileData = CurrentFileData + 1
            Next J
            ReDim FunctionGroup(I).ConBlock(FunctionGroup(I).NumberCons)
            For k = 0 To FunctionGroup(I).NumberCons - 1
                FileGet(FileNumber, Con)
                FunctionGroup(I).ConBlock(k).Name = Con.Name
                FunctionGroup(I).ConBlock(k).Security = mFile(FileID).UserSecurity(CurrentFileData)
                FunctionGroup(I).ConBlock(k).Dimensions = Con.Dimensions
                FunctionGroup(I).ConBlock(k).Hidden = Con.Hidden
                ReDim FunctionGroup(I).ConBlock(k).Constant(FunctionGroup(I).ConBlock(k).Dimensions)
                For ii = 0 To FunctionGroup(I).ConBlock(k).Dimensions - 1
                    FileGet(FileNumber, CD)
                    FunctionGroup(I).ConBlock(k).Constant(ii).Name = CD.Name
                    FunctionGroup(I).ConBlock(k).Constant(ii).RepSID = CD.RepSID
                    FunctionGroup(I).ConBlock(k).Constant(ii).SIDField = CD.SIDField
                    FunctionGroup(I).ConBlock(k).Constant(ii).DataScaleID = CD.DataScaleID
                    FunctionGroup(I).ConBlock(k).Constant(ii).MaxVal = CD.MaxVal
                    tocompare = CD.Type
                    ' The type is a fixed two-character field, so it compares directly with the
                    ' two-letter codes. Unknown codes become normal constants (1).
                    Select Case tocompare
                        Case "FB" : FunctionGroup(I).ConBlock(k).Constant(ii).Type = 2
                        Case "BB" : FunctionGroup(I).ConBlock(k).Constant(ii).Type = 3
                        Case "OB" : FunctionGroup(I).ConBlock(k).Constant(ii).Type = 4
                        Case "LB" : FunctionGroup(I).ConBlock(k).Constant(ii).Type = 5
                        Case Else : FunctionGroup(I).ConBlock(k).Constant(ii).Type = 1
                    End Select
                Next ii
                CurrentFileData = CurrentFileData + 1
            Next k
        Next I
        kk = CurrentFileData
        ReDim ScaleIDBlocks(NumberScaleIDs)
        ' Scale IDs start at 1, so a stored ID indexes its record directly and index 0 stays
        ' empty.
        For I = 1 To NumberScaleIDs
            FileGet(FileNumber, SCL)
            ScaleIDBlocks(I).Name = SCL.Name
            ScaleIDBlocks(I).Units = SCL.Units
            ScaleIDBlocks(I).Offset = SCL.Offset
            ScaleIDBlocks(I).ScaleVal = SCL.Scale
        Next I
        Return True
JustExit:
        Exit Function
    End Function

    ''' <summary>
    ''' Steps one data cell by Inc, clamped to 0 to 255, and returns the scaled result. The address
    ''' follows the same layout as CalibrateData. It sets the cell's MapChanged flag and
    ''' FileChanged, and sends the byte live.
    ''' </summary>
    Public Function EditData(ByVal fg As Short, ByVal mb As Short, ByVal col As Short, ByVal row As Short, ByRef Inc As Short) As Single
        Dim address As Short
        Dim ScaleID As Short

        '---Calc the bank data address (start of function)
        address = FunctionGroup(fg).MapBlock(mb).FileOffset
        address = address + FunctionGroup(fg).MapBlock(mb).XDim
        If FunctionGroup(fg).MapBlock(mb).Dimensions = 2 Then address = address + FunctionGroup(fg).MapBlock(mb).YDim
        address = address + ((row - 1) * FunctionGroup(fg).MapBlock(mb).XDim)
        address = address + (col - 1)

        If Inc > 0 Then
            If mFile(FileID).FileData(address) + Inc < SECURITYBYTES Then
                mFile(FileID).FileData(address) = mFile(FileID).FileData(address) + Inc
            Else
                mFile(FileID).FileData(address) = 255
            End If
        Else
            If mFile(FileID).FileData(address) + Inc > -1 Then
                mFile(FileID).FileData(address) = mFile(FileID).FileData(address) + Inc
            Else
                mFile(FileID).FileData(address) = 0
            End If
        End If
        ' This test reads the global selection FGIndex and MBIndex, not the fg and mb arguments.
        ' Map 3 is held at or above 128 and map 4 at or below it. With map 3, a byte of 130
        ' stepped by -5 becomes 128, not 125.
        If FGIndex = 10 Then 'Power Enrichment Map
            If MBIndex = 3 Or MBIndex = 4 Then 'idle compensation enrichments have center 128
                If MBIndex = 3 Then 'if decreasing below center (128) bring back to center
                    If mFile(FileID).FileData(address) < 128 Then mFile(FileID).FileData(address) = 128
                Else 'if increasing above center bring back to center
                    If mFile(FileID).FileData(address) > 128 Then mFile(FileID).FileData(address) = 128
                End If
            End If
        End If

        '---Get new value and display it
        ScaleID = FunctionGroup(fg).MapBlock(mb).DataScaleID
        EditData = mFile(FileID).FileData(address) * ScaleIDBlocks(ScaleID).ScaleVal + ScaleIDBlocks(ScaleID).Offset

        '---Set the Map changed Flag for the graph
        If FunctionGroup(fg).MapBlock(mb).Dimensions = 2 Then
            FunctionGroup(fg).MapBlock(mb).MapChanged(col, row) = True
        Else
            FunctionGroup(fg).MapBlock(mb).MapChanged(col, 0) = True
        End If
        mFile(FileID).FileChanged = True
        FileLiveUpdate(address, mFile(FileID).FileData(address))
    End Function

    ''' <summary>
    ''' Scales one cell by gCV / 128 instead of adding to it: gCV 128 keeps the value, 192
    ''' multiplies by 1.5 (100 becomes 150) and 64 halves it. The product is rounded by CShort and
    ''' passed through SaturateByte before storing. The cell is flagged, FileChanged is set and the
    ''' byte is sent live.
    ''' </summary>
    Public Function EditData2(ByVal fg As Short, ByVal mb As Short, ByVal col As Short, ByVal row As Short, ByVal gCV As Single) As Single
        Dim address As Short
        Dim ScaleID As Short
        Dim CurrentValue As Single
        Dim DisplayValue As Single

        '---Calc the bank data address (start of function)
        address = FunctionGroup(fg).MapBlock(mb).FileOffset
        address = address + FunctionGroup(fg).MapBlock(mb).XDim
        If FunctionGroup(fg).MapBlock(mb).Dimensions = 2 Then address = address + FunctionGroup(fg).MapBlock(mb).YDim
        address = address + ((row - 1) * FunctionGroup(fg).MapBlock(mb).XDim)
        address = address + (col - 1)

        '---Set the byte in the buffer
        CurrentValue = mFile(FileID).FileData(address)
        CurrentValue = CurrentValue * gCV / 128
        mFile(FileID).FileData(address) = SaturateByte(CShort(CurrentValue))

        '---Get new value and display it
        ScaleID = FunctionGroup(fg).MapBlock(mb).DataScaleID
        DisplayValue = mFile(FileID).FileData(address) * ScaleIDBlocks(ScaleID).ScaleVal + ScaleIDBlocks(ScaleID).Offset
        '---Set the Map changed Fllag for the graph
        If FunctionGroup(fg).MapBlock(mb).Dimensions = 2 Then
            FunctionGroup(fg).MapBlock(mb).MapChanged(col, row) = True
        Else
            FunctionGroup(fg).MapBlock(mb).MapChanged(col, 0) = True
        End If
        mFile(FileID).FileChanged = True
        FileLiveUpdate(address, mFile(FileID).FileData(address))
        Return DisplayValue
    End Function

    ''' <summary>
    ''' Scales one cell as EditData2 does, then spreads the result. CopyCellRight copies the new
    ''' byte into up to CopyCellCount cells to its right on the same row. CopyCellUp writes a value
    ''' 5% higher into the same column one row further. With both set, the cells to the right on
    ''' that next row also get the 5% value. Copies stop at the map's last column and row.
    ''' </summary>
    Public Sub EditData3(ByVal fg As Short, ByVal mb As Short, ByVal col As Short, ByVal row As Short, ByVal gCV As Single)
        Dim address As Short
        Dim CurrentValue As Single
        Dim DisplayValue As Single
        Dim CV As Single
        Dim NewValue As Single
        Dim BlockCount As Short
        Dim X As Short
        Dim Z As Short
        Dim ScaleID As Short
        Dim TempValue As Single

        '---Calc the bank data address (start of function)
        address = FunctionGroup(fg).MapBlock(mb).FileOffset
        address = address + FunctionGroup(fg).MapBlock(mb).XDim
        If FunctionGroup(fg).MapBlock(mb).Dimensions = 2 Then address = address + FunctionGroup(fg).MapBlock(mb).YDim
        address = address + ((row - 1) * FunctionGroup(fg).MapBlock(mb).XDim)
        address = address + (col - 1)

        '---Set the byte in the buffer
        CurrentValue = mFile(FileID).FileData(address)
        CurrentValue = CurrentValue * gCV / 128
        mFile(FileID).FileData(address) = SaturateByte(CShort(CurrentValue))
        mFile(FileID).FileChanged = True
        FileLiveUpdate(address, mFile(FileID).FileData(address))
        ' Example: a new byte of 100 gives 105 for the neighbouring row.
        DisplayValue = mFile(FileID).FileData(address)
        'value for the cells above, 5% higher
        CV = SaturateByte(CShort(mFile(FileID).FileData(address) * 1.05))

        '---Copy the new value to the neighbouring cells
        If CopyCellRight Then
            For BlockCount = 0 To CopyCellCount - 1 Step 1
                ' X starts at col, but col is 1-based and the address adds X without subtracting
                ' 1, so BlockCount 0 already lands one column right of the edited cell.
                X = col + BlockCount
                If X < FunctionGroup(fg).MapBlock(mb).XDim Then
                    address = FunctionGroup(fg).MapBlock(mb).FileOffset
                    address = address + FunctionGroup(fg).MapBlock(mb).XDim
                    If FunctionGroup(fg).MapBlock(mb).Dimensions = 2 Then address = address + FunctionGroup(fg).MapBlock(mb).YDim
                    address = address + ((row - 1) * FunctionGroup(fg).MapBlock(mb).XDim)
                    address = address + X
                    mFile(FileID).FileData(address) = DisplayValue
                    FileLiveUpdate(address, DisplayValue)
                End If
            Next BlockCount
        End If
        If CopyCellUp Then
            ' The 1-based row, used here as a 0-based row offset, addresses the next row; the
            ' edited row has to be below YDim for that row to exist.
            Z = row
            If Z < FunctionGroup(fg).MapBlock(mb).YDim Then
                address = FunctionGroup(fg).MapBlock(mb).FileOffset
                address = address + FunctionGroup(fg).MapBlock(mb).XDim
                If FunctionGroup(fg).MapBlock(mb).Dimensions = 2 Then address = address + FunctionGroup(fg).MapBlock(mb).YDim
                address = address + (Z * FunctionGroup(fg).MapBlock(mb).XDim)
                address = address + (col - 1)
                mFile(FileID).FileData(address) = CV
                FileLiveUpdate(address, CV)
            End If
        End If
        If CopyCellRight And CopyCellUp Then
            For BlockCount = 0 To CopyCellCount - 1 Step 1
                X = col + BlockCount
                If X < FunctionGroup(fg).MapBlock(mb).XDim Then
                    If row < FunctionGroup(fg).MapBlock(mb).YDim Then
                        address = FunctionGroup(fg).MapBlock(mb).FileOffset
                        address = address + FunctionGroup(fg).MapBlock(mb).XDim
                        If FunctionGroup(fg).MapBlock(mb).Dimensions = 2 Then address = address + FunctionGroup(fg).MapBlock(mb).YDim
                        address = address + (row * FunctionGroup(fg).MapBlock(mb).XDim)
                        address = address + X
                        mFile(FileID).FileData(address) = CV
                        FileLiveUpdate(address, CV)
                    End If
                End If
            Next BlockCount
        End If
    End Sub

    ''' <summary>
    ''' Maps a map block's name, trimmed and upper-cased, to the global correction index used by
    ''' FormatCorrection and DoGlobalCorrections. Unmatched names give 5, which FormatCorrection
    ''' turns into an empty string. An error such as an invalid index returns 0.
    ''' </summary>
    Public Function CorrectionIndex(ByVal fg As Short, ByVal mb As Short) As Short
        On Error GoTo BadExit

        Select Case UCase(RTrim(FunctionGroup(fg).MapBlock(mb).Name))
            Case "INJECTION", "INJECTION MAP" : CorrectionIndex = 0
            Case "SPARK MAP", "SPARK CURVE 1", "SPARK CURVE 2" : CorrectionIndex = 1
            Case "INJ. PHASE" : CorrectionIndex = 2
            Case "LAMBDA SETPOINT" : CorrectionIndex = 3
            Case "CAM POSITION", "VANOS POSITION" : CorrectionIndex = 4
            Case Else : CorrectionIndex = 5
        End Select
BadExit:
    End Function

    ''' <summary>
    ''' Finds the live channel number for a map: mode 0 by the map block name, mode 1 by the X-axis
    ''' scale name, mode 2 by the Y-axis scale name. Only mode 0 signals no match with -1. Modes 1
    ''' and 2 return 0 for an unlisted name, and errors also return 0.
    ''' </summary>
    Public Function ChannelIndex(ByVal fg As Short, ByRef mb As Short, ByRef mode As Short) As Short
        On Error GoTo BadExit
        Dim id As Short
        Select Case mode
            Case 0 'fg name
                Select Case UCase(RTrim(FunctionGroup(fg).MapBlock(mb).Name))
                    Case "ACC MULT F (RPM)", "BASE DUTY %", "SPARK CURVE 1", "SPARK CURVE 2" : ChannelIndex = 128
                    Case "AIR TEMPERATURE", "INJ. F (AIR T)", "SPARK F (AIR T)" : ChannelIndex = 137
                    Case "OIL TEMPERATURE", "INJ. F (OIL T)", "SPARK F (OIL T)", "SPEED F (OIL T)" : ChannelIndex = 139
                    Case "WATER TEMPERATURE", "COOLANT TEMPERATURE", "ACCEL F (WATER T)", "SPEED F (WATER T)", "INJ. F (WATER T)", "SPARK F (WATER T)" : ChannelIndex = 138
                    Case "FUEL TEMPERATURE" : ChannelIndex = 136
                    Case "AIRBOX PRESSURE", "INJ. F (AIRBOX)", "SPARK F (AIRBOX)" : ChannelIndex = 131
                    Case "CRANKCASE PRESSURE" : ChannelIndex = 132
                    Case "FUEL PRESSURE", "INJ. F (FUEL P)", "SPARK F (FUEL P)" : ChannelIndex = 133
                    Case "OIL PRESSURE" : ChannelIndex = 134
                    Case "THROTTLE SENSOR" : ChannelIndex = 130
                    Case "INJ. F (BATTERY)", "DWELL F (BATTERY)" : ChannelIndex = 129
                    Case "LAMBDA 1 CAL." : ChannelIndex = 141
                    Case "LAMBDA 2 CAL." : ChannelIndex = 142
                    Case Else : ChannelIndex = -1
                End Select
            Case 1 'x label
                id = FunctionGroup(fg).MapBlock(mb).XScaleID
                Select Case UCase(RTrim(ScaleIDBlocks(id).Name))
                    Case "RPM" : ChannelIndex = 128
                End Select
            Case 2 'y-label
                id = FunctionGroup(fg).MapBlock(mb).YScaleID
                Select Case UCase(RTrim(ScaleIDBlocks(id).Name))
                    Case "THROTTLE" : ChannelIndex = 130
                    Case "MAP" : ChannelIndex = 131
                End Select
        End Select
BadExit:
    End Function

    ''' <summary>
    ''' Decodes bytes 64 to 95 by XOR with the same key InsertPassword uses, then decides from the
    ''' password field whether a login is needed. Errors end it without setting VerifiedPassword.
    ''' </summary>
    Public Sub VerifyPassword()
        Dim I As Short
        Dim TempPassword As String = ""

        On Error GoTo BadPassword
        For I = 0 To 31
            '---Get character of decoded ID data
            TempPassword = TempPassword + Chr(mFile(FileID).FileData(64 + I) Xor Asc(Mid("KEYPLACEHOLDERxxxxxxxxxxxxxxxxxx", I + 1, 1)))
        Next I
        TempPassword = Space(32)
        mFile(FileID).Password = TempPassword
        ' A field starting with ENCRYPTD calls for a login: the trimmed text goes to ReturnString
        ' and frmLogin opens modally. Any other text marks the file verified at once.
        If Mid$(TempPassword, 1, 8) = "ENCRYPTD" Then
            ReturnString = RTrim(TempPassword)
            frmLogin.ShowDialog()  'check current password
        Else
            mFile(FileID).VerifiedPassword = True
        End If
        Exit Sub
BadPassword:
    End Sub

    ''' <summary>
    ''' Rebuilds the throttle calibration from two readings. Each dialog gives a sensor voltage and
    ''' a throttle percentage; voltages become counts (v / 5 * 1024) and a straight line is fitted
    ''' through the two points. Each X-axis voltage of map 8 in group 5 goes through that line and
    ''' is written to row 1. Example: 0.5 V at 10% and 4.5 V at 90% give slope 80 / 819.2 and offset
    ''' 0, so 2.5 V (512 counts) gets 50%.
    ''' </summary>
    Public Sub DoQuickTPS()
        Dim I As Short
        Dim Slope As Single
        Dim Offset As Single
        Dim maxX As Single
        Dim maxY As Single
        Dim X As Short
        Dim Z As Short
        Dim Y As Single
        Dim NewY As Single
        Dim minx As Single
        Dim miny As Single
        Dim N As Short

        If ECUConnected() Then
            NumericValue = 0
            NumericValue2 = 10
            NumericText = "Enter Closed Throttle"
            frmQuickTPS.ShowDialog() 'get closed throttle
            ' A false ReturnValue after either dialog stops without writing anything.
            If ReturnValue Then
                minx = (NumericValue / 5) * 1024
                miny = NumericValue2
                NumericValue = 255
                NumericValue2 = 90
                NumericText = "Enter Full Throttle"
                frmQuickTPS.ShowDialog() 'get full throttle
                If ReturnValue Then
                    maxX = (NumericValue / 5) * 1024
                    maxY = NumericValue2
                    Slope = (maxY - miny) / (maxX - minx)
                    Offset = maxY - (Slope * maxX)
                    X = 5 'fuel
                    Z = 8 'fb fuel
                    N = FunctionGroup(X).MapBlock(Z).DataScaleID
                    For I = 1 To FunctionGroup(X).MapBlock(Z).XDim Step 1
                        Y = CalibrateXAxis(X, Z, I)
                        Y = (Y / 5) * 1024 'set to k0r format
                        NewY = (Slope * Y) + Offset
                        DecalibrateData(X, Z, I, 1, NewY)
                    Next I
                    ' Redraws the selected map so the new values show.
                    DoSelectedMap()
                End If
            End If
        Else
            MsgBox("ECU not Connected", vbExclamation, "Connect")
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected map's cursor to the cell nearest the live channel value while connected
    ''' with ActiveCursor on. Each search picks the first breakpoint whose midpoint to the next one
    ''' is at or above the value, or the last breakpoint otherwise. Example: breakpoints 1000, 2000
    ''' and 3000 give cell 1 for 1400, cell 2 for 1600 and cell 3 for 3500. Graphic views redraw
    ''' only on a change; grid views move the current cell.
    ''' </summary>
    Public Sub DoActiveCursor()
        Dim X As Short
        Dim Z As Short
        Dim DX As Short
        Dim DY As Short
        Dim I As Short
        Dim TempValue As Single
        Dim XVal As Single
        Dim TempValue2 As Single

        On Error GoTo JustExit
        With frmMDIForm
            If Connected Then
                If ActiveCursor Then
                    Select Case FunctionGroup(FGIndex).MapBlock(MBIndex).Dimensions
                        Case 0 'constant
                        Case 1 '2d
                            'get value of axis channel
                            Z = ChannelIndex(FGIndex, MBIndex, 0)
                            ' The channel comes from the map name; with no match XVal stays 0.
                            If Z <> -1 Then
                                XVal = Channel(Z).CalData
                            Else
                                XVal = 0
                            End If
                            'get the reslt of the channel data
                            If RTrim(UCase(FunctionGroup(FGIndex).Name)) = "SENSOR CALIBRATION" Then
                                ' Sensor calibration tables are searched by their data values
                                ' instead of the axis, so the direction matters. Ascending data
                                ' use the forward midpoint search. Descending data are searched
                                ' from the last cell down and fall back to cell 1.
                                If CalibrateData(FGIndex, MBIndex, 1, 1) < CalibrateData(FGIndex, MBIndex, (FunctionGroup(FGIndex).MapBlock(MBIndex).XDim), 1) Then
                                    'y axis = pressure
                                    X = FunctionGroup(FGIndex).MapBlock(MBIndex).XDim
                                    For I = 1 To FunctionGroup(FGIndex).MapBlock(MBIndex).XDim - 1
                                        TempValue2 = CalibrateData(FGIndex, MBIndex, I + 1, 1) - (CalibrateData(FGIndex, MBIndex, I, 1))
                                        If XVal <= CalibrateData(FGIndex, MBIndex, I, 1) + (TempValue2 / 2) Then
                                            X = I
                                            Exit For
                                        End If
                                    Next I
                                Else
                                    'y axis = resistance
                                    X = 1
                                    For I = FunctionGroup(FGIndex).MapBlock(MBIndex).XDim To 2 Step -1
                                        TempValue2 = CalibrateData(FGIndex, MBIndex, I, 1) - (CalibrateData(FGIndex, MBIndex, I - 1, 1))
                                        If XVal <= CalibrateData(FGIndex, MBIndex, I, 1) - (TempValue2 / 2) Then
                                            X = I
                                            Exit For
                                        End If
                                    Next I
                                End If
                            Else
                                X = FunctionGroup(FGIndex).MapBlock(MBIndex).XDim
                                For I = 1 To FunctionGroup(FGIndex).MapBlock(MBIndex).XDim - 1
                                    TempValue2 = CalibrateXAxis(FGIndex, MBIndex, I + 1) - (CalibrateXAxis(FGIndex, MBIndex, I))
                                    If XVal <= CalibrateXAxis(FGIndex, MBIndex, I) + (TempValue2 / 2) Then
                                        X = I
                                        Exit For
                                    End If
                                Next I
                            End If
                            If FunctionGroup(FGIndex).MapBlock(MBIndex).Graphic Then
                                If X <> CursorX Then 'make sure there's a difference to avoid unnecessary redraws
                                    CursorX = X
                                    CursorY = 0
                                    DoSelectedMap()
                                    MapGraph.ResetPointers()
                                End If
                            Else
                                'grid if thats what we are using
                                .DGMaps.CurrentCell = .DGMaps(0, X - 1)
                            End If
                        ' For three-dimensional maps the X and Y channels come from the axis scale
                        ' names, and a name without a match gives channel 0.
                        Case 2 '3d
                            'x-channel
                            XVal = Channel(ChannelIndex(FGIndex, MBIndex, 1)).CalData
                            DX = FunctionGroup(FGIndex).MapBlock(MBIndex).XDim
                            For I = 1 To FunctionGroup(FGIndex).MapBlock(MBIndex).XDim - 1
                                TempValue2 = CalibrateXAxis(FGIndex, MBIndex, I + 1) - (CalibrateXAxis(FGIndex, MBIndex, I))
                                If XVal <= CalibrateXAxis(FGIndex, MBIndex, I) + (TempValue2 / 2) Then
                                    DX = I
                                    Exit For
                                End If
                            Next I
                            'y-channel
                            XVal = Channel(ChannelIndex(FGIndex, MBIndex, 2)).CalData
                            DY = FunctionGroup(FGIndex).MapBlock(MBIndex).YDim
                            For I = 1 To FunctionGroup(FGIndex).MapBlock(MBIndex).YDim - 1
                                TempValue2 = CalibrateYAxis(FGIndex, MBIndex, I + 1) - (CalibrateYAxis(FGIndex, MBIndex, I))
                                If XVal <= CalibrateYAxis(FGIndex, MBIndex, I) + (TempValue2 / 2) Then
                                    DY = I
                                    Exit For
                                End If
                            Next I
                            If FunctionGroup(FGIndex).MapBlock(MBIndex).Graphic Then
                                If DX <> CursorX Or DY <> CursorY Then 'make sure there's a difference to avoid unnecessary redraws
                                    '3d map
                                    CursorX = DX
                                    CursorY = DY
                                    DoSelectedMap()
                                    MapGraph.ResetPointers()
                                End If
                            Else
                                'grid if thats what we are using
                                .DGMaps.CurrentCell = .DGMaps(DX - 1, DY - 1)
                            End If
                    End Select
                End If
            End If
        End With
        Exit Sub
JustExit:
    End Sub

    ''' <summary>
    ''' Shows the selected map when it is not secured, the file's password is verified, or
    ''' SecurityLevel is above 0. Timer1 is stopped while the view loads and enabled again at the
    ''' exit label. Every path, including errors such as an invalid index, reaches that label, so
    ''' the timer is always left running.
    ''' </summary>
    Public Sub DoSelectedMap()
        On Error GoTo JustExit 'check for null index
        If Not (FunctionGroup(FGIndex).MapBlock(MBIndex).Security) Or _
        mFile(FileID).VerifiedPassword Or SecurityLevel > 0 Then
            With frmMDIForm.Timer1
                .Enabled = False
                Select Case FunctionGroup(FGIndex).MapBlock(MBIndex).Dimensions
                    Case 0 'constant
                    Case 1 '2d
                        If FunctionGroup(FGIndex).MapBlock(MBIndex).Graphic Then
                            MapGraph.Load2DGraph()
                        Else
                            Load2DMap()
                        End If
                    Case 2 '3d
                        If FunctionGroup(FGIndex).MapBlock(MBIndex).Graphic Then
                            MapGraph.Load3DGraph()
                        Else
                            Load3DMap()
                        End If
                End Select
            End With
        End If
JustExit:
        frmMDIForm.Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Replaces the saved view list. It deletes the whole Maps section, clears the Active flag of
    ''' every block in memory, then saves Active, plus Graphic for maps, for each open tab. Errors
    ''' are skipped statement by statement, so a missing section or a bad tag does not stop the
    ''' rest.
    ''' </summary>
    Public Sub SaveMapRegistry()
        On Error Resume Next
        'clear old settings
        DeleteSetting(AppName, "Maps")
        'loop thru all the groups and reset the active flags of their maps and constants
        For iFG As Short = 0 To NumberFunctionGroups - 1
            'reset all actives
            For iMB As Short = 0 To FunctionGroup(iFG).NumberMaps - 1
                FunctionGroup(iFG).MapBlock(iMB).Active = False
            Next iMB
            For iMC As Short = 0 To FunctionGroup(iFG).NumberCons - 1
                FunctionGroup(iFG).ConBlock(iMC).Active = False
            Next iMC
        Next iFG
        'save the maps that are open in tabs
        With frmMDIForm
            For I As Integer = 0 To .tabMaps.TabCount - 1
                If .tabMaps.TabPages(I).Text <> "" Then
                    Dim Dat As String = CType(.tabMaps.TabPages(I).Tag, String)
                    Dim MB As Short
                    Dim MC As Short
                    Dim name As String
                    ' The tag's length tells the block kind: 8 characters mean a map block and 9 a
                    ' constant block. The group index sits in characters 4 to 5 and the block
                    ' index in 7 to 8, so characters 05 and 03 there select group 5, block 3.
                    Select Case Len(Dat) - 8
                        Case 0 'mapblock
                            ' This overwrites the global selection, so after the loop FGIndex,
                            ' MBIndex and MCIndex refer to the last tab saved.
                            FGIndex = Val(Mid(Dat, 4, 2))
                            MBIndex = Val(Mid(Dat, 7, 2))
                            MCIndex = -1
                            name = RTrim(FunctionGroup(FGIndex).MapBlock(MBIndex).Name)
                            ' Settings are keyed by the trimmed block name, so blocks with the
                            ' same name in different groups share one entry.
                            SaveSetting(AppMaps, name, "Graphic", FunctionGroup(FGIndex).MapBlock(MBIndex).Graphic)
                            SaveSetting(AppMaps, name, "Active", True)
                        Case 1 'conblock
                            FGIndex = Val(Mid(Dat, 4, 2))
                            MBIndex = -1
                            MCIndex = Val(Mid(Dat, 7, 2))
                            name = RTrim(FunctionGroup(FGIndex).ConBlock(MCIndex).Name)
                            SaveSetting(AppMaps, name, "Active", True)
                    End Select
                End If
            Next I
        End With
    End Sub

    ''' <summary>
    ''' Restores each block's view settings by trimmed name, defaulting to the graphic view and
    ''' inactive when nothing was saved. The first error, such as a stored value that does not
    ''' convert to Boolean, stops the loop and leaves the remaining blocks as they were.
    ''' </summary>
    Public Sub LoadMapRegistry()
        Dim I As Integer
        Dim J As Integer
        Dim K As Integer
        Dim tempStr As String

        On Error GoTo BadExit
        For I = 0 To NumberFunctionGroups - 1
            For J = 0 To FunctionGroup(I).NumberMaps - 1
                tempStr = RTrim(FunctionGroup(I).MapBlock(J).Name)
                FunctionGroup(I).MapBlock(J).Graphic = GetSetting(AppMaps, tempStr, "Graphic", True)
                FunctionGroup(I).MapBlock(J).Active = GetSetting(AppMaps, tempStr, "Active", False)
            Next J
            For K = 0 To FunctionGroup(I).NumberCons - 1
                tempStr = RTrim(FunctionGroup(I).ConBlock(K).Name)
                FunctionGroup(I).ConBlock(K).Active = GetSetting(AppMaps, tempStr, "Active", False)
            Next K
        Next I
        Exit Sub
BadExit:
        tempStr = Err.Description
    End Sub

End Module
