' Builds the ECU diagnostics list view from the raw channel strings in ChannelData, and can reset
' the ECU's stored diagnostic event pages. LoadDiagnosticLabels must run before LoadDiagnostics:
' it fills the module-level Analog array with the names of the 12 alarm channels, and
' LoadDiagnostics reads those names back by index. Each row has up to three columns: the event
' name, a condition or value, and a counter. GetProtectionChannel turns an engine-protection code
' into a readable channel name for one of those rows.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Module Diagnostics
	''' <summary>
	''' Holds the row most recently added to the list view, so its sub-items can be appended right
	''' after it.
	''' </summary>
	Private mItem As System.Windows.Forms.ListViewItem
	
	' Added 1.1.4
	Dim Digital(16) As String
	''' <summary>
	''' Only indices 0 to 11 are used, one for each alarm 1 to 12. If labels were never loaded,
	''' entries stay Nothing and rows show only " - low" or " - high".
	''' </summary>
	Dim Analog(16) As String
	
	''' <summary>
	''' Every byte is read with Asc(Mid(...)), which is 1-based. A channel string shorter than the
	''' requested position makes Asc fail. The handler then exits quietly, leaving the list filled
	''' only up to that point.
	''' </summary>
	Public Sub LoadDiagnostics()
		On Error GoTo ErrorHandler

		' Read data from the choose ECU

        Dim tempString As String
		Dim ECUTemp As Byte
		Dim Value As Byte
		Dim Channel As Integer
		Dim Offset As Integer
        Dim Count As Integer
        Dim ECUByte As Byte
        Dim LongValue As Long

        With frmMDIForm

            ' Clear the listview
            .lvwDiagnostics.Items.Clear()

            ' Byte 47 of channel 0 is a bit field, and each set bit adds its own ">"-prefixed row.
            ' For example, a value of &H05 adds both the battery voltage row and the manifold
            ' pressure row.
            ECUTemp = Asc(Mid(ChannelData(0), 47, 1))
            If (ECUTemp And &H1) > 0 Then
                tempString = "Battery Voltage Error"
                tempString = ">" & tempString
                .lvwDiagnostics.Items.Add(tempString)
            End If
            If (ECUTemp And &H2) > 0 Then
                tempString = "Throttle Position Sensor Error"
                tempString = ">" & tempString
                .lvwDiagnostics.Items.Add(tempString)
            End If
            If (ECUTemp And &H4) > 0 Then
                tempString = "Manifold Pressure Sensor Error"
                tempString = ">" & tempString
                .lvwDiagnostics.Items.Add(tempString)
            End If

            If (ECUTemp And &H8) > 0 Then
                tempString = "Air Temperature Sensor Error"
                tempString = ">" & tempString
                .lvwDiagnostics.Items.Add(tempString)
            End If

            If (ECUTemp And &H10) > 0 Then
                tempString = "Coolant Temperature Sensor Error"
                tempString = ">" & tempString
                .lvwDiagnostics.Items.Add(tempString)
            End If

            If (ECUTemp And &H20) > 0 Then
                tempString = "Lambda Input Error"
                tempString = ">" & tempString
                .lvwDiagnostics.Items.Add(tempString)
            End If

            If (ECUTemp And &H40) > 0 Then
                tempString = "Fuel Pressure Sensor Error"
                tempString = ">" & tempString
                .lvwDiagnostics.Items.Add(tempString)
            End If

            If (ECUTemp And &H80) > 0 Then
                tempString = "Pedal Sensor Error"
                tempString = ">" & tempString
                .lvwDiagnostics.Items.Add(tempString)
            End If

            ' *****************************************************************************************************
            '	We have the View flags.  Filter out each of the values required and categorise the error
            ' Now for the Engine flags.
            ECUTemp = Asc(Mid(ChannelData(0), 48, 1))

            Select Case ECUTemp And &HC0

                Case 0

                Case &H40

                Case &H80

            End Select

            ECUTemp = Asc(Mid(ChannelData(0), 48, 1))

            Select Case ECUTemp And &H30

                Case 0

                Case &H10

                Case &H20

            End Select

            ' *****************************************************************************************************
            '	Now the CDI flags
            ' *****************************************************************************************************

            Offset = 0
            Channel = 0
            ECUByte = 0
            LongValue = 0
            tempString = ""

            ' No crank trigger <1000 rpm
            Channel = 3
            ' Channel 3 bytes 1 to 7 are per-event counters. A row appears only when the counter
            ' is non-zero, with the count in the third column and the rpm band in the second.
            ECUByte = Asc(Mid$(ChannelData(Channel), 1, 1))

            If ECUByte <> 0 Then
                tempString = "No crank trigger"
                mItem = .lvwDiagnostics.Items.Add(tempString)
                mItem.SubItems.Add("< 1000 rpm")
                mItem.SubItems.Add(CStr(ECUByte))
            End If

            ' No crank trigger >1000 rpm
            ECUByte = Asc(Mid$(ChannelData(Channel), 2, 1))

            If ECUByte <> 0 Then
                tempString = "No crank trigger"
                mItem = .lvwDiagnostics.Items.Add(tempString)
                mItem.SubItems.Add("> 1000 rpm")
                mItem.SubItems.Add(CStr(ECUByte))
            End If

            ' No sync trigger < 1000 rpm
            ECUByte = Asc(Mid$(ChannelData(Channel), 3, 1))
            If ECUByte <> 0 Then
                tempString = "No sync trigger"
                mItem = .lvwDiagnostics.Items.Add(tempString)
                mItem.SubItems.Add("< 1000 rpm")
                mItem.SubItems.Add(CStr(ECUByte))
            End If

            ' No sync trigger > 1000 rpm
            ECUByte = Asc(Mid$(ChannelData(Channel), 4, 1))
            If ECUByte <> 0 Then
                tempString = "No sync trigger"
                mItem = .lvwDiagnostics.Items.Add(tempString)
                mItem.SubItems.Add("> 1000 rpm")
                mItem.SubItems.Add(CStr(ECUByte))
            End If

            ' Wrong Sequence < 5000 rpm
            ECUByte = Asc(Mid$(ChannelData(Channel), 5, 1))
            If ECUByte <> 0 Then
                tempString = "Wrong sequence"
                mItem = .lvwDiagnostics.Items.Add(tempString)
                mItem.SubItems.Add("< 5000 rpm")
                mItem.SubItems.Add(CStr(ECUByte))
            End If

            ' Wrong Sequence > 5000 rpm
            ECUByte = Asc(Mid$(ChannelData(Channel), 6, 1))
            If ECUByte <> 0 Then
                tempString = "Wrong sequence"
                mItem = .lvwDiagnostics.Items.Add(tempString)
                mItem.SubItems.Add("> 5000 rpm")
                mItem.SubItems.Add(CStr(ECUByte))
            End If

            ' Over rev counter
            ' cdiStruct.cdiFlash.overRevCounter
            ECUByte = Asc(Mid$(ChannelData(Channel), 7, 1))

            If ECUByte <> 0 Then
                tempString = "Over-rev counter"
                mItem = .lvwDiagnostics.Items.Add(tempString)
                mItem.SubItems.Add("")
                mItem.SubItems.Add(CStr(ECUByte))
            End If

            ' ECU reset count
            ' cdiStruct.cdiFlash.ecuResetCounter
            LongValue = Asc(Mid$(ChannelData(2), 50, 1))
            LongValue = LongValue * 256 + Asc(Mid$(ChannelData(2), 49, 1))

            If LongValue <> 0 Then
                tempString = "ECU reset count"
                mItem = .lvwDiagnostics.Items.Add(tempString)
                mItem.SubItems.Add(CStr(LongValue))
                mItem.SubItems.Add("")
            End If

            ' Max ignition engine RPM
            ' cdiStruct.cdiFlash.max_rpm
            LongValue = Asc(Mid$(ChannelData(Channel), 9, 1))
            ' This is the same little-endian pairing as the reset count, but taken from channel 3,
            ' with byte 8 low and byte 9 high.
            LongValue = LongValue * 256 + Asc(Mid$(ChannelData(Channel), 8, 1))

            If LongValue <> 0 Then
                tempString = "Max engine RPM"
                mItem = .lvwDiagnostics.Items.Add(tempString)
                mItem.SubItems.Add(CStr(LongValue))
                mItem.SubItems.Add("")
            End If

            ' Crank counter
            ' cdiStruct.secm_count
            ECUByte = Asc(Mid$(ChannelData(Channel), 11, 1))

            ' Unlike the other counters, the crank and sync counters are listed even when they are
            ' zero.
            tempString = "Crank counter"
            mItem = .lvwDiagnostics.Items.Add(tempString)
            mItem.SubItems.Add(CStr(ECUByte))
            mItem.SubItems.Add("")

            ' Sync counter
            ' cdiStruct.syncCount
            ECUByte = Asc(Mid$(ChannelData(Channel), 12, 1))

            tempString = "Sync counter"
            mItem = .lvwDiagnostics.Items.Add(tempString)
            mItem.SubItems.Add(CStr(ECUByte))
            mItem.SubItems.Add("")

            ' Skipped ignition events
            ' cdiStruct.ignitionSkippedCounter
            ECUByte = Asc(Mid$(ChannelData(Channel), 13, 1))

            If ECUByte <> 0 Then
                tempString = "Skipped ignition events"
                mItem = .lvwDiagnostics.Items.Add(tempString)
                mItem.SubItems.Add("")
                mItem.SubItems.Add(CStr(ECUByte))
            End If

            ' Engine protection cause
            ' cdiStruct.igProtect
            ECUByte = Asc(Mid$(ChannelData(Channel), 16, 1))

            If ECUByte <> 0 Then
                tempString = "Engine protection"
                mItem = .lvwDiagnostics.Items.Add(tempString)
                ' The second column gets the protection channel name and the third gets the raw
                ' code. A code above 13 therefore shows an empty name next to its number.
                mItem.SubItems.Add(GetProtectionChannel(ECUByte))
                mItem.SubItems.Add(CStr(ECUByte))
            End If

            ' ****************************************************************************************************
            ' ECU Diagnostics
            Offset = 17

            ' Channel 3 holds 12 alarm records of 4 bytes each, starting at byte 17. Each record
            ' is low counter, high counter, low value, high value. Record 1 uses bytes 17 to 20,
            ' and record 12 starts at 17+11*4 = 61.
            For Count = 1 To 12 Step 1

                ' The alarm's configured channel is passed to CalibrateValue, so the raw byte is
                ' shown in that channel's engineering units.
                Channel = SetupData.Alarms(Count).Channel

                ' Low limit
                ECUByte = Asc(Mid$(ChannelData(3), Offset, 1))

                ' Convert to anolog value
                Value = Asc(Mid$(ChannelData(3), Offset + 2, 1))

                If ECUByte <> 0 Then
                    tempString = RTrim(Analog(Count - 1)) & " - low"
                    mItem = .lvwDiagnostics.Items.Add(tempString)
                    ' The calibrated reading goes in the value column and the event count in the
                    ' counter column.
                    mItem.SubItems.Add(modGlobals.FormatDecimal(CalibrateValue(Value, Channel)))
                    mItem.SubItems.Add(CStr(ECUByte))
                End If

                ' High limit
                ECUByte = Asc(Mid$(ChannelData(3), Offset + 1, 1))

                ' Convert to anolog value
                Value = Asc(Mid$(ChannelData(3), Offset + 3, 1))

                If ECUByte <> 0 Then
                    tempString = RTrim(Analog(Count - 1)) & " - high"
                    mItem = .lvwDiagnostics.Items.Add(tempString)
                    mItem.SubItems.Add(modGlobals.FormatDecimal(CalibrateValue(Value, Channel)))
                    mItem.SubItems.Add(CStr(ECUByte))
                End If

                ' Advancing by 4 moves to the next alarm record. The Count loop and Analog(Count -
                ' 1) stay aligned on the same alarm.
                Offset = Offset + 4

            Next Count
        End With
		
		' This exit keeps a normal run from falling into the handler. The handler shows nothing,
		' so any read error just ends the refresh.
		Exit Sub
		
ErrorHandler: 
	End Sub
	
	''' <summary>
	''' Writes 16 pages of 8 bytes each, starting at &amp;H308 and stepping by 32. The last page is
	''' at &amp;H308 + 15*32 = &amp;H4E8.
	''' </summary>
	Public Sub ClearDiagnostics()

		On Error GoTo ErrorHandler
		
        ' Block write to DiagEvent
        Dim Count As Integer
		Dim address As Long
		
        ' BytesToWrite, PagesToWrite and DataBytes are not declared here. They are set before the
        ' block write, and DataBytes is not passed as an argument to it.
        BytesToWrite = 8
        PagesToWrite = 16

        ' The first channel of diag events starts at 308 hex on the ECU
        address = &H308

        ' 8 data bytes
        DataBytes(0) = 0
        DataBytes(1) = 0
        DataBytes(2) = 0
        DataBytes(3) = 0
        DataBytes(4) = 255 ' Clear the event drop-out counter
        DataBytes(5) = 255
        DataBytes(6) = 0
        DataBytes(7) = 0

        For Count = 0 To PagesToWrite - 1 Step 1
            ' The first page gets 0 in bytes 4 and 5, and every later page gets 255. This makes
            ' the values set before the loop for those two bytes redundant.
            If Count = 0 Then
                DataBytes(4) = 0
                DataBytes(5) = 0

            Else
                DataBytes(4) = 255
                DataBytes(5) = 255

            End If

            ' If a write fails, control jumps to the handler. Pages not yet written keep their old
            ' contents, and the user gets the message box.
            K0R_BlockWriteData(BytesToWrite, address, 4)
            ' Stepping by 32 places each 8-byte page at the start of its own 32-byte slot.
            address = address + 32

        Next Count


        Exit Sub

ErrorHandler:

        MsgBox("Error clearing diagnostics", MsgBoxStyle.Exclamation, "Clear Diagnostics")

	End Sub
	
	''' <summary>
	''' Reads alarms 1 to 12 and stores each one's channel label at index Count - 1 of Analog.
	''' LoadDiagnostics uses that same indexing.
	''' </summary>
	Public Sub LoadDiagnosticLabels()

        Dim ECU_Channel As Integer
		Dim Count As Integer
		
		' Names of channels
		
		For Count = 1 To 12
            ECU_Channel = SetupData.Alarms(Count).Channel

            ' Any channel outside 0 to 1023 falls back to channel 0, so a bad alarm setup shows
            ' channel 0's label instead of failing on Display.Channel. For example, a channel of
            ' -1 or 2000 both become 0.
            If ECU_Channel < 0 Then ECU_Channel = 0
            If ECU_Channel > 1023 Then ECU_Channel = 0

            Analog(Count - 1) = LTrim(Display.Channel(ECU_Channel).Label)
        Next Count

    End Sub

    ''' <summary>
    ''' Codes 0 to 13 map to fixed names and any other value returns an empty string.
    ''' LoadDiagnostics calls this only for non-zero codes, so "None" is never shown from there.
    ''' </summary>
    Public Function GetProtectionChannel(ByVal bv As Integer) As String

        Select Case bv
            Case 0
                GetProtectionChannel = "None"

            Case 1
                GetProtectionChannel = "Air temp"

            Case 2
                GetProtectionChannel = "Water temp"

            Case 3
                GetProtectionChannel = "Oil temp"

            Case 4
                GetProtectionChannel = "Fuel temp"

            Case 5
                GetProtectionChannel = "ECU temp"

            Case 6
                GetProtectionChannel = "CDI temp"

            Case 7
                GetProtectionChannel = "EGT 1"

            Case 8
                GetProtectionChannel = "EGT 2"

            Case 9
                GetProtectionChannel = "Fuel pressure"

            Case 10
                GetProtectionChannel = "Oil pressure"

            Case 11
                GetProtectionChannel = "MAP pressure"

            Case 12
                GetProtectionChannel = "EBP pressure"

            Case 13
                GetProtectionChannel = "Lambda sensor"

            Case Else
                GetProtectionChannel = ""

        End Select
	End Function
End Module
