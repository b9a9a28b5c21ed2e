' Edits the data logger's setup: which channels are logged and at what rate, the RPM and speed
' limits for starting and stopping logging, the start switch and flag bits, and track, driver,
' weather and vehicle details. On load, the setup's packed channel-rate list is spread into the
' SampleRate array indexed by channel number, the grid is filled from it, and the text boxes are
' filled from SetupData. Grid edits change SampleRate and refresh the status-bar totals, and a
' temperature change recomputes the derived weather figures. OK packs everything back into
' SetupData and calls CloseSetupFile, while Cancel and Escape only close the form.
Option Strict Off
Option Explicit On
Partial Friend Class frmLogTable
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' WithEvents lets the Handles clauses below bind these controls' Leave, TextChanged and Click
	''' events.
	''' </summary>
	Public WithEvents txtStopSpeed As System.Windows.Forms.TextBox
	Public WithEvents txtStopRPM As System.Windows.Forms.TextBox
	Public WithEvents txtEnableRPM As System.Windows.Forms.TextBox
	Public WithEvents txtEnableSpeed As System.Windows.Forms.TextBox
	Public WithEvents txtLength As System.Windows.Forms.TextBox
	Public WithEvents txtMask As System.Windows.Forms.TextBox
	Public WithEvents txtName As System.Windows.Forms.TextBox
	Public WithEvents txtTemp As System.Windows.Forms.TextBox
	Public WithEvents txtHumidity As System.Windows.Forms.TextBox
	Public WithEvents txtBarometer As System.Windows.Forms.TextBox
	Public WithEvents txtDew As System.Windows.Forms.TextBox
	Public WithEvents txtWater As System.Windows.Forms.TextBox
	Public WithEvents cmdImport As System.Windows.Forms.Button

    ''' <summary>
    ''' Zeroes every time-slip time and speed in SetupData and clears its comment text.
    ''' </summary>
    Sub IniTimeSLip()
        SetupData.TimeSlip.Lane = 0
        SetupData.TimeSlip.Reaction = 0
        SetupData.TimeSlip.Time60 = 0
        SetupData.TimeSlip.Time330 = 0
        SetupData.TimeSlip.Time660 = 0
        SetupData.TimeSlip.Time1000 = 0
        SetupData.TimeSlip.MPH60 = 0
        SetupData.TimeSlip.MPH330 = 0
        SetupData.TimeSlip.MPH660 = 0
        SetupData.TimeSlip.MPH1000 = 0
        SetupData.TimeSlip.Elapsed = 0
        SetupData.TimeSlip.Comments = ""
    End Sub
	
	''' <summary>
	''' Derives the weather figures from temperature in °F, relative humidity in percent and
	''' barometer in inHg. Any runtime error jumps to the empty handler, so boxes not yet written
	''' keep their old text. Worked example at 77 °F and 50 %: d1 = 25 °C, saturation pressure d3 ≈
	''' 31.67 mb ≈ 0.935 inHg, vapour pressure d5 ≈ 0.468 inHg.
	''' </summary>
	Sub CalcDensity()
		
		On Error GoTo ErrorHandler
		' In VB.NET the trailing As Single applies to every name in this list.
		Dim Temp, d1, d2, d3, d4, d5, d6, d7, SG, TC, Corr, Density, Water As Single
		
		TC = Val(txtTemp.Text)
		d1 = (TC - 32) / 1.8
		
		SG = Val(txtBarometer.Text)
		' d2 is the exponent of the Magnus-type saturation vapour pressure formula, and d3 comes
		' out in millibars before the conversion.
		d2 = 7.5 * d1 / (237.3 + d1)
		d3 = 6.1078 * (10 ^ d2)
		d3 = d3 / 33.864 'convert to IN-HG
		
		Temp = Val(txtHumidity.Text)
		
		d5 = d3 * Val(Temp) / 100
		d6 = SG - d5
		' d4 is the actual vapour pressure in millibars, the unit the dew-point formula below
		' expects. The dew point comes out in °C and is then converted back to °F.
		d4 = Temp * d3 / 100 * 33.864
		d7 = (-430.22 + 237.7 * Math.Log(d4)) / (-Math.Log(d4) + 19.08)
		d7 = (d7 * 1.8) + 32
		
		txtPv.Text = FormatDecimal(d5)
		txtPd.Text = FormatDecimal(d6)
		txtDew.Text = FormatDecimal(d7)
		
		' The correction factor is the square root of absolute temperature over 289 K, scaled by
		' 29.92 inHg over the dry-air pressure d6.
		Corr = ((d1 + 273) / 289) ^ 0.5
		Corr = (Corr * 29.92) / d6
		txtCorr.Text = FormatDecimal(Corr)
		
		' The density altitude formula in feet, using the total barometer reading and the
		' temperature in °F plus 459.
		Density = (17.326 * SG / (TC + 459)) ^ 0.235
		Density = (1 - Density) * 145442.16
		txtDensity.Text = FormatDecimal(Density)

        ' Converts the vapour pressure from millibars to pascals. Dividing by the water-vapour gas
        ' constant 461.5 J/(kg·K) times kelvin gives kg/m³, and ×1000 gives g/m³. At 25 °C and 50
        ' % this is 1584 / (461.5 × 298) × 1000 ≈ 11.5 g/m³.
        d5 = d4 * 100

        Water = d5 / (461.5 * (d1 + 273))
        Water = Water * 1000

        txtWater.Text = FormatDecimal(Water)

        Exit Sub

ErrorHandler:
	End Sub
	
	Sub LoadChannelData()

        On Error GoTo ErrorHandler

        Dim CH As Integer
        Dim X As Short
        Dim m As Integer

        ' The first pass counts the enabled display channels so the grid has the right number of
        ' rows before the second pass fills them in order.
        DGMaps.RowCount = 0

        'Do Preset Map Channels
        'These Channels are entered first

        For CH = 0 To 1022
            If Display.Channel(CH).Enabled = True Then DGMaps.RowCount = DGMaps.RowCount + 1
        Next CH

        X = 0
        For m = 0 To 1022
            If Display.Channel(m).Enabled = True Then
                ' The row header shows the channel number in three digits, for example 7 as "007".
                DGMaps.Rows(X).HeaderCell.Value = Format(m, "000")
                DGMaps.Item(0, X).Value = Display.Channel(m).Label


                ' A code below 10 is a real rate, which is shown in blue. Any other code, such as
                ' the 255 set at load, counts as off.
                If SampleRate(m).SampleRate < 10 Then
                    DGMaps.Item(1, X).Value = ConvertRate(SampleRate(m).SampleRate)
                    DGMaps.Rows(X).Cells(1).Style.ForeColor = Color.Blue
                Else
                    DGMaps.Item(1, X).Value = "Off"
                    DGMaps.Rows(X).Cells(1).Style.ForeColor = Color.Black
                End If
                ' The channel number is kept in the rate cell's Tag because grid rows hold only
                ' enabled channels, so the row index is not the channel number.
                DGMaps.Item(1, X).Tag = m
                X = X + 1
            End If
        Next m

        DoChannelsEnabled()

        Exit Sub

ErrorHandler:
	End Sub
	
	''' <summary>
	''' Opens the rate dialog and, on OK, gives the rate in ReturnIndex to every row whose label or
	''' rate cell is selected. The channel is found through the Tag. The selection is cleared
	''' whether or not OK was pressed.
	''' </summary>
	Sub EditSampleRates()
		
		Dim row As Short
		Dim i As Short
		
		If frmChlRates.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
			For row = 0 To DGMaps.RowCount - 1
				If DGMaps.Item(1, row).Selected Or DGMaps.Item(0, row).Selected Then
					i = CShort(DGMaps.Item(1, row).Tag)

					SampleRate(i).SampleRate = ReturnIndex
					If SampleRate(i).SampleRate < 10 Then
						DGMaps.Item(1, row).Value = ConvertRate(SampleRate(i).SampleRate)
						DGMaps.Rows(row).Cells(1).Style.ForeColor = Color.Blue
					Else
						DGMaps.Item(1, row).Value = "Off"
						DGMaps.Rows(row).Cells(1).Style.ForeColor = Color.Black
					End If
				End If
			Next row
			DoChannelsEnabled()
		End If

        DGMaps.ClearSelection()
	End Sub
	
	
	Private Sub txtEnableRPM_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEnableRPM.Leave
		
		' Clamps to 250–18000. Text that Val cannot read gives 0 and becomes 250, and 20000
		' becomes 18000.
		If Val(txtEnableRPM.Text) < 250 Then txtEnableRPM.Text = CStr(250)
		If Val(txtEnableRPM.Text) > 18000 Then txtEnableRPM.Text = CStr(18000)
		
		txtEnableRPM.Text = FormatDecimal((Val(txtEnableRPM.Text)))
		
	End Sub
	
	Private Sub txtEnableSpeed_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEnableSpeed.Leave
		
		' Clamped to 10–300.
		If Val(txtEnableSpeed.Text) < 10 Then txtEnableSpeed.Text = CStr(10)
		If Val(txtEnableSpeed.Text) > 300 Then txtEnableSpeed.Text = CStr(300)
		
		txtEnableSpeed.Text = FormatDecimal((Val(txtEnableSpeed.Text)))
		
	End Sub
	
	
	Private Sub txtStopRPM_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtStopRPM.Leave
		
		' Clamped to 0–19000.
		If Val(txtStopRPM.Text) < 0 Then txtStopRPM.Text = CStr(0)
		If Val(txtStopRPM.Text) > 19000 Then txtStopRPM.Text = CStr(19000)
		
		txtStopRPM.Text = FormatDecimal((Val(txtStopRPM.Text)))
		
	End Sub
	
	Private Sub txtStopSpeed_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtStopSpeed.Leave
		
		' Clamped to 10–300, the same as the enable speed.
		If Val(txtStopSpeed.Text) < 10 Then txtStopSpeed.Text = CStr(10)
		If Val(txtStopSpeed.Text) > 300 Then txtStopSpeed.Text = CStr(300)
		
		txtStopSpeed.Text = FormatDecimal((Val(txtStopSpeed.Text)))
		
	End Sub
	
	
	Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
		HtmlHelp(Me.Handle.ToInt32, HelpFileName, 15, 5300)
	End Sub
	
	
	Private Sub DGMaps_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGMaps.CellClick
		If e.RowIndex < 0 Then Exit Sub
		' Records the channel of the clicked row for other code. A header click, with row index
		' -1, is ignored.
		SelectedChannel = CShort(DGMaps.Item(1, e.RowIndex).Tag)
	End Sub
	
	Private Sub DGMaps_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGMaps.CellDoubleClick
		EditSampleRates()
	End Sub
	
	Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
		EditSampleRates()
	End Sub
	
	Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        DGMaps.ClearSelection()
	End Sub
	
	Private Sub txtLength_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLength.Leave
		
		' A zero, negative or unreadable length goes back to the stored value, which is kept in
		' hundredths. For example, 125 is shown as 1.25.
		If Val(txtLength.Text) > 0 Then
			txtLength.Text = FormatDecimal((Val(txtLength.Text)))
		Else
			txtLength.Text = FormatDecimal(CDbl(SetupData.TrackLength) / 100)
		End If
		
	End Sub
	
	Private Sub txtMask_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMask.Leave
		
		' As with the length, a non-positive entry restores the stored beacon mask.
		If Val(txtMask.Text) > 0 Then
			txtMask.Text = FormatDecimal((Val(txtMask.Text)))
		Else
			txtMask.Text = FormatDecimal(SetupData.BeaconMask)
		End If
		
	End Sub
	
	Private Sub txtName_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.Leave
		Dim i As Integer
		Dim sTemp As String
		
		' Only the letters A–Z are allowed, in either case, so spaces and digits are rejected too.
		' At the first bad character the name goes back to SavedTrack and the scan stops.
		For i = 0 To Len(txtName.Text) - 1
			sTemp = UCase(Mid(txtName.Text, i + 1, 1))
			If Not (sTemp >= "A" And sTemp <= "Z") Then
				MsgBox("Illegal character in filename", MsgBoxStyle.Exclamation, "Name")
				txtName.Focus()
				txtName.Text = SavedTrack
				Exit For
			End If
		Next 
		
		' This check also runs on a name that was just restored. An empty box has no characters to
		' scan, so it is caught here.
		If Len(RTrim(txtName.Text)) < 4 Then
			MsgBox("Name must be at least 4 characters in length", MsgBoxStyle.Exclamation, "Name")
			txtName.Focus()
			txtName.Text = SavedTrack
		End If
	End Sub
	
	''' <summary>
	''' Only a temperature change triggers the recalculation. Humidity and barometer edits show up
	''' when the temperature next changes.
	''' </summary>
	Private Sub txtTemp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTemp.TextChanged
		CalcDensity()
	End Sub
	
	Private Sub tabLogger_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabLogger.SelectedIndexChanged
		' The import button is shown only on the tab at index 3.
		If tabLogger.SelectedIndex = 3 Then
			cmdImport.Visible = True
		Else
			cmdImport.Visible = False
		End If
	End Sub
	
	''' <summary>
	''' Reads a weather file with one header line, which is discarded, followed by 14 delimited
	''' fields in a fixed order. Only temperature, humidity and barometer are copied to the form.
	''' Any read error goes to NoImport, which closes the file if a number was taken and reports the
	''' failure.
	''' </summary>
	Private Sub cmdImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImport.Click
		Dim sFile As String
		Dim r As CWPweatherRecord
		Dim fn As Short
		Dim sLine As String
		
		sLine = ""
		r = New CWPweatherRecord
		
		On Error GoTo NoImport
		
		frmMDIForm.CMDialog1Open.ShowReadOnly = False
		frmMDIForm.CMDialog1Open.InitialDirectory = WeatherDirectory
		frmMDIForm.CMDialog1Open.FileName = ""
		frmMDIForm.CMDialog1Open.Title = "Import Weather"
		frmMDIForm.CMDialog1Open.Filter = "Weather Data (*.CWP)|*.CWP"
		If frmMDIForm.CMDialog1Open.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
			
			sFile = frmMDIForm.CMDialog1Open.FileName
			' The chosen folder is remembered as the next starting directory even if the file then
			' turns out not to exist.
			WeatherDirectory = ExtractDirectory(sFile)
			fn = FreeFile
			If FileExists(sFile) Then
				FileOpen(fn, sFile, OpenMode.Input)
				sLine = LineInput(fn)
				
				Input(fn, r.wDate)
				Input(fn, r.wTime)
				Input(fn, r.Temp)
				Input(fn, r.RH)
				Input(fn, r.Abs_B)
				Input(fn, r.P_Alt)
				Input(fn, r.Corr)
				Input(fn, r.D_Alt)
				Input(fn, r.ADR)
				Input(fn, r.W_Vapor)
				Input(fn, r.Vapor_P)
				Input(fn, r.Dry_B)
				Input(fn, r.Dew_T)
				Input(fn, r.Wet_T)
				FileClose(fn)
				txtTemp.Text = CStr(r.Temp)
				txtHumidity.Text = CStr(r.RH)
				txtBarometer.Text = CStr(r.Abs_B)
			End If
		End If
		Callbacks.txt = ">Importing Weather Data"
		frmMDIForm.lstMessages.Items.Add((Callbacks.txt))
		frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1
		
		Exit Sub
NoImport: 
		If fn > 0 Then FileClose(fn)
		MsgBox("Error reading weather data file", MsgBoxStyle.Exclamation, "Weather")
	End Sub

	''' <summary>
	''' Counts the channels with a real rate (code below 10) into StandardChannels and shows the
	''' count, the samples per second and the bytes per second (rate × data length) in the status
	''' strip.
	''' </summary>
	Sub DoChannelsEnabled()
		Dim m As Integer
		Dim Samples, Bytes As Single

		' Samples and Bytes start at zero as uninitialised Single locals. With two channels at 10
		' Hz and data lengths of 2 and 4, the status strip reads 02, 20 Hz and 60 B/s.
		StandardChannels = 0
		For m = 0 To 1022
			If SampleRate(m).SampleRate < 10 Then
				StandardChannels = StandardChannels + 1
				Samples = Samples + ConvertRate(SampleRate(m).SampleRate)
				Bytes = Bytes + ConvertRate(SampleRate(m).SampleRate) * Display.Channel(m).DataLength
			End If
		Next m
		StatusLabel1.Text = "Channels: " & Format(StandardChannels, "00")
		StatusLabel2.Text = "Logging: " & Format(Samples, "0") & " Hz"
		StatusLabel3.Text = "Bandwidth: " & Format(Bytes, "0") & " B/s"
	End Sub

	Private Sub frmLogTable_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
		Dim m As Integer

		' The form's rates are indexed by channel number; the setup holds them as a list.
		For m = 0 To 1023
			' Every channel starts as off, so channels missing from the setup list stay unlogged.
			SampleRate(m).SampleRate = 255
		Next m
		For m = 0 To SetupData.StandardChannels - 1
			SampleRate(SetupData.SampleRate(m).ChannelID) = SetupData.SampleRate(m)
		Next m
		LoadChannelData()

		txtEnableRPM.Text = FormatDecimal(SetupData.EnableRPM)
		txtEnableSpeed.Text = FormatDecimal(SetupData.EnableSpeed)
		txtStopRPM.Text = FormatDecimal(SetupData.DisableRPM)
		txtStopSpeed.Text = FormatDecimal(SetupData.DisableSpeed)
		' Switch codes 1–4 select options 2–5, and any other value selects option 1.
		Select Case SetupData.StartSwitch
			Case 1 : optSwitch2.Checked = True
			Case 2 : optSwitch3.Checked = True
			Case 3 : optSwitch4.Checked = True
			Case 4 : optSwitch5.Checked = True
			Case Else : optSwitch1.Checked = True
		End Select
		' Bit 0 of LoggerFlag is cyclic logging and bit 1 is auto.
		chkCyclic.Checked = (SetupData.LoggerFlag And 1) <> 0
		chkAuto.Checked = (SetupData.LoggerFlag And 2) <> 0

		SavedTrack = RTrim(SetupData.TrackName)
		txtName.Text = SavedTrack
		txtLength.Text = FormatDecimal(CDbl(SetupData.TrackLength) / 100)
		txtMask.Text = FormatDecimal(SetupData.BeaconMask)
		txtDriver.Text = RTrim(SetupData.Driver)
		txtCar.Text = RTrim(SetupData.CarName)
		txtComment0.Text = RTrim(SetupData.Comment1)
		txtComment1.Text = RTrim(SetupData.Comment2)
		cboSession.Text = CStr(SetupData.nSession)
		cboNumber.Text = CStr(SetupData.nOuting)

		txtConditions.Text = RTrim(SetupData.Weather.Conditions)
		txtWind.Text = RTrim(SetupData.Weather.Wind)
		' Weather values are stored ×100, so a stored 7725 is shown as 77.25. The temperature is
		' set last so that its TextChanged recalculation sees the humidity and barometer just
		' loaded.
		txtHumidity.Text = CStr(SetupData.Weather.Humidity / 100.0)
		txtBarometer.Text = CStr(SetupData.Weather.Barometer / 100.0)
		txtTemp.Text = CStr(SetupData.Weather.Temperature / 100.0)

		txtChassis.Text = RTrim(SetupData.Vehicle.VType)
		txtWeight.Text = CStr(SetupData.Vehicle.Weight)
		txtTrack.Text = CStr(SetupData.Vehicle.Track)
		txtWheelbase.Text = CStr(SetupData.Vehicle.Wheelbase)
		txtTires.Text = RTrim(SetupData.Vehicle.Tires)
		txtTireSet.Text = CStr(SetupData.Vehicle.TireSet)
		txtFront.Text = CStr(SetupData.Vehicle.FrontDiameter)
		txtRear.Text = CStr(SetupData.Vehicle.RearDiameter)
		txtLF.Text = CStr(SetupData.Vehicle.LFRideHeight)
		txtRF.Text = CStr(SetupData.Vehicle.RFRideHeight)
		txtLR.Text = CStr(SetupData.Vehicle.LRRideHeight)
		txtRR.Text = CStr(SetupData.Vehicle.RRRideHeight)
	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim m As Integer
		Dim n As Short

		' Channels with a rate go into the setup list in channel order; the entry after the last
		' is left for PartitionMemory's end marker.
		n = 0
		For m = 0 To 1022
			' Channels past MAXLOGGINGCHANNELS are silently left out of the list.
			If SampleRate(m).SampleRate < 10 And n < MAXLOGGINGCHANNELS Then
				SetupData.SampleRate(n) = SampleRate(m)
				SetupData.SampleRate(n).ChannelID = m
				SetupData.SampleRate(n).DataLength = Display.Channel(m).DataLength
				n = n + 1
			End If
		Next m
		SetupData.StandardChannels = n
		' Clears every entry from n through MAXLOGGINGCHANNELS, so no stale channels remain after
		' the new list.
		For m = n To MAXLOGGINGCHANNELS
			SetupData.SampleRate(m) = New logChannelRecord
		Next m

		SetupData.EnableRPM = Val(txtEnableRPM.Text)
		SetupData.EnableSpeed = Val(txtEnableSpeed.Text)
		SetupData.DisableRPM = Val(txtStopRPM.Text)
		SetupData.DisableSpeed = Val(txtStopSpeed.Text)
		If optSwitch2.Checked Then SetupData.StartSwitch = 1
		If optSwitch3.Checked Then SetupData.StartSwitch = 2
		If optSwitch4.Checked Then SetupData.StartSwitch = 3
		If optSwitch5.Checked Then SetupData.StartSwitch = 4
		If optSwitch1.Checked Then SetupData.StartSwitch = 0
		' Only bits 0 and 1 are replaced and the other bits are kept. For example, 13 with cyclic
		' off and auto on becomes 12 Or 2 = 14.
		SetupData.LoggerFlag = (SetupData.LoggerFlag And Not 3) Or IIf(chkCyclic.Checked, 1, 0) Or IIf(chkAuto.Checked, 2, 0)

		' LSet pads with spaces or truncates to the fixed field width, so a name of 20 letters
		' keeps only its first 16.
		SetupData.TrackName = LSet(txtName.Text, 16)
		SetupData.TrackLength = Val(txtLength.Text) * 100
		SetupData.BeaconMask = Val(txtMask.Text)
		SetupData.Driver = LSet(txtDriver.Text, 16)
		SetupData.CarName = LSet(txtCar.Text, 8)
		SetupData.Comment1 = LSet(txtComment0.Text, 32)
		SetupData.Comment2 = LSet(txtComment1.Text, 32)
		SetupData.nSession = Val(cboSession.Text)
		SetupData.nOuting = Val(cboNumber.Text)

		SetupData.Weather.Conditions = LSet(txtConditions.Text, 32)
		SetupData.Weather.Wind = LSet(txtWind.Text, 8)
		' Scaled ×100 to match the load-time division by 100.
		SetupData.Weather.Temperature = Val(txtTemp.Text) * 100.0
		SetupData.Weather.Humidity = Val(txtHumidity.Text) * 100.0
		SetupData.Weather.Barometer = Val(txtBarometer.Text) * 100.0

		SetupData.Vehicle.VType = LSet(txtChassis.Text, 16)
		SetupData.Vehicle.Weight = Val(txtWeight.Text)
		SetupData.Vehicle.Track = Val(txtTrack.Text)
		SetupData.Vehicle.Wheelbase = Val(txtWheelbase.Text)
		SetupData.Vehicle.Tires = LSet(txtTires.Text, 8)
		SetupData.Vehicle.TireSet = Val(txtTireSet.Text)
		SetupData.Vehicle.FrontDiameter = Val(txtFront.Text)
		SetupData.Vehicle.RearDiameter = Val(txtRear.Text)
		SetupData.Vehicle.LFRideHeight = Val(txtLF.Text)
		SetupData.Vehicle.RFRideHeight = Val(txtRF.Text)
		SetupData.Vehicle.LRRideHeight = Val(txtLR.Text)
		SetupData.Vehicle.RRRideHeight = Val(txtRR.Text)

		CloseSetupFile()
		Me.Close()
	End Sub

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub

	Private Sub frmLogTable_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		' Escape goes through the Cancel button, so it closes the form without saving.
		If eventArgs.KeyCode = System.Windows.Forms.Keys.Escape Then cmdCancel.PerformClick()
	End Sub
End Class
