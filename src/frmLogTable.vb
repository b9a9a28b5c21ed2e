Option Strict Off
Option Explicit On
Partial Friend Class frmLogTable
	Inherits System.Windows.Forms.Form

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
	''' Any runtime error jumps to the empty handler, so fields not yet written keep their old
	''' values and no message is shown.
	''' </summary>
	Sub CalcDensity()
		
		On Error GoTo ErrorHandler
		Dim Temp, d1, d2, d3, d4, d5, d6, d7, SG, TC, Corr, Density, Water As Single
		
		TC = Val(txtTemp.Text)
		' Fahrenheit to Celsius; 68 °F gives 20 °C.
		d1 = (TC - 32) / 1.8
		
		SG = Val(txtBarometer.Text)
		' Saturation vapour pressure in hPa from the Celsius temperature; at 20 °C this is about
		' 23.4 hPa, or 0.69 inHg after the next division.
		d2 = 7.5 * d1 / (237.3 + d1)
		d3 = 6.1078 * (10 ^ d2)
		d3 = d3 / 33.864 'convert to IN-HG
		
		Temp = Val(txtHumidity.Text)
		
		d5 = d3 * Val(Temp) / 100
		' Dry air pressure is the barometer reading less the vapour pressure, both in inHg.
		d6 = SG - d5
		' Vapour pressure back in hPa for the dew point and water content; 50% at 20 °C gives
		' about 11.7 hPa.
		d4 = Temp * d3 / 100 * 33.864
		' Humidity must be above zero: Math.Log(0) returns negative infinity, and the dew point
		' then comes out as NaN rather than raising an error.
		d7 = (-430.22 + 237.7 * Math.Log(d4)) / (-Math.Log(d4) + 19.08)
		d7 = (d7 * 1.8) + 32
		
		txtPv.Text = FormatDecimal(d5)
		txtPd.Text = FormatDecimal(d6)
		txtDew.Text = FormatDecimal(d7)
		
		' Scales to a 289 K reference temperature and 29.92 inHg, using the dry air pressure
		' rather than the full barometer.
		Corr = ((d1 + 273) / 289) ^ 0.5
		Corr = (Corr * 29.92) / d6
		txtCorr.Text = FormatDecimal(Corr)
		
		' TC + 459 is the temperature in Rankine; the result is density altitude in feet.
		Density = (17.326 * SG / (TC + 459)) ^ 0.235
		Density = (1 - Density) * 145442.16
		txtDensity.Text = FormatDecimal(Density)

        ' d5 is reused here as vapour pressure in Pa; txtPv has already been filled, so its
        ' earlier value is no longer needed.
        d5 = d4 * 100

        ' Vapour density in kg/m³ using 461.5 J/(kg·K), then shown in g/m³; 1169 Pa at 293 K gives
        ' about 8.65 g/m³.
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

        DGMaps.RowCount = 0

        'Do Preset Map Channels
        'These Channels are entered first

        For CH = 0 To 1022
            If Display.Channel(CH).Enabled = True Then DGMaps.RowCount = DGMaps.RowCount + 1
        Next CH

        X = 0
        For m = 0 To 1022
            If Display.Channel(m).Enabled = True Then
                DGMaps.Rows(X).HeaderCell.Value = Format(m, "000")
                DGMaps.Item(0, X).Value = Display.Channel(m).Label


                ' Rate indexes below 10 are real rates; 10 or more shows as Off.
                If SampleRate(m).SampleRate < 10 Then
                    DGMaps.Item(1, X).Value = ConvertRate(SampleRate(m).SampleRate)
                    DGMaps.Rows(X).Cells(1).Style.ForeColor = Color.Blue
                Else
                    DGMaps.Item(1, X).Value = "Off"
                    DGMaps.Rows(X).Cells(1).Style.ForeColor = Color.Black
                End If
                ' The row's channel number lives in the Tag; EditSampleRates and CellClick read it
                ' back, so rows need not match channel numbers.
                DGMaps.Item(1, X).Tag = m
                X = X + 1
            End If
        Next m

        DoChannelsEnabled()

        Exit Sub

ErrorHandler:
	End Sub
	
	Sub EditSampleRates()
		
		Dim row As Short
		Dim i As Short
		
		' Rates change only when the dialog returns OK, and only on rows with a selected cell in
		' either column.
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
	
	
	Private Sub txtEnableRPM_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		
		' Non-numeric text reads as 0 and is raised to the minimum.
		If Val(txtEnableRPM.Text) < 250 Then txtEnableRPM.Text = CStr(250)
		If Val(txtEnableRPM.Text) > 18000 Then txtEnableRPM.Text = CStr(18000)
		
		txtEnableRPM.Text = FormatDecimal((Val(txtEnableRPM.Text)))
		
	End Sub
	
	Private Sub txtEnableSpeed_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		
		If Val(txtEnableSpeed.Text) < 10 Then txtEnableSpeed.Text = CStr(10)
		If Val(txtEnableSpeed.Text) > 300 Then txtEnableSpeed.Text = CStr(300)
		
		txtEnableSpeed.Text = FormatDecimal((Val(txtEnableSpeed.Text)))
		
	End Sub
	
	
	Private Sub txtStopRPM_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		
		If Val(txtStopRPM.Text) < 0 Then txtStopRPM.Text = CStr(0)
		If Val(txtStopRPM.Text) > 19000 Then txtStopRPM.Text = CStr(19000)
		
		txtStopRPM.Text = FormatDecimal((Val(txtStopRPM.Text)))
		
	End Sub
	
	Private Sub txtStopSpeed_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		
		If Val(txtStopSpeed.Text) < 10 Then txtStopSpeed.Text = CStr(10)
		If Val(txtStopSpeed.Text) > 300 Then txtStopSpeed.Text = CStr(300)
		
		txtStopSpeed.Text = FormatDecimal((Val(txtStopSpeed.Text)))
		
	End Sub
	
	
	Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		HtmlHelp(Me.Handle.ToInt32, HelpFileName, 15, 5300)
	End Sub
	
	
	Private Sub DGMaps_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
		If e.RowIndex < 0 Then Exit Sub
		SelectedChannel = CShort(DGMaps.Item(1, e.RowIndex).Tag)
	End Sub
	
	Private Sub DGMaps_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
		EditSampleRates()
	End Sub
	
	Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		EditSampleRates()
	End Sub
	
	Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DGMaps.ClearSelection()
	End Sub
	
	Private Sub txtLength_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		
		If Val(txtLength.Text) > 0 Then
			txtLength.Text = FormatDecimal((Val(txtLength.Text)))
		Else
			' TrackLength is held in hundredths; 44000 is shown as 440.
			txtLength.Text = FormatDecimal(CDbl(SetupData.TrackLength) / 100)
		End If
		
	End Sub
	
	Private Sub txtMask_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		
		If Val(txtMask.Text) > 0 Then
			txtMask.Text = FormatDecimal((Val(txtMask.Text)))
		Else
			txtMask.Text = FormatDecimal(SetupData.BeaconMask)
		End If
		
	End Sub
	
	Private Sub txtName_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Dim i As Integer
		Dim sTemp As String
		
		For i = 0 To Len(txtName.Text) - 1
			sTemp = UCase(Mid(txtName.Text, i + 1, 1))
			' Only letters are accepted, so spaces and digits are rejected; the first bad
			' character restores the saved name and stops the scan.
			If Not (sTemp >= "A" And sTemp <= "Z") Then
				MsgBox("Illegal character in filename", MsgBoxStyle.Exclamation, "Name")
				txtName.Focus()
				txtName.Text = SavedTrack
				Exit For
			End If
		Next 
		
		' An empty name skips the loop and is caught here.
		If Len(RTrim(txtName.Text)) < 4 Then
			MsgBox("Name must be at least 4 characters in length", MsgBoxStyle.Exclamation, "Name")
			txtName.Focus()
			txtName.Text = SavedTrack
		End If
	End Sub
	
	Private Sub txtTemp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
		CalcDensity()
	End Sub
	
	Private Sub tabLogger_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
		' The import button depends on the weather page staying at tab index 3.
		If tabLogger.SelectedIndex = 3 Then
			cmdImport.Visible = True
		Else
			cmdImport.Visible = False
		End If
	End Sub
	
	Private Sub cmdImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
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
			WeatherDirectory = ExtractDirectory(sFile)
			fn = FreeFile
			If FileExists(sFile) Then
				FileOpen(fn, sFile, OpenMode.Input)
				' The first line is a header and is discarded.
				sLine = LineInput(fn)
				
				' Fields must be read in this order; only temperature, humidity and barometer are
				' used.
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
		MsgBox("Error reading weather data file", MsgBoxStyle.Exclamation, "Weather")
	End Sub

	Sub DoChannelsEnabled()
	End Sub
End Class
