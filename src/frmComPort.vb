' Shows a dialog for choosing serial-port settings and keeps them in the application's ComSettings
' registry section. Load reads the stored values into the fields, using defaults where none exist,
' and checks the matching radio buttons. OK turns the checked buttons back into values, writes all
' five settings and sets ChannelChanged to True. Cancel, or Escape, closes without saving and sets
' ChannelChanged to False.
Option Strict Off
Option Explicit On
Friend Class frmComPort
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' These hold the settings as text from Load until OK writes them back. Baud and DataBits have
	''' no controls on this form, so OK saves them unchanged.
	''' </summary>
	Private Port As String
	Private Baud As String
	Private Parity As String
	Private DataBits As String
	Private StopBits As String
	
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        ' Nothing is written to the registry on this path.
        ChannelChanged = False
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click

        ' Under Option Strict Off the integer converts to text, so optPort3 stores "3". If no port
        ' button is checked, port 1 is used.
        If optPort1.Checked = True Then
            Port = 1
        ElseIf optPort2.Checked = True Then
            Port = 2
        ElseIf optPort3.Checked = True Then
            Port = 3
        ElseIf optPort4.Checked = True Then
            Port = 4
        ElseIf optPort5.Checked = True Then
            Port = 5
        ElseIf optPort6.Checked = True Then
            Port = 6
        ElseIf optPort7.Checked = True Then
            Port = 7
        ElseIf optPort8.Checked = True Then
            Port = 8
        Else
            Port = 1
        End If

        If optStop1.Checked = True Then
            StopBits = 1
        Else
            StopBits = 2
        End If

        ' optParity1 maps to Even and optParity2 to Odd. Any other button gives None.
        If optParity1.Checked = True Then
            Parity = "E"
        ElseIf optParity2.Checked = True Then
            Parity = "O"
        Else
            Parity = "N"
        End If

        SaveSetting("Power to Win 9.0\Editor", "ComSettings", "Port", Port)
        SaveSetting("Power to Win 9.0\Editor", "ComSettings", "Baud", Baud)
        SaveSetting("Power to Win 9.0\Editor", "ComSettings", "Parity", Parity)
        SaveSetting("Power to Win 9.0\Editor", "ComSettings", "DataBits", DataBits)
        SaveSetting("Power to Win 9.0\Editor", "ComSettings", "StopBits", StopBits)
        ' This is set only after all five settings are written.
        ChannelChanged = True

        Me.Close()

    End Sub

    Private Sub frmComPort_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Only Escape does anything, and it goes through the Cancel handler so ChannelChanged is
        ' cleared the same way. Tab and Enter match cases with no action.
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Tab
            Case System.Windows.Forms.Keys.Enter
            Case System.Windows.Forms.Keys.Escape
                cmdCancel.PerformClick()
            Case Else
        End Select

    End Sub

    Private Sub frmComPort_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load


        ' These defaults apply when a key is absent, such as port "1", 115200 baud, no parity, 8
        ' data bits and 2 stop bits.
        Port = GetSetting("Power to Win 9.0\Editor", "ComSettings", "Port", "1")
        Baud = GetSetting("Power to Win 9.0\Editor", "ComSettings", "Baud", CStr(115200))
        Parity = GetSetting("Power to Win 9.0\Editor", "ComSettings", "Parity", "N")
        DataBits = GetSetting("Power to Win 9.0\Editor", "ComSettings", "DataBits", "8")
        StopBits = GetSetting("Power to Win 9.0\Editor", "ComSettings", "StopBits", "2")


        Select Case Port
            Case "1"
                optPort1.Checked = True
            Case "2"
                optPort2.Checked = True
            Case "3"
                optPort3.Checked = True
            Case "4"
                optPort4.Checked = True
            Case "5"
                optPort5.Checked = True
            Case "6"
                optPort6.Checked = True
            Case "7"
                optPort7.Checked = True
            Case "8"
                optPort8.Checked = True
            ' An unknown port value checks port 1, which OK would then save.
            Case Else
                optPort1.Checked = True
        End Select

        ' The stored text is compared with the number 1. "1" selects one stop bit, and anything
        ' else, including the default "2", selects two.
        Select Case StopBits
            Case 1
                optStop1.Checked = True
            Case Else
                optStop2.Checked = True
        End Select

        Select Case Parity
            Case "E"
                optParity1.Checked = True
            Case "O"
                optParity2.Checked = True
            Case "N"
                optParity3.Checked = True
            ' An unrecognised parity checks the Even button, so OK would then save "E".
            Case Else
                optParity1.Checked = True
        End Select

    End Sub
End Class
