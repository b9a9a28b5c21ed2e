' Shows a dialog for choosing the serial port number, baud rate, parity and stop bits, and shares
' its result with the rest of the program through ReturnIndex and NumericText. On load, telemetry
' mode (NumericText equal to "Telemetry") reads port, parity, data bits and stop bits from saved
' settings. Other modes use fixed N, 8 and 2 and disable the port frame. The baud option is always
' picked from ReturnIndex. OK turns the checked options back into ReturnIndex and the string
' fields, saving them only in telemetry mode, while Cancel or Escape sets ReturnIndex to -1.
Option Strict Off
Option Explicit On

Friend Class frmSerialPort
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' These fields carry settings from Load to cmdOK_Click. Option Strict Off lets these strings
	''' take the numbers assigned to them and be compared with numbers.
	''' </summary>
	Private Port, Baud, Parity, DataBits, StopBits As String

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click

		' Ver 8.4
		' Prevent download of other older settings, or reset to nothing, when user cancels this form
		ReturnIndex = -1
		Me.Close()
	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click

		If optPort1.Checked Then
			Port = 1
		ElseIf optPort2.Checked Then 
			Port = 2
		ElseIf optPort3.Checked Then 
			Port = 3
		ElseIf optPort4.Checked Then 
			Port = 4
		Else
			' With no port option checked, the port falls back to 1, matching the fallback in
			' Load.
			Port = 1
		End If
		If optStop0.Checked Then
			StopBits = 1
		Else
			StopBits = 2
		End If
		' ReturnIndex gets the Tag of the checked baud option and Baud gets its caption. If no
		' baud option is checked, both keep their earlier values.
		If optBaud0.Checked Then 
			ReturnIndex = optBaud0.Tag ' 288
			Baud = optBaud0.Text ' 2400
		ElseIf optBaud1.Checked Then 
			ReturnIndex = optBaud1.Tag ' 144
			Baud = optBaud1.Text ' 4800
		ElseIf optBaud2.Checked Then 
			ReturnIndex = optBaud2.Tag ' 72
			Baud = optBaud2.Text ' 9600
		ElseIf optBaud3.Checked Then 
			ReturnIndex = optBaud3.Tag ' 36
			Baud = optBaud3.Text ' 19200
		ElseIf optBaud4.Checked Then 
			ReturnIndex = optBaud4.Tag ' 18
			Baud = optBaud4.Text ' 38400
		ElseIf optBaud5.Checked Then 
			ReturnIndex = optBaud5.Tag ' 12
			Baud = optBaud5.Text ' 57600
		End If
		If optParity0.Checked Then
			Parity = "E"
		ElseIf optParity1.Checked Then 
			Parity = "O"
		Else
			Parity = "N"
		End If

		' Save the communication settings used for telemetry
		If NumericText = "Telemetry" Then
			SaveSetting("Power to Win 9.0\Telemetry", "ComSettings", "Port", Port)
			SaveSetting("Power to Win 9.0\Telemetry", "ComSettings", "Baud", Baud)
			SaveSetting("Power to Win 9.0\Telemetry", "ComSettings", "Parity", Parity)
			' DataBits has no control on the form, so it is saved exactly as Load read it, with 8
			' as the default.
			SaveSetting("Power to Win 9.0\Telemetry", "ComSettings", "DataBits", DataBits)
			SaveSetting("Power to Win 9.0\Telemetry", "ComSettings", "StopBits", StopBits)
		End If
		Me.Close()

    End Sub

	Private Sub frmSerialPort_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000

		Select Case KeyCode
			
			' Ignore the navigation keys
		Case Keys.Left, Keys.Right, Keys.Up, Keys.Down, Keys.Tab, Keys.Return
			
		' Escape goes through the Cancel button so that ReturnIndex is reset in the same way.
		Case Keys.Escape
			
			cmdCancel.PerformClick()
		Case Else

			
		End Select
	End Sub

	Private Sub frmSerialPort_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim UseBaud As Short
		
		' In telemetry mode the communication settings (except baud rate) are read back from the saved settings
		Text = "Port Settings (" & CurrentCar & ")"
		If NumericText = "Telemetry" Then
			Port = GetSetting("Power to Win 9.0\Telemetry", "ComSettings", "Port", "1")
			Parity = GetSetting("Power to Win 9.0\Telemetry", "ComSettings", "Parity", "N")
			DataBits = GetSetting("Power to Win 9.0\Telemetry", "ComSettings", "DataBits", "8")
			StopBits = GetSetting("Power to Win 9.0\Telemetry", "ComSettings", "StopBits", "2")
			fraPort.Enabled = True
		Else
			Parity = "N"
			DataBits = "8"
			StopBits = "2"
			fraPort.Enabled = False
		End If
		
		Select Case Port
			Case 1
				optPort1.Checked = True
			Case 2
				optPort2.Checked = True
			Case 3
				optPort3.Checked = True
			Case 4
				optPort4.Checked = True
			Case Else
				optPort1.Checked = True
				
		End Select
		
		If StopBits = 1 Then
			optStop0.Checked = True
		Else
			optStop1.Checked = True
		End If
		
		Select Case Parity
			Case "E"
				optParity0.Checked = True
			Case "O"
				optParity1.Checked = True
			Case "N"
				optParity2.Checked = True
			Case Else
				optParity2.Checked = True
		End Select
		
		' Default value is optBaud2 (9600)
		UseBaud = ReturnIndex
		' This reverses the Tag mapping in cmdOK_Click, so ReturnIndex 144 checks optBaud1. Any
		' value not listed, including -1 from Cancel, selects optBaud2.
		Select Case UseBaud
			Case 288
				optBaud0.Checked = True
			Case 144
				optBaud1.Checked = True
			Case 72
				optBaud2.Checked = True
			Case 36
				optBaud3.Checked = True
			Case 18
				optBaud4.Checked = True
			Case 12
				optBaud5.Checked = True
			Case Else
				optBaud2.Checked = True
		End Select
		
		' Disable 57600 baud rate for telemetry
		If NumericText = "Telemetry" Then 
			' This only disables the option, so if ReturnIndex was 12, optBaud5 stays checked.
			optBaud5.Enabled = False
		End If
	End Sub
End Class
