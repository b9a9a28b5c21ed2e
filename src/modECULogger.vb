Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Module modECULogger
	' ***************************************************************************************
	' ECU Logger Setup Record
	' ***************************************************************************************
	Public Structure SetupRecord
		Dim CheckSum As Short
		Dim MemInstalled As Short
		Dim SerialNumber As Short

        Dim LCUClock As Short         '// History from Setup Buf Structures
        Dim STBCResets As Short       '// Moved from LCU to Common Data
        Dim MemoryUsed As Short       '// Total Flash Used in KByte
        Dim LastFuelSaved As Short    '// FFile.Open Flash Fuel during last Reset
        Dim FuelUsed As Short
        Dim FuelAtBeacon As Short   '// FFile.Open Flash Fuel during last Event marker Cleared
        Dim CurrentDistance As Integer
        Dim Firmware As Short
        Dim LowEndTime As Integer    '// The written checkpoint values
        Dim HighEndTime As Integer   '// Used to recover total times
        Dim ECUClock As Short        '// Progress indicator for offloader utility
        Dim UserVersion As Short     '// Running User Level of ECU
        ''' <summary>
        ''' Spare strings hold reserved space in the layout. Removing or shortening one moves every
        ''' field after it.
        ''' </summary>
        <VB.VBFixedString(28)> Public Spare As String
        '// RTC only Timers
        Dim Timer32Bit As Integer    '// 32 Bit Second Timer
        Dim WheelCounter As Integer  '// Distance Counter
        Dim CyclicCounter As Short    '// Only Updated on a Timer Interrupt
        '// Since the 32 bit time and distance can be used to compute these two
        '// they are no longer needed
        Dim LapCount As Short
        Dim Session As Short
        Dim Outing As Short
        Dim TotalLaps As Short
        '// Previously used variables
        Dim Rollover As Integer
        ''' <summary>
        ''' VBFixedArray(n) gives n+1 elements, indices 0 to n. Here that is 8 timers, matching
        ''' LOGBOOKCHANNELS = 7.
        ''' </summary>
        <VB.VBFixedArray(7)> Public LogbookTimer() As Integer
        Dim FastLapTime As Short
        Dim DistDecimal As Short
        Dim MaximumSplits As Short
        Dim PaceLaps As Short
        Dim TMSAmbient As Short  '// Not necessarily the Input Data
        Dim TotalTime As Integer
        Dim TotalDistance As Integer
        Dim LowStartTime As Integer '//the written checkpoint values
        Dim HighStartTime As Integer '// Used to recover total times
        Dim LoadTime As Integer
        Dim TotalRevs As Integer
        Dim MaximumRPM As Short
        <VB.VBFixedString(6)> Public Spare1A As String

        <VBFixedArray(7)> Public LogbookData() As LogDataRecord  '// Civilization Array

        '// Identification carried with SetupBuf
        <VB.VBFixedString(16)> Public SetupID As String
        <VB.VBFixedString(8)> Public Version As String
        <VB.VBFixedString(16)> Public Driver As String
        <VB.VBFixedString(16)> Public TrackName As String
        <VB.VBFixedString(8)> Public CarName As String
        <VB.VBFixedString(32)> Public Comment1 As String
        <VB.VBFixedString(32)> Public Comment2 As String

        Dim EnableRPM As Short
        Dim DisableRPM As Short
        Dim EnableSpeed As Short
        Dim DisableSpeed As Short
        Dim StartSwitch As Short

        <VBFixedArray(7)> Public Digital() As DigitalRecord

        Dim TrackLength As Short
        Dim BeaconMask As Short
        Dim LoggerFlag As Short

        Dim FuelCalibration As Single  '8/3/02

        Dim InjectorFlow As Short
        Dim NumberInjectors As Short
        Dim FuelScale As Short
        Dim ECUFuelCal As Short

        <VBFixedArray(15)> Public LCUOut() As Short

        Dim LCUOutBaud As Short 'Spare
        Dim CANConfig As Short ' 3 bits
        Dim nSession As Short
        Dim nOuting As Short 'CAN and SerialData Config
        <VB.VBFixedString(2)> Public Spare3 As String
        Dim TMSVersion As Short
        Dim ECUSpeedChannel As Short
        Dim RPMChannel As Short
        Dim DashVersion As Short
        Dim QualifyMode As Short
        <VB.VBFixedString(16)> Public EngineName As String
        Dim EngineNumber As Short
        <VBFixedArray(7)> Public Logbook() As LogbookRecord

        <VB.VBFixedString(2)> Public Spare4 As String
        '  Display Information
        <VBFixedArray(3)> Public Page() As PageRecord

        Dim StartRPM As Short
        Dim ShiftPoint As Short

        Dim TotalFuel As Short
        Dim FuelTank As Short
        Dim GalsSegment As Short
        '// Fuel Correction Added 11/21/00
        Dim FuelCorrection As Single  '** in Float Point

        Dim CountMode As Short
        Dim GearChannel As Short
        Dim FuelChannel As Short
        Dim NeutralLamp As Short

        <VB.VBFixedArray(3)> Public Annunciators() As Short
        '  Display Information
        <VBFixedArray(3)> Public Sats() As SatelliteRecord

        <VB.VBFixedString(8)> Public Spare5 As String
        Dim Intensity As Short
        Dim TimeFormat As Short
        Dim PowerControl As Short
        Dim MetricUnits As Short
        Dim SystemSpeed As Short
        '  Power Save Mode changes
        <VB.VBFixedArray(5)> Public PowerSave() As Short
        '  Alarm Thresholds
        Dim AlarmRPM As Short
        Dim AlarmSpeed As Short
        Dim AlarmDelay As Short
        '  Alarm Counters
        <VB.VBFixedArray(15)> Public AlarmCounters() As Byte
        '// Password Changed to and 8 byte field to fix decoding problem 3/26/02
        <VB.VBFixedArray(7)> Public Password() As Byte
        Dim QualLEDTime As Short
        '  Alarm Data Structure
        <VBFixedArray(15)> Public Alarms() As AlarmRecord
        '  ECU Data
        <VB.VBFixedArray(255)> Public LapTimes() As Integer

        Dim StandardChannels As Short
        Dim Channel1Mem As Short '*** This is now spare1 ***
        Dim TelemetryChannels As Short
        Dim TelemetryBaud As Short

        '// Auxiliary Display Setup
        Dim LeftGraph As BarGraphRecord
        Dim RightGraph As BarGraphRecord
        <VBFixedArray(3)> Public DashPrecision() As PrecisionRecord
        '// Telltale Setup
        <VBFixedArray(15)> Public Telltales() As TelltaleRecord
        Dim TellTaleRPM As Short
        Dim TellTaleSpeed As Short
        Dim TellTaleFlag As Short
        Dim TellTaleDelay As Short
        <VB.VBFixedArray(4)> Public ShiftLampRPM() As ShiftRecord
        '  Variable RAM Storage for 5 major Cyclic rates
        <VB.VBFixedString(2)> Public Spare7 As String

        ''' <summary>
        ''' 128 entries of 12 bytes each (a Short, two Bytes and four Shorts) is 1536 bytes. The
        ''' bound matches MAXLOGGINGCHANNELS = 127.
        ''' </summary>
        <VBFixedArray(127)> Public SampleRate() As logChannelRecord '** Used in Maxwell **
        <VB.VBFixedString(384)> Public Spare8 As String

        <VBFixedArray(7)> Public Outputs() As OutputRecord

        '// OBM Variables (CANDLER RAM Region)
        <VBFixedArray(31)> Public MathFunction() As OBMSetupRecord

        <VBFixedArray(31)> Public MathNumerics() As Single
        <VBFixedArray(63)> Public MathConstants() As Single
        ''' <summary>
        ''' 64 tags of 16 characters each, matching MAXOBCONSTANTS and TAGIDLENGTH.
        ''' </summary>
        <VB.VBFixedArray(63), VB.VBFixedString(16)> Public TagID() As String

        <VBFixedArray(1)> Public SplitDistance() As SplitRecord

        Dim SplitCount As Short
        <VBFixedArray(7)> Public SplitDatums() As Short

        '// Expanded User RAM
        <VBFixedArray(31)> Public MRTelemetry() As telMRPacketRecord
        Dim MRTelemetryCRC As Short
        <VBFixedArray(7)> Public SplitDistances() As Short
        <VB.VBFixedString(20)> Public Spare8b As String

        ''' <summary>
        ''' 64 entries of 100 bytes each is 6400 bytes.
        ''' </summary>
        <VBFixedArray(63)> Public Calibration() As CalibrationRecord

        <VB.VBFixedString(256)> Public Spare8c As String
        <VBFixedArray(31)> Public ECUExp() As expECUCalRecord

        <VBFixedArray(31)> Public ECUExpType() As Short
        Dim TimeSlip As TimeSlipRecord

        Dim Weather As WeatherRecord
        Dim Vehicle As VehicleRecord
        Dim GPSLatitude As Integer
        Dim GPSLongitude As Integer
        Dim GPSAltitude As Integer
        '// History from 32 bit Time Write of MB2
        Dim RunStartTime As Integer
        '// Force the Spare to 4 byte boundary (Alignment for DSP)
        <VB.VBFixedString(8)> Public Spare9 As String

        ''' <summary>
        ''' 64 entries of 16 bytes each is 1024 bytes. The bound matches MAXECUCHANNELS = 63.
        ''' </summary>
        <VBFixedArray(63)> Public ECUCal() As ECUCalRecord

        ''' <summary>
        ''' ReDim without Preserve replaces each array with zeroed elements. Calling this after
        ''' FileGet discards the loaded values, so call it only before filling the record.
        ''' </summary>
        Public Sub Initialize()
            ReDim LogbookTimer(7)
            ReDim LogbookData(7)
            ReDim Digital(7)
            ReDim LCUOut(15)
            ReDim Logbook(7)
            ReDim Page(3)
            ReDim Annunciators(3)
            ReDim Sats(3)

            ReDim PowerSave(5)
            ReDim AlarmCounters(15)
            ReDim Password(7)
            ReDim Alarms(15)
            ReDim LapTimes(255)

            ReDim DashPrecision(3)
            ReDim Telltales(15)
            ReDim ShiftLampRPM(4)

            ReDim SampleRate(127)
            ReDim Outputs(7)

            ReDim MathFunction(31)
            ReDim MathNumerics(31)
            ReDim MathConstants(63)
            ReDim TagID(63)

            ReDim SplitDistance(1)
            ReDim SplitDatums(7)

            ReDim MRTelemetry(31)
            ReDim SplitDistances(7)
            ReDim Calibration(63)
            ReDim ECUExp(31)
            ReDim ECUExpType(31)
            ReDim ECUCal(63)
        End Sub
    End Structure


    ''' <summary>
    ''' 12 Shorts plus an 8-character buffer make 32 bytes per alarm. 16 alarms match
    ''' MAXALARMCHANNELS.
    ''' </summary>
    Public Structure AlarmRecord
        Dim Channel As Short
        Dim Timer_Renamed As Short
        Dim LowerLimit As Short
        Dim UpperLimit As Short
        Dim LowCounts As Short
        Dim HighCounts As Short
        Dim LowValue As Short
        Dim HighValue As Short
        Dim Config As Short
        Dim MaskTime As Short
        Dim EnableRPM As Short
        Dim Timer2 As Short
        <VB.VBFixedString(8)> Public AlmBuf As String
    End Structure

    Public Structure BarGraphRecord
        Dim Channel As Short
        Dim LowerScale As Single
        Dim UpperScale As Single
    End Structure

    ''' <summary>
    ''' Size is 2 + 4 + 2 + 13*2 + 13*4 + 3*4 + 2 = 100 bytes. BV and cv hold 13 pairs, indices 0 to
    ''' MAXCALIBRATIONS = 12.
    ''' </summary>
    Public Structure CalibrationRecord
        Dim CalType As Short
        Dim Offset As Single
        Dim MaxBitPosition As Short
        <VB.VBFixedArray(12)> Public BV() As Short
        <VB.VBFixedArray(12)> Public cv() As Single
        Dim Quadratic As Single
        Dim Slope As Single
        Dim Intercept As Single
        <VB.VBFixedString(2)> Public Reserved As String
        Public Sub Initialize()
            ReDim BV(12)
            ReDim cv(12)
        End Sub
    End Structure

    ''' <summary>
    ''' These fields have no VBFixedString, so the character counts in the comments are not enforced
    ''' and any length can be stored.
    ''' </summary>
    Public Structure CWPweatherRecord
        Dim wDate As String '10 characters
        Dim wTime As String ' 9 characters
        Dim Temp As String '6 characters
        Dim RH As String ' 8
        Dim Abs_B As String '8
        Dim P_Alt As String ' 9
        Dim Corr As String '8
        Dim D_Alt As String '10
        Dim ADR As String ' 8
        Dim W_Vapor As String '12
        Dim Vapor_P As String '14
        Dim Dry_B As String '12
        Dim Dew_T As String '12
        Dim Wet_T As String '10
    End Structure

    Public CalFileName As String

    ''' <summary>
    ''' Label and Units are held to 32 and 16 characters when written through file I/O.
    ''' </summary>
    Public Structure ChannelDefRecord
        <VB.VBFixedString(32)> Public Label As String  ' Channel Label
        <VB.VBFixedString(16)> Public Units As String
        Dim LowerLimit As Single
        Dim UpperLimit As Single
        Dim Group As Short
        Dim FilterPoints As Short
        Dim Security_Renamed As Short
        Dim AutoScale As Short
        Dim Type As Short
        Dim Decimals As Short  'ie. "###" FIXED TO SHORT
        Dim ChlColor As Short  ' 8/23/04
        Dim FFTDecimals As Short  ' ie: ###.# for selected decimals
        Dim DataLength As Short
        Dim DefID As Short  ' 1st 15 alpha of new def format
        Dim Enabled As Boolean
        Dim RecordNumber As Short
        Dim EventLimit As Single
        Dim EventHigh As Single
        Dim EventMarker As Boolean
        Dim EventType As Short
        Dim FFTAutoScale As Boolean
        Dim FilterType As Short
        Dim FilterWindow As Short
        Dim FilterKernel As Short
        Dim FilterLow As Short
        Dim FilterHigh As Short

        Dim Precision As Short     ''// *** Filled with Math Decimals value in CMDR

        Dim ScreenMin As Short
        Dim ScreenMax As Short
        Dim FFTLowerLimit As Single
        Dim FFTUpperLimit As Single
        <VB.VBFixedString(10)> Public UnusedBuffer As String
    End Structure

    ''' <summary>
    ''' Declared with no bounds, so it is Nothing until it is ReDim'd.
    ''' </summary>
    Public ChannelDef() As ChannelDefRecord
    Public DefRecordCount As Short

    ''' <summary>
    ''' 16 + 8 + 10*16 + 72 = 256 bytes. The 10 group names match MAXCHANNELGROUPS and GroupNames.
    ''' </summary>
    Public Structure DefHeaderRecord
        <VB.VBFixedString(16)> Public DefID As String '' 1st 15 alpha chars
        <VB.VBFixedString(8)> Public DefVersion As String
        <VBFixedArray(9), VB.VBFixedString(16)> Public Groups() As String
        <VB.VBFixedString(72)> Public Spare As String
    End Structure

    Public Structure DigitalRecord
        Dim Teeth As Short
        Dim Circumference As Short
        Dim Type As Short
    End Structure

    Public Structure ECUCalRecord
        Dim EScale As Single
        Dim EOffset As Single
        <VB.VBFixedString(8)> Public Spare As String
    End Structure

    Public Structure LogDataRecord
        Dim TotalTime As Integer
        Dim AboveLimit As Integer
        Dim Maximums As Single
    End Structure

    Public Structure LogbookRecord
        Dim Config As Short
        Dim Channel As Short
        Dim Limit As Single
    End Structure

    Public Structure OutputRecord
        Dim Config As Short
        Dim Channel As Short
        Dim Threshold As Single
        Dim Timer_Renamed As Short
        Dim MaskTime As Short
        Dim EnableRPM As Short
        <VB.VBFixedString(2)> Public ControlBuf As String
    End Structure

    Public Structure PageRecord
        ''' <summary>
        ''' 6 channels per page, matching CHANNELSPERPAGE = 5.
        ''' </summary>
        <VB.VBFixedArray(5)> Public Channel() As Short
        Public Sub Initialize()
            ReDim Channel(5)
        End Sub
    End Structure

    Public Structure SatelliteRecord
        ' Holds Displayed Satellite Assignment
        <VB.VBFixedArray(3)> Public Channel() As Short
        Public Sub Initialize()
            ReDim Channel(3)
        End Sub
    End Structure

    Public Structure ShiftRecord
        '// Shift Point Information
        <VB.VBFixedArray(6)> Public Gear() As Short
        Public Sub Initialize()
            ReDim Gear(6)
        End Sub
    End Structure

    ' ***************************************************************************************
    ' ECU Telemetry Record
    ' ***************************************************************************************
    Public Structure SplitRecord
        '// This Array Provides structure for TelemetryBaud
        <VB.VBFixedArray(8)> Public Distance() As Integer ' the 9 Savvy-Aid Splits in Feet
        Public Sub Initialize()
            ReDim Distance(8)
        End Sub
    End Structure

    Public Structure PrecisionRecord
        <VB.VBFixedArray(4)> Public Decimals() As Byte ' for 0-15
        Public Sub Initialize()
            ReDim Decimals(4)
        End Sub
    End Structure

    Public Structure OBMSetupRecord
        Dim Enabled As Byte
        Dim Dimensions As Byte
        <VB.VBFixedArray(14)> Public Fn() As Short
        Public Sub Initialize()
            ReDim Fn(14)
        End Sub
    End Structure

    Public Structure telMRPacketRecord
        ''' <summary>
        ''' 16 channel IDs per packet, matching PACKETCHANNELS = 15.
        ''' </summary>
        <VB.VBFixedArray(15)> Public ChannelID() As Short

        Public Sub Initialize()
            ReDim ChannelID(15)

        End Sub
    End Structure

    Public Structure TelltaleRecord

        Dim Config As Short
        Dim Channel As Short
        Dim EnableRPM As Short
        Dim MaskTime As Short

    End Structure

    ''' <summary>
    ''' 12 Shorts plus a 32-character comment make 56 bytes.
    ''' </summary>
    Public Structure TimeSlipRecord
        Dim Lane As Short
        Dim Reaction As Short

        Dim Time60 As Short
        Dim Time330 As Short
        Dim Time660 As Short
        Dim Time1000 As Short

        Dim MPH60 As Short
        Dim MPH330 As Short
        Dim MPH660 As Short
        Dim MPH1000 As Short

        Dim Elapsed As Short
        Dim MPH1320 As Short

        <VB.VBFixedString(32)> Public Comments As String
    End Structure

    ''' <summary>
    ''' 16 + 3*2 + 8 + 7*2 + 4 = 48 bytes.
    ''' </summary>
    Public Structure VehicleRecord

        <VB.VBFixedString(16)> Public VType As String
        Dim Weight As Short
        Dim Track As Short
        Dim Wheelbase As Short
        <VB.VBFixedString(8)> Public Tires As String
        Dim TireSet As Short
        Dim FrontDiameter As Short
        Dim RearDiameter As Short
        Dim LFRideHeight As Short
        Dim RFRideHeight As Short
        Dim LRRideHeight As Short
        Dim RRRideHeight As Short
        <VB.VBFixedString(4)> Public vSpare As String
    End Structure

    ''' <summary>
    ''' 32 + 8 + 9*2 + 6 = 64 bytes.
    ''' </summary>
    Public Structure WeatherRecord
        <VB.VBFixedString(32)> Public Conditions As String
        <VB.VBFixedString(8)> Public Wind As String
        Dim Temperature As Short
        Dim Humidity As Short
        Dim Barometer As Short
        Dim Correction As Short
        Dim DensityAltitude As Short
        Dim DewPoint As Short
        Dim VaporPressure As Short
        Dim DryAir As Short
        Dim WaterGrains As Short
        <VB.VBFixedString(6)> Public wSpare As String
    End Structure
    ' ***************************************************************************************
    ' ECU Logger Setup Structure for Expansion ECUs
    ' ***************************************************************************************
    Public Structure expECUCalRecord
        ' Descriptor Information
        Dim EScale As Single
        Dim EOffset As Single
    End Structure
    ' ***************************************************************************************
    ' ECU Logger Setup Structure for Analog Outputs
    '
    ' ***************************************************************************************
    Public Structure logChannelRecord

        Dim ChannelID As Short
        Dim SampleRate As Byte '// May not be the same
        Dim DataLength As Byte '// As the Defined Value  (0-255 Bytes Max)
        Dim StartAddress As Short '// Pointer to the Start of the Channel in RAM
        Dim StartExtAddress As Short
        Dim CurrentAddress As Short '// Pointer to the Last Sample taken in RAM
        Dim CurrentExtAddress As Short
    End Structure
    ' ***************************************************************************************
    ' ECU Telemetry Header Record
    ' ***************************************************************************************
    Public Structure mTelemHeader
        ' Descriptor Information
        <VB.VBFixedString(16)> Public mHeader As String
        ''' <summary>
        ''' Together with the 16-character mHeader, the header is 16 + 8 + 104 = 128 bytes.
        ''' </summary>
        <VB.VBFixedString(8)> Public mVersion As String
        <VB.VBFixedString(104)> Public Spare As String
    End Structure
    ' ***************************************************************************************
    ' ECU Telemetry Buffer Record
    ' ***************************************************************************************
    Public Structure mTelemRecord
        ' This Array Provides structure for PROBE Telemetry Records
        Dim ChannelID As Short
        ' Note: Sampling Rate is in 10 Khz Increments
        Dim SampleRate As Byte
        ''' <summary>
        ''' Each record is 4 bytes: a Short and two Bytes.
        ''' </summary>
        Dim DataLength As Byte ' (0-255 Bytes Max)
    End Structure
    Public Const MEMORYCHIPSIZE As Short = 1024
    Public Const MEMORYPAGESIZE As Short = 16384 ' Common Flash Page Size
    ' ***************************************************************************************
    ' ECU Logger Setup Record NOT ALL USED ANYMORE ???
    ' ***************************************************************************************
    Public Const HEADERWRITEPAGES As Short = 126 ' Page Number to Contain WRITE Logger Header
    Public Const HEADERREADPAGES As Short = 15 ' Read Logger Header Page
    Public Const MAXNUMBERCHANNELS As Short = 1023  ' Number of Channels for New 36 Meg Format
    Public SetupData As SetupRecord
    ''' <summary>
    ''' This array is separate from SetupData.SampleRate. An unqualified SampleRate outside the
    ''' structure refers to this one.
    ''' </summary>
    Public SampleRate(1023) As logChannelRecord
    Public TelemRate() As mTelemRecord
    Public mHeader As mTelemHeader
    ' ***************************************************************************************
    ' ECU Telemetry Offload Sequence
    ' This is the order that the telemetry channels are accessed from the Ram
    ' ***************************************************************************************
    Public Const STARTECUCHANNELS As Short = 128 ' Start of the Standard ECU Input Channels
    ' For Expanded Telemetry Memory (Not supported yet in Maxwell)
    Public Const STARTEGTCHANNELS As Short = 216 ' Start of the Standard EGT Input Channels
    Public Const STARTEXPCHANNELS As Short = 224
    Public Const STARTNEWECUCHANNELS As Short = 160
    ''' <summary>
    ''' 256 entries, indices 0 to 255, matching MAXTELEMCHANNELS.
    ''' </summary>
    Public mTelemConfig(255) As mTelemRecord ' Used to Assign the 100 Telemetry
    Public Const MAXECUCHANNELS As Short = 63 ' Limit as Defined in RAM Byte
    Public Const MAXANALOGCHANNELS As Short = 63 '  Maximum Number of Analog Channels
    Public Const MAXLOGGINGCHANNELS As Short = 127 ' OUTPUT CHANNELS
    Public Const MAXTELEMCHANNELS As Short = 255 '  Maximum Number of Telemetry Channels
    ''' <summary>
    ''' This is a Decimal used as a loop bound with a Short counter. Option Strict Off allows the
    ''' implicit conversion.
    ''' </summary>
    Public Const MAXTOTALCHANNELS As Decimal = 1280D ' Max Channel Number Allowed in the Current Release
    Public Const TELEMBUFFERSIZE As Short = 80 ' Needs to equal number of Telemetry Channels
    ' ***************************************************************************************
    ' ECU Logger Calibration Parameters
    ' ***************************************************************************************
    Public Const MAXCALIBRATIONS As Short = 12  '** for New 2006 Scheme
    Public ChannelCal() As CalibrationRecord
    Public Const MAXNUMBERLAPS As Short = 255
    Public Const FEETCONVERSION As Short = 3
    ' ***************************************************************************************
    ' These Constants are used in PerOIS
    ' ***************************************************************************************
    Public Const MAXCHANNELGROUPS As Short = 9
    ''' <summary>
    ''' 10 entries, indices 0 to MAXCHANNELGROUPS.
    ''' </summary>
    Public GroupNames(MAXCHANNELGROUPS) As String
    Public Const LOGBOOKCHANNELS As Short = 7
    Public Const MAXDASHPAGES As Short = 3
    Public Const CHANNELSPERPAGE As Short = 5
    Public Const SATSPERPAGE As Short = 3
    Public Const MAXALARMCHANNELS As Short = 15
    Public Const MAXDIGITALS As Short = 7
    Public Const MAXECUDIGITALS As Short = 4     ' This is limited by the Turbo'o
    Public Const ECUREGISTRY As Short = 9 '  Total Number of Registry Entries
    Public Const MAXNUMBERGEARS As Short = 6
    Public Const MAXSPLITLAPS As Short = 31 ' IR Trackside Devices
    Public Const MAXNUMBERSPLITS As Short = 7     ' IR Trackside Devices
    Public Const MAXLCUOUTCHANNELS As Short = 15 '10/21/04 Added 8 masks for ECU LCU channel mask
    Public Const MAXTELLTALES As Short = 15
    Public Const MAXSHIFTLAMPS As Short = 4
    Public Const SYSSPEEDCHANNELID As Short = 78
    Public Const SERIALCHANNELID As Short = 79
    ' ***************************************************************************************
    ' These Constants are used in the CAN EXPANSION
    ' ***************************************************************************************
    Public Const TAGIDLENGTH As Short = 16
    Public Const PACKETCHANNELS As Short = 15 '  Determines Packet Size
    Public Const MAXNUMBERPACKETS As Short = 31 '  Number of Configurable Packets
    Public Const MAXMATHCHANNELS As Short = 256 ' Extra Channels for Math
    Public Const MAXEXPCHANNELS As Short = 31
    Public Const MAXONBOARDMATH As Short = 31 '  Number of Math Functions
    Public Const MAXSTACKSIZE As Short = 14
    Public Const MAXOBNUMERICS As Short = 31 '  Number of Math Numerics
    Public Const MAXOBCONSTANTS As Short = 63 ' Number of Math Constants
    ' ***************************************************************************************
    ' ECU Logger Global Constants
    ' ***************************************************************************************
    Public Const INCHCONVERSION As Double = 25.4 ' Inch to Milimeter Conversion
    Public Const ECUALARMS As Short = 12 ' Number of Alarm Groups
    ' ***************************************************************************************
    ' ECU Logger Globals
    ' ***************************************************************************************
    Public Const BITRESOLUTION As Short = 4096
    ' *********************************************
    ' Fixed Channel ID Assignments for display
    Public Const DISTANCECHANNELID As Short = 70
    Public Const LAPCOUNTCHANNELID As Short = 71
    Public Const LAPTIMECHANNELID As Short = 96
    ' Output Control Constants
    Public Const MAXCONTROLOUTPUTS As Short = 7 ' Fuel, Ign, User
    Public Const CHANNELDEFINITIONS As String = "CHANNEL.DSC" '  Channel Definitions
    ''' <summary>
    ''' Display.Channel must have at least 1281 entries, because the clearing loop runs to index
    ''' 1280 inclusive. The order matters: clear everything first, then enable fixed channels, then
    ''' force the exceptions off.
    ''' </summary>
    Public Sub EnableChannels()
        Dim I As Short
        For I = 0 To MAXTOTALCHANNELS
            Display.Channel(I).Enabled = False
        Next I
		' Array Indicies for always-on channels
		Display.Channel(64).Enabled = True 'Distance
		Display.Channel(65).Enabled = True 'Time
		Display.Channel(66).Enabled = True 'Lap Number
		Display.Channel(67).Enabled = True 'Last Lap
		Display.Channel(70).Enabled = True 'Accy Supply
		Display.Channel(71).Enabled = True 'Batterry Volts
        Display.Channel(89).Enabled = True 'System Beacon
        Display.Channel(90).Enabled = True 'Pit On
		Display.Channel(91).Enabled = True 'Fuel On
		Display.Channel(92).Enabled = True 'Loggning On
		Display.Channel(96).Enabled = True 'Control On
		Display.Channel(103).Enabled = True 'Engine State

		' Channels 112 to 124 are enabled in two separate runs. The result is the same as one run
		' from 112 to 124.
		For I = 112 To 119
			Display.Channel(I).Enabled = True 'Channels 112-119
		Next I
		For I = 120 To 124
			Display.Channel(I).Enabled = True 'Channels 120 -> 124
		Next I
		' 64 channels starting at STARTECUCHANNELS, one for each index 0 to MAXECUCHANNELS.
		For I = 128 To 191
			Display.Channel(I).Enabled = True 'Channels 128 -> 191
		Next I
        ' Channels 216 to 223 start at STARTEGTCHANNELS. The label number is I - 215, so 216
        ' becomes "EGT 1" and 223 becomes "EGT 8".
        For I = 216 To 223
            Display.Channel(I).Enabled = True 'Channels 216 -> 223
            Display.Channel(I).Label = "EGT " & CStr(I - 215)
        Next I

        If Display.DisplayCANChannels = True Then
            ' 32 channels starting at STARTEXPCHANNELS, one for each index 0 to MAXEXPCHANNELS.
            For I = 224 To 255
                Display.Channel(I).Enabled = True 'Channels 224 -> 255
            Next I
        End If
		' These run after the CAN block so they stay off even when DisplayCANChannels is True. If
		' moved above that loop, they would be switched back on.
		Display.Channel(230).Enabled = False
        Display.Channel(231).Enabled = False
        Display.Channel(232).Enabled = False
        Display.Channel(233).Enabled = False
        Display.Channel(238).Enabled = False
        Display.Channel(239).Enabled = False
    End Sub
    ''' <summary>
    ''' Maps a code to a rate falling in 1-2-5 steps. For example, code 3 gives 100 and code 9 gives
    ''' 1. Any other code, including negatives, gives 0, so callers that divide by the result must
    ''' check for 0 first.
    ''' </summary>
    Public Function ConvertRate(ByVal rate_Renamed As Short) As Single
        Select Case rate_Renamed
            Case 0
                ConvertRate = 1000
            Case 1
                ConvertRate = 500
            Case 2
                ConvertRate = 200
            Case 3
                ConvertRate = 100
            Case 4
                ConvertRate = 50
            Case 5
                ConvertRate = 20
            Case 6
                ConvertRate = 10
            Case 7
                ConvertRate = 5
            Case 8
                ConvertRate = 2
            Case 9
                ConvertRate = 1
            Case Else
                ConvertRate = 0
        End Select
    End Function
    ''' <summary>
    ''' Writes the current SetupData to ECU.Cal. Binary mode creates the file if it is missing and
    ''' does not truncate it. Bytes past the end of the record, such as the block ParseCalData reads
    ''' at offset 8193, are left as they were.
    ''' </summary>
    Public Sub CloseSetupFile()
        ' Closes setup file for later access
        Dim FileName As String
        Dim fn As Short
        FileName = SetupDirectory & "\ECU.Cal"
        fn = FreeFile
        FileOpen(fn, FileName, OpenMode.Binary)
        ' ****************************************
        ' Save version number in setup record
        If LCUVersion Then
            SetupData.SetupID = "EFI LCU"
        Else
            SetupData.SetupID = "EFI ECU"
        End If
        ' With assembly version x.4.0.27 this gives "9.4.27". It is written into the 8-character
        ' Version field, so a longer result is cut off.
        SetupData.Version = "9." & CStr(My.Application.Info.Version.Minor) & "." & CStr(My.Application.Info.Version.Revision)
        ' *****************************************************************
        SetupData.CheckSum = 0 ' Set to check Sum on ECU
        SetupData.MemInstalled = 2 ' 2 meg useful data default
        SetupData.SerialNumber = 0 ' Indicates No Serial Number on ECU
        SetupData.LCUClock = 0 ' Ready to run setup Record
        SetupData.STBCResets = 0
        SetupData.MemoryUsed = 0 ' Memory start at the Beginning (0)
        SetupData.LastFuelSaved = 0 ' Total Fuel Reset to Zero
        SetupData.FuelUsed = 0 ' No fuel Used at start
        SetupData.Timer32Bit = 0 ' Clear All for Ready to Run
        SetupData.WheelCounter = 0
        SetupData.CyclicCounter = 0
        SetupData.LapCount = 0
        SetupData.Session = 0
        SetupData.Outing = 0
        SetupData.TotalLaps = 0
        SetupData.PaceLaps = 0
        SetupData.RunStartTime = 0
        ' The file was just opened, so the record is written from byte 1, over the existing
        ' header.
        FilePut(fn, SetupData)
        FileClose(fn)
    End Sub
    Public Sub OpenSetupFile()
        Dim fn As Short
        Dim TextString As String
        ' Open setup file for later access
        CalFileName = SetupDirectory & "\ECU.Cal"
        ' If the file is missing, SetupData keeps whatever it held before. The "Opening setup
        ' file" message is still logged.
        If FileExists(CalFileName) Then
            fn = FreeFile
            FileOpen(fn, CalFileName, OpenMode.Binary)
            ' This reads the same layout that CloseSetupFile writes, starting from byte 1.
            FileGet(fn, SetupData)
            FileClose(fn)
        Else
            MsgBox("ECU logger Setup file not found", MsgBoxStyle.Exclamation, "Load Setup")
        End If
        TextString = ">Opening setup file: ECU.Cal"
        frmMDIForm.lstMessages.Items.Add((TextString))
    End Sub
    ''' <summary>
    ''' Returns the 8192-character block that follows the first 8192 bytes of ECU.Cal. If the file
    ''' is missing, it returns 8192 spaces, never Nothing or an empty string.
    ''' </summary>
    Public Function ParseCalData() As String
        Dim CalText As String
        CalText = Space(8192)
        CalFileName = SetupDirectory & "\ECU.Cal"

        If FileExists(CalFileName) Then
            Dim fn As Short
            fn = FreeFile
            FileOpen(fn, CalFileName, OpenMode.Binary)
            ' File positions are 1-based, so 8193 is the first byte after the leading 8192 bytes.
            Seek(fn, 8193)
            ' The number of characters read is set by the current length of CalText, which
            ' Space(8192) fixed above.
            FileGet(fn, CalText, , False)
            FileClose(fn)
        End If

        Return CalText

    End Function
End Module
