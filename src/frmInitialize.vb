' A dialog that programs an ECU's flash, waits for the unit to restart, and then writes
' identification and optional default blocks into its memory. Load restores the last serial
' number, unit type and file paths from shared globals. The two browse buttons update those
' globals. OK reads the globals and the form's controls to run the whole sequence. Timer1 on the
' main form is turned off for the duration and turned back on at both exits. Escape is routed to
' Cancel.
Partial Friend Class frmInitialize
    Inherits System.Windows.Forms.Form

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click

        Close()

    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click

        Dim SerialNumber As Integer
        Dim I As Integer
        Dim addr As Integer
        Dim Response As String
        Dim K As Integer
        Dim WaitStart As Date

        On Error GoTo InitError

        frmMDIForm.Timer1.Enabled = False

        ' The combo has 21 entries, so K runs from -10 to 10. Indices 10–13, 19 and 20 (R1z, R1e,
        ' R1i Ignition, R1m, R1 Dash, R1i Outlaw) take the 32k path with a flash map. All others,
        ' including no selection (K = -11), take the 64k path with an EEPROM write. For example,
        ' R4 ECU at index 14 gives K = 4, which goes to Case Else.
        K = cboECU.SelectedIndex - 10
        Select Case K

            Case 0, 1, 2, 3, 9, 10

                K0R_PageWrite32kFlashFile(IniHexFile, True)
                K0R_LoadFlashMap(IniMapFile, True)

            Case Else

                K0R_PageWrite64kFlashFile(IniHexFile, True)
                PageWriteEEprom(IniMapFile)

        End Select

        ' The "-" control character is followed by a 500 ms pause, and Connected is cleared. This
        ' makes the loop below start from a disconnected state rather than seeing the link from
        ' before the restart.
        Response = "-"
        SendControlChr(Response)
        System.Threading.Thread.Sleep(500)
        Connected = False

        frmDownload.Show()

        ' The writes below only run once ECUConnected returns True, so they go to the restarted
        ' unit. If it does not come back in time, the error path runs instead.
        WaitStart = Now
        Do While ECUConnected() = False

            frmDownload.Label1.Text = "Waiting for ECU to-restart ..."
            frmDownload.Refresh()
            ' The raised error jumps to InitError, which disposes the progress form and leaves
            ' this dialog open.
            If Now > WaitStart.AddSeconds(30) Then Err.Raise(vbObjectError + 1)

        Loop

        ' Dispose, not Close: Mono refuses to close another form while this dialog is the modal one.
        frmDownload.Dispose()

        IniType = cboECU.SelectedIndex

        ' Val takes the leading numeric part of the text, so non-numeric input becomes 0. Negative
        ' numbers are clamped to 0.
        SerialNumber = Val(txtSerial.Text)
        If SerialNumber < 0 Then SerialNumber = 0
        IniSerial = SerialNumber

        ' The serial is stored as two bytes, low byte first, at 62960. For example, 1234 gives 210
        ' (1234 Mod 256) and then 4.
        DataBytes(0) = SerialNumber Mod 256
        DataBytes(1) = Int(SerialNumber / 256)
        K0R_BlockWriteData(2, 62960, 15)

        If chkAuto.Checked Then

            ' Only the remembered value is advanced, after the current serial has already been
            ' written. The next time the dialog opens it shows the following number.
            IniSerial = IniSerial + 1

        End If

        ' Three two-byte slots at 62962, 62964 and 62966 are zeroed. 62968 is left untouched. The
        ' type index goes to the low byte at 62970, so the combo order must stay fixed.
        DataBytes(0) = 0
        DataBytes(1) = 0
        K0R_BlockWriteData(2, 62962, 15)
        K0R_BlockWriteData(2, 62964, 15)
        K0R_BlockWriteData(2, 62966, 15)
        DataBytes(0) = cboECU.SelectedIndex
        DataBytes(1) = 0
        K0R_BlockWriteData(2, 62970, 15)

        If chkSelf.Checked Then

            ' Twelve writes of 16 bytes, all set to 128, cover 62720 through 62911. That range
            ' ends right where the modifier block begins.
            For I = 0 To 15

                DataBytes(I) = 128

            Next I

            addr = 62720

            For I = 0 To 11

                K0R_BlockWriteData(16, addr, 15)
                addr = addr + 16

            Next I

        End If

        If chkmodifiers.Checked Then

            DataBytes(0) = 110
            DataBytes(1) = 128
            DataBytes(2) = 128
            DataBytes(3) = 80
            DataBytes(4) = 80
            DataBytes(5) = 80
            DataBytes(6) = 120
            DataBytes(7) = 132
            DataBytes(8) = SaturateByte(128)
            DataBytes(9) = SaturateByte(128)
            DataBytes(10) = 6
            DataBytes(11) = 128
            DataBytes(12) = 3
            DataBytes(13) = 20
            DataBytes(14) = 80
            DataBytes(15) = 50
            DataBytes(16) = 140
            DataBytes(17) = 40
            DataBytes(18) = SaturateByte(128)
            DataBytes(19) = SaturateByte(128)
            DataBytes(20) = SaturateByte(128)

            ' The 48-byte block runs from 62912 to 62959, ending just below the serial at 62960.
            addr = 62912
            K0R_BlockWriteData(48, addr, 15)

        End If

        If chkBT.Checked Then

            System.Threading.Thread.Sleep(500)
            Response = "~"
            SendControlChr(Response)

        End If

        If chkR1D.Checked Then

            ' Each pair holds value/16 in 8.8 fixed point, fraction byte first. For example,
            ' 500/16 = 31.25 gives 0.25 × 256 = 64, then 31. Likewise 525/16 = 32.8125 gives 208
            ' (16 × 13), then 32.
            DataBytes(0) = 64
            DataBytes(1) = Int(500 / 16)
            DataBytes(2) = 8
            DataBytes(3) = Int(512.5 / 16)
            DataBytes(4) = 16 * 13
            DataBytes(5) = Int(525 / 16)
            DataBytes(6) = 152
            DataBytes(7) = Int(537.5 / 16)
            DataBytes(8) = 16 * 6
            DataBytes(9) = Int(550 / 16)
            DataBytes(10) = 40
            DataBytes(11) = Int(562.5 / 16)

            ' This range overlaps bytes 8–19 of the modifier block. Because it is written later,
            ' it replaces those bytes when both boxes are checked.
            addr = 62920

            K0R_BlockWriteData(12, addr, 15)

        End If

        frmMDIForm.Timer1.Enabled = True

        Me.Close()

        Exit Sub

InitError:

        ' The cleanup here matches the success path except that the dialog is not closed, so the
        ' user can retry.
        frmDownload.Dispose()

        frmMDIForm.Timer1.Enabled = True

        MsgBox("WARNING: Initialization failed", MsgBoxStyle.Exclamation, "Initialize ECU")

    End Sub
    Private Sub frmInitialize_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Only Escape does anything. The other listed keys fall into empty cases.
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
    Private Sub frmInitialize_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' The whole text is selected, so typing replaces the previous serial.
        txtSerial.Text = LTrim(FormatDecimal(IniSerial))
        txtSerial.SelectionLength = Len(txtSerial.Text)

        cboECU.Items.Clear()
        cboECU.Items.Add("Race 1.0")
        cboECU.Items.Add("Race 1.2")
        cboECU.Items.Add("Race 1.8")
        cboECU.Items.Add("Race 1.9")
        cboECU.Items.Add("Race 2.1")
        cboECU.Items.Add("Race 4.0")
        cboECU.Items.Add("X1 ECU")
        cboECU.Items.Add("X2 ECU")
        cboECU.Items.Add("X3 ECU")
        cboECU.Items.Add("X5 ECU")
        cboECU.Items.Add("R1z ECU")
        cboECU.Items.Add("R1e ECU")
        cboECU.Items.Add("R1i Ignition")
        cboECU.Items.Add("R1m ECU")
        cboECU.Items.Add("R4 ECU")
        cboECU.Items.Add("R8 ECU")
        cboECU.Items.Add("R16 ECU")
        cboECU.Items.Add("R1 ECU")
        cboECU.Items.Add("R2 ECU")
        cboECU.Items.Add("R1 Dash")
        cboECU.Items.Add("R1i Outlaw")

        ' IniType has to be a valid index in this 21-item list, or -1. Any other value throws when
        ' it is assigned here.
        cboECU.SelectedIndex = IniType

        txtHex.Text = IniHexFile
        txtMap.Text = IniMapFile

    End Sub

    ''' <summary>
    ''' Cancelling the picker leaves the previous file and directory unchanged. On OK, the chosen
    ''' folder becomes the starting point for the next browse.
    ''' </summary>
    Private Sub cmdHex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHex.Click

        Me.CMDialog1Open.Title = "Select Flash File"
        Me.CMDialog1Open.InitialDirectory = HexDirectory
        Me.CMDialog1Open.Filter = "Flash Files (*.HEX)|*.HEX"
        Me.CMDialog1Open.FileName = "" ' Set Cdlg1's "filename" attribute to nullstring.

        If CMDialog1Open.ShowDialog = Windows.Forms.DialogResult.OK Then
            IniHexFile = CMDialog1Open.FileName
            txtHex.Text = IniHexFile
            HexDirectory = ExtractDirectory(IniHexFile)
        End If

    End Sub

    ''' <summary>
    ''' This works the same way as the flash picker, but uses its own remembered directory and the
    ''' .TAB filter.
    ''' </summary>
    Private Sub cmdMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMap.Click

        Me.CMDialog1Open.Title = "Select Flash Map"
        Me.CMDialog1Open.InitialDirectory = MapDirectory
        Me.CMDialog1Open.Filter = "Map Files (*.TAB)|*.TAB"
        Me.CMDialog1Open.FileName = "" ' Set Cdlg1's "filename" attribute to nullstring.

        If CMDialog1Open.ShowDialog = Windows.Forms.DialogResult.OK Then
            IniMapFile = CMDialog1Open.FileName
            txtMap.Text = IniMapFile
            MapDirectory = ExtractDirectory(IniMapFile)
        End If

    End Sub

End Class
