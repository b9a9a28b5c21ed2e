' Lets the user pick channels that are enabled but not yet displayed, from a list narrowed by
' typed text. Typed letters, space, underscore and backspace build SortKey, and each change
' re-runs LoadChannels, which refills the list and the parallel ItemData table of channel numbers.
' OK copies the chosen channel numbers into TagIDArray and sets ChannelChanged, while Cancel
' clears ChannelChanged. Double-click or Enter instead stores one channel number, or -1, in
' SelectedChannel and closes.
#Region "Imports"

Imports VB = Microsoft.VisualBasic

Imports talneNor.modGlobals
Imports talneNor.modSerDatTypes
Imports talneNor.modSerialDAQSetup
Imports talneNor.modSubsDAQ

#End Region

Friend Class frmChlsOn
	

#Region "Class Level Variables"
	Private SortKey As String
	''' <summary>
	''' Maps each list row to its channel index, since rows hold only labels; sized to cover all
	''' 1281 channels.
	''' </summary>
	Private ItemData(1280) As Integer

#End Region
	Public Sub LoadChannels()
		Dim SelectListIndex As Short
		On Error GoTo ErrHandler
		
		Dim i, j As Short
		Dim s As String
		
		lstChannels.Items.Clear()
		
		j = 0
		
		For i = 0 To 1280
			' A channel is listed when it is enabled, not displayed, and its upper-cased label
			' starts with SortKey; an empty key matches every label.
			If Display.Channel(i).Enabled And (VB.UCase(VB.Left(Display.Channel(i).Label, VB.Len(SortKey))) = SortKey Or SortKey = "") Then
				If Not Display.Channel(i).Displayed Then
					s = RTrim(Display.Channel(i).Label)
					lstChannels.Items.Insert(j, s)
					ItemData(j) = i
					If i = SelectedChannel Then
						SelectListIndex = j
					End If
					j = j + 1
				End If
			End If
		Next 
		
		
		If lstChannels.Items.Count > 0 Then
			' If SelectedChannel is not in the list, SelectListIndex stays 0, so the first row is
			' chosen.
			If SelectListIndex > 0 Then
				lstChannels.SelectedIndex = SelectListIndex
			Else
				lstChannels.SelectedIndex = 0
			End If
		End If
		Exit Sub
		
ErrHandler: 
		Exit Sub
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		ChannelChanged = False
		Me.Close()
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim I, j As Integer
		
		' ReDim with the count gives count+1 slots; for 2 selected rows, slots 0 and 1 get channel
		' numbers and slot 2 stays 0.
		ReDim TagIDArray(lstChannels.SelectedItems.Count)
		
		
		j = 0
		For I = 0 To lstChannels.Items.Count - 1
			If lstChannels.GetSelected(I) Then
				
				TagIDArray(j) = ItemData(I)
				j = j + 1
			End If
		Next 
		
		' UBound equals the selection count, so ChannelChanged is set only when at least one row
		' is selected.
		If UBound(TagIDArray) > 0 Then ChannelChanged = True
		
		Me.Close()
	End Sub
	
	Private Sub frmChlsOn_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Dividing KeyData by &H10000 leaves the modifier bits: Shift 1, Control 2, Alt 4.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

		Select Case KeyCode
			Case System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Return
			' Cancel
			Case System.Windows.Forms.Keys.Escape
				cmdCancel.PerformClick()
		End Select
        
	End Sub
	
	Private Sub frmChlsOn_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Clearing the key first makes the initial list show every eligible channel.
		SortKey = ""
		
		LoadChannels()
		Me.ActiveControl = lstChannels
	End Sub
	
	Private Sub lstChannels_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstChannels.DoubleClick
		
		
		If lstChannels.SelectedIndex <> -1 Then
			SelectedChannel = ItemData(lstChannels.SelectedIndex)
		Else
			SelectedChannel = -1
		End If
		
		Me.Close()
	End Sub
	
	Private Sub lstChannels_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lstChannels.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		'*******************************************************************
		' FUNCTION: Key Strokes routine for Active Channel listbox
		' CALLED BY: Operating System
		'*******************************************************************
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Up
				' Some Control Keys are pressed
				Exit Sub
			Case System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.ControlKey
				Exit Sub
			Case System.Windows.Forms.Keys.ShiftKey
				' Do Nothing
			Case System.Windows.Forms.Keys.Enter
				' Set the Selected Channel the User has selected.
				If lstChannels.SelectedIndex <> -1 Then
					SelectedChannel = ItemData(lstChannels.SelectedIndex)
				Else
					SelectedChannel = -1
				End If
				Me.Close()
			Case System.Windows.Forms.Keys.Escape
				Exit Sub
			Case System.Windows.Forms.Keys.Back
				' Get rid of a stroke from the sort key
				If Len(SortKey) > 0 Then
					SortKey = VB.Left(SortKey, Len(SortKey) - 1)
					Call LoadChannels()
				End If
			Case 189 ' _ Keys
				' Requires Shift alone, without Control or Alt, so Shift plus minus adds an
				' underscore.
				If (Shift And 7) = 1 Then
					SortKey = SortKey & "_"
					Call LoadChannels()
				End If
            Case CInt(System.Windows.Forms.Keys.A) To CInt(System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys.Space
                ' Key codes for A to Z equal the upper-case character codes, which fits the
                ' upper-cased comparison in LoadChannels.
                SortKey = SortKey & Chr(KeyCode)
                Call LoadChannels()
			Case Else
				' Do nothing
		End Select
        
    End Sub
End Class
