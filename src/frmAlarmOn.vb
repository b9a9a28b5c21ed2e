''' <summary>
''' Edits three alarm thresholds kept in SetupData: RPM, speed and delay. Load copies the stored
''' values into the text boxes. Each box's Leave handler clamps its entry to a fixed range when
''' focus moves away. OK writes the parsed text back and closes, while Cancel, or Escape through
''' KeyDown, closes without writing, so SetupData changes only on OK.
''' </summary>
Friend Class frmAlarmOn
	Inherits System.Windows.Forms.Form

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Close()
    End Sub


    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        ' Val reads only the leading number, so "12abc" gives 12 and non-numeric text gives 0.
        ' Math.Round rounds halves to even, so 2.5 becomes 2. Nothing is range-checked here; the
        ' limits come from the Leave handlers.
        SetupData.AlarmRPM = System.Math.Round(Val(txtRPM.Text))
        SetupData.AlarmSpeed = System.Math.Round(Val(txtSpeed.Text))
        SetupData.AlarmDelay = System.Math.Round(Val(txtDelay.Text))
        Close()
    End Sub

    Private Sub frmAlarmOn_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Only Escape acts; the other listed keys have empty branches.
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

    Private Sub frmAlarmOn_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        txtRPM.Text = FormatDecimal(SetupData.AlarmRPM)
        ' Selects the whole value so that typing replaces it.
        txtRPM.SelectionLength = Len(txtRPM.Text)
        txtSpeed.Text = FormatDecimal(SetupData.AlarmSpeed)
        txtSpeed.SelectionLength = Len(txtSpeed.Text)
        txtDelay.Text = FormatDecimal(SetupData.AlarmDelay)
        txtDelay.SelectionLength = Len(txtDelay.Text)
    End Sub
    Private Sub txtDelay_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDelay.Leave
        ' Clamps to 5–255, so 300 becomes 255 and 2 becomes 5; in-range text is only reformatted.
        If Val(txtDelay.Text) > 255 Then
            txtDelay.Text = FormatDecimal(255)
        ElseIf Val(txtDelay.Text) < 5 Then
            txtDelay.Text = FormatDecimal(5)
        Else
            txtDelay.Text = FormatDecimal(Val(txtDelay.Text))
        End If
    End Sub
    Private Sub txtRPM_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRPM.Leave
        ' RPM is held to 500–15000.
        If Val(txtRPM.Text) > 15000 Then
            txtRPM.Text = FormatDecimal(15000)
        ElseIf Val(txtRPM.Text) < 500 Then
            txtRPM.Text = FormatDecimal(500)
        Else
            txtRPM.Text = FormatDecimal(Val(txtRPM.Text))
        End If
    End Sub
    Private Sub txtSpeed_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSpeed.Leave
        ' Speed is held to 0–295, and negative entries become 0.
        If Val(txtSpeed.Text) > 295 Then
            txtSpeed.Text = FormatDecimal(295)
        ElseIf Val(txtSpeed.Text) < 0 Then
            txtSpeed.Text = FormatDecimal(0)
        Else
            txtSpeed.Text = FormatDecimal(Val(txtSpeed.Text))
        End If
    End Sub
End Class
