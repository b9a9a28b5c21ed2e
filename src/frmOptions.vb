' Shows a settings dialog that copies shared program settings into checkboxes, radio buttons, a
' dropdown and a text box when it loads, and writes them back only when OK is pressed. Cancel just
' closes, leaving every setting as it was. The settings live outside the form, some reached
' through modEditor or modComms. OK also changes frmMDIForm controls directly, and sets
' ChannelChanged to True, which Load clears to False.
Option Strict Off
Option Explicit On
Friend Class frmOptions
	Inherits System.Windows.Forms.Form

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click

		'Sync on connect
		If chkSync.Checked Then
			SyncOnConnect = True
        Else
			SyncOnConnect = False
		End If

        'Auto BT connect
        If chkBT.Checked Then
            AutoBTConnect = True
        Else
            AutoBTConnect = False
        End If
        ' Keeps the main window's auto-connect menu tick in step with the setting just chosen.
        frmMDIForm.mnuAutoConnect.Checked = AutoBTConnect

		'Noisy diags ;)
		If chkDiag.Checked Then
			WarnOnDiags = True
        Else
			WarnOnDiags = False
		End If

		If chkAuto.Checked Then
			AutoCreateFolder = True
        Else
			AutoCreateFolder = False
		End If

		'Display CAN channels
		If chkCAN.Checked Then
			DisplayCANChannels = True
        Else
			DisplayCANChannels = False
		End If

		'Update Vertical grid
		If chkVertical.Checked Then
			VerticalGrid = True
        Else
			VerticalGrid = False
		End If

		'Update horizontal grid
		If chkHorizontal.Checked Then
			HorizontalGrid = True
        Else
			HorizontalGrid = False
		End If

		If chkAxis.Checked Then
			ShowAxisLabels = True
        Else
			ShowAxisLabels = False
		End If

		'Status bar - reversed logic
		If chkStatus.Checked Then
			frmMDIForm.stbComms.Visible = False
			StatusBarOn = False
        Else
			frmMDIForm.stbComms.Visible = True
			StatusBarOn = True
		End If

		'Color graph on or off
		If chkColor.Checked Then
			RainbowGraph = True
        Else
			RainbowGraph = False
		End If

		If chkSolid.Checked Then
			SolidModelGraph = True
        Else
			SolidModelGraph = False
		End If

		If chkDots.Checked Then
			Dotson2DGraph = True
        Else
			Dotson2DGraph = False
		End If

		'Fuel display
		If RB1.Checked Then
			modEditor.FuelDisplayMode = 0
		ElseIf RB2.Checked Then 
			modEditor.FuelDisplayMode = 1
		ElseIf RB3.Checked Then 
			modEditor.FuelDisplayMode = 2
		End If

		'Fuel tooltip display
		If RB4.Checked Then
			modEditor.FuelToolTip = 0
		ElseIf RB5.Checked Then 
			modEditor.FuelToolTip = 1
		ElseIf RB6.Checked Then 
			modEditor.FuelToolTip = 2
        End If

		If chkRight.Checked Then
			modComms.CopyCellRight = True
        Else
			modComms.CopyCellRight = False
		End If

		'Copy up on or off
		If chkUp.Checked Then
			CopyCellUp = True
        Else
			CopyCellUp = False
		End If

		' Dropdown index 0 to 4 maps to a count of 1 to 5, e.g. index 2 gives 3; Load reverses
		' this with CopyCellCount - 1.
		CopyCellCount = Me.cboCount.SelectedIndex() + 1

		' Val reads only the leading numeric part of the text, so "4x" gives 4 and text with no
		' leading number gives 0.
		NumberInjectors = Val(Me.txtInjectors.Text)

		' Set on every OK, even when nothing changed; since Load clears it, True afterwards means
		' OK was pressed.
		ChannelChanged = True

		Me.Close()
	End Sub

	Private Sub frmOptions_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Load only ever ticks boxes; a False setting leaves its checkbox in whatever state it
		' starts in.
		If SyncOnConnect Then
			chkSync.Checked = True
		End If

        If AutoBTConnect Then
            chkBT.Checked = True
        End If

        If WarnOnDiags Then
			chkDiag.Checked = True
		End If

		If AutoCreateFolder Then
			chkAuto.Checked = True
		End If

		If DisplayCANChannels Then
			chkCAN.Checked = True
		End If

		If VerticalGrid Then
			chkVertical.Checked = True
		End If

		If HorizontalGrid Then
			chkHorizontal.Checked = True
		End If

		If ShowAxisLabels Then
			chkAxis.Checked = True
		End If

		'Status bar - reversed logic
		If Not StatusBarOn Then
			chkStatus.Checked = True
		End If

		If RainbowGraph Then
			chkColor.Checked = True
		End If

		If SolidModelGraph Then
			chkSolid.Checked = True
		End If

		If Dotson2DGraph Then
			chkDots.Checked = True
		End If

		'Fuel display
		Select Case modEditor.FuelDisplayMode
			' A stored mode outside 0 to 2 leaves all three buttons in their starting state.
			Case 0
				RB1.Checked = True
			Case 1
				RB2.Checked = True
			Case 2
				RB3.Checked = True
        End Select

		txtInjectors.Text = CStr(NumberInjectors)

		'Fuel display tooltip
		Select Case modEditor.FuelToolTip
			Case 0
                RB4.Checked = True
			Case 1
                RB5.Checked = True
			Case 2
                RB6.Checked = True
        End Select

		'Compile fields for copy count dropdown
		cboCount.Items.Clear()
		' The list must be filled before SelectedIndex is set, and CopyCellCount must be 1 to 5,
		' since an index outside the list throws.
		cboCount.Items.Add("1")
		cboCount.Items.Add("2")
		cboCount.Items.Add("3")
		cboCount.Items.Add("4")
		cboCount.Items.Add("5")

		'Select current value in count dropdown
		cboCount.SelectedIndex = (CopyCellCount - 1)

		'Copy cell right
		If CopyCellRight Then
			chkRight.Checked = True
		End If

		'Copy cell up checker
		If CopyCellUp Then
			chkUp.Checked = True
		End If

		ChannelChanged = False

	End Sub
End Class
