''' <summary>
''' Edits the alarm entry of SetupData picked by SelectedChannel. Load keeps its raw limits in Upper
''' and Lower and shows them in engineering units using the channel's EScale and EOffset. The Leave
''' handlers convert typed limits back into raw units. OK writes the limits, RPM, mask time and flag
''' bits back to the entry and closes. Cancel and Escape close without writing anything.
''' </summary>
Friend Class frmAlarmEdit
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Raw limits, set at load and when a limit box loses focus; OK saves these values, not the
	''' text boxes.
	''' </summary>
	Dim Upper As Single
	Dim Lower As Single
	
	
	''' <summary>
	''' Keeps the RPM box usable only while the box is checked.
	''' </summary>
	Private Sub chkRPM_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkRPM.CheckStateChanged
		If chkRPM.CheckState = System.Windows.Forms.CheckState.Checked Then
			txtRPM.Enabled = True
		Else
			txtRPM.Enabled = False
		End If
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		
		Dim Value As Single
		
		' Channel 0 keeps Int, which rounds down, while every other channel is clamped to the Short
		' range and goes through CShort, which rounds to nearest, and then SaturateByte.
		If SelectedChannel <> 0 Then
			SetupData.Alarms(SelectedChannel).UpperLimit = SaturateByte(CShort(Math.Max(-32768.0F, Math.Min(32767.0F, Upper))))
			SetupData.Alarms(SelectedChannel).LowerLimit = SaturateByte(CShort(Math.Max(-32768.0F, Math.Min(32767.0F, Lower))))
		Else
			SetupData.Alarms(SelectedChannel).UpperLimit = Int(Upper)
            SetupData.Alarms(SelectedChannel).LowerLimit = Int(Lower)
		End If
		
		' Val reads the number at the start of the text and gives 0 when there is none.
		SetupData.Alarms(SelectedChannel).EnableRPM = Val(txtRPM.Text)
		
		' The sign is dropped and the value is capped at 30 before storing times 1000, so "-2.5"
		' stores 2500 and "45" stores 30000.
		Value = Math.Abs(Val(txtMask.Text))
		
		If Value < 0 Then Value = 0
		If Value > 30 Then Value = 30
		SetupData.Alarms(SelectedChannel).MaskTime = Value * 1000
		
		' Config is rebuilt from zero, so any other bits are cleared. With both boxes checked it
		' becomes 128 + 64 = 192, the same bits Load tests with &H80 and &H40.
		SetupData.Alarms(SelectedChannel).Config = 0
		If chkEnable.CheckState = System.Windows.Forms.CheckState.Checked Then
			SetupData.Alarms(SelectedChannel).Config = SetupData.Alarms(SelectedChannel).Config + 128
		End If
		If chkRPM.CheckState = System.Windows.Forms.CheckState.Checked Then
			SetupData.Alarms(SelectedChannel).Config = SetupData.Alarms(SelectedChannel).Config + 64
		End If
		
		Me.Close()
		
	End Sub
	
	Private Sub frmAlarmEdit_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		Select Case KeyCode
			
			Case System.Windows.Forms.Keys.Left
				'Do Nothing
				
			Case System.Windows.Forms.Keys.Right
				'Do Nothing
				
			Case System.Windows.Forms.Keys.Up
				'Do Nothing
				
			Case System.Windows.Forms.Keys.Down
				'Do Nothing
				
			Case System.Windows.Forms.Keys.Tab
				'Do Nothing
				
			Case System.Windows.Forms.Keys.Return
				'Do Nothing
				
			Case System.Windows.Forms.Keys.Escape
				' Escape is the only key with an effect, and it closes through the Cancel handler
				' without saving.
				cmdCancel.PerformClick()
				
		End Select
	End Sub
	
	Private Sub frmAlarmEdit_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim Channel As Short
		
		' The stored channel is offset by 128 to index ECUCal, so 130 selects ECUCal(2).
		' Display.Channel takes the unshifted value.
		Channel = SetupData.Alarms(SelectedChannel).Channel - 128
		
		txtChannel.Text = RTrim(Display.Channel(SetupData.Alarms(SelectedChannel).Channel).Label)
		Upper = SetupData.Alarms(SelectedChannel).UpperLimit
		Lower = SetupData.Alarms(SelectedChannel).LowerLimit
		
		txtUpper.Text = modGlobals.FormatDecimal(Upper * SetupData.ECUCal(Channel).EScale + SetupData.ECUCal(Channel).EOffset)
		txtUpper.SelectionLength = Len(txtUpper.Text)
		
		txtLower.Text = modGlobals.FormatDecimal(Lower * SetupData.ECUCal(Channel).EScale + SetupData.ECUCal(Channel).EOffset)
		txtLower.SelectionLength = Len(txtLower.Text)
		
		txtRPM.Text = modGlobals.FormatDecimal(SetupData.Alarms(SelectedChannel).EnableRPM)
		txtRPM.SelectionLength = Len(txtRPM.Text)
		
		txtMask.Text = modGlobals.FormatDecimal(SetupData.Alarms(SelectedChannel).MaskTime / 1000)
		txtMask.SelectionLength = Len(txtMask.Text)
		
		If (SetupData.Alarms(SelectedChannel).Config And &H80) > 0 Then
			chkEnable.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			chkEnable.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		
		' The RPM box's enabled state is set here as well, because no change event fires when the
		' check state is already unchecked.
		If (SetupData.Alarms(SelectedChannel).Config And &H40) > 0 Then
			chkRPM.CheckState = System.Windows.Forms.CheckState.Checked
			txtRPM.Enabled = True
		Else
			chkRPM.CheckState = System.Windows.Forms.CheckState.Unchecked
			txtRPM.Enabled = False
		End If
		
	End Sub
	
	Private Sub txtLower_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLower.Leave
		Dim Channel As Short
		Dim Value As Single
		
		Channel = SetupData.Alarms(SelectedChannel).Channel - 128
		
		Value = Val(txtLower.Text)
		
		' This reverses the display conversion. With EScale 0.5 and EOffset -40, typing 10 gives
		' raw (10 + 40) / 0.5 = 100, which redisplays as 10. A scale of zero or below stores raw
		' 0, so the box then shows EOffset.
		If SetupData.ECUCal(Channel).EScale > 0 Then
			Lower = (Value - SetupData.ECUCal(Channel).EOffset) / SetupData.ECUCal(Channel).EScale
		Else
			Lower = 0
		End If
		
		txtLower.Text = modGlobals.FormatDecimal(Lower * SetupData.ECUCal(Channel).EScale + SetupData.ECUCal(Channel).EOffset)
		
	End Sub
	
	Private Sub txtUpper_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtUpper.Leave
		Dim Channel As Short
		Dim Value As Single
		
		Channel = SetupData.Alarms(SelectedChannel).Channel - 128
		
		Value = Val(txtUpper.Text)
		
		' Same conversion as txtLower_Leave, applied to the upper limit.
		If SetupData.ECUCal(Channel).EScale > 0 Then
			Upper = (Value - SetupData.ECUCal(Channel).EOffset) / SetupData.ECUCal(Channel).EScale
		Else
			Upper = 0
		End If
		
		txtUpper.Text = modGlobals.FormatDecimal(Upper * SetupData.ECUCal(Channel).EScale + SetupData.ECUCal(Channel).EOffset)
		
	End Sub
End Class
