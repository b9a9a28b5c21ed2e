' Drives the link to an engine controller and its data logger, over a client connection or the
' MSComm serial control as ClientConnected chooses. It opens the port, polls live data pages,
' reads memory in blocks, writes framed blocks, flashes program and map images, and turns what it
' reads into display values and files. All traffic goes through a few primitives. SendControlChr
' sends one command character and waits for "!", K0R_BlockWriteData sends a framed write taken
' from the shared DataBytes buffer, and BlockReadData/PageReadData write a six-byte read request
' from DataBytes to TRANSMITBUFFER before sending "$". Map extraction, logger download and
' flashing are sequences of these calls, so DataBytes must be filled just before each one. Results
' are left in module fields (PageData, ChannelData, FileData1, ECUData) that later steps and the
' forms read.
Option Explicit On

Module modComms
    ''' <summary>
    ''' Status snapshot of the controller. RefreshDetails fills the numeric fields from live page 2,
    ''' OpenCommPort records Port and Settings, and ECUConnected sets Status. The send and read
    ''' routines put their last failure text into Errors.
    ''' </summary>
    Public Structure OnLineRecord
        Dim Number As Single
        Dim Map As Single
        Dim Clock As Single
        Dim Logger As Single
        Dim Engine As Single
        Dim Port As String
        Dim Settings As String
        Dim Status As String
        Dim Errors As String
        Dim Memory As Single
        Dim STBC As Single
        Dim Firmware As Single
        Dim CheckSum As Long
        Dim Config As String
        Dim Version As String
        Dim ECUType As String
        Dim MaximumRPM As Integer
        Dim Battery As Integer
        Dim Cyclic As Integer
    End Structure
    ''' <summary>
    ''' Serial control created by OpenCommPort; every serial-path routine here uses it, so none of
    ''' them may run before the port has been opened.
    ''' </summary>
    Public MSComm1 As MSCommLib.MSComm
    Public ECUData As OnLineRecord
    Public Port As Short
    Public Baud As Integer
    Public DataBits As Short
    Public StopBits As Short
    Public Parity As String
    Public CRCErrors As Short
    ''' <summary>
    ''' Scratch count of waiting input characters, overwritten by every wait loop in this module.
    ''' </summary>
    Public CharsInBuffer As Short
    ''' <summary>
    ''' StartByte, PageLength and CheckSum hold the header, length and checksum bytes of the most
    ''' recent reply and are overwritten by each read routine.
    ''' </summary>
    Public StartByte As Byte
    Public PageLength As Byte
    ''' <summary>
    ''' Data part of the last reply: 1024 characters after BlockReadData, 64 after PageReadData.
    ''' Callers must use or copy it before the next read replaces it.
    ''' </summary>
    Public PageData As String
    Public CheckSum As Byte
    Public SerialData As String
    Public LoggerData As String
    ''' <summary>
    ''' Module-level address used by ChangeTXDAddress; ReadLoggerSetup, DownLoadLogger and
    ''' UploadNewSetup declare a local ReadAddress that hides this one.
    ''' </summary>
    Public ReadAddress As Integer
    ''' <summary>
    ''' Set outside this module to ask DownLoadLogger to stop; it is looked at only between
    ''' channels, after DoEvents.
    ''' </summary>
    Public StopDownload As Boolean
    Public ReadWriteEnabled As Boolean
    Public BytesToWrite As Short
    Public PagesToWrite As Short
    Public InstalledMemory As Integer
    Public MemoryInBytes As Integer
    ''' <summary>
    ''' Map image of ECUMAPSIZE bytes (indices 0 to 16383) shared by map extraction, saving,
    ''' comparing and programming. Its first bytes carry the map's file name, written by
    ''' SaveMapOnDisk and read back by PageReadMap.
    ''' </summary>
    Public FileData1(ECUMAPSIZE - 1) As Byte
    ''' <summary>
    ''' Copy of the map already on disk, loaded by SaveECUMapOnDisk for comparison with FileData1.
    ''' </summary>
    Public FileData2(ECUMAPSIZE - 1) As Byte
    Public ChannelAddress As Integer
    ''' <summary>
    ''' Index 0 to 3 of the live page being polled; RequestDataPage stores its reply in
    ''' ChannelData(ActivePage), and NextPage advances it.
    ''' </summary>
    Public ActivePage As Short
    Public Downloading As Boolean
    Public AutoDownload As Boolean
    Public ProtectData As Boolean
    Public Connected As Boolean
    Public iDataReceived As Boolean
    Public ActiveCursor As Boolean
    Public SelfActiveCursor As Boolean
    Public Synchronized As Boolean
    Public CurrentMap As Short
    Public ComSetupLoaded As Boolean
    Public CopyCellRight As Boolean
    Public CopyCellUp As Boolean
    Public CopyCellCount As Short
    ''' <summary>
    ''' Shared 256-byte staging buffer. K0R_BlockWriteData sends its first NumberBytes bytes, and
    ''' the block read routines send its first six bytes as the read request. Anything that writes
    ''' DataBytes between filling it and the call changes what goes out.
    ''' </summary>
    Public DataBytes(CONFIGBUFFER - 1) As Byte
    Public MonitorReadAddress As Integer
    Public MonitorReadBlock As Byte
    ''' <summary>
    ''' Four 64-character strings, one per live page, filled by RequestDataPage and decoded by
    ''' CalibrateDisplayData, RefreshDetails and LoggerStopped. Positions used with Mid on them are
    ''' 1-based.
    ''' </summary>
    <VBFixedString(COUNTERBUFFER)> Public ChannelData(3) As String
    ''' <summary>
    ''' Bytes 2 to 5 and 16 of live page 2, copied by DisplayPageData each time that page arrives.
    ''' </summary>
    Public GlobalCorrection(5) As Short
    ''' <summary>
    ''' Expansion and EGTBuffer hold raw values that CalibrateDisplayData shows on channels 240 to
    ''' 255 and 216 to 223.
    ''' </summary>
    Public Expansion(15) As Integer
    Public EGTBuffer(8) As Integer
    Public MonitorWriteBlock As Byte
    ''' <summary>
    ''' True selects the client connection in every send and read routine; False selects MSComm1.
    ''' </summary>
    Public ClientConnected As Boolean
    Public ShowRawData As Boolean
    Public WorkOffline As Boolean

    ''' <summary>
    ''' Size of one extended-address window. Logger addresses are split into an offset below 16384
    ''' and a window index, and SaveLoggerData moves to the next window when a read crosses this
    ''' size.
    ''' </summary>
    Public Const ENDOFBLOCK As Decimal = 16384
    Public Const HEADERSTART = 0
    Public Const COUNTERBUFFER = 64
    Public Const LOGBOOKBUFFER = 128
    Public Const CONFIGBUFFER = 256
    Public Const ALARMBUFFER = 768
    Public Const STANDARDSETUP = 2304
    Public Const STANDARDBUFFER = 2560
    Public Const STARTOFBLOCK = 0
    Public Const FLASHMAPSTARTADDRESS = 32768
    Public Const E2ROMSTARTADDRESS = 0
    Public Const IDBYTESPERPAGE As Short = 64
    Public Const STARTSELFLEARN As Integer = 62720
    Public Const STARTSETTINGS = 62912
    Public Const FLASHBLOCK_0 As Short = 0
    Public Const FLASHBLOCK_4 As Short = 4
    Public Const FLASHBLOCK_5 As Short = 5
    Public Const FLASHBLOCK_7 As Short = 7
    Public Const FLASHBLOCK_15 As Short = 15
    ''' <summary>
    ''' Page-select masks that NextPage puts into DataBytes(0); each one selects one of the four
    ''' live pages.
    ''' </summary>
    Public Const PageOne As Short = 128
    Public Const PageTwo As Short = 64
    Public Const PageThree As Short = 32
    Public Const PageFour As Short = 16
    ''' <summary>
    ''' Length of a map image; PartitionMemory also starts the logger channel buffers at this
    ''' address.
    ''' </summary>
    Public Const ECUMAPSIZE As Short = 16384
    Public Const E2ROMPAGESIZE As Short = 64
    Public Const FLASHPAGESIZE As Short = LOGBOOKBUFFER
    Public Const CODEFILESIZE As Integer = 65536
    Public Const DELAYTIME As Short = 1
    ''' <summary>
    ''' SYNCTIME is how long SendControlChr waits for a reply, in seconds; FLASHTIME is the wait
    ''' after an erase or write command in FlashAcknowledge.
    ''' </summary>
    Public Const SYNCTIME As Double = 0.05
    Public Const FLASHTIME As Double = 0.5
    ''' <summary>
    ''' Payload of one BlockReadData reply; 16 such blocks make one 16384-byte map or logger header.
    ''' </summary>
    Public Const BLOCKPAGESIZE As Short = 1024
    Public Const READPAGESIZE As Short = COUNTERBUFFER
    Public Const LARGEINCREMENT As Short = 10
    Public Const SMALLINCREMENT As Short = 1
    ''' <summary>
    ''' Two-byte counters laid out back to back: 62960, 62962, 62964, 62966, 62968 and 62970.
    ''' </summary>
    Public Const ECUSERIAL = 62960
    Public Const ECUCLOCK = ECUSERIAL + 2
    Public Const ENGINECLOCK = ECUCLOCK + 2
    Public Const STBC = ENGINECLOCK + 2
    Public Const TOTALFUELUSED = STBC + 2
    Public Const ECUTYPE = TOTALFUELUSED + 2
    Public Const FTDI_REGKEY As String = "HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Enum\FTDIBUS\VID_0403+PID_6001+19250826A\0000\Device Parameters"

    ''' <summary>
    ''' One-character commands and replies. The controller answers "!" on success, "*" on failure
    ''' and "%" when a write is refused. SendControlChr and K0R_BlockWriteData turn each reply into
    ''' an ECUData.Errors text.
    ''' </summary>
    Public Const SYNCHRONIZE As String = "?"
    Public Const PageRequest As String = "#"
    Public Const ReadMemory As String = "$"
    Public Const RespondChr As String = "!"
    Public Const ErrorChr As String = "*"
    Public Const NowriteChr As String = "%"
    Public Const StartChr As String = ":"
    Public Const FlashErase As String = "&"
    Public Const LambdaPID As String = "@"
    Public Const SourceLoad As String = "^"
    Public Const FlashWrite As String = "+"
    Public Const ConfigureBT As String = "~"
    Public Const ResetRequest As String = "-"
    ''' <summary>
    ''' Four consecutive one-byte control addresses, 63376 to 63379.
    ''' </summary>
    Public Const InjectionControl As Integer = 63376
    Public Const AdvanceControl As Integer = InjectionControl + 1
    Public Const PhasingControl As Integer = InjectionControl + 2
    Public Const LambdaControl As Integer = InjectionControl + 3
    Public Const VanosControl As Integer = 63392
    Public Const TRANSMITADDRESS = 63380 'Address (63380) for transfer of read address
    Public Const TXDCONTROLADDRESS = TRANSMITADDRESS + 2 'Address (63382) for transfer of read control buffers (all pages)
    Public Const TRANSMITBUFFER = TXDCONTROLADDRESS + 2 'Address (63384) used for transfer of data read
    Public Const TXDBYTCOUNTER = TRANSMITBUFFER + 2 'Address (63386) "
    Public Const EXTENDEDADDRESS = TXDBYTCOUNTER + 2 'Address (63388) upper logger check
    Public Const PROADDRESS = EXTENDEDADDRESS + 2 'Address (63390) "
    Public Const SOURCELOADCODE = VanosControl + 2 'Address (63394) used as code (AA55FFA0) for downloading source code
    Public Const FLASHBLOCKDATA = 63412 'used for flashing ECU
    Public Const EXPANSIONADDRESS = 55214 'Do not use these addresses
    Public Const EGTADDRESS = 55262 'these are shadow addresses in the R1 code


    ''' <summary>
    ''' Waits for the reply to an erase or write command and returns True only when it is "!". Over
    ''' the client link one byte is read, and any other byte sets Errors to "FLASH ERROR". Over
    ''' serial it polls up to FLASHTIME (0.5 s) for one character. Every path that does not return
    ''' True, including a runtime error, runs into BadResponse and returns False, so callers treat
    ''' silence and a bad reply alike.
    ''' </summary>
    Function FlashAcknowledge() As Boolean
        On Error GoTo BadResponse
        Dim a As Single
        Dim response As String
        If ClientConnected = True Then
            response = Chr(CInt(client.ReadByte))
            Select Case response
                Case RespondChr
                    Return True
                Case Else
                    ECUData.Errors = "FLASH ERROR"
            End Select
        Else

            ' InputLen 1 makes Input below return a single character, which is then compared with
            ' RespondChr.
            MSComm1.InputLen = 1
            a = DateAndTime.Timer
            Do
                CharsInBuffer = MSComm1.InBufferCount
                If DateAndTime.Timer - a > FLASHTIME Then Exit Do
            Loop Until CharsInBuffer > 0
            If CharsInBuffer > 0 Then
                response = MSComm1.Input
                Select Case response
                    Case RespondChr
                        Return (True)
                End Select
            End If
        End If
BadResponse:
        Return False
    End Function
    ''' <summary>
    ''' Writes a 16384-byte map file into flash at FLASHMAPSTARTADDRESS. The source-load code is
    ''' written first, and "^" must be acknowledged before any erase. Flash blocks 16 to 23 are then
    ''' erased one at a time, and the map is written in 128-byte frames, each followed by "+" and an
    ''' acknowledge check. A failed acknowledge stops the sequence at ERRORTRAP with a message, and
    ''' no reset is sent in that case.
    ''' </summary>
    Public Sub K0R_LoadFlashMap(ByRef FileName As String, ByVal Init As Boolean)
        Dim AddressCounter As Integer
        Dim ErrorMsg As String
        Dim ByteCounter As Integer
        Dim PageLoop As Short
        Dim ByteLoop As Short
        Dim SourceFile As Short
        txt = ">Programming ECU with new Map: " & FileName
        frmMDIForm.lstMessages.Items.Add(txt)
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1
        SourceFile = FreeFile()
        FileOpen(SourceFile, FileName, OpenMode.Binary, OpenAccess.Default)
        ' A file shorter than ECUMAPSIZE is refused before anything is sent to the controller.
        If LOF(SourceFile) < ECUMAPSIZE Then
            MsgBox("This map must first be updated to the current format. Please save map to disk before proceeding.", MsgBoxStyle.Exclamation, "Flash Write")
            FileClose(SourceFile)
            Exit Sub
        End If
        FileGet(SourceFile, FileData1)
        FileClose(SourceFile)
        frmDownload.Show()
        frmDownload.Label1.Text = "Loading new map into ECU ..."
        frmDownload.Refresh()
        SendCodeBytes()
        If SendControlChr(SourceLoad) = True Then
            For PageLoop = 16 To 23
                ' The block number goes in DataBytes(0) with a zero high byte and is written to
                ' FLASHBLOCKDATA; the "&" that follows erases that block.
                DataBytes(0) = PageLoop
                DataBytes(1) = 0
                K0R_BlockWriteData(2, FLASHBLOCKDATA, 15)
                SendControlChr(FlashErase)
                If FlashAcknowledge() = False Then
                    ErrorMsg = "Error erasing flash memory"
                    GoTo ERRORTRAP
                End If
                frmDownload.Label1.Text = "Erasing flash memory ..."
                frmDownload.Refresh()
            Next
            ' 128 frames of 128 bytes cover the whole 16384-byte image, from address 32768 up to
            ' 49151. SourceFile is reused from here on as the byte index into FileData1.
            ByteCounter = FLASHPAGESIZE
            PagesToWrite = FLASHPAGESIZE
            AddressCounter = FLASHMAPSTARTADDRESS
            SourceFile = 0
            For PageLoop = 0 To PagesToWrite - 1
                For ByteLoop = 0 To ByteCounter - 1
                    DataBytes(ByteLoop) = FileData1(SourceFile)
                    SourceFile = SourceFile + 1
                Next
                K0R_BlockWriteData(ByteCounter, AddressCounter, 0)
                SendControlChr(FlashWrite)
                If FlashAcknowledge() = False Then
                    ErrorMsg = "Error writing flash memory"
                    GoTo ERRORTRAP
                End If
                AddressCounter = AddressCounter + ByteCounter

                frmDownload.Label1.Text = "Programming flash block " & PageLoop & " of " & PagesToWrite
                frmDownload.Refresh()
            Next PageLoop
            ' With Init True the controller is not reset, so the caller can carry on with further
            ' steps.
            If Init = False Then SendControlChr(ResetRequest)
        Else
            ErrorMsg = "Error writing Flash map"
            GoTo ERRORTRAP
        End If
        frmDownload.Close()
        Exit Sub
ERRORTRAP:
        frmDownload.Close()
        MsgBox(ErrorMsg, vbExclamation, "Flash Write")
    End Sub
    ''' <summary>
    ''' Writes the four-byte source-load code to SOURCELOADCODE in block 15. Every flashing routine
    ''' calls this before sending "^", and ClearCodeBytes later overwrites the same four bytes.
    ''' </summary>
    Public Sub SendCodeBytes()
        DataBytes(0) = &HAA
        DataBytes(1) = &H55
        DataBytes(2) = &HFF
        DataBytes(3) = &HA0
        K0R_BlockWriteData(4, SOURCELOADCODE, 15)
    End Sub
    ''' <summary>
    ''' Assigning Nothing to a Byte stores 0, so this writes four zero bytes over the source-load
    ''' code.
    ''' </summary>
    Public Sub ClearCodeBytes()
        DataBytes(0) = Nothing
        DataBytes(1) = Nothing
        DataBytes(2) = Nothing
        DataBytes(3) = Nothing
        K0R_BlockWriteData(4, SOURCELOADCODE, 15)
    End Sub
    Public Sub ClearFuelCounter()
        If Connected = False Then
            MsgBox("ECU not Connected", MsgBoxStyle.Exclamation, "Connect")
            Exit Sub
        End If
        If MsgBox("OK to clear ECU fuel counter ? ", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Fuel Counter") = MsgBoxResult.Yes Then ClearFuelUsed()
    End Sub
    ''' <summary>
    ''' Each wrapper below refuses to start while a download runs or when no controller is
    ''' connected, then hands over to the worker. The PageReadMap argument picks what happens to the
    ''' map: 0 save, 1 compare, 2 synchronize.
    ''' </summary>
    Public Sub ExtractandCompareMap()
        If Downloading = True Then Exit Sub
        If Connected = False Then
            MsgBox("ECU not Connected", MsgBoxStyle.Exclamation, "Connect")
            Exit Sub
        End If
        PageReadMap(1)
    End Sub
    Public Sub ExtractSetup()
        If Downloading = True Then Exit Sub
        If Connected = False Then
            MsgBox("ECU not Connected", MsgBoxStyle.Exclamation, "Connect")
            Exit Sub
        End If
        ReadLoggerSetup()
    End Sub
    Public Sub ExtractMap()
        If Downloading = True Then Exit Sub
        If Connected = False Then
            MsgBox("ECU not Connected", MsgBoxStyle.Exclamation, "Connect")
            Exit Sub
        End If
        PageReadMap(0)
    End Sub
    Public Sub InitializeECU()
        If Connected = False Then
            MsgBox("ECU not Connected", MsgBoxStyle.Exclamation, "Connect")
            Exit Sub
        End If
        frmInitialize.ShowDialog()
    End Sub
    Public Sub LoggerDownLoad()
        If Downloading = True Then Exit Sub
        If Connected = False Then
            MsgBox("ECU not Connected", MsgBoxStyle.Exclamation, "Connect")
            Exit Sub
        End If
        DownLoadLogger()
    End Sub
    ''' <summary>
    ''' Advances the live-page index 0→1→2→3→0 and, as a side effect, puts the matching mask into
    ''' DataBytes(0) so DisplayPageData can send it straight away. Page 1 gets 64, page 2 gets 32,
    ''' page 3 gets 16 and page 0 gets 128. An index outside 0 to 3 returns 0 and leaves
    ''' DataBytes(0) unchanged.
    ''' </summary>
    Public Function NextPage(ByVal Page As Short) As Short

        Select Case Page
            Case 0
                NextPage = 1
                DataBytes(0) = PageTwo
            Case 1
                NextPage = 2
                DataBytes(0) = PageThree
            Case 2
                NextPage = 3
                DataBytes(0) = PageFour
            Case 3
                NextPage = 0
                DataBytes(0) = PageOne
        End Select

    End Function
    Public Sub ReadFlashFile()
        If Connected = False Then
            MsgBox("ECU not Connected", MsgBoxStyle.Exclamation, "Connect")
            Exit Sub
        End If
        PageReadFlashFile()
    End Sub
    Public Sub ResetClock()
        If Connected = False Then
            MsgBox("ECU not Connected", MsgBoxStyle.Exclamation, "Connect")
            Exit Sub
        End If
        ClearEngineClock()
    End Sub
    ''' <summary>
    ''' Timer1 is held off for the whole upload. UploadNewSetup traps its own errors, including
    ''' those PartitionMemory raises again, so control always returns here and the timer is turned
    ''' back on.
    ''' </summary>
    Public Sub SendLoggerConfig()
        If Downloading = True Then Exit Sub
        If Connected = False Then
            MsgBox("ECU not Connected", MsgBoxStyle.Exclamation, "Connect")
            Exit Sub
        End If
        frmMDIForm.Timer1.Enabled = False
        UploadNewSetup()
        frmMDIForm.Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Reads the logger's 16384-byte setup header as 16 blocks of 1024 bytes from address 0 and
    ''' writes it to Header.bin in SetupDirectory. DataBytes(0) and DataBytes(1) hold the low and
    ''' high bytes of the read address and are updated after each block; bytes 2 to 5 stay as set
    ''' here for every read. Nothing is read unless LoggerStopped reports the logger idle.
    ''' </summary>
    Public Sub ReadLoggerSetup()
        Dim Msg As String
        Dim Temp_Path As String
        Dim HeaderFile As Short
        Dim Pages As Short
        Dim ReadAddress As Integer
        Dim SetupString As String
        On Error GoTo ERRORTRAP
        StopDownload = False
        ReadAddress = 0
        ' Address split used by every read request: for address 1024, 1024 Mod 256 = 0 and
        ' Int(1024/256) = 4, so each 1024-byte step raises DataBytes(1) by 4.
        DataBytes(0) = ReadAddress Mod CONFIGBUFFER
        DataBytes(1) = Int(ReadAddress / CONFIGBUFFER)
        DataBytes(2) = 255
        DataBytes(3) = 3
        DataBytes(4) = 0
        DataBytes(5) = 4
        If LoggerStopped() = True Then
            frmDownload.Show()
            frmDownload.Label1.Text = "Extracting Setup ..."
            frmDownload.Refresh()
            SetupString = ""
            For Pages = 0 To 15
                If (BlockReadData() = True) Then
                    SetupString = SetupString & PageData
                    ReadAddress = ReadAddress + BLOCKPAGESIZE
                    DataBytes(0) = ReadAddress Mod CONFIGBUFFER
                    DataBytes(1) = Int(ReadAddress / CONFIGBUFFER)
                Else
                    Msg = "Error Downloading Header"
                    GoTo ERRORTRAP
                End If
                frmDownload.Refresh()
            Next Pages
            Temp_Path = SetupDirectory & "\Header.bin"
            HeaderFile = FreeFile()

            FileOpen(HeaderFile, Temp_Path, OpenMode.Binary, OpenAccess.Default)
            FilePut(HeaderFile, SetupString)

            FileClose(HeaderFile)
        Else
            MsgBox("Cannot download while logger is running", MsgBoxStyle.Exclamation, "Download Logger")
        End If

        frmDownload.Close()
        Exit Sub
ERRORTRAP:
        MsgBox(Msg, MsgBoxStyle.Exclamation, "Extracting Setup")
        frmDownload.Close()
    End Sub
    ''' <summary>
    ''' Reads the logger state from byte 30 of live page 2 and reports it stopped when bits 2 to 5
    ''' (mask 0x3C) are all clear. For example, 0x41 And 0x3C = 0 gives True, while 0x08 gives
    ''' False. The answer is only as fresh as the last page 2 received by the live polling.
    ''' </summary>
    Public Function LoggerStopped() As Boolean
        Dim Temp01 As Short
        Dim Temp02 As Short
        Temp01 = Asc(Mid(ChannelData(2), 30, 1))
        Temp02 = &H3C
        Temp01 = Temp01 And Temp02
        If Temp01 = 0 Then Return (True)

        Return (False)

    End Function
    ''' <summary>
    ''' Divides logger memory above the first 16384 bytes among the standard channels, in proportion
    ''' to each channel's sample rate times its data length. Each channel's start is stored as an
    ''' offset and a window index, and the result is listed in HEADER.TXT. After the loop, the entry
    ''' one past the last channel receives the end address, which DownLoadLogger uses as the end of
    ''' the last buffer. Channel1Mem records the distance between the first two buffers in 256-byte
    ''' units.
    ''' </summary>
    Public Sub PartitionMemory(ByVal MemorySize As Integer)
        On Error GoTo ERRORTRAP
        Dim SampleRate As Integer
        Dim ChBuffAddress As Integer
        Dim TotalInMemory As Integer
        Dim MemChunk As Integer
        Dim HeaderFile As Short
        Dim Temp As Integer
        Dim Counter As Short
        Dim Channel As Short
        Dim RateWeight As Integer
        Dim Temp01 As Double
        Dim Temp02 As Integer
        Dim Temp03 As String

        HeaderFile = FreeFile()
        FileOpen(HeaderFile, SetupDirectory & "\HEADER" & ".TXT", OpenMode.Output)
        ChBuffAddress = ECUMAPSIZE
        'Partition memory is based on Channel rate and length
        TotalInMemory = 0
        ' TotalInMemory is the sum of all channel weights; each channel's share below is its own
        ' weight divided by this sum.
        For Counter = 0 To SetupData.StandardChannels - 1
            SampleRate = SetupData.SampleRate(Counter).SampleRate
            TotalInMemory = TotalInMemory + ConvertRate(SampleRate) * SetupData.SampleRate(Counter).DataLength
        Next Counter
        ' Memory left for channel buffers: with MemorySize 1048576 it is 1048576 − 16384 =
        ' 1032192.
        RateWeight = MemorySize - ChBuffAddress
        Temp03 = "Channel, " & " Rate, " & " Start, " & " Ext, " & " Size, " & " Count"
        PrintLine(HeaderFile, Temp03)
        For Channel = 0 To SetupData.StandardChannels - 1
            SampleRate = SetupData.SampleRate(Channel).SampleRate
            ' Splits a buffer start into offset and window: 532480 Mod 16384 = 8192 and (532480 −
            ' 8192) / 16384 = 32, so the buffer starts at offset 8192 in window 32.
            Temp = (ChBuffAddress Mod 16384) + 0
            SetupData.SampleRate(Channel).StartAddress = CVLong(Temp)
            SetupData.SampleRate(Channel).StartExtAddress = CVLong((ChBuffAddress - Temp + 0) / 16384)
            SetupData.SampleRate(Channel).CurrentAddress = SetupData.SampleRate(Channel).StartAddress
            SetupData.SampleRate(Channel).CurrentExtAddress = SetupData.SampleRate(Channel).StartExtAddress
            Temp01 = ConvertRate(SampleRate) * SetupData.SampleRate(Channel).DataLength
            Temp01 = Temp01 * RateWeight
            Temp01 = Temp01 / TotalInMemory
            ' Rounds each share down to a multiple of 4. Two channels of equal weight with 1032192
            ' bytes free each get 516096, so channel 1 starts at 16384 + 516096 = 532480.
            MemChunk = Int(Temp01 / 4) * 4
            ChBuffAddress = ChBuffAddress + MemChunk
            Temp03 = Channel & ", " & SetupData.SampleRate(Channel).SampleRate & ", " & Hex(SetupData.SampleRate(Channel).StartAddress) & ", " & SetupData.SampleRate(Channel).StartExtAddress & ", " & ChBuffAddress - ECUMAPSIZE & ", " & MemChunk
            PrintLine(HeaderFile, Temp03)
        Next Channel
        ' Channel now equals StandardChannels, one past the last loop index, so these lines store
        ' the end of the last buffer in the next SampleRate entry.
        Temp = (ChBuffAddress Mod 16384) + 0
        SetupData.SampleRate(Channel).StartAddress = CVLong(Temp)
        SetupData.SampleRate(Channel).StartExtAddress = CVLong((ChBuffAddress - Temp + 0) / 16384)
        SetupData.SampleRate(Channel).CurrentAddress = SetupData.SampleRate(Channel).StartAddress
        SetupData.SampleRate(Channel).CurrentExtAddress = SetupData.SampleRate(Channel).StartExtAddress
        ' The gap between the starts of buffers 1 and 0, in bytes. In the two-channel example the
        ' starts are 16384 and 532480, which are 516096 bytes apart, or 2016 units of 256.
        Temp02 = SetupData.SampleRate(1).StartExtAddress - SetupData.SampleRate(0).StartExtAddress
        Temp02 = Temp02 * 16384
        Temp02 = Temp02 + (CVInt(SetupData.SampleRate(1).StartAddress) - CVInt(SetupData.SampleRate(0).StartAddress))
        SetupData.Channel1Mem = Temp02 / 256
        PrintLine(HeaderFile, Temp02)
        FileClose(HeaderFile)
        Exit Sub
' Any error closes the header file, shows a message and is passed on to the caller.
ERRORTRAP:
        Temp = Err.Number
        Temp03 = Err.Description
        FileClose(HeaderFile)
        MsgBox("Error partitioning logger memory", MsgBoxStyle.Exclamation, "Partition Memory")
        Err.Raise(Temp, , Temp03)
    End Sub
    ''' <summary>
    ''' Reads BytesToRead bytes of one channel buffer, starting at offset Start in window
    ''' ExtAddress, and appends them to the open file FileNumber. Blocks of 1024 bytes are read
    ''' until enough has been collected. When a block reaches ENDOFBLOCK, only the part below it is
    ''' kept and reading moves to offset 0 of the next window. Returns True when nothing needs
    ''' reading or the write is done, and False after a read error.
    ''' </summary>
    Public Function SaveLoggerData(ByVal Start As Integer, ByVal ExtAddress As Integer, ByVal BytesToRead As Integer, ByVal FileNumber As Short, ByVal CyclicPointer As Integer, ByVal cyclic As Short) As Boolean
        Dim Temp01 As Integer
        Dim TempStr As String
        Dim SubTotal As Integer

        LoggerData = ""
        If BytesToRead > 0 Then
            ' Same request layout as the header read, except that DataBytes(4) carries the window
            ' index.
            DataBytes(0) = Start Mod CONFIGBUFFER
            DataBytes(1) = Int(Start / CONFIGBUFFER)
            DataBytes(2) = 255
            DataBytes(3) = 3
            DataBytes(4) = ExtAddress Mod CONFIGBUFFER
            DataBytes(5) = 4
            SubTotal = 0
            Do Until SubTotal >= BytesToRead
                If BlockReadData() = True Then
                    Start = Start + BLOCKPAGESIZE 'assuming all transfers to PC start at 0 or are incremented by 1024 (bytes to read)
                    ' Example: Start 15872 reads 15872 to 16895, so Start becomes 16896 and only
                    ' 1024 − 512 = 512 bytes belong to this window. With Start 15360 the whole
                    ' 1024 bytes are kept.
                    If Start >= ENDOFBLOCK Then
                        Temp01 = BLOCKPAGESIZE - (Start - ENDOFBLOCK)
                        TempStr = Left(PageData, Temp01)
                        Start = 0
                        ExtAddress = ExtAddress + 1
                        DataBytes(4) = ExtAddress Mod CONFIGBUFFER
                        DataBytes(5) = 4
                    Else
                        Temp01 = BLOCKPAGESIZE
                        TempStr = PageData
                    End If
                    DataBytes(0) = Start Mod CONFIGBUFFER
                    DataBytes(1) = Int(Start / CONFIGBUFFER)
                    SubTotal = SubTotal + Temp01
                    LoggerData = LoggerData & TempStr
                    ' The last block may run past the buffer end; Left cuts LoggerData back to
                    ' exactly BytesToRead characters.
                    If SubTotal > BytesToRead Then
                        LoggerData = Left(LoggerData, BytesToRead)
                    End If
                Else
                    MsgBox("Error Downloading Logger", MsgBoxStyle.Exclamation, "Read Error")
                    GoTo ERRORTRAP
                End If
            Loop
            If cyclic = 0 Then
                FilePut(FileNumber, LoggerData)
            Else
                ' For a cyclic buffer, the part from CyclicPointer to the end is moved in front of
                ' the part before it: "ABCDEF" with pointer 2 becomes "CDEF" & "AB".
                LoggerData = Right(LoggerData, Len(LoggerData) - CyclicPointer) & Left(LoggerData, CyclicPointer)
                FilePut(FileNumber, LoggerData)
            End If
        End If
        Return (True)
ERRORTRAP:
        Return (False)
    End Function
    ''' <summary>
    ''' Downloads all logger channels into one .DAT file. It checks that the logger is stopped,
    ''' reads the 16384-byte header and lays it onto a SetupRecord, refuses an empty buffer, stamps
    ''' the end time, picks the path, writes the header record and saves each channel with
    ''' SaveLoggerData. Unless ProtectData is set, it then writes each channel's start back as its
    ''' current address and resets the session counters. Both polling timers stay off throughout and
    ''' are turned on again on every exit path.
    ''' </summary>
    Public Sub DownLoadLogger()
        Dim Temp01 As Integer
        Dim TempStr As String
        Dim TempSetup As SetupRecord
        Dim Temp_Path As String
        Dim BytesToRead As Integer
        Dim FileNumber As Short
        Dim Pages As Short
        Dim ReadAddress As Integer
        Dim Channels As Short
        Dim StartAddress As Integer
        Dim StartExtAddress As Integer
        Dim ReadExtAddress As Integer
        Dim StartWriteAddress As Integer
        Dim HeaderString As String
        Dim response As MsgBoxResult
        Dim TimeText As String
        Dim TrackName As String
        Dim CurrentDate As Date
        Dim Year As String
        Dim MonthYear As String
        Dim CurrentTime As String
        On Error GoTo READERROR
        frmMDIForm.Timer1.Enabled = False
        frmMDIForm.AlmTimer.Enabled = False
        TempStr = ">Downloading logger"
        frmMDIForm.lstMessages.Items.Add(TempStr)
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1
        StopDownload = False
        Downloading = True
        ReadAddress = 0
        DataBytes(0) = ReadAddress Mod CONFIGBUFFER
        DataBytes(1) = Int(ReadAddress / CONFIGBUFFER)
        DataBytes(2) = 255
        DataBytes(3) = 3
        DataBytes(4) = 0
        DataBytes(5) = 4
        If LoggerStopped() = False Then
            MsgBox("Cannot download while logger is running", MsgBoxStyle.Exclamation, "Download Logger")
            GoTo ERRORTRAP
        End If
        frmDownload.Show()
        frmDownload.Label1.Text = "Downloading Logger ..."
        frmDownload.Refresh()
        HeaderString = ""
        For Pages = 0 To 15
            If (BlockReadData() = True) Then
                HeaderString = HeaderString & PageData
                ReadAddress = ReadAddress + BLOCKPAGESIZE
                DataBytes(0) = ReadAddress Mod CONFIGBUFFER
                DataBytes(1) = Int(ReadAddress / CONFIGBUFFER)
            Else
                MsgBox("Error Downloading Header", MsgBoxStyle.Exclamation, "Read Error")
                GoTo ERRORTRAP
            End If
            frmDownload.Refresh()
        Next Pages
        FileNumber = FreeFile()
        FileOpen(FileNumber, "HEADER.TMP", OpenMode.Binary, OpenAccess.Default)
        FilePut(FileNumber, HeaderString)
        ' Writing the header string to a temporary file and reading it back from position 1 lays
        ' the raw bytes onto the SetupRecord fields.
        Seek(FileNumber, 1)
        FileGet(FileNumber, TempSetup)
        FileClose(FileNumber)
        Kill("HEADER.TMP")
        ' A Timer32Bit below 1000 is taken to mean nothing was recorded, and no file is written.
        If TempSetup.Timer32Bit < 1000 Then
            MsgBox("Logger buffer empty", MsgBoxStyle.Exclamation, "Read Header")
            GoTo ERRORTRAP
        End If
        ' Seconds since midnight: 13:05:10 gives 13·3600 + 5·60 + 10 = 47110. The file name joins
        ' month, day and this count, each through HexFormat with its digit count, and ends in
        ' ".DAT".
        Temp01 = Hour(TimeOfDay) * 3600 + Minute(TimeOfDay) * 60 + Second(TimeOfDay)
        CurrentTime = HexFormat(Month(Today), 1) & HexFormat(DateAndTime.Day(Today), 2) & HexFormat(Temp01, 5) & ".DAT"
        CurrentDate = DateTime.Today
        Year = CurrentDate.ToString("yyyy")
        MonthYear = CurrentDate.ToString("MMMyyyy")
        TimeText = TimeOfDay.ToString("hh.mm.ss tt")
        ' The local time is stored as a FILETIME, so it is local rather than UTC.
        Dim LocalFileTime As Long = DateTime.SpecifyKind(Now, DateTimeKind.Utc).ToFileTimeUtc()
        ' The 64-bit value is split into two 32-bit halves. The low half is taken from the first
        ' four bytes of its byte form, because CInt would overflow for any value above
        ' Integer.MaxValue.
        lpFileTime.dwLowDateTime = BitConverter.ToInt32(BitConverter.GetBytes(LocalFileTime), 0)
        lpFileTime.dwHighDateTime = CInt(LocalFileTime >> 32)
        TempSetup.LowEndTime = lpFileTime.dwLowDateTime
        TempSetup.HighEndTime = lpFileTime.dwHighDateTime
        ' With AutoCreateFolder the file goes under DataDirectory\year\track, using "Unknown" for
        ' a blank track name. Otherwise it goes into the folder ECUDirectory picks for the
        ' logger's serial number.
        If AutoCreateFolder = True Then
            TrackName = RTrim(SetupData.TrackName)
            If TrackName = vbNullString Then TrackName = "Unknown"
            Temp_Path = DataDirectory & "\" & Year & "\" & TrackName
            If DirExists(Temp_Path) = False Then MkDir(Temp_Path)
            Temp_Path = Temp_Path & "\" & CurrentTime
        Else
            Temp_Path = ECUDirectory(TempSetup.SerialNumber)
            Temp_Path = Temp_Path & "\" & CurrentTime
        End If
        FileNumber = FreeFile()
        FileOpen(FileNumber, Temp_Path, OpenMode.Binary, OpenAccess.Default)

        FilePut(FileNumber, TempSetup)

        For Channels = 0 To TempSetup.StandardChannels - 1
            frmDownload.Label1.Text = "Downloading Channel : " & Channels & " of " & TempSetup.StandardChannels - 1
            frmDownload.Refresh()
            StartAddress = CVInt(TempSetup.SampleRate(Channels).StartAddress)
            StartExtAddress = CVInt(TempSetup.SampleRate(Channels).StartExtAddress)
            ReadAddress = CVInt(TempSetup.SampleRate(Channels).CurrentAddress)
            ReadExtAddress = CVInt(TempSetup.SampleRate(Channels).CurrentExtAddress)
            ' How far the channel's current pointer has moved from its start: (current window −
            ' start window)·16384 + (current offset − start offset). SaveLoggerData uses it as the
            ' rotation point for a cyclic buffer.
            StartWriteAddress = ((ReadExtAddress - StartExtAddress) * ECUMAPSIZE) + (ReadAddress - StartAddress)
            ' A cyclic buffer is read whole, up to the next channel's start. Otherwise reading
            ' stops at the current pointer.
            If TempSetup.CyclicCounter <> False Then
                StartAddress = CVInt(TempSetup.SampleRate(Channels).StartAddress)
                StartExtAddress = CVInt(TempSetup.SampleRate(Channels).StartExtAddress)
                ReadAddress = CVInt(TempSetup.SampleRate(Channels + 1).StartAddress)
                ReadExtAddress = CVInt(TempSetup.SampleRate(Channels + 1).StartExtAddress)
            End If
            BytesToRead = ((ReadExtAddress - StartExtAddress) * ECUMAPSIZE) + (ReadAddress - StartAddress)
            If SaveLoggerData(StartAddress, StartExtAddress, BytesToRead, FileNumber, StartWriteAddress, TempSetup.CyclicCounter) = False Then GoTo CloseFile
            ' StopDownload is checked only here, between channels; answering No clears it and the
            ' download goes on.
            Application.DoEvents() 'Lets user edit cursor & allows interruption
            If StopDownload = True Then
                response = MsgBox("Terminate Download ?", MsgBoxStyle.YesNo, "Download Logger")
                If response = MsgBoxResult.Yes Then GoTo CloseFile
                StopDownload = False
            End If
        Next
        FileClose(FileNumber)
        SaveSetting("Power to Win 9.0\Setup", "Logger", "Download", Temp_Path)
        SaveSetting("Power to Win 9.0\Setup", "Logger", "New", True)
        ' With ProtectData set, the logger is left as it was and the routine jumps straight to
        ' cleanup.
        If ProtectData = True Then GoTo ERRORTRAP
        ' Channel pointer entries sit 12 bytes apart from address 2568. Four bytes are written per
        ' entry (start offset low and high, window low and high), and the address then advances by
        ' 4 + 8.
        ReadAddress = 2568
        BytesToWrite = 4
        For Channels = 0 To TempSetup.StandardChannels - 1
            StartAddress = CVInt(TempSetup.SampleRate(Channels).StartAddress)
            StartExtAddress = CVInt(TempSetup.SampleRate(Channels).StartExtAddress)
            DataBytes(0) = StartAddress Mod CONFIGBUFFER
            DataBytes(1) = Int(StartAddress / CONFIGBUFFER)
            DataBytes(2) = StartExtAddress Mod CONFIGBUFFER
            DataBytes(3) = Int(StartExtAddress / CONFIGBUFFER)
            K0R_BlockWriteData(BytesToWrite, ReadAddress, 4)
            ReadAddress = ReadAddress + BytesToWrite + 8
        Next Channels
        ' Builds the 64-byte counter frame for COUNTERBUFFER: bytes 0 to 11 are zero, and session,
        ' outing + 1 and the lap total go at 12, 14 and 16, each passed through SaturateByte.
        For Channels = 0 To 11
            DataBytes(Channels) = Nothing
        Next
        DataBytes(12) = SaturateByte(TempSetup.Session)
        DataBytes(13) = Nothing
        DataBytes(14) = SaturateByte(TempSetup.Outing + 1)
        DataBytes(15) = Nothing
        DataBytes(16) = SaturateByte(TempSetup.TotalLaps + TempSetup.LapCount)
        DataBytes(17) = Nothing
        K0R_BlockWriteData(COUNTERBUFFER, COUNTERBUFFER, 4)
        DataBytes(0) = SaturateByte(TempSetup.PaceLaps) Mod CONFIGBUFFER
        DataBytes(1) = SaturateByte(TempSetup.PaceLaps) \ CONFIGBUFFER
        K0R_BlockWriteData(2, COUNTERBUFFER + 60, 4)
' The success path also falls through into this label, which restores the timers and closes the
' progress form.
ERRORTRAP:
        Downloading = False
        frmMDIForm.Timer1.Enabled = True
        frmMDIForm.AlmTimer.Enabled = True
        frmDownload.Close()
        Exit Sub
' After a failed read or a confirmed stop, the partial .DAT file is closed and deleted.
CloseFile:
        FileClose(FileNumber)
        Kill(Temp_Path)
        GoTo ERRORTRAP
' Runtime errors land here; the file is closed but left on disk with whatever had been written.
READERROR:
        FileClose(FileNumber)
        frmDownload.Close()
        MsgBox("Error Downloading Logger", MsgBoxStyle.Exclamation, "Download")
        Downloading = False
        frmMDIForm.Timer1.Enabled = True
        frmMDIForm.AlmTimer.Enabled = True
    End Sub
    Public Sub SessionData()
        If Connected = False Then
            MsgBox("ECU not Connected", MsgBoxStyle.Exclamation, "Connect")
            Exit Sub
        End If
        frmSession.ShowDialog()
    End Sub
    ''' <summary>
    ''' Synchronized is set once PageReadMap returns, whatever the user chose. DisplayPageData
    ''' therefore does not call this again until RefreshDetails sees a map change or the link drops.
    ''' </summary>
    Public Sub SynchronizeMaps()
        If Connected = True And ECUData.ECUType <> "Null" Then
            PageReadMap(2)
            frmMDIForm.LoadFileComboBox()
            Synchronized = True
        End If
    End Sub
    ''' <summary>
    ''' Sends the setup in CalFileName to the logger. It loads the file into SetupData and copies
    ''' the alarm counts and values currently held in the logger into it. It then reads the
    ''' installed memory size, partitions memory, and writes the record to logger memory from
    ''' address 128 in 128-byte frames. Finally it zeroes 12 bytes at COUNTERBUFFER. A running
    ''' logger only triggers a warning, which the user may override.
    ''' </summary>
    Public Sub UploadNewSetup()
        Dim Temp01 As Long
        Dim SetupFile As Short
        Dim Pages As Integer
        Dim ReadAddress As Integer
        Dim Extended As Integer
        Dim SizeHighByte As Short
        Dim AddressCounter As Integer
        Dim DataByte As Byte
        Dim PageCounter As Short
        Dim ByteCounter As Short
        Dim MemorySize As Integer
        Dim BlockSize As Short
        Dim TestStr As String

        On Error GoTo ERRORTRAP
        If LoggerStopped() = False Then
            If MsgBox("Cannot send setup while logger is running. OK to continue ?", MsgBoxStyle.YesNo, "Send Setup") = MsgBoxResult.No Then Exit Sub
        End If

        TestStr = ">Sending setup to logger"
        frmMDIForm.lstMessages.Items.Add(TestStr)
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1
        SetupFile = FreeFile()
        If FileExists(CalFileName) Then
            FileOpen(SetupFile, CalFileName, OpenMode.Binary, OpenAccess.Default)
            FileGet(SetupFile, SetupData)
        Else
            MsgBox("Can't open file: " & CalFileName, MsgBoxStyle.Exclamation, "File Open")
            FileClose(SetupFile)
            Exit Sub
        End If
        FileClose(SetupFile)
        ' DataBytes(0) = 0 and DataBytes(1) = 3 request address 3·256 = 768, which is ALARMBUFFER.
        DataBytes(0) = Nothing
        DataBytes(1) = 3
        DataBytes(2) = 255
        DataBytes(3) = 3
        DataBytes(4) = 0
        DataBytes(5) = 4
        ReadAddress = 8
        If BlockReadData() = True Then
            For Pages = 0 To 15
                ' Each of the 16 alarm entries starts 32 bytes after the previous one, from offset
                ' 8, and holds four 16-bit values, low byte first. Bytes 0x34, 0x12 give 0x12·256
                ' + 0x34 = 4660. If this read fails, the alarm values from the file are kept.
                Temp01 = Asc(Mid(PageData, ReadAddress + 2, 1))
                Temp01 = Temp01 * 256 + Asc(Mid(PageData, ReadAddress + 1, 1))
                SetupData.Alarms(Pages).LowCounts = CVLong(Temp01)
                Temp01 = Asc(Mid(PageData, ReadAddress + 4, 1))
                Temp01 = Temp01 * 256 + Asc(Mid(PageData, ReadAddress + 3, 1))
                SetupData.Alarms(Pages).HighCounts = CVLong(Temp01)
                Temp01 = Asc(Mid(PageData, ReadAddress + 6, 1))
                Temp01 = Temp01 * 256 + Asc(Mid(PageData, ReadAddress + 5, 1))
                SetupData.Alarms(Pages).LowValue = CVLong(Temp01)
                Temp01 = Asc(Mid(PageData, ReadAddress + 8, 1))
                Temp01 = Temp01 * 256 + Asc(Mid(PageData, ReadAddress + 7, 1))
                SetupData.Alarms(Pages).HighValue = CVLong(Temp01)
                ReadAddress = ReadAddress + 32
            Next Pages
        End If

        frmDownload.Show()
        frmDownload.Label1.Text = "Sending Setup to Logger ..."
        frmDownload.Refresh()

        DataBytes(0) = Nothing
        DataBytes(1) = 0
        DataBytes(2) = 255
        DataBytes(3) = 3
        DataBytes(4) = 0
        DataBytes(5) = 4
        If BlockReadData() = True Then
            ' Bytes 3 and 4 of the block at address 0 give the memory size in units of 1048576
            ' bytes, low byte first; a value of 2 gives MemorySize 2097152.
            SizeHighByte = Asc(Mid(PageData, 4, 1))
            Pages = SizeHighByte * CONFIGBUFFER + Asc(Mid(PageData, 3, 1))
            Extended = Asc(Mid(PageData, 6, 1))
            Extended = Extended * CONFIGBUFFER + Asc(Mid(PageData, 5, 1))
            MemorySize = Pages * 1024 * 1024
            PartitionMemory(MemorySize)
            SetupFile = FreeFile()
            FileOpen(SetupFile, "Setup.tmp", OpenMode.Binary, OpenAccess.Default)
            FilePut(SetupFile, SetupData)
            ' 127 frames of 128 bytes follow, from address 128 up to 128 + 127·128 = 16384, so the
            ' first 128 bytes of the record are never sent.
            Seek(SetupFile, FLASHPAGESIZE + 1) 'Skips checksum & Id bytes
            AddressCounter = LOGBOOKBUFFER
            BlockSize = FLASHPAGESIZE
            For PageCounter = 0 To 126
                For ByteCounter = 0 To FLASHPAGESIZE - 1
                    FileGet(SetupFile, DataByte)
                    DataBytes(CInt(ByteCounter)) = DataByte
                Next
                K0R_BlockWriteData(BlockSize, AddressCounter, 4)
                AddressCounter = AddressCounter + BlockSize
                frmDownload.Label1.Text = "Writing Block : " & PageCounter & " of " & 126
                frmDownload.Refresh()
            Next PageCounter
            For PageCounter = 0 To 11
                DataBytes(PageCounter) = Nothing
            Next
            K0R_BlockWriteData(12, COUNTERBUFFER, 4)
            FileClose(SetupFile)
            Kill("Setup.tmp")
        Else
            MsgBox("Error reading logger memory size. Setup not sent.", MsgBoxStyle.Exclamation, "Send Setup")
        End If
        frmDownload.Close()
        Exit Sub
ERRORTRAP:

        FileClose(SetupFile)
        If FileExists("setup.tmp") = True Then Kill("Setup.tmp")
        frmDownload.Close()
    End Sub
    ''' <summary>
    ''' Converts a raw value to engineering units according to the channel number. Channels 0–63
    ''' interpolate linearly in the SetupData.Calibration breakpoint table and add Offset. Channels
    ''' 64–79 and 120–127 pass through unchanged, 80–95 divide by 10, 96–111 divide by 100, and
    ''' 112–119 use v·0.7813 − 100. Channels 128–191 and 224–255 use a scale and offset from the
    ''' setup, and 216–223 use the EGT scale and offset. Unlisted channels and runtime errors give
    ''' 0.
    ''' </summary>
    Public Function CalibrateValue(ByVal v As Integer, ByVal ch As Short) As Single
        Dim OutputVoltage As Single
        Dim DeltaVoltage As Single
        Dim bv As Integer
        Dim ECUControl As Integer
        On Error GoTo ERRORTRAP

        Select Case ch
            Case 0 To 63
                ' The first breakpoint whose BV is at least v closes the segment. Example: BV 0
                ' and 1000, cv 0 and 5, v = 500 gives 5/1000·500 + 0 = 2.5, plus Offset.
                For ECUControl = 0 To SetupData.Calibration(ch).MaxBitPosition
                    If v <= SetupData.Calibration(ch).BV(ECUControl + 1) Then
                        DeltaVoltage = SetupData.Calibration(ch).cv(ECUControl + 1) - SetupData.Calibration(ch).cv(ECUControl)
                        bv = SetupData.Calibration(ch).BV(ECUControl + 1) - SetupData.Calibration(ch).BV(ECUControl)
                        OutputVoltage = DeltaVoltage / bv * (v - SetupData.Calibration(ch).BV(ECUControl)) + SetupData.Calibration(ch).cv(ECUControl) + SetupData.Calibration(ch).Offset
                        Return (OutputVoltage)
                    End If
                Next
                ' Reached only when no segment matched; the value is clamped to the first or last
                ' calibrated value.
                If v <= SetupData.Calibration(ch).BV(0) Then
                    OutputVoltage = SetupData.Calibration(ch).cv(0) + SetupData.Calibration(ch).Offset
                ElseIf v >= SetupData.Calibration(ch).BV(SetupData.Calibration(ch).MaxBitPosition) Then
                    OutputVoltage = SetupData.Calibration(ch).cv(SetupData.Calibration(ch).MaxBitPosition) + SetupData.Calibration(ch).Offset
                End If
            Case COUNTERBUFFER To COUNTERBUFFER + 15
                OutputVoltage = v
            Case 80 To 95
                OutputVoltage = v / 10
            Case 96 To 111
                OutputVoltage = v / 100
            Case 112 To 119
                OutputVoltage = v * 0.7813 - 100
            Case 120 To COUNTERBUFFER + 63
                OutputVoltage = v
            Case 128 To 191
                If ch = 155 Then v = CVLong(v)
                ECUControl = ch - LOGBOOKBUFFER
                OutputVoltage = SetupData.ECUCal(ECUControl).EScale * v + SetupData.ECUCal(ECUControl).EOffset
            Case 216 To 223
                OutputVoltage = EGTScale * v + EGTOffset
            Case 224 To 239
                ECUControl = ch - 224
                OutputVoltage = SetupData.ECUExp(ECUControl).EScale * v + SetupData.ECUExp(ECUControl).EOffset
            ' The index is ch − 224, so these channels use ECUExp entries 16 to 31. ECUExpType
            ' picks the formula: 0 linear, 1 scale·ln v + offset, 2 scale·e^(offset·v), 3
            ' scale·v^offset.
            Case 240 To 255
                ECUControl = ch - 224
                Select Case SetupData.ECUExpType(ECUControl)
                    Case 0
                        OutputVoltage = SetupData.ECUExp(ECUControl).EScale * v + SetupData.ECUExp(ECUControl).EOffset
                    Case 1
                        OutputVoltage = SetupData.ECUExp(ECUControl).EScale * Math.Log(v) + SetupData.ECUExp(ECUControl).EOffset
                    Case 2
                        OutputVoltage = SetupData.ECUExp(ECUControl).EScale * Math.Exp(SetupData.ECUExp(ECUControl).EOffset * v)
                    Case 3
                        OutputVoltage = SetupData.ECUExp(ECUControl).EScale * Math.Pow(v, SetupData.ECUExp(ECUControl).EOffset)
                    Case Else
                        OutputVoltage = v
                End Select
            Case Else
                OutputVoltage = 0
        End Select
        Return (OutputVoltage)
ERRORTRAP:
    End Function
    ''' <summary>
    ''' Decodes the live pages into Display channels, storing each raw value in BitData and its
    ''' CalibrateValue result in CalData. Words are two bytes, low byte first. Page 0 feeds channels
    ''' 64–67, 70, 71, 96 and 97 from bytes 33–48, channels 224–239 from bytes 49–64 and channels
    ''' 160–190 from bytes 1–32. Page 1 feeds 128–155, 157–160 and 191, page 2 feeds 112–119 and
    ''' 124, and Expansion and EGTBuffer feed 240–255 and 216–223. An error ends the decoding
    ''' without a message.
    ''' </summary>
    Public Sub CalibrateDisplayData()
        Dim bv As Integer
        Dim ch As Short
        Dim ct As Short
        Dim i As Short

        On Error GoTo ERRORTRAP
        ' ct = 33, so the first word is bytes 33 and 34; for example, 0x10 then 0x02 gives 256·2 +
        ' 16 = 528.
        ct = COUNTERBUFFER - 31
        ch = COUNTERBUFFER
        For i = 0 To 3
            bv = Asc(Mid(ChannelData(0), ct + 1, 1))
            bv = CONFIGBUFFER * bv + Asc(Mid(ChannelData(0), ct, 1))
            Display.Channel(ch).BitData = bv
            Display.Channel(ch).CalData = CalibrateValue(bv, ch)
            ct = ct + 2
            ch = ch + 1
        Next

        bv = Asc(Mid(ChannelData(0), ct + 1, 1))
        bv = CONFIGBUFFER * bv + Asc(Mid(ChannelData(0), ct, 1))
        Display.Channel(70).BitData = bv
        Display.Channel(70).CalData = CalibrateValue(bv, 70)
        ct = ct + 2

        bv = Asc(Mid(ChannelData(0), ct + 1, 1))
        bv = CONFIGBUFFER * bv + Asc(Mid(ChannelData(0), ct, 1))
        Display.Channel(71).BitData = bv
        Display.Channel(71).CalData = CalibrateValue(bv, 71)
        ct = ct + 2

        bv = Asc(Mid(ChannelData(0), ct + 1, 1))
        bv = CONFIGBUFFER * bv + Asc(Mid(ChannelData(0), ct, 1))
        Display.Channel(96).BitData = bv
        Display.Channel(96).CalData = CalibrateValue(bv, 96)
        ct = ct + 2

        bv = Asc(Mid(ChannelData(0), ct + 1, 1))
        bv = CONFIGBUFFER * bv + Asc(Mid(ChannelData(0), ct, 1))
        Display.Channel(97).BitData = bv
        Display.Channel(97).CalData = CalibrateValue(bv, 96)

        ct = 1
        ch = LOGBOOKBUFFER
        bv = Asc(Mid(ChannelData(1), ct + 1, 1))
        bv = CONFIGBUFFER * bv + Asc(Mid(ChannelData(1), ct, 1))
        Display.Channel(ch).BitData = bv
        Display.Channel(ch).CalData = CalibrateValue(bv, ch)
        ct = ct + 2
        ch = ch + 1

        For i = 0 To 21
            bv = Asc(Mid(ChannelData(1), ct, 1))
            Display.Channel(ch).BitData = bv
            Display.Channel(ch).CalData = CalibrateValue(bv, ch)
            ct = ct + 1
            ch = ch + 1
        Next

        ct = COUNTERBUFFER - 31
        For i = 0 To 4
            bv = Asc(Mid(ChannelData(1), ct + 1, 1))
            bv = CONFIGBUFFER * bv + Asc(Mid(ChannelData(1), ct, 1))
            Display.Channel(ch).BitData = bv
            Display.Channel(ch).CalData = CalibrateValue(bv, ch)
            ct = ct + 2
            ch = ch + 1
        Next

        ' Channel 156 is skipped.
        ch = ch + 1
        For i = 0 To 3
            bv = Asc(Mid(ChannelData(1), ct, 1))
            Display.Channel(ch).BitData = bv
            Display.Channel(ch).CalData = CalibrateValue(bv, ch)
            ct = ct + 1
            ch = ch + 1
        Next

        ' COUNTERBUFFER − 18 is byte 46, and CONFIGBUFFER − 65 is channel 191.
        bv = Asc(Mid(ChannelData(1), COUNTERBUFFER - 18, 1))
        Display.Channel(CONFIGBUFFER - 65).BitData = bv
        Display.Channel(CONFIGBUFFER - 65).CalData = CalibrateValue(bv, CONFIGBUFFER - 65)

        ct = 1
        ch = 160

        ' Page 0 bytes 1 to 29 go to channels 160 to 188. This runs after the page 1 section, so
        ' channel 160 ends up holding the page 0 value.
        For i = 0 To 28
            bv = Asc(Mid(ChannelData(0), ct, 1))
            Display.Channel(ch).BitData = bv
            Display.Channel(ch).CalData = CalibrateValue(bv, ch)
            ct = ct + 1
            ch = ch + 1
        Next
        ' A word from bytes 30 and 31 goes to channel 189, then byte 32 goes to channel 190.
        bv = Asc(Mid(ChannelData(0), ct + 1, 1))
        bv = CONFIGBUFFER * bv + Asc(Mid(ChannelData(0), ct, 1))
        Display.Channel(ch).BitData = bv
        Display.Channel(ch).CalData = CalibrateValue(bv, ch)
        ch = ch + 1
        bv = Asc(Mid(ChannelData(0), ct + 2, 1))
        Display.Channel(ch).BitData = bv
        Display.Channel(ch).CalData = CalibrateValue(bv, ch)
        ch = ch + 1

        ct = COUNTERBUFFER - 15
        ch = 224

        For i = 0 To 15
            bv = Asc(Mid(ChannelData(0), ct, 1))
            Display.Channel(ch).BitData = bv
            Display.Channel(ch).CalData = CalibrateValue(bv, ch)
            ct = ct + 1
            ch = ch + 1
        Next

        ch = 240
        For i = 0 To 15
            bv = Expansion(i)
            Display.Channel(ch).BitData = bv
            Display.Channel(ch).CalData = CalibrateValue(bv, ch)
            ch = ch + 1
        Next

        ct = 9
        ch = 112

        ' Page 2 bytes 9 to 16 go to channels 112 to 119, and byte 8 goes to channel 124.
        Do
            bv = Asc(Mid(ChannelData(2), ct, 1))
            Display.Channel(ch).BitData = bv
            Display.Channel(ch).CalData = CalibrateValue(bv, ch)
            ct = ct + 1
            ch = ch + 1
        Loop Until ch > 119

        ct = 8
        ch = 124

        bv = Asc(Mid(ChannelData(2), ct, 1))
        Display.Channel(ch).BitData = bv
        Display.Channel(ch).CalData = CalibrateValue(bv, ch)

        ch = 216
        For i = 0 To 7
            bv = EGTBuffer(i)
            Display.Channel(ch).BitData = bv
            Display.Channel(ch).CalData = CalibrateValue(bv, ch)
            ch = ch + 1
        Next
        Exit Sub
ERRORTRAP:
    End Sub
    ''' <summary>
    ''' One live-update step. It checks the link with "?", synchronizes the maps once if
    ''' SyncOnConnect asks for it, then selects and requests the next page. After a good page every
    ''' channel is recalibrated and shown, the visible bottom tab is refreshed and the status fields
    ''' are reread from page 2. A lost link clears Synchronized so the maps are read again after
    ''' reconnecting.
    ''' </summary>
    Public Sub DisplayPageData()
        If ECUConnected() = True Then
            If Synchronized = False And SyncOnConnect = True Then SynchronizeMaps()
            ' Must run before the one-byte write below, which sends the mask NextPage put in
            ' DataBytes(0), and before RequestDataPage, which stores the reply under ActivePage.
            ActivePage = NextPage(ActivePage)
            K0R_BlockWriteData(1, TXDCONTROLADDRESS, 15)
            If (RequestDataPage() = True) Then
                CalibrateDisplayData()
                Display.CalibrateMathChannels()
                Display.ShowChannelData()
                ' GlobalCorrection is updated only in the step that has just received page 2.
                If ActivePage = 2 Then
                    GlobalCorrection(0) = Asc(Mid(ChannelData(2), 2, 1))
                    GlobalCorrection(1) = Asc(Mid(ChannelData(2), 3, 1))
                    GlobalCorrection(2) = Asc(Mid(ChannelData(2), 4, 1))
                    GlobalCorrection(3) = Asc(Mid(ChannelData(2), 5, 1))
                    GlobalCorrection(4) = Asc(Mid(ChannelData(2), 16, 1))
                End If

                ' Only the visible bottom tab is refreshed in each step; tabs 0 and 6 need nothing
                ' here.
                Select Case frmMDIForm.tabBottom.SelectedIndex

                    Case 0
                    Case 1
                        LoadDiagnostics()
                    Case 2
                        UpdateLambda()
                    Case 3
                        UpdateAnalog()
                    Case 4
                        UpdateFlags()
                    Case 5
                        DisplayMemory()
                    Case 6
                End Select
                RefreshDetails()
                Select Case ActivePage
                    Case 0
                        ReadExpansion()
                    Case 1
                        ReadEGTBuffer()
                End Select
            End If
        Else
            Synchronized = False
        End If
    End Sub
    ''' <summary>
    ''' Creates the MSComm control and opens it with the stored ComSettings values. The defaults are
    ''' port 1, 115200 baud, no parity, 8 data bits and 2 stop bits, which gives the Settings string
    ''' "115200,N,8,2". On any error the message goes to the list and both timers are turned off, so
    ''' no polling runs against a port that did not open.
    ''' </summary>
    Public Sub OpenCommPort()
        Dim OpenComMsg As String
        MSComm1 = New MSCommLib.MSComm
        On Error GoTo ERRORTRAP

        Port = GetSetting("Power to Win 9.0\Editor", "ComSettings", "Port", 1)
        Baud = GetSetting("Power to Win 9.0\Editor", "ComSettings", "Baud", 115200)
        Parity = GetSetting("Power to Win 9.0\Editor", "ComSettings", "Parity", "N")
        DataBits = GetSetting("Power to Win 9.0\Editor", "ComSettings", "DataBits", 8)
        StopBits = GetSetting("Power to Win 9.0\Editor", "ComSettings", "StopBits", 2)
        MSComm1.InBufferSize() = 4096
        MSComm1.InBufferCount() = 0
        MSComm1.OutBufferCount() = 0
        MSComm1.CommPort = Port
        MSComm1.Settings = Baud & "," & Parity & "," & DataBits & "," & StopBits
        MSComm1.PortOpen() = True
        ECUData.Port = MSComm1.CommPort
        ECUData.Settings = MSComm1.Settings
        If MSComm1.PortOpen() = False Then
            MsgBox("Unable to open Port", MsgBoxStyle.Exclamation, "Open Comms")
        End If
        OpenComMsg = ">Opening comm port: COM" & MSComm1.CommPort & "," & MSComm1.Settings
        frmMDIForm.lstMessages.Items.Add(OpenComMsg)
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1
        Exit Sub
ERRORTRAP:
        ' 8002 is MSComm's error for an invalid port number and gets its own message.
        Select Case Err.Number
            Case 8002
                OpenComMsg = ">Invalid serial port number"
                frmMDIForm.lstMessages.Items.Add(OpenComMsg)
                frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1
            Case Else
                OpenComMsg = ">" & "Error: " & Err.Description
                frmMDIForm.lstMessages.Items.Add(OpenComMsg)
                frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1
        End Select
        frmMDIForm.Timer1.Enabled = False
        frmMDIForm.AlmTimer.Enabled = False
    End Sub
    ''' <summary>
    ''' Writes two zero bytes to the counter at TOTALFUELUSED (62968) in block 15. ClearSTBCResets
    ''' and ClearEngineClock do the same at 62966 and 62964.
    ''' </summary>
    Public Sub ClearFuelUsed()
        DataBytes(0) = Nothing
        DataBytes(1) = Nothing
        K0R_BlockWriteData(2, TOTALFUELUSED, 15)
    End Sub
    Public Sub ClearSTBCResets()
        DataBytes(0) = Nothing
        DataBytes(1) = Nothing
        K0R_BlockWriteData(2, STBC, 15)
    End Sub
    Public Sub ClearEngineClock()
        DataBytes(0) = Nothing
        DataBytes(1) = Nothing
        K0R_BlockWriteData(2, ENGINECLOCK, 15)
    End Sub
    ''' <summary>
    ''' Picks the download folder for a logger serial number. Up to ten stored entries, Serial1 to
    ''' Serial10, are checked; the first whose serial matches and whose folder exists is used,
    ''' otherwise DataDirectory. A missing folder is created level by level, and any error returns
    ''' the application folder.
    ''' </summary>
    Public Function ECUDirectory(ByRef ECUNumber As String) As String
        Dim Index As Short
        Dim Position As Short
        Dim Temp01 As String

        On Error GoTo ERRORTRAP
        Temp01 = DataDirectory
        For Index = 0 To 9
            If ECUNumber = GetSetting("Power to Win 9.0\Editor\ECUs", "Serial" & Index + 1, "Serial", 0) Then
                Temp01 = GetSetting("Power to Win 9.0\Editor\ECUs", "Serial" & Index + 1, "Download", DataDirectory)
                If DirExists(Temp01) = True Then Exit For
                Temp01 = DataDirectory
            End If
        Next Index
        If DirExists(Temp01) = False Then
            Position = 0
            ' Walks each backslash and creates the path up to it if it is missing. For
            ' "D:\Logs\Car" it checks "D:\" and "D:\Logs\", then MkDir creates "D:\Logs\Car".
            Do
                Position = InStr(Position + 1, Temp01, "\")
                If Position > 0 Then
                    ECUDirectory = Left(Temp01, Position)
                    If DirExists(ECUDirectory) = False Then MkDir(ECUDirectory)
                End If
            Loop Until Position <= 0
            MkDir(Temp01)
        End If
        Return (Temp01)
ERRORTRAP:
        Return (My.Application.Info.DirectoryPath)
    End Function
    ''' <summary>
    ''' Lets the user pick a .HEX file, remembers its folder in HexDirectory and writes it to the
    ''' controller with Timer1 off. Error 76, path not found, resumes at the next statement. Any
    ''' other error, including one PageWriteHexFile raises again, closes the progress form, restarts
    ''' the timer and shows a message.
    ''' </summary>
    Public Sub LoadHexFile()
        Dim StrFilePath As String
        On Error GoTo CancelHit

        frmMDIForm.CMDialog1Open.ShowReadOnly = False
        frmMDIForm.CMDialog1Open.InitialDirectory = HexDirectory
        frmMDIForm.CMDialog1Open.FileName = ""
        frmMDIForm.CMDialog1Open.Title = "Load Hex File"
        frmMDIForm.CMDialog1Open.Filter = "Hex Files (*.HEX)|*.HEX"


        If frmMDIForm.CMDialog1Open.ShowDialog = Windows.Forms.DialogResult.OK Then
            StrFilePath = frmMDIForm.CMDialog1Open.FileName
            HexDirectory = ExtractDirectory(StrFilePath)
            frmMDIForm.Timer1.Enabled = False
            PageWriteHexFile(StrFilePath)
            frmMDIForm.Timer1.Enabled = True
            MsgBox("You must power cycle the ECU before proceeding", MsgBoxStyle.Information, "Load Hex file")
        End If
        Exit Sub
CancelHit:
        Select Case Err.Number
            Case 76
                CurDir(My.Application.Info.DirectoryPath)
                Resume Next
            Case Else
                frmDownload.Close()
                frmMDIForm.Timer1.Enabled = True
                MsgBox("Error loading hex file", MsgBoxStyle.Exclamation, "Load Hex file")
        End Select
        Exit Sub
    End Sub
    ''' <summary>
    ''' Loads an Intel HEX file into a 24576-byte image of addresses 8192 to 32767, adds a checksum
    ''' word at its end and writes it in 64-byte frames to block 0. Only the byte count (characters
    ''' 2–3), the address (4–7) and the data (from character 10) of each record are read. This
    ''' routine sends no erase or "+" commands and waits for no flash acknowledge, and the code
    ''' bytes are cleared at the end. Parse errors close the file and are raised again.
    ''' </summary>
    Public Sub PageWriteHexFile(ByRef FileName As String)
        Dim SourceFile As Short
        Dim TempStr As String
        Dim Address As Integer
        Dim BytesInFile As Integer
        Dim TempByte As Short
        Dim AddressCounter As Integer
        Dim ByteCounter As Integer
        Dim Temp01 As Integer
        Dim ByteIndex As Integer
        Dim temp02 As Long
        Dim Temp03 As Short
        Dim Temp04 As Integer
        Dim Temp05 As Integer
        Dim StartingPage As Short
        Dim PageCounter As Integer
        On Error GoTo ERRORTRAP

        TempStr = ""
        BytesInFile = 24576 '3 pages
        Dim FileByte(BytesInFile) As Short
        Temp01 = 8192 '<<<page one of HEX file
        Temp05 = FLASHMAPSTARTADDRESS
        SourceFile = FreeFile()
        FileOpen(SourceFile, FileName, OpenMode.Input)
        Do While Not EOF(SourceFile)
            Input(SourceFile, TempStr)
            Temp03 = CShort(Val("&H" & Mid(TempStr, 2, 2)))
            Address = Convert.ToInt32(Mid(TempStr, 4, 4), 16)
            If Temp03 <> 0 Then
                ' A record must start at or above 8192 and below 32768 − 16 = 32752, so a 16-byte
                ' record ends by 32767 and its index, Address − 8192, stays within 0 to 24575.
                If (Address >= Temp01 And Address < Temp05 - 16) Then
                    For ByteIndex = 0 To Temp03 - 1
                        ' The trailing "&" makes Val read the hex text as a Long.
                        TempByte = CShort(Val("&H" & Mid(TempStr, 10 + ByteIndex * 2, 2) & "&"))
                        FileByte(Address + ByteIndex - Temp01) = TempByte
                    Next
                End If
            End If
        Loop
        FileClose(SourceFile)
        temp02 = 0
        ' Sums the image as 16-bit words, low byte first, over all but its last two bytes, modulo
        ' 65536. The result is stored low byte first in those last two bytes; for example, bytes
        ' 0x34, 0x12 add 0x1234 = 4660.
        For ByteIndex = 0 To BytesInFile - 3 Step 2
            Temp04 = FileByte(ByteIndex + 1)
            temp02 = temp02 + Temp04 * 256 + FileByte(ByteIndex)
        Next ByteIndex
        temp02 = temp02 Mod CODEFILESIZE
        FileByte(BytesInFile - 1) = Int(temp02 / 256)
        FileByte(BytesInFile - 2) = temp02 Mod 256
        frmDownload.Show()
        frmDownload.Label1.Text = "Loading hex file into ECU ..."
        frmDownload.Refresh()
        SendCodeBytes()
        If SendControlChr(SourceLoad) = True Then
            StartingPage = COUNTERBUFFER
            ' 384 frames of 64 bytes = 24576 bytes, written from 8192 up to 32767.
            PagesToWrite = 16 * 24 'Third page is last, 16 blocks are in byteData
            AddressCounter = 8192 '>>>page one of flash memory
            For PageCounter = 0 To PagesToWrite - 1
                For ByteCounter = 0 To StartingPage - 1
                    DataBytes(ByteCounter) = FileByte(PageCounter * StartingPage + ByteCounter)
                Next
                K0R_BlockWriteData(StartingPage, AddressCounter, 0)
                AddressCounter = AddressCounter + StartingPage
                frmDownload.Label1.Text = "Programming hex block " & PageCounter
                frmDownload.Refresh()
            Next PageCounter
            ClearCodeBytes()
        Else
            MsgBox("Error writing Hex file", MsgBoxStyle.Exclamation, "Hex Load")
        End If
        frmDownload.Close()
        Exit Sub
ERRORTRAP:
        Temp01 = Err.Number
        TempStr = Err.Description
        FileClose(SourceFile)
        Err.Raise(Temp01, , TempStr)
    End Sub
    ''' <summary>
    ''' Lets the user pick a flash HEX file and sends it with K0R_PageWrite32kFlashFile when eType
    ''' is 0, or with the 64k variant otherwise, holding Timer1 off meanwhile. Errors are handled as
    ''' in LoadHexFile.
    ''' </summary>
    Public Sub K0R_LoadFlashFile(ByVal eType As Integer)
        Dim StrFilePath As String
        On Error GoTo CancelHit
        frmMDIForm.CMDialog1Open.ShowReadOnly = False
        frmMDIForm.CMDialog1Open.InitialDirectory = HexDirectory
        frmMDIForm.CMDialog1Open.FileName = ""
        frmMDIForm.CMDialog1Open.Title = "Load Flash File"
        frmMDIForm.CMDialog1Open.Filter = "Flash Files (*.HEX)|*.HEX"
        If frmMDIForm.CMDialog1Open.ShowDialog = Windows.Forms.DialogResult.OK Then
            StrFilePath = frmMDIForm.CMDialog1Open.FileName
            HexDirectory = ExtractDirectory(StrFilePath)
            frmMDIForm.Timer1.Enabled = False
            If eType = 0 Then
                K0R_PageWrite32kFlashFile(StrFilePath, False)
            Else
                K0R_PageWrite64kFlashFile(StrFilePath, False)
            End If
            frmMDIForm.Timer1.Enabled = True
        End If
        Exit Sub
CancelHit:
        Select Case Err.Number
            Case 76
                CurDir(My.Application.Info.DirectoryPath)
                Resume Next
            Case Else
                frmDownload.Close()
                frmMDIForm.Timer1.Enabled = True
                MsgBox("Error loading flash file", MsgBoxStyle.Exclamation, "Load Flash File")
        End Select
        Exit Sub
    End Sub
    ''' <summary>
    ''' Full flash update for the smaller image. The HEX file is parsed into addresses 8192 to 32767
    ''' and given a checksum word exactly as in PageWriteHexFile. Flash blocks 4 to 15 are then
    ''' erased, and 192 frames of 128 bytes (24576 bytes) are written from 8192, each followed by
    ''' "+" and a FlashAcknowledge check. A failed acknowledge shows a message and stops, parse
    ''' errors are raised again to the caller, and the controller is reset at the end unless Init is
    ''' True.
    ''' </summary>
    Public Sub K0R_PageWrite32kFlashFile(ByRef FileName As String, ByVal Init As Boolean)
        Dim BytesInRow As Integer
        Dim SourceFile As Short
        Dim TempStr As String
        Dim Page As Integer
        Dim Address As Integer
        Dim BytesInFile As Integer
        Dim TempByte As Short
        Dim AddressCounter As Integer
        Dim ByteCounter As Integer
        Dim Temp01 As Integer
        Dim ByteIndex As Integer
        Dim temp02 As Long
        Dim Temp03 As Short
        Dim Temp04 As Integer
        Dim Temp05 As Integer
        Dim PageCounter As Integer
        Dim ErrorMsg As String

        On Error GoTo BADFILE
        TempStr = ""
        BytesInFile = 24576 '3 pages
        Dim FileByte(BytesInFile) As Short
        Temp01 = 8192 '<<<page one of Flash file
        Temp05 = FLASHMAPSTARTADDRESS
        SourceFile = FreeFile()
        FileOpen(SourceFile, FileName, OpenMode.Input)
        Do While Not EOF(SourceFile)
            Input(SourceFile, TempStr)
            Temp03 = CShort(Val("&H" & Mid(TempStr, 2, 2)))
            Address = Convert.ToInt32(Mid(TempStr, 4, 4), 16)
            If Temp03 <> 0 Then
                If (Address >= Temp01 And Address < Temp05 - 16) Then
                    For ByteIndex = 0 To Temp03 - 1
                        TempByte = CShort(Val("&H" & Mid(TempStr, 10 + ByteIndex * 2, 2) & "&"))
                        FileByte(Address + ByteIndex - Temp01) = TempByte
                    Next
                End If
            End If
        Loop
        FileClose(SourceFile)
        temp02 = 0
        For ByteIndex = 0 To BytesInFile - 3 Step 2
            Temp04 = FileByte(ByteIndex + 1)
            temp02 = temp02 + Temp04 * 256 + FileByte(ByteIndex)
        Next ByteIndex
        temp02 = temp02 Mod CODEFILESIZE
        FileByte(BytesInFile - 1) = Int(temp02 / 256)
        FileByte(BytesInFile - 2) = temp02 Mod 256
        frmDownload.Show()
        frmDownload.Label1.Text = "Loading flash file into ECU ..."
        frmDownload.Refresh()
        SendCodeBytes()
        If SendControlChr(SourceLoad) = True Then
            ' Each erase writes the block number to FLASHBLOCKDATA, sends "&" and waits up to
            ' FLASHTIME for "!".
            For Page = FLASHBLOCK_4 To FLASHBLOCK_15
                DataBytes(0) = Page
                DataBytes(1) = 0
                K0R_BlockWriteData(2, FLASHBLOCKDATA, 15)
                SendControlChr(FlashErase)
                If FlashAcknowledge() = False Then
                    ErrorMsg = "Error erasing flash memory"
                    GoTo ERRORTRAP
                End If
                frmDownload.Label1.Text = "Erasing flash memory ..."
                frmDownload.Refresh()
            Next
            BytesInRow = LOGBOOKBUFFER
            PagesToWrite = 8 * 24 'Third page is last, 16 blocks are in byteData
            AddressCounter = 8192 '>>>page one of flash memory
            For PageCounter = 0 To PagesToWrite - 1
                For ByteCounter = 0 To BytesInRow - 1
                    DataBytes(ByteCounter) = FileByte(PageCounter * BytesInRow + ByteCounter)
                Next
                K0R_BlockWriteData(BytesInRow, AddressCounter, 0)
                SendControlChr(FlashWrite)
                If FlashAcknowledge() = False Then
                    ErrorMsg = "Error writing flash memory"
                    GoTo ERRORTRAP
                End If
                AddressCounter = AddressCounter + BytesInRow
                frmDownload.Label1.Text = "Programming flash block " & PageCounter & " of " & PagesToWrite
                frmDownload.Refresh()
            Next PageCounter
            If Init = False Then SendControlChr(ResetRequest)
        Else
            ErrorMsg = "Error writing Flash file"
            GoTo ERRORTRAP
        End If
        frmDownload.Close()
        Exit Sub
ERRORTRAP:
        frmDownload.Close()
        MsgBox(ErrorMsg, vbExclamation, "Flash Write")
        Exit Sub
BADFILE:
        Temp01 = Err.Number
        TempStr = Err.Description
        FileClose(SourceFile)
        Err.Raise(Temp01, , TempStr)
    End Sub
    ''' <summary>
    ''' Same sequence for the larger image. Addresses 8192 to 65519 are accepted into a 57344-byte
    ''' buffer (65536 − 8192), blocks 4 to 31 are erased, and 448 frames of 128 bytes write exactly
    ''' 57344 bytes from 8192 up to 65535. The checksum word again takes the last two bytes, at
    ''' offsets 57342 and 57343.
    ''' </summary>
    Public Sub K0R_PageWrite64kFlashFile(ByRef FileName As String, ByVal Init As Boolean)
        Dim BytesInRow As Integer
        Dim SourceFile As Short
        Dim TempStr As String
        Dim Page As Integer
        Dim Address As Integer
        Dim BytesInFile As Integer
        Dim TempByte As Short
        Dim AddressCounter As Integer
        Dim ByteCounter As Integer
        Dim Temp01 As Integer
        Dim ByteIndex As Integer
        Dim temp02 As Long
        Dim Temp03 As Short
        Dim Temp04 As Integer
        Dim Temp05 As Integer
        Dim PageCounter As Integer
        Dim ErrorMsg As String
        Dim Length As Integer

        On Error GoTo BADFILE
        TempStr = ""
        BytesInFile = 57344
        Dim FileByte(BytesInFile) As Short
        Temp01 = 8192 '<<<page one of Flash file
        Temp05 = CODEFILESIZE
        SourceFile = FreeFile()
        FileOpen(SourceFile, FileName, OpenMode.Input)
        Do While Not EOF(SourceFile)
            Input(SourceFile, TempStr)
            Temp03 = CShort(Val("&H" & Mid(TempStr, 2, 2)))
            Address = Convert.ToInt32(Mid(TempStr, 4, 4), 16)
            Length = Length + 1
            If Temp03 <> 0 Then
                ' The bound 65536 − 16 = 65520 keeps a 16-byte record inside the buffer: one
                ' starting at 65519 ends at index 65534 − 8192 = 57342.
                If (Address >= Temp01 And Address < Temp05 - 16) Then
                    For ByteIndex = 0 To Temp03 - 1
                        TempByte = CShort(Val("&H" & Mid(TempStr, 10 + ByteIndex * 2, 2) & "&"))
                        FileByte(Address + ByteIndex - Temp01) = TempByte
                    Next
                End If
            End If
        Loop
        FileClose(SourceFile)
        temp02 = 0
        For ByteIndex = 0 To BytesInFile - 3 Step 2
            Temp04 = FileByte(ByteIndex + 1)
            temp02 = temp02 + Temp04 * 256 + FileByte(ByteIndex)
        Next ByteIndex
        temp02 = temp02 Mod CODEFILESIZE
        FileByte(BytesInFile - 1) = Int(temp02 / 256)
        FileByte(BytesInFile - 2) = temp02 Mod 256
        frmDownload.Show()
        frmDownload.Label1.Text = "Loading flash file into ECU ..."
        frmDownload.Refresh()
        SendCodeBytes()
        If SendControlChr(SourceLoad) = True Then
            For Page = FLASHBLOCK_4 To 31
                DataBytes(0) = Page
                DataBytes(1) = 0
                K0R_BlockWriteData(2, FLASHBLOCKDATA, 15)
                SendControlChr(FlashErase)
                If FlashAcknowledge() = False Then
                    ErrorMsg = "Error erasing flash memory"
                    GoTo ERRORTRAP
                End If
                frmDownload.Label1.Text = "Erasing flash memory ..."
                frmDownload.Refresh()
            Next
            BytesInRow = LOGBOOKBUFFER
            PagesToWrite = 16 * 28
            AddressCounter = 8192 '>>>page one of flash memory
            For PageCounter = 0 To PagesToWrite - 1
                For ByteCounter = 0 To BytesInRow - 1
                    DataBytes(ByteCounter) = FileByte(PageCounter * BytesInRow + ByteCounter)
                Next
                K0R_BlockWriteData(BytesInRow, AddressCounter, 0)
                SendControlChr(FlashWrite)
                If FlashAcknowledge() = False Then
                    ErrorMsg = "Error writing flash memory"
                    GoTo ERRORTRAP
                End If
                AddressCounter = AddressCounter + BytesInRow
                frmDownload.Label1.Text = "Programming flash block " & PageCounter & " of " & PagesToWrite
                frmDownload.Refresh()
            Next PageCounter
            If Init = False Then SendControlChr(ResetRequest)
        Else
            ErrorMsg = "Error writing Flash file"
            GoTo ERRORTRAP
        End If
        frmDownload.Close()
        Exit Sub
ERRORTRAP:
        frmDownload.Close()
        MsgBox(ErrorMsg, vbExclamation, "Flash Write")
        Exit Sub
BADFILE:
        Temp01 = Err.Number
        TempStr = Err.Description
        FileClose(SourceFile)
        Err.Raise(Temp01, , TempStr)
    End Sub

    ''' <summary>
    ''' Sends "?" and treats an acknowledge as proof of a live link, setting Connected and
    ''' ECUData.Status to match. On failure it also calls frmMDIForm.DisconnectBT, so a single
    ''' missed reply counts as a lost connection.
    ''' </summary>
    Public Function ECUConnected() As Boolean
        Dim ChrToSend As String
        ChrToSend = "?"
        If SendControlChr(ChrToSend) = True Then
            Connected = True
            ECUData.Status = "Connected"
            Return (True)
        Else
            Connected = False
            ECUData.Status = "OFF LINE"
            frmMDIForm.DisconnectBT()
            Return (False)
        End If
    End Function
    ''' <summary>
    ''' Reads all 65536 bytes of controller memory as 64 blocks of 1024 bytes and saves them as
    ''' Intel HEX. Each block becomes 64 data records of 16 bytes, each with a four-digit address
    ''' and its own checksum, and the end-of-file record follows the last block. DataBytes(1), the
    ''' high byte of the read address, rises by 4 after each block.
    ''' </summary>
    Public Sub PageReadFlashFile()

        Dim DataByte As Byte
        Dim FileName As String
        Dim TargetFile As Short
        Dim CancelErr As String
        Dim String01 As String
        Dim String02 As String
        Dim ByteStr As String
        Dim Page As Short
        Dim TempStr As String
        Dim Tempbyte As Short
        Dim Address As Integer
        Dim i As Short
        Dim LineCount As Short
        Dim ByteCounter As Short
        Dim TXDAddress As Short

        frmMDIForm.Timer1.Enabled = False
        frmMDIForm.CMDialog1Save.OverwritePrompt = True
        frmMDIForm.CMDialog1Save.InitialDirectory = HexDirectory
        frmMDIForm.CMDialog1Save.Title = "Save Hex File"
        frmMDIForm.CMDialog1Save.Filter = "HEX Files (*.HEX)|*.HEX"
        frmMDIForm.CMDialog1Save.FileName = ""

        If frmMDIForm.CMDialog1Save.ShowDialog() = Windows.Forms.DialogResult.OK Then
            FileName = frmMDIForm.CMDialog1Save.FileName
            frmDownload.Show()
            frmDownload.Label1.Text = "Reading flash file from ECU ..."
            frmDownload.Refresh()
            TargetFile = FreeFile()
            FileOpen(TargetFile, FileName, OpenMode.Output)
            TXDAddress = COUNTERBUFFER
            Address = 0
            DataBytes(0) = Nothing
            DataBytes(1) = Nothing
            DataBytes(2) = 255
            DataBytes(3) = 3
            DataBytes(4) = 0
            DataBytes(5) = Nothing
            For Page = 0 To TXDAddress - 1
                If BlockReadData() = True Then
                    i = 1
                    For LineCount = 0 To 63
                        TempStr = ":"
                        TempStr = TempStr & "10"

                        Tempbyte = 16
                        ' The checksum starts with the record length 16 plus both address bytes;
                        ' the data bytes are added below.
                        Tempbyte = Tempbyte + Address Mod 256 + Int(Address / 256)
                        String01 = Hex(Address)

                        Select Case Len(String01) - 1
                            Case 0
                                String01 = "000" & String01
                            Case 1
                                String01 = "00" & String01
                            Case 2
                                String01 = "0" & String01
                        End Select

                        TempStr = TempStr & String01

                        TempStr = TempStr & "00"

                        For ByteCounter = 0 To FLASHPAGESIZE \ 8 - 1
                            DataByte = Asc(Mid(PageData, i, 1))
                            Tempbyte = Tempbyte + DataByte
                            ByteStr = Hex(DataByte)
                            If Len(ByteStr) = 1 Then
                                ByteStr = "0" & ByteStr
                            End If
                            TempStr = TempStr & ByteStr
                            i = i + 1
                        Next ByteCounter
                        ' The record checksum is the two's complement of the sum. For address
                        ' 0x0010 with sixteen zero bytes the sum is 16 + 16 = 32, so the checksum
                        ' is 256 − 32 = 224, hex E0. A sum of 0 gives 0.
                        Tempbyte = Tempbyte Mod 256
                        If Tempbyte = 0 Then
                            String02 = Hex(Tempbyte)
                        Else
                            String02 = Hex(256 - Tempbyte)
                        End If
                        If Len(String02) = 1 Then
                            String02 = "0" & String02
                        End If

                        TempStr = TempStr & String02

                        PrintLine(TargetFile, TempStr)

                        Address = Address + 16
                    Next
                    ' The increment stops once block 62 has raised the byte to 252. Block 63 reads
                    ' from 252·256 = 64512, and one more increment would overflow the Byte.
                    If Page < TXDAddress - 1 Then DataBytes(1) = CShort(DataBytes(1) + 4)
                Else
                    CancelErr = "Error reading ECU memory"
                    GoTo ERRORTRAP
                End If
                frmDownload.Label1.Text = "Reading flash block " & Page
                frmDownload.Refresh()

            Next
            TempStr = ":00000001FF"
            PrintLine(TargetFile, TempStr)
            frmMDIForm.Timer1.Enabled = True
            FileClose(TargetFile)
            frmDownload.Close()
        Else
            frmMDIForm.Timer1.Enabled = True
        End If
        Exit Sub
ERRORTRAP:
        FileClose(TargetFile)
        frmDownload.Close()
        frmMDIForm.Timer1.Enabled = True
        MsgBox(CancelErr, MsgBoxStyle.Exclamation, "Flash Write")
    End Sub

    ''' <summary>
    ''' Converts READ.BIN in the application folder into READ.HEX as 2048 records of 16 bytes,
    ''' covering 32768 bytes at addresses 0 to 0x7FF0. The record and checksum rules are the same as
    ''' in PageReadFlashFile.
    ''' </summary>
    Public Sub ConvertBinFile()
        Dim SourceFile As Short
        Dim TargetFile As Short
        Dim DataByte As Byte
        Dim FileName As String
        Dim String01 As String
        Dim String02 As String
        Dim ByteStr As String
        Dim TempStr As String
        Dim Tempbyte As Short
        Dim Address As Integer
        Dim i As Short
        Dim ByteCounter As Short

        SourceFile = FreeFile()
        FileName = My.Application.Info.DirectoryPath & "\READ.BIN"
        FileOpen(SourceFile, FileName, OpenMode.Binary, OpenAccess.Default)

        TargetFile = FreeFile()
        FileName = My.Application.Info.DirectoryPath & "\READ.HEX"
        FileOpen(TargetFile, FileName, OpenMode.Output)


        Address = 0
        For i = 0 To 2047
            TempStr = ":"
            TempStr = TempStr & "10"
            Tempbyte = 16
            Tempbyte = Tempbyte + Address Mod 256 + Int(Address / 256)

            String01 = Hex(Address)

            Select Case Len(String01) - 1
                Case 0
                    String01 = "000" & String01
                Case 1
                    String01 = "00" & String01
                Case 2
                    String01 = "0" & String01
            End Select

            TempStr = TempStr & String01


            TempStr = TempStr & "00"
            For ByteCounter = 0 To FLASHPAGESIZE \ 8 - 1
                FileGet(SourceFile, DataByte)
                Tempbyte = Tempbyte + DataByte
                ByteStr = Hex(DataByte)
                If Len(ByteStr) = 1 Then
                    ByteStr = "0" & ByteStr
                End If
                TempStr = TempStr & ByteStr
            Next ByteCounter
            Tempbyte = Tempbyte Mod 256
            If Tempbyte = 0 Then
                String02 = Hex(Tempbyte)
            Else
                String02 = Hex(256 - Tempbyte)
            End If
            If Len(String02) = 1 Then
                String02 = "0" & String02
            End If
            TempStr = TempStr & String02
            PrintLine(TargetFile, TempStr)
            Address = Address + 16
        Next
        TempStr = ":00000001FF"
        PrintLine(TargetFile, TempStr)
        FileClose(SourceFile)
        FileClose(TargetFile)
    End Sub
    ''' <summary>
    ''' Writes the module-level ReadAddress, low byte then high byte, to TRANSMITADDRESS in block
    ''' 15, only when connected and only for addresses below 65536. For 1024 the bytes are 0 and 4.
    ''' </summary>
    Public Sub ChangeTXDAddress()
        If Connected = True Then
            If ReadAddress < CODEFILESIZE Then
                DataBytes(0) = ReadAddress Mod CONFIGBUFFER
                DataBytes(1) = Int(ReadAddress / CONFIGBUFFER)
                K0R_BlockWriteData(2, TRANSMITADDRESS, 15)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills ECUData from live page 2 and enables menu items by controller type. Bit 1 of byte 24
    ''' selects map 2 or map 1, and a change of map clears Synchronized so the next DisplayPageData
    ''' call reads the maps again. Most fields are words at bytes 33 to 54, low byte first, while
    ''' battery and cyclic are the single bytes 55 and 56. Any error ends the update silently.
    ''' </summary>
    Public Sub RefreshDetails()
        Dim Temp01 As Byte
        Dim Temp02 As Single
        On Error GoTo ERRORTRAP

        Temp01 = Asc(Mid(ChannelData(2), 24, 1))
        If (Temp01 And &H2) > False Then
            If CurrentMap = 1 Then Synchronized = False
            CurrentMap = 2
        Else
            If CurrentMap = 2 Then Synchronized = False
            CurrentMap = 1
        End If
        ECUData.Map = CurrentMap

        Temp02 = Asc(Mid(ChannelData(2), 34, 1))
        Temp02 = Temp02 * CONFIGBUFFER + Asc(Mid(ChannelData(2), 33, 1))
        ECUData.Number = Temp02

        Temp02 = Asc(Mid(ChannelData(2), 36, 1))
        Temp02 = Temp02 * CONFIGBUFFER + Asc(Mid(ChannelData(2), 35, 1))
        ' The logger size is scaled by 256/1024, a quarter: a word of 4096 gives 1024.
        Temp02 = Temp02 * CONFIGBUFFER / BLOCKPAGESIZE
        ECUData.Logger = Temp02

        Temp02 = Asc(Mid(ChannelData(2), 38, 1))
        Temp02 = Temp02 * CONFIGBUFFER + Asc(Mid(ChannelData(2), 37, 1))
        ECUData.Clock = Temp02

        Temp02 = Asc(Mid(ChannelData(2), 40, 1))
        Temp02 = Temp02 * CONFIGBUFFER + Asc(Mid(ChannelData(2), 39, 1))
        ECUData.Engine = Temp02

        Temp02 = Asc(Mid(ChannelData(2), 42, 1))
        Temp02 = Temp02 * CONFIGBUFFER + Asc(Mid(ChannelData(2), 41, 1))
        ECUData.CheckSum = Temp02

        Temp02 = Asc(Mid(ChannelData(2), 46, 1))
        Temp02 = Temp02 * CONFIGBUFFER + Asc(Mid(ChannelData(2), 45, 1))
        ECUData.Memory = Temp02

        Temp02 = Asc(Mid(ChannelData(2), 48, 1))
        Temp02 = Temp02 * CONFIGBUFFER + Asc(Mid(ChannelData(2), 47, 1))
        ECUData.Firmware = Temp02

        Temp02 = Asc(Mid(ChannelData(2), 50, 1))
        Temp02 = Temp02 * CONFIGBUFFER + Asc(Mid(ChannelData(2), 49, 1))
        ECUData.STBC = Temp02

        Temp02 = Asc(Mid(ChannelData(2), 52, 1))
        Temp02 = Temp02 * CONFIGBUFFER + Asc(Mid(ChannelData(2), 51, 1))
        ECUData.ECUType = Temp02

        Temp02 = Asc(Mid(ChannelData(2), 54, 1))
        Temp02 = Temp02 * CONFIGBUFFER + Asc(Mid(ChannelData(2), 53, 1))
        ECUData.MaximumRPM = Temp02

        Temp02 = Asc(Mid(ChannelData(2), 55, 1))
        ECUData.Battery = Temp02

        Temp02 = Asc(Mid(ChannelData(2), 56, 1))
        ECUData.Cyclic = Temp02

        With frmMDIForm
            ' ECUType holds the number as text and is compared here with numeric cases. Types
            ' 10–13, 19 and 20 enable mnuFlashR1z and disable the flash loader, read-flash,
            ' extract and compare items and ToolStripButton13; type 0 leaves the menus as they
            ' are.
            Select Case ECUData.ECUType
                Case 0
                Case 10, 11, 12, 13, 19, 20
                    .mnuFlashLoader.Enabled = False
                    .mnuReadFlashFile.Enabled = False
                    .mnuFlashR1z.Enabled = True
                    .mnuExtractMap.Enabled = False
                    .mnuCompareMap.Enabled = False
                    frmMDIForm.ToolStripButton13.Enabled = False
                Case Else
                    frmMDIForm.mnuFlashLoader.Enabled = True
                    .mnuReadFlashFile.Enabled = True
                    .mnuFlashR1z.Enabled = False
                    .mnuExtractMap.Enabled = True
                    .mnuCompareMap.Enabled = True
                    frmMDIForm.ToolStripButton13.Enabled = True
                    frmMDIForm.tabBottom.TabPages(6).Enabled = False
            End Select
        End With
        Exit Sub
ERRORTRAP:
    End Sub
    ''' <summary>
    ''' Requests the current live page with "#". The reply is 67 bytes: start byte, length, 64 data
    ''' bytes and checksum. Data with a good checksum is stored in ChannelData(ActivePage), so
    ''' ActivePage must already point at the page asked for.
    ''' </summary>
    Public Function RequestDataPage() As Boolean
        Dim Buffer As String
        Dim Timer01 As Single
        Dim i As Integer
        Dim v As Short
        Dim data(FLASHPAGESIZE) As Byte

        Buffer = ""
        On Error GoTo BadResponse
RESEND:
        If (SendControlChr(PageRequest) = True) Then
            If ClientConnected = True Then
                ' The client path reads the whole 67-byte reply in one call and does not retry.
                If (client.Read(data, 67) = True) Then
                    StartByte = data(0)
                    PageLength = data(1)
                    For i = 0 To COUNTERBUFFER - 1
                        Buffer = Buffer & Chr(data(i + 2))
                    Next i
                    CheckSum = data(COUNTERBUFFER + 2)
                    If CheckSum = CalcBTChecksum(PageLength, data) Then
                        ChannelData(ActivePage) = Buffer
                        Return (True)
                    Else
                        ECUData.Errors = "CRC ERROR"
                    End If
                End If
            Else

                ' The serial path waits up to 1 second per try for more than 66 characters, a full
                ' reply. A timeout resends "#", and after the third timeout the function returns
                ' False. A checksum mismatch returns False at once without a retry.
                Timer01 = DateAndTime.Timer
                Do
                    CharsInBuffer = MSComm1.InBufferCount
                    If DateAndTime.Timer - Timer01 > 1 Then

                        v = v + 1
                        If v > 2 Then Return (False)
                        GoTo RESEND
                    End If
                Loop Until CharsInBuffer > COUNTERBUFFER + 2
                MSComm1.InputLen = COUNTERBUFFER + 3
                SerialData = MSComm1.Input
                StartByte = Asc(Mid(SerialData, 1, 1))
                PageLength = Asc(Mid(SerialData, 2, 1))
                CheckSum = Asc(Mid(SerialData, COUNTERBUFFER + 3, 1))
                If CheckSum = CalcChecksum(PageLength, SerialData) Then
                    ChannelData(ActivePage) = Mid(SerialData, 3, COUNTERBUFFER)
                    Return (True)
                Else

                    ECUData.Errors = "CRC ERROR"
                End If
            End If
        End If
        Exit Function
BadResponse:
        txt = Err.Description
        Exit Function
    End Function
    ''' <summary>
    ''' Reads one 1024-byte block. It first writes DataBytes(0..5) to TRANSMITBUFFER as the read
    ''' request, so callers must set the address there beforehand, then sends "$". The reply is 1027
    ''' bytes: start byte, length, 1024 data bytes and checksum. PageData is filled even when the
    ''' checksum fails, but True is returned only on a match. On serial, a 1-second timeout resends
    ''' the whole request, up to three tries in all.
    ''' </summary>
    Public Function BlockReadData() As Boolean
        Dim Buffer As String
        Dim Timer01 As Single
        Dim i As Integer
        Dim v As Short
        Dim Data(BLOCKPAGESIZE + 3) As Byte

        Buffer = ""
        On Error GoTo BadResponse
RESEND:
        K0R_BlockWriteData(6, TRANSMITBUFFER, 15)
        If (SendControlChr(ReadMemory) = True) Then
            If ClientConnected = True Then
                If (client.Read(Data, 1027) = True) Then
                    StartByte = Data(0)
                    PageLength = Data(1)
                    For i = 0 To BLOCKPAGESIZE - 1
                        Buffer = Buffer & Chr(Data(i + 2))
                    Next i
                    PageData = Buffer
                    CheckSum = Data(BLOCKPAGESIZE + 3 - 1)
                    If CheckSum = CalcBTChecksum(BLOCKPAGESIZE, Data) Then
                        Return (True)
                    Else

                        ECUData.Errors = "CRC ERROR"
                    End If
                End If
            Else

                Timer01 = DateAndTime.Timer
                Do
                    CharsInBuffer = MSComm1.InBufferCount
                    If DateAndTime.Timer - Timer01 > 1 Then
                        v = v + 1
                        If v > 2 Then Return (False)
                        GoTo RESEND
                    End If
                Loop Until CharsInBuffer > BLOCKPAGESIZE + 2
                MSComm1.InputLen = BLOCKPAGESIZE + 3
                SerialData = MSComm1.Input
                StartByte = Asc(Mid(SerialData, 1, 1))
                PageLength = Asc(Mid(SerialData, 2, 1))
                PageData = Mid(SerialData, 3, BLOCKPAGESIZE)
                CheckSum = Asc(Mid(SerialData, BLOCKPAGESIZE + 3, 1))
                ' CalcChecksum sums the length byte and all 1024 data bytes, which are positions 2
                ' to 1026 of the reply.
                If CheckSum = CalcChecksum(BLOCKPAGESIZE, SerialData) Then
                    Return (True)
                Else

                    ECUData.Errors = "CRC ERROR"
                End If
            End If
        End If
        Exit Function
BadResponse:
        txt = Err.Description
        Exit Function
    End Function
    ''' <summary>
    ''' Uses the same request as BlockReadData but expects a 67-byte reply, leaving 64 data bytes in
    ''' PageData.
    ''' </summary>
    Public Function PageReadData() As Boolean
        Dim Buffer As String
        Dim Timer01 As Single
        Dim i As Integer
        Dim v As Short
        Dim Data(FLASHPAGESIZE + 3) As Byte

        Buffer = ""
        On Error GoTo BadResponse
RESEND:
        K0R_BlockWriteData(6, TRANSMITBUFFER, 15)
        If (SendControlChr(ReadMemory) = True) Then
            If ClientConnected = True Then
                If (client.Read(Data, 67) = True) Then
                    StartByte = Data(0)
                    PageLength = Data(1)
                    For i = 0 To COUNTERBUFFER - 1
                        Buffer = Buffer & Chr(Data(i + 2))
                    Next i
                    PageData = Buffer
                    CheckSum = Data(COUNTERBUFFER + 2)
                    If CheckSum = CalcBTChecksum(COUNTERBUFFER, Data) Then
                        Return (True)
                    Else

                        ECUData.Errors = "CRC ERROR"
                    End If
                End If
            Else

                Timer01 = DateAndTime.Timer
                Do
                    CharsInBuffer = MSComm1.InBufferCount
                    If DateAndTime.Timer - Timer01 > 1 Then
                        v = v + 1
                        If v > 2 Then Return (False)
                        GoTo RESEND
                    End If
                Loop Until CharsInBuffer > COUNTERBUFFER + 2
                MSComm1.InputLen = COUNTERBUFFER + 3
                SerialData = MSComm1.Input
                StartByte = Asc(Mid(SerialData, 1, 1))
                PageLength = Asc(Mid(SerialData, 2, 1))
                PageData = Mid(SerialData, 3, COUNTERBUFFER)
                CheckSum = Asc(Mid(SerialData, COUNTERBUFFER + 3, 1))
                If CheckSum = CalcChecksum(COUNTERBUFFER, SerialData) Then
                    Return (True)
                Else

                    ECUData.Errors = "CRC ERROR"
                End If
            End If
        End If
        Exit Function
BadResponse:
        txt = Err.Description
        Exit Function
    End Function
    ''' <summary>
    ''' Sends NumberBytes bytes from DataBytes to WriteAddress in the given block as one frame: ":",
    ''' count NumberBytes + 5, address low and high, block low and high, the data, then a checksum.
    ''' The checksum is the sum of every byte after ":" modulo 256. Example: two zero bytes to 62966
    ''' in block 15 give count 7, address bytes 246 and 245, block bytes 15 and 0, and checksum (7 +
    ''' 246 + 245 + 15) Mod 256 = 1. The outcome is only recorded in ECUData.Errors; nothing is
    ''' returned or raised.
    ''' </summary>
    Public Sub K0R_BlockWriteData(ByVal NumberBytes As Short, ByVal WriteAddress As Integer, ByVal Block As Short)
        Dim WriteAdlo As Integer
        Dim WriteAdhi As Integer
        Dim Blocklo As Integer
        Dim Blockhi As Integer
        Dim cData As Char
        Dim ByteStr As String
        ' Holds 135 bytes (indices 0 to 134): up to 128 data bytes plus 7 framing bytes, so
        ' client-path frames must not exceed FLASHPAGESIZE.
        Dim Data(FLASHPAGESIZE + 6) As Byte
        Dim ByteData As Byte
        Dim Temp01 As Integer
        Dim Temp02 As Integer
        Dim Timer01 As Single
        Dim LoopCounter As Short
        Dim response As String

        On Error GoTo BadResponse
        WriteAdlo = WriteAddress Mod CONFIGBUFFER
        WriteAdhi = Int(WriteAddress / CONFIGBUFFER)
        Blocklo = Block Mod CONFIGBUFFER
        Blockhi = Int(Block / CONFIGBUFFER)
        Temp02 = 0
        If ClientConnected = True Then
            cData = ":"
            Data(0) = Convert.ToByte(cData)
            ByteData = NumberBytes + 5   'lo counter
            Data(1) = ByteData
            Temp02 = Temp02 + NumberBytes + 5
            ByteData = WriteAdlo   'address low
            Data(2) = ByteData
            Temp02 = Temp02 + WriteAdlo
            ByteData = WriteAdhi   'address high
            Data(3) = ByteData
            Temp02 = Temp02 + WriteAdhi
            ByteData = Blocklo   'control low
            Data(4) = ByteData
            Temp02 = Temp02 + Blocklo
            ByteData = Blockhi   'control high
            Data(5) = ByteData
            Temp02 = Temp02 + Blockhi
            'sending real data
            For LoopCounter = 0 To NumberBytes - 1 Step 1
                ByteData = DataBytes(LoopCounter)
                Data(LoopCounter + 6) = ByteData
                Temp02 = Temp02 + DataBytes(LoopCounter)
            Next LoopCounter
            Temp01 = Temp02 Mod CONFIGBUFFER
            ByteData = Temp01   'check sum
            Data(NumberBytes + 6) = ByteData

            If (client.Send(Data, 0, NumberBytes + 7)) Then
                WaitforAcknowledge()
            Else

                ECUData.Errors = "FAILED"
            End If
        Else
            ' The serial path clears stale input, sends each byte as a one-character Output, then
            ' waits up to 1 second for a single reply character.
            MSComm1.InBufferCount() = 0
            MSComm1.InputLen() = DELAYTIME
            Temp02 = 0
            MSComm1.Output = ":"
            ByteStr = Chr(NumberBytes + 5)   'lo counter
            MSComm1.Output = ByteStr
            Temp02 = Temp02 + NumberBytes + 5
            ByteStr = Chr(WriteAdlo)   'address low
            MSComm1.Output = ByteStr
            Temp02 = Temp02 + WriteAdlo
            ByteStr = Chr(WriteAdhi)   'address high
            MSComm1.Output = ByteStr
            Temp02 = Temp02 + WriteAdhi
            ByteStr = Chr(Blocklo)   'control low
            MSComm1.Output = ByteStr
            Temp02 = Temp02 + Blocklo
            ByteStr = Chr(Blockhi)   'control high
            MSComm1.Output = ByteStr
            Temp02 = Temp02 + Blockhi
            'sending real data
            For LoopCounter = 0 To NumberBytes - 1 Step 1
                ByteStr = Chr(DataBytes(LoopCounter))
                MSComm1.Output = ByteStr
                Temp02 = Temp02 + DataBytes(LoopCounter)
            Next LoopCounter
            Temp01 = Temp02 Mod CONFIGBUFFER
            ByteStr = Chr(Temp01)   'check sum
            MSComm1.Output = ByteStr
            Timer01 = DateAndTime.Timer
            Do
                CharsInBuffer = MSComm1.InBufferCount
                If DateAndTime.Timer - Timer01 > 1 Then Exit Do
            Loop Until CharsInBuffer > 0
            If CharsInBuffer > 0 Then
                response = MSComm1.Input
                Select Case response
                    Case RespondChr
                        Exit Sub
                    Case ErrorChr
                        ECUData.Errors = "FAILED"
                    Case NowriteChr
                        ECUData.Errors = "ILLEGAL"
                    Case SYNCHRONIZE
                        ECUData.Errors = "SYNC"
                    Case Else
                        ECUData.Errors = response
                End Select
            Else
                ECUData.Errors = "NO REPLY"
            End If
        End If
        Exit Sub 'if no response
BadResponse:
        txt = Err.Description
    End Sub
    ''' <summary>
    ''' Sends one command character and returns True only when the reply is "!". On serial the reply
    ''' is awaited for SYNCTIME (0.05 s); over the client link the exchange is left to
    ''' SendBTControlChr. Other replies or silence set ECUData.Errors and the function returns its
    ''' default False, as it does after a runtime error.
    ''' </summary>
    Function SendControlChr(ByRef ChrToSend As String) As Boolean
        Dim Timer01 As Single
        Dim response As String
        Dim ErrorText As String
        On Error GoTo BadResponse

        If ClientConnected = True Then
            If (SendBTControlChr(ChrToSend) = True) Then Return (True)
        Else
            MSComm1.InBufferCount() = 0
            MSComm1.InputLen() = DELAYTIME
            MSComm1.Output = ChrToSend
            Timer01 = DateAndTime.Timer
            Do
                CharsInBuffer = MSComm1.InBufferCount
                If DateAndTime.Timer - Timer01 > SYNCTIME Then Exit Do
            Loop Until CharsInBuffer > 0
            If CharsInBuffer > 0 Then
                response = MSComm1.Input
                Select Case response
                    Case RespondChr
                        Return (True)
                    Case ErrorChr
                        ECUData.Errors = "FAILED"
                    Case NowriteChr
                        ECUData.Errors = "ILLEGAL"
                    Case SYNCHRONIZE
                        ECUData.Errors = "SYNC"
                    Case Else
                        ECUData.Errors = response
                End Select
            Else
                ECUData.Errors = "NO REPLY"
            End If
        End If
        Exit Function
BadResponse:
        ErrorText = Err.Description
    End Function
    ''' <summary>
    ''' Reads the 16384-byte map into FileData1 as 16 blocks of 1024 bytes, then saves, compares or
    ''' synchronizes it as fg says. Types 10–13, 19 and 20 read from address 128·256 = 32768 with
    ''' DataBytes(5) = 0; other types read from address 0 with DataBytes(5) = 5. The map's file name
    ''' is taken from its first 64 bytes. Both timers are held off and are restarted at EXITNOW,
    ''' which the success path also reaches.
    ''' </summary>
    Public Sub PageReadMap(ByVal fg As Short)
        Dim Page As Short
        Dim Temp02 As Short
        Dim Temp03 As String = ""
        Dim FileData As String = ""
        Dim Temp04 As String = ""
        Dim NumberPages As Short

        frmMDIForm.Timer1.Enabled = False
        frmMDIForm.AlmTimer.Enabled = False

        FileData = ">Extracting map from ECU"
        frmMDIForm.lstMessages.Items.Add(FileData)
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1
        Select Case ECUData.ECUType
            Case 10, 11, 12, 13, 19, 20
                DataBytes(0) = Nothing
                DataBytes(1) = LOGBOOKBUFFER
                DataBytes(2) = 255
                DataBytes(3) = 3
                DataBytes(4) = 0
                DataBytes(5) = Nothing
                NumberPages = 16
            Case Else
                DataBytes(0) = Nothing
                DataBytes(1) = Nothing
                DataBytes(2) = 255
                DataBytes(3) = 3
                DataBytes(4) = 0
                DataBytes(5) = 5
                NumberPages = 16
        End Select
        frmDownload.Show()
        frmDownload.Label1.Text = "Extracting Map ..."
        frmDownload.Refresh()
        For Page = 0 To NumberPages - 1
            If (BlockReadData() = True) Then
                Temp04 = Temp04 & PageData
                ' Raising the high address byte by 4 moves the next read 1024 bytes on; starting
                ' from 128, block 15 reads at 188.
                DataBytes(1) = DataBytes(1) + 4
            Else
                MsgBox("Error reading ECU memory", MsgBoxStyle.Exclamation, "Read Error")
                GoTo EXITNOW
            End If
            frmDownload.Label1.Text = "Extracting Block ..." & Page & " of " & NumberPages
            frmDownload.Refresh()
        Next
        frmDownload.Close()

        FileData = ""
        ' RTrim runs after each added character, so inner spaces are dropped along with trailing
        ' ones: "A B.TAB" becomes "AB.TAB".
        For Page = 1 To COUNTERBUFFER
            FileData = RTrim(FileData & Mid(Temp04, Page, 1))
        Next Page
        'figure out the file name setup)
        Temp02 = InStr(FileData, ".", CompareMethod.Binary)
        ' The name is cut three characters after the first ".", so the extension keeps the case Save
        ' wrote (names are case-exact here). With no dot, Temp03 stays empty and that empty name is
        ' passed on.
        If Temp02 > 0 Then
            Temp03 = Left(FileData, Temp02 + 3)
        End If
        'load std data to Byte array
        For Page = 0 To ECUMAPSIZE - 1
            FileData1(Page) = Asc(Mid(Temp04, Page + 1, 1))
        Next Page
        Select Case fg
            Case 0  'Extract & Save
                SaveMapOnDisk(Temp03, False)
            Case 1  'Extract & Compare
                frmMapCompare.ShowDialog()
            Case 2  'Synchronize
                ' SaveECUMapOnDisk takes Temp03 ByRef and puts MapDirectory in front of it, so
                ' LoadDataFile receives the full path.
                If SaveECUMapOnDisk(Temp03) Then
                    If LoadDataFile(Temp03) Then
                        frmMDIForm.LoadFileComboBox()
                    End If
                End If
        End Select

EXITNOW:
        frmMDIForm.Timer1.Enabled = True
        frmMDIForm.AlmTimer.Enabled = True
        frmDownload.Close()

    End Sub
    ''' <summary>
    ''' Empties both buffers before closing the port. Any error, for example with MSComm1 never
    ''' created, is ignored.
    ''' </summary>
    Public Sub CloseCommPort()
        On Error GoTo BadResponse
        If MSComm1.PortOpen Then
            MSComm1.InBufferCount = 0
            MSComm1.OutBufferCount = 0
            MSComm1.PortOpen = False
        End If
BadResponse:
    End Sub
    ''' <summary>
    ''' With fg False it asks for a file name, offering FileName as the default, and writes the
    ''' chosen name without its folder into the first bytes of FileData1, where PageReadMap reads it
    ''' back. It then writes the whole image to that file. Error 76 resumes at the next statement;
    ''' other errors end the routine quietly.
    ''' </summary>
    Public Sub SaveMapOnDisk(ByRef FileName As String, ByVal fg As Boolean)
        On Error GoTo ERRORTRAP
        Dim TargetFile As Short
        Dim NewName As String
        Dim MapName As String
        Dim index As Short

        TargetFile = FreeFile()

        If fg Then
            FileName = MapDirectory & "\" & FileName
            FileOpen(TargetFile, FileName, OpenMode.Binary, OpenAccess.Default)
        Else
            frmMDIForm.CMDialog1Save.OverwritePrompt = True
            frmMDIForm.CMDialog1Save.InitialDirectory = MapDirectory
            frmMDIForm.CMDialog1Save.Title = "Save Map"
            frmMDIForm.CMDialog1Save.Filter = "Map Files (*.TAB)|*.TAB"
            frmMDIForm.CMDialog1Save.FileName = FileName
            If frmMDIForm.CMDialog1Save.ShowDialog() = Windows.Forms.DialogResult.OK Then
                NewName = frmMDIForm.CMDialog1Save.FileName
                FileOpen(TargetFile, NewName, OpenMode.Binary, OpenAccess.Default)
                MapName = ExtractName(NewName)

                For index = 0 To Len(MapName) - 1
                    FileData1(index) = Asc(Mid(MapName, index + 1, 1))
                Next index
            End If

            FilePut(TargetFile, FileData1)
            FileClose(TargetFile)
        End If
        Exit Sub
ERRORTRAP:
        Select Case Err.Number
            Case 76
                CurDir(My.Application.Info.DirectoryPath)
                Resume Next
        End Select
        Exit Sub


    End Sub
    ''' <summary>
    ''' Stores FileData1 as MapDirectory\FileName and changes the caller's FileName to that path. A
    ''' new file is written directly. An existing file is loaded into FileData2 and compared over
    ''' bytes 128 to 16127, and True is returned without writing if all of them match. At the first
    ''' difference frmSyncMaps asks what to do, read from ReturnIndex: 0 overwrites (True), 1 saves
    ''' under another name (True), 2 calls frmMDIForm.ReplaceFile (False) and −1 does nothing
    ''' (False). Errors show a message and return False.
    ''' </summary>
    Public Function SaveECUMapOnDisk(ByRef FileName As String) As Boolean
        Dim TargetFile As Short
        Dim index As Short

        On Error GoTo ERRORTRAP

        TargetFile = FreeFile()
        FileName = MapDirectory & "\" & FileName

        If FileExists(FileName) Then
            FileOpen(TargetFile, FileName, OpenMode.Binary, OpenAccess.Default)
            FileGet(TargetFile, FileData2)
            FileClose(TargetFile)
            For index = 128 To 16127
                If FileData1(index) <> FileData2(index) Then
                    frmSyncMaps.ShowDialog()
                    Select Case ReturnIndex + 1
                        Case 1 'replace existing map
                            FileOpen(TargetFile, FileName, OpenMode.Binary, OpenAccess.Default)
                            FilePut(TargetFile, FileData1)
                            FileClose(TargetFile)
                            Return (True)
                        Case 2
                            SaveMapOnDisk(FileName, False)
                            Return (True)
                        Case 3
                            frmMDIForm.ReplaceFile()
                            Return (False)
                        Case 0
                            Return (False)
                    End Select
                End If
            Next
            Return (True)
        Else
            FileOpen(TargetFile, FileName, OpenMode.Binary, OpenAccess.Default)
            FilePut(TargetFile, FileData1)
            FileClose(TargetFile)
        End If

        Return (True)
ERRORTRAP:
        MsgBox("Error saving map to disk", MsgBoxStyle.Exclamation, "Save Map")
        Exit Function
    End Function
    ''' <summary>
    ''' Sends a map file to the controller through PageWriteEEprom, but only when connected and not
    ''' working offline. Types 10–13, 19 and 20, whose map PageReadMap reads from
    ''' FLASHMAPSTARTADDRESS, are left out.
    ''' </summary>
    Public Sub ProgramECU(ByRef fName As String)
        If Connected = False Then Exit Sub
        If WorkOffline = True Then Exit Sub

        Select Case ECUData.ECUType
            Case 10, 11, 12, 13, 19, 20
            Case Else
                frmMDIForm.Timer1.Enabled = False
                PageWriteEEprom(fName)
                frmMDIForm.Timer1.Enabled = True
        End Select

    End Sub
    ''' <summary>
    ''' Writes a 16384-byte map file as 256 frames of 64 bytes to addresses 0 to 16383 of block 5,
    ''' the place PageReadMap reads for other controller types. Files shorter than ECUMAPSIZE are
    ''' refused. Frames are checked only as far as K0R_BlockWriteData records replies in
    ''' ECUData.Errors.
    ''' </summary>
    Public Sub PageWriteEEprom(ByRef FileName As String)
        Dim i As Short
        Dim Page As Short
        Dim SendNow As Integer
        Dim SourceFile As Short
        Dim Temp03 As String
        Dim BytePerPage As Short
        On Error GoTo BadResponse
        Temp03 = ">Sending map to ECU"
        frmMDIForm.lstMessages.Items.Add(Temp03)
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1
        frmDownload.Show()
        frmDownload.Label1.Text = "Sending map to ECU ..."
        frmDownload.Refresh()
        SendNow = 0
        BytesToWrite = COUNTERBUFFER
        PagesToWrite = CONFIGBUFFER
        SourceFile = FreeFile()
        FileOpen(SourceFile, FileName, OpenMode.Binary, OpenAccess.Default)
        If LOF(SourceFile) < ECUMAPSIZE Then
            frmDownload.Close()
            MsgBox("This map must first be updated to the current format. Please save map to disk before proceeding.", MsgBoxStyle.Exclamation, "EEPROM Write")
            FileClose(SourceFile)
            Exit Sub
        End If
        FileGet(SourceFile, FileData1)
        FileClose(SourceFile)
        BytePerPage = 0
        For Page = 0 To PagesToWrite - 1
            For i = 0 To BytesToWrite - 1
                DataBytes(i) = FileData1(BytePerPage)
                BytePerPage = BytePerPage + 1
            Next i
            K0R_BlockWriteData(COUNTERBUFFER, SendNow, FLASHBLOCK_5)
            SendNow = SendNow + COUNTERBUFFER
            frmDownload.Label1.Text = "Programming block " & Page & " of " & PagesToWrite
            frmDownload.Refresh()
        Next Page
        frmDownload.Close()
        Exit Sub
BadResponse:
        frmDownload.Close()
        MsgBox("Error sending map to ECU", MsgBoxStyle.Exclamation, "EEPROM Write")
    End Sub
    ''' <summary>
    ''' Sums characters 2 to num + 2 of a reply, that is the length byte and num data bytes, modulo
    ''' 256. For a 64-byte page with length byte 64 and all-zero data the result is 64. An error,
    ''' such as a reply shorter than num + 2 characters, returns 0.
    ''' </summary>
    Public Function CalcChecksum(ByRef num As Integer, ByRef SerialData As String) As Byte
        Dim Temp03 As Integer
        Dim ByteCount As Short
        On Error GoTo BadResponse
        Temp03 = 0
        For ByteCount = 0 To num
            Temp03 = Temp03 + Asc(Mid(SerialData, ByteCount + 2, 1))
        Next ByteCount
        Return (Temp03 Mod CONFIGBUFFER)
BadResponse:
        Return (Nothing)
    End Function
End Module
