' Builds the list of analog-to-digital channels for the connected ECU type and turns a chosen
' channel into a read address. LoadAtoDChannels fills the channel combo box on frmMDIForm and
' records the base address of that ECU's channel table in StartAddress. ChangeAtoDChannel adds two
' bytes per list position to that base, stores the result in ReadAddress and passes it on through
' ChangeTXDAddress. UpdateAnalog then shows the first byte of ChannelData(2), either raw or scaled
' by four. LoadAtoDChannels has to run before ChangeAtoDChannel, since StartAddress is only set
' there.
Option Strict Off
Option Explicit On
Module ADConverter
	
    Dim WriteAddress As Integer
    Dim WriteData As Byte

    ''' <summary>
    ''' Base address of the current ECU's channel table. It stays 0 until LoadAtoDChannels runs, and
    ''' an unrecognised ECU type leaves the previous value in place.
    ''' </summary>
    Dim StartAddress As Integer
	
	Public Sub LoadAtoDChannels()
		
		With frmMDIForm
            .cboChannel.Items.Clear()
            ' ECU types are compared as strings. Types 10, 11, 12, 19 and 20 share &HD796, types
            ' 13, 17 and 18 use &HD7DE, and types 14, 15 and 16 use &HD7F6. The order of the Add
            ' calls matters because a channel's list position sets its address offset.
            Select Case ECUData.ECUType
                Case "10", "11"

                    .cboChannel.Items.Add("Battery")
                    .cboChannel.Items.Add("Throttle")
                    .cboChannel.Items.Add("Manifold pressure")
                    .cboChannel.Items.Add("Exhaust pressure")

                    .cboChannel.Items.Add("Fuel pressure")
                    .cboChannel.Items.Add("Oil pressure")
                    .cboChannel.Items.Add("Lambda 1")
                    .cboChannel.Items.Add("Lambda Temp")
                    .cboChannel.Items.Add("Air temp")
                    .cboChannel.Items.Add("Water temp")
                    .cboChannel.Items.Add("Oil temp")
                    .cboChannel.Items.Add("Box temp")


                    .cboChannel.Items.Add("Fuel Cal")
                    .cboChannel.Items.Add("Lambda 2")
                    .cboChannel.Items.Add("Shift SW")
                    .cboChannel.Items.Add("Boost SW")
                    StartAddress = &HD796
                Case "13", "17", "18"
                    .cboChannel.Items.Add("Battery")
                    .cboChannel.Items.Add("Throttle")
                    .cboChannel.Items.Add("Manifold pressure")
                    .cboChannel.Items.Add("Exhaust pressure")

                    .cboChannel.Items.Add("Fuel pressure")
                    .cboChannel.Items.Add("Oil pressure")
                    .cboChannel.Items.Add("Lambda 1")
                    .cboChannel.Items.Add("Fuel Temp")
                    .cboChannel.Items.Add("Air temp")
                    .cboChannel.Items.Add("Water temp")
                    .cboChannel.Items.Add("Oil temp")
                    .cboChannel.Items.Add("Box temp")

                    .cboChannel.Items.Add("Fuel Cal")
                    .cboChannel.Items.Add("Lambda 2")
                    .cboChannel.Items.Add("Shift SW")
                    .cboChannel.Items.Add("Boost SW")
                    StartAddress = &HD7DE
                Case "12", "20"
                    .cboChannel.Items.Add("Battery")
                    .cboChannel.Items.Add("Throttle")
                    .cboChannel.Items.Add("Manifold pressure")
                    .cboChannel.Items.Add("Exhaust pressure")

                    .cboChannel.Items.Add("Fuel pressure")
                    .cboChannel.Items.Add("Oil pressure")
                    .cboChannel.Items.Add("Lambda 1")
                    .cboChannel.Items.Add("Lambda Temp")
                    .cboChannel.Items.Add("Air temp")
                    .cboChannel.Items.Add("Water temp")
                    .cboChannel.Items.Add("Oil temp")
                    .cboChannel.Items.Add("Box temp")

                    .cboChannel.Items.Add("Fuel Cal")
                    .cboChannel.Items.Add("Lambda 2")
                    .cboChannel.Items.Add("X Axis")
                    .cboChannel.Items.Add("Y Axis")
                    StartAddress = &HD796
                Case "14", "15", "16"
                    .cboChannel.Items.Add("Battery")
                    .cboChannel.Items.Add("Throttle")
                    .cboChannel.Items.Add("Manifold pressure")
                    .cboChannel.Items.Add("Exhaust pressure")

                    .cboChannel.Items.Add("Fuel pressure")
                    .cboChannel.Items.Add("Oil pressure")
                    .cboChannel.Items.Add("Lambda 1")
                    .cboChannel.Items.Add("Fuel Temp")
                    .cboChannel.Items.Add("Air temp")
                    .cboChannel.Items.Add("Water temp")
                    .cboChannel.Items.Add("Oil temp")
                    .cboChannel.Items.Add("Box temp")

                    .cboChannel.Items.Add("Fuel Cal")
                    .cboChannel.Items.Add("Lambda 2")
                    .cboChannel.Items.Add("Nitrous 1")
                    .cboChannel.Items.Add("Nitrous 2")
                    StartAddress = &HD7F6
                ' Type 19 lists only four channels, so its addresses run from &HD796 to &HD79C.
                Case "19"
                    .cboChannel.Items.Add("Battery")
                    .cboChannel.Items.Add("Water temp")
                    .cboChannel.Items.Add("Oil pressure")
                    .cboChannel.Items.Add("Spare")
                    StartAddress = &HD796
                ' Only this branch leaves StartAddress unchanged.
                Case Else
                    .cboChannel.Items.Add("Unknown")
            End Select
			
			' Every branch adds at least one item, so index 0 always exists here.
			.cboChannel.SelectedIndex = 0
			
		End With
		
	End Sub
	
	Public Sub UpdateAnalog()
		
		' Any failure, such as Asc on an empty ChannelData(2), jumps to the label. The sub then
		' exits quietly and the label keeps its old text.
		On Error GoTo UpdateError
		
		Dim DataByte As Byte
		
		' Only the first character's code is used. A code above 255 cannot fit in a Byte and goes
		' to the error handler.
		DataByte = Asc(Mid(ChannelData(2), 1, 1))
		Dim AValue As String
		AValue = ""
		
		' In 8-bit mode the value 0 to 255 is shown padded to three digits. Otherwise it is
		' multiplied by 4 to give a 10-bit-style reading, so 200 shows as 800 and 2 shows as 08.
		' The multiplication is done in Integer, so it cannot overflow the Byte.
		If frmMDIForm.opt8Bit.Checked Then
			frmMDIForm.lblData.Text = Format(DataByte, "000")
		Else
			frmMDIForm.lblData.Text = Format(DataByte * 4, "00")
		End If
		
		
		Exit Sub
		
UpdateError: 
		
	End Sub
	
	Public Sub ChangeAtoDChannel()
		
		On Error GoTo cacherror
		
		' Each channel is two bytes apart. For example, "Box temp" is index 11, so with base
		' &HD796 the read address is &HD796 + 22 = &HD7AC. If nothing is selected, the index is -1
		' and the address becomes StartAddress - 2.
		ReadAddress = StartAddress + (frmMDIForm.cboChannel.SelectedIndex * 2)
		ChangeTXDAddress()
		
		Exit Sub
		
cacherror: 
		
	End Sub
End Module
