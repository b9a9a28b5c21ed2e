Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmChannels
	Inherits System.Windows.Forms.Form
	
    Dim SortKey As String
    Dim ItemData(1281) As Integer
	
	Public Sub LoadChannels()
		Dim SelIndex As Short
		
        ' Any error ends the load silently, which can leave the list partly filled.
        On Error GoTo LoadChannels_Err
		
		Dim ListIndex As Short
        Dim I As Short
		Dim Life As String
		
		lstChannels.Items.Clear()
		
		'Add none selected option
		ListIndex = 0
		Life = "[Not Selected]"
        lstChannels.Items.Insert(ListIndex, Life)
		' The [Not Selected] row returns 1023, which is distinct from the -1 that Cancel returns.
		ItemData(ListIndex) = 1023

		ListIndex = 1
		For I = 0 To 1280
			
			' A row matches when its channel is enabled and its label's first Len(SortKey)
			' letters, uppercased, equal SortKey. An empty key matches every enabled channel.
			' SortKey "AB" matches "abc" and "ABx".
			If Display.Channel(I).Enabled And ((VB.UCase(VB.Left(Display.Channel(I).Label, Len(SortKey))) = SortKey) Or (SortKey = "")) Then 
                Life = RTrim(Display.Channel(I).Label)
                lstChannels.Items.Insert(ListIndex, Life)
                'save the display index in the itemdata and use it to look up
                ItemData(ListIndex) = I
                If I = SelectedChannel Then
                    'this sequence will be different than for the normal case
                    'when the none selected option is present
                    SelIndex = ListIndex
                End If
                ListIndex = ListIndex + 1
			End If
		Next 
		If lstChannels.Items.Count > 0 Then
			' If the chosen channel is filtered out, row 0 ([Not Selected]) is highlighted
			' instead.
			If SelIndex > 0 Then
				lstChannels.SelectedIndex = SelIndex
			Else
				lstChannels.SelectedIndex = 0
			End If
		End If
		TSLabel1.Text = "SortKey = " & SortKey
		Exit Sub
LoadChannels_Err: 
		
	End Sub
		
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		SelectedChannel = -1
		Me.Close()
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        SelectedChannel = ItemData(lstChannels.SelectedIndex)
		Me.Close()
	End Sub
	
	Private Sub frmChannels_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' This shifts the modifier bits down, so Shift is 1, Ctrl is 2 and Alt is 4.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		Select Case KeyCode
			Case 37 ' &H25 LEFT ARROW
			Case 39 ' &H27 RIGHT ARROW
			Case 38 ' &H26 UP ARROW
			Case 40 ' &H28 DOWN ARROW
			Case 9 ' &H9 TAB
			Case 13 ' &HD ENTER
			Case 27 ' &H1B ESC
                ' KeyPreview lets Esc cancel from any control.
                cmdCancel.PerformClick()
		End Select
	End Sub
	
	Private Sub frmChannels_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SortKey = ""
        LoadChannels()
    End Sub

	Private Sub lstChannels_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstChannels.DoubleClick
        SelectedChannel = ItemData(lstChannels.SelectedIndex)
		Me.Close()
	End Sub
	
	Private Sub lstChannels_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lstChannels.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Select Case KeyCode
			Case 37 ' &H25 LEFT ARROW
			Case 39 ' &H27 RIGHT ARROW
			Case 38 ' &H26 UP ARROW
			Case 40 ' &H28 DOWN ARROW
			Case 9 ' &H9 TAB
			Case 17 ' &H11 CTRL
			Case 16 ' &H10 SHIFT
			Case 13 ' &HD ENTER
                SelectedChannel = ItemData(lstChannels.SelectedIndex)
				Me.Close()
			Case 27 ' &H1B ESC
			Case 8 ' &H8 BACKSPACE
				If Len(SortKey) > 0 Then
					SortKey = VB.Left(SortKey, Len(SortKey) - 1)
					LoadChannels()
				End If
			Case 189 'vbKeyHyphen
				' This fires only with Shift alone, not with Ctrl or Alt.
				If (Shift And &H7) = &H1 Then 'shift hyphen
                    SortKey = SortKey & "_"
					LoadChannels()
				End If
			Case Else
				' Key codes for A to Z equal the uppercase character codes, so SortKey stays
				' uppercase.
				If (KeyCode >= &H41 And KeyCode <= &H5A) Or KeyCode = &H20 Then
                    SortKey = SortKey & VB.Chr(KeyCode)
					LoadChannels()
				Else
					
				End If
		End Select
		
	End Sub
	
End Class
