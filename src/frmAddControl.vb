' Lets the user choose which kind of display control to attach to a channel. On load it fills a
' sixteen-name table, shows the current channel's label and lists every entry except 6, 8 and 12.
' OK stores the picked entry's table index in ReturnIndex and sets ControlChanged. Cancel or
' Escape clears ControlChanged. The channel button can switch the channel through frmChannels.
Option Strict Off
Option Explicit On


Partial Friend Class frmAddControl
    Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Indexed 0 to 15. The index, not the list row, is what ReturnIndex receives.
	''' </summary>
	Dim Control(15) As String
	
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		ControlChanged = False
		Me.Close()
	End Sub
	
	Private Sub cmdChannel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdChannel.Click
		
		' The value -1 after the dialog closes means no new choice, so the text box is left
		' unchanged.
		SelectedChannel = 70
		frmChannels.ShowDialog()
		
		If SelectedChannel <> -1 Then
			txtChannel.Text = Display.Channel(SelectedChannel).Label
		End If
		
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		
		If lvwControls.SelectedItems.Count > 0 Then
            ' The Tag holds the table index. Because index 6 is skipped, the seventh visible row,
            ' Numeric Display, returns 7.
            ReturnIndex = lvwControls.SelectedItems(0).Tag
		Else
			' With no selection, OK still reports a change and returns 0, Panel Meter.
			ReturnIndex = 0
		End If
		
		ControlChanged = True
		Me.Close()
		
	End Sub
	
	Private Sub frmAddControl_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Left
			Case System.Windows.Forms.Keys.Right
			Case System.Windows.Forms.Keys.Up
			Case System.Windows.Forms.Keys.Down
			Case System.Windows.Forms.Keys.Tab
			Case System.Windows.Forms.Keys.Return
			' Only Escape has an effect; every other key does nothing.
			Case System.Windows.Forms.Keys.Escape
				cmdCancel.PerformClick()
			Case Else
		End Select
	End Sub
	
	Sub LoadChannelData()
		
		On Error GoTo LoadError
		
		Dim i As Short
		Dim ListNum As Short
		Dim x As ListViewItem
		
		With lvwControls
			
			.Items.Clear()
			
			ListNum = 1
			
			For i = 0 To 15
				Select Case i
                    ' These three entries are left out of the list.
                    Case 6, 8, 12

                    Case Else
                        x = .Items.Add("")

                        x.Text = Control(i)
                        x.Tag = i

                        ' The image follows the visible row, not the table index, so Numeric
                        ' Display (table 7) gets image 6. ListNum - 1 matches the new item's
                        ' position because the list was cleared first.
                        .Items(ListNum - 1).ImageIndex = ListNum - 1
                        ListNum = ListNum + 1
                End Select
			Next 
			
		End With
		
		
		Exit Sub
LoadError: 
		
	End Sub
	
	Private Sub frmAddControl_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		txtChannel.Text = Display.Channel(SelectedChannel).Label
		
		Control(0) = "Panel Meter"
		Control(1) = "Analog Gauge"
		Control(2) = "Thermometer"
		Control(3) = "Seven Segment"
		Control(4) = "Progress Bar"
		Control(5) = "Vertical Gauge"
		Control(6) = "Distance Plot"
		Control(7) = "Numeric Display"
		Control(8) = "End Of Lap"
		Control(9) = "Strip Chart"
		Control(10) = "LED Indicator"
		Control(11) = "Binary Data"
		Control(12) = "Time Plot"
		Control(13) = "Angular Gauge"
		Control(14) = "Sliding Scale"
		Control(15) = "Knob Indicator"
		
		' This must run after the names are filled in, or the rows would be blank.
		LoadChannelData()
		
	End Sub
End Class
