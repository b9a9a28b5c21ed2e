''' <summary>
''' Shows ten option buttons whose Tag values hold the choosable sample rates, and lets the user
''' choose one for the channel in SelectedChannel. Load checks the button matching that channel's
''' rate in modECULogger.SampleRate. OK stores the chosen Tag value in ReturnIndex and sets
''' ChannelChanged True. Cancel or Escape sets it False. Both flags are declared outside this form
''' and stay set after it closes.
''' </summary>
Friend Class frmChlRates
	Inherits System.Windows.Forms.Form
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		ChannelChanged = False
		Me.Close()
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		
		' The first checked button wins, and Val turns a non-numeric Tag into 0. If no button is
		' checked, ReturnIndex keeps its earlier value while ChannelChanged still becomes True.
		If optRates0.Checked Then
			ReturnIndex = Val(optRates0.Tag)
		ElseIf optRates1.Checked Then 
			ReturnIndex = Val(optRates1.Tag)
		ElseIf optRates2.Checked Then 
			ReturnIndex = Val(optRates2.Tag)
		ElseIf optRates3.Checked Then 
			ReturnIndex = Val(optRates3.Tag)
		ElseIf optRates4.Checked Then 
			ReturnIndex = Val(optRates4.Tag)
		ElseIf optRates5.Checked Then 
			ReturnIndex = Val(optRates5.Tag)
		ElseIf optRates6.Checked Then 
			ReturnIndex = Val(optRates6.Tag)
		ElseIf optRates7.Checked Then 
			ReturnIndex = Val(optRates7.Tag)
		ElseIf optRates8.Checked Then 
			ReturnIndex = Val(optRates8.Tag)
		ElseIf optRates9.Checked Then 
			ReturnIndex = Val(optRates9.Tag)
		End If
		
		ChannelChanged = True
		Me.Close()
	End Sub
	
	Private Sub frmChlRates_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' Only Escape acts here. The other listed keys match a case that does nothing, so they
		' fall through with no effect.
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Left
			Case System.Windows.Forms.Keys.Right
			Case System.Windows.Forms.Keys.Up
			Case System.Windows.Forms.Keys.Down
			Case System.Windows.Forms.Keys.Tab
			Case System.Windows.Forms.Keys.Return
			Case System.Windows.Forms.Keys.Escape
				cmdCancel.PerformClick()
		End Select
	End Sub
	
	Private Sub frmChlRates_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Text = "Edit Sample Rate(s)"
		If SelectedChannel > 223 Then
			
		Else
			
		End If
		
		' Buttons are compared in order and the first Tag equal to the current rate is checked. If
		' none matches, this code checks no button.
		If Val(optRates0.Tag) = modECULogger.SampleRate(SelectedChannel).SampleRate Then
			optRates0.Checked = True
		ElseIf Val(optRates1.Tag) = modECULogger.SampleRate(SelectedChannel).SampleRate Then 
			optRates1.Checked = True
		ElseIf Val(optRates2.Tag) = modECULogger.SampleRate(SelectedChannel).SampleRate Then 
			optRates2.Checked = True
		ElseIf Val(optRates3.Tag) = modECULogger.SampleRate(SelectedChannel).SampleRate Then 
			optRates3.Checked = True
		ElseIf Val(optRates4.Tag) = modECULogger.SampleRate(SelectedChannel).SampleRate Then 
			optRates4.Checked = True
		ElseIf Val(optRates5.Tag) = modECULogger.SampleRate(SelectedChannel).SampleRate Then 
			optRates5.Checked = True
		ElseIf Val(optRates6.Tag) = modECULogger.SampleRate(SelectedChannel).SampleRate Then 
			optRates6.Checked = True
		ElseIf Val(optRates7.Tag) = modECULogger.SampleRate(SelectedChannel).SampleRate Then 
			optRates7.Checked = True
		ElseIf Val(optRates8.Tag) = modECULogger.SampleRate(SelectedChannel).SampleRate Then 
			optRates8.Checked = True
		ElseIf Val(optRates9.Tag) = modECULogger.SampleRate(SelectedChannel).SampleRate Then 
			optRates9.Checked = True
		End If
		' Starts the form as unchanged, so only OK can report a change.
		ChannelChanged = False
	End Sub
End Class
