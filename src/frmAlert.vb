' A modal-style alert dialog shows the caption and message a caller puts in the shared Alert
' record, and hands its answer back through that same record. Load clears Alert.DontAsk and
' Alert.Return_Renamed, so the caller must fill Caption and Label before showing the form and read
' the result after it closes. Only OK sets Return_Renamed to True; Escape closes and leaves it
' False. The More button expands the form and lists troubleshooting hints chosen by the caption
' text.
Option Strict Off
Option Explicit On

Friend Class frmAlert
	Inherits System.Windows.Forms.Form
	Private Sub cmdCancel_Click()
		Me.Close()
	End Sub
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		talneNor.Alert.Return_Renamed = True
		' The checkbox state is stored so the caller can skip this prompt next time.
		talneNor.Alert.DontAsk = chkDont.CheckState
		Me.Close()
	End Sub
	Private Sub frmAlert_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' Dividing KeyData by &H10000 keeps only the modifier bits, so Shift+Escape (&H1001B)
		' gives 1.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		' Only Escape has a body; the other listed keys are swallowed with no action.
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Return
			Case System.Windows.Forms.Keys.Tab
			Case System.Windows.Forms.Keys.Up
			Case System.Windows.Forms.Keys.Down
			Case System.Windows.Forms.Keys.Left
			Case System.Windows.Forms.Keys.Right
			Case System.Windows.Forms.Keys.Escape
				Me.Close()
		End Select
		
	End Sub
	
	Private Sub frmAlert_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Me.Text = Alert.Caption
		lblAlert.Text = Alert.Label
		chkDont.CheckState = System.Windows.Forms.CheckState.Unchecked
		Alert.DontAsk = False
		Alert.Return_Renamed = False
	End Sub
	
	Private Sub cmdMore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMore.Click
		
		' The visible state of the list decides whether to collapse to 150 or expand to 360.
		If (Me.lstMore.Visible = True) Then
			Me.Height = 150
			Me.lstMore.Visible = False
			Me.cmdMore.Text = "More"
		Else
			Me.Height = 360
			lstMore.Items.Clear()
			Me.lstMore.Location = New System.Drawing.Point(15, 130)
			Me.lstMore.Size = New System.Drawing.Size(430, 186)
			Me.lstMore.Visible = True
			Me.cmdMore.Text = "Less"
			' The hints are matched against the caption, so a caption with no matching Case leaves
			' the list empty.
			AddMoreInfo(Me.Text)
		End If
		
		
	End Sub
	
	Public Sub AddMoreInfo(ByVal fType As String)
		Select Case fType
			Case "Work Offline"
				txt = "> Check the ECU is connected to a reliable 12v power source."
				Me.lstMore.Items.Add(txt)
				txt = "> Check the USB cable and connection."
				Me.lstMore.Items.Add(txt)
				txt = "> Verify the COM port selected matches the one set in the device manager."
				Me.lstMore.Items.Add(txt)
			Case "Load Map"
				txt = "> No maps are currently loaded: The application will load the sample map"
				Me.lstMore.Items.Add(txt)
			Case "Open Reports"
				' This case repeats the alert message itself rather than a fixed hint.
				txt = "> " & Alert.Label
				Me.lstMore.Items.Add(txt)
			Case "License Expiration"
				txt = "> Verify that you have an active internet connection."
				Me.lstMore.Items.Add(txt)
				txt = "> The current license or trial is about to expire."
				Me.lstMore.Items.Add(txt)
				txt = "> Visit the License Status page under Help for further information."
				Me.lstMore.Items.Add(txt)
			Case "Latency Timer"
				txt = "> 1. Open the Windows Device Manager and check the USB Serial Port properties. "
				Me.lstMore.Items.Add(txt)
				txt = "> 2. Select the Advanced tab under Port Settings. "
				Me.lstMore.Items.Add(txt)
				txt = "> 3. Make sure the Latency Timer is set to 8 under BM Options. "
				Me.lstMore.Items.Add(txt)
			Case Else
		End Select
	End Sub
    Private Sub lblAlert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAlert.Click
    End Sub
End Class
