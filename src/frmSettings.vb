''' <summary>
''' Shows a settings dialog whose fields are decoded from a 22-byte page and encoded back into the
''' shared DataBytes array. On load it puts an address and four request values into DataBytes, calls
''' PageReadData, and, when that returns true, turns each character of PageData into a scaled
''' display value. OK applies the inverse of each scaling into DataBytes, with character n of
''' PageData matching DataBytes(n - 1). Default fills the controls with fixed values without
''' touching DataBytes, and Cancel or Escape close the form.
''' </summary>
Friend Class frmSettings

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Only Escape acts; the other listed keys fall into empty cases and are ignored.
    ''' </summary>
    Private Sub frmSettings_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Dim KeyCode As Short = e.KeyCode

        Select Case KeyCode

            Case System.Windows.Forms.Keys.Up

            Case System.Windows.Forms.Keys.Left

            Case System.Windows.Forms.Keys.Right

            Case System.Windows.Forms.Keys.Down

            Case System.Windows.Forms.Keys.Tab

            Case System.Windows.Forms.Keys.Enter

            Case System.Windows.Forms.Keys.Escape
                Me.Close()

        End Select

    End Sub

    Private Sub frmSettings_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim i As Integer
        Dim Addr As Integer

        ' The address is split into a low byte in DataBytes(0) and a high byte in DataBytes(1), so
        ' 62912 becomes 192 and 245; the next four bytes are fixed values passed along to
        ' PageReadData.
        Addr = 62912
        DataBytes(0) = Addr Mod 256
        DataBytes(1) = Int(Addr / 256)
        DataBytes(2) = 63
        DataBytes(3) = 0
        DataBytes(4) = 0
        DataBytes(5) = 15
        ' The controls are filled only when the read succeeds; otherwise they keep their designer
        ' values.
        If PageReadData() Then

            i = Asc(Mid$(PageData, 1, 1))
            ' Steps of 50 above 500, so byte 110 shows 110 * 50 + 500 = 6000.
            txtLimiter.Text = FormatDecimal((i * 50) + 500)

            i = Asc(Mid$(PageData, 2, 1))
            ' Signed around 128 in steps of 12.5, so byte 136 shows 100 and byte 128 shows 0.
            txtIdle1.Text = CStr((i - 128) * 12.5)

            i = Asc(Mid$(PageData, 3, 1))
            txtIdle2.Text = CStr((i - 128) * 12.5)

            i = Asc(Mid$(PageData, 4, 1))
            ' Steps of 0.005 above 0.6, so byte 80 shows 1.0.
            txtAFR1.Text = FormatDecimal((i * 0.005) + 0.6)

            i = Asc(Mid$(PageData, 5, 1))
            txtAFR2.Text = FormatDecimal((i * 0.005) + 0.6)

            i = Asc(Mid$(PageData, 6, 1))
            txtAFR3.Text = FormatDecimal((i * 0.005) + 0.6)

            i = Asc(Mid$(PageData, 7, 1))
            ' Offset by 50, so byte 120 shows 70.
            txtFan1.Text = CStr(i - 50)

            i = Asc(Mid$(PageData, 8, 1))
            txtFan2.Text = CStr(i - 50)

            i = Asc(Mid$(PageData, 9, 1))
            ' Ratio in 1/128 steps, so byte 128 shows 1.0.
            txtColdStart.Text = FormatDecimal((i / 128))

            i = Asc(Mid$(PageData, 10, 1))
            txtAccel1.Text = FormatDecimal((i / 128))

            i = Asc(Mid$(PageData, 11, 1))
            ' Stored inverted, so byte 6 shows as 5.
            txtAccel2.Text = CStr(11 - i)

            i = Asc(Mid$(PageData, 12, 1))
            txtThrottle.Text = FormatDecimal(((i - 128) * 0.5))

            i = Asc(Mid$(PageData, 13, 1))
            ' Bits 0 to 3 drive the four check boxes; a clear bit leaves a box as it was rather
            ' than unchecking it.
            If (i And 1) > 0 Then chkIdle.Checked = True
            If (i And 2) > 0 Then chkSelfLearn.Checked = True
            If (i And 4) > 0 Then chkMultiSpark.Checked = True
            If (i And 8) > 0 Then chkBaseTiming.Checked = True

            i = Asc(Mid$(PageData, 14, 1))
            txtRPM1.Text = FormatDecimal((i * 50) + 500)

            i = Asc(Mid$(PageData, 15, 1))
            ' Quarter steps, so byte 80 shows 20.
            txtSpark1.Text = CStr(i * 0.25)

            i = Asc(Mid$(PageData, 16, 1))
            txtRPM2.Text = FormatDecimal((i * 50) + 500)

            i = Asc(Mid$(PageData, 17, 1))
            txtSpark2.Text = CStr(i * 0.25)

            i = Asc(Mid$(PageData, 18, 1))
            txtVacuum.Text = CStr(i * 0.25)

            i = Asc(Mid$(PageData, 19, 1))
            txtIdle.Text = FormatDecimal((i / 128))

            i = Asc(Mid$(PageData, 20, 1))
            txtCruise.Text = FormatDecimal((i / 128))

            i = Asc(Mid$(PageData, 21, 1))
            txtWOT.Text = FormatDecimal((i / 128))

            i = Asc(Mid$(PageData, 22, 1))
            txtCranking.Text = FormatDecimal((i / 128))

        End If

    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        Dim Rtn As Single

        ' Each field is parsed with Val, so non-numeric text reads as 0, then unscaled with the
        ' inverse of the load formula; 6000 gives (6000 - 500) / 50 = 110.
        Rtn = Val(txtLimiter.Text)
        DataBytes(0) = (Rtn - 500) / 50

        Rtn = Val(txtIdle1.Text)
        DataBytes(1) = (Rtn / 12.5) + 128

        Rtn = Val(txtIdle2.Text)
        DataBytes(2) = (Rtn / 12.5) + 128

        Rtn = Val(txtAFR1.Text)
        DataBytes(3) = (Rtn - 0.6) / 0.005

        Rtn = Val(txtAFR2.Text)
        DataBytes(4) = (Rtn - 0.6) / 0.005

        Rtn = Val(txtAFR3.Text)
        DataBytes(5) = (Rtn - 0.6) / 0.005

        Rtn = Val(txtFan1.Text)
        DataBytes(6) = Rtn + 50

        Rtn = Val(txtFan2.Text)
        DataBytes(7) = Rtn + 50

        Rtn = Val(txtColdStart.Text)
        ' SaturateByte is applied only to these two fields; the others are assigned directly.
        DataBytes(8) = SaturateByte(Rtn * 128)

        Rtn = Val(txtAccel1.Text)
        DataBytes(9) = SaturateByte(Rtn * 128)

        Rtn = Val(txtAccel2.Text)
        ' The inversion is undone and the result held between 1 and 10 before storing, so 5
        ' becomes 6 and 0 becomes 10.
        Rtn = 11 - Rtn
        If Rtn < 1 Then Rtn = 1
        If Rtn > 10 Then Rtn = 10
        DataBytes(10) = Rtn

        Rtn = Val(txtThrottle.Text)
        DataBytes(11) = (Rtn / 0.5) + 128

        ' The check boxes rebuild the bit mask that load decoded; idle and self-learn checked
        ' alone give 3.
        Rtn = 0
        If chkIdle.Checked Then Rtn = Rtn + 1
        If chkSelfLearn.Checked Then Rtn = Rtn + 2
        If chkMultiSpark.Checked Then Rtn = Rtn + 4
        If chkBaseTiming.Checked Then Rtn = Rtn + 8
        DataBytes(12) = Rtn

        Rtn = Val(txtRPM1.Text)
        DataBytes(13) = (Rtn - 500) / 50

        Rtn = Val(txtSpark1.Text)
        DataBytes(14) = Rtn / 0.25

        Rtn = Val(txtRPM2.Text)
        DataBytes(15) = (Rtn - 500) / 50

        Rtn = Val(txtSpark2.Text)
        DataBytes(16) = Rtn / 0.25

        Rtn = Val(txtVacuum.Text)
        DataBytes(17) = Rtn / 0.25

        Rtn = Val(txtIdle.Text)
        ' 1.0 times 128 gives 128, matching the division by 128 on load.
        DataBytes(18) = Rtn * 128

        Rtn = Val(txtCruise.Text)
        DataBytes(19) = Rtn * 128

        Rtn = Val(txtWOT.Text)
        DataBytes(20) = Rtn * 128

        Rtn = Val(txtCranking.Text)
        DataBytes(21) = Rtn * 128

    End Sub

    Private Sub cmdDefault_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDefault.Click

        ' These values are only text in the controls and reach DataBytes only when OK encodes
        ' them.
        txtLimiter.Text = FormatDecimal((6000))

        txtIdle1.Text = CStr((0))
        txtIdle2.Text = CStr((0))

        ' Under the OK formula these encode to 80, 70 and 60.
        txtAFR1.Text = "1.00"
        txtAFR2.Text = "0.95"
        txtAFR3.Text = "0.90"

        ' Under the OK formula these encode to 120 and 132.
        txtFan1.Text = CStr(70)
        txtFan2.Text = CStr(82)

        txtColdStart.Text = "1.0"
        txtAccel1.Text = "1.0"
        txtAccel2.Text = CStr(5)
        txtThrottle.Text = "0.0"

        chkIdle.Checked = True
        chkSelfLearn.Checked = True
        chkMultiSpark.Checked = False
        chkBaseTiming.Checked = False

        txtRPM1.Text = "1500"
        txtSpark1.Text = "20"

        txtRPM2.Text = "3000"
        txtSpark2.Text = "35"

        txtVacuum.Text = "10"

        txtIdle.Text = "1.0"
        txtCruise.Text = "1.0"
        txtWOT.Text = "1.0"
        txtCranking.Text = "1.0"

    End Sub

End Class
