' Edits the settings of four digital input channels held in SetupData.Digital(0..3): each
' channel's input type, trigger edge, tooth count and wheel diameter. Load fills the combo boxes
' and decodes each channel's Type bit field into a type index and a trigger edge. It also converts
' the stored circumference back to a diameter in inches. cmdSave encodes the same fields back and
' then calls CloseSetupFile. The change and leave handlers use each control's Tag to find the
' matching box or channel, so the Tag must equal the digit at the end of the control's name.
Option Strict Off
Option Explicit On
Friend Class frmDigital4
	Inherits System.Windows.Forms.Form

    'prototype of inputs
    Private Inputs(7) As String
    ''' <summary>
    ''' Inclusive upper bound for the loops below, so six input types (indices 0 to 5) are listed
    ''' and bits 0 to 5 of each Type word are scanned.
    ''' </summary>
    Private Const INPUTTYPES As Short = 5

    Private Sub cboType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboType0.SelectedIndexChanged, cboType1.SelectedIndexChanged, cboType2.SelectedIndexChanged, cboType3.SelectedIndexChanged
        Dim text As New TextBox, digOder As Short

        ' Tag must hold the channel digit 0–3 so that the names built below match this combo's own
        ' teeth and circumference boxes.
        digOder = eventSender.tag

        'change visibility of teeth and circ boxes based upon selected type
        For Each con As Control In Me.fraDigitals.Controls

            If con.Name = "txtTeeth" & digOder Then
                ' Finds the circumference box of the same channel; if none exists, text stays the
                ' unattached TextBox created above, so the visibility changes below have no
                ' on-screen effect.
                For Each con2 As Control In Me.fraDigitals.Controls
                    If con2.Name = "txtCirc" & digOder Then
                        text = con2
                        Exit For
                    End If
                Next con2
                ' Index 1 (RPM) shows only the tooth count, index 2 (Speed) shows both the tooth
                ' count and the wheel size, and every other type hides both.
                Select Case eventSender.selectedindex
                    Case 1
                        con.Visible = True
                        text.Visible = False
                    Case 2
                        con.Visible = True
                        text.Visible = True
                    Case Else
                        con.Visible = False
                        text.Visible = False
                End Select
                Exit For
            End If
        Next con
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        ' Any runtime error in the writes below jumps to SaveError, which shows its message and
        ' skips CloseSetupFile.
        On Error GoTo SaveError

        'write expansion digitals
        SetupData.Digital(0).Type = 2 ^ (Me.cboType0.SelectedIndex) + 2 ^ (8 + Me.cboTrig0.SelectedIndex)
        ' Each Type, like the one above, is one bit for the type index plus bit 8 (Rising) or bit
        ' 9 (Falling); Speed with Falling gives 2^2 + 2^9 = 516, which Load decodes back.
        SetupData.Digital(1).Type = 2 ^ (Me.cboType1.SelectedIndex) + 2 ^ (8 + Me.cboTrig1.SelectedIndex)
        SetupData.Digital(2).Type = 2 ^ (Me.cboType2.SelectedIndex) + 2 ^ (8 + Me.cboTrig2.SelectedIndex)
        SetupData.Digital(3).Type = 2 ^ (Me.cboType3.SelectedIndex) + 2 ^ (8 + Me.cboTrig3.SelectedIndex)
        ' Diameter in inches becomes circumference in millimetres. For example, 25 in × 25.4 ×
        ' 3.141592 ≈ 1994.9. Non-numeric text is read as 0.
        SetupData.Digital(0).Circumference = CVLong(Val(Me.txtCirc0.Text) * 25.4 * 3.141592)
        SetupData.Digital(1).Circumference = CVLong(Val(Me.txtCirc1.Text) * 25.4 * 3.141592)
        SetupData.Digital(2).Circumference = CVLong(Val(Me.txtCirc2.Text) * 25.4 * 3.141592)
        SetupData.Digital(3).Circumference = CVLong(Val(Me.txtCirc3.Text) * 25.4 * 3.141592)
        ' Val turns non-numeric text into 0; the Leave handler normally replaces such text before
        ' saving.
        SetupData.Digital(0).Teeth = Val(Me.txtTeeth0.Text)
        SetupData.Digital(1).Teeth = Val(Me.txtTeeth1.Text)
        SetupData.Digital(2).Teeth = Val(Me.txtTeeth2.Text)
        SetupData.Digital(3).Teeth = Val(Me.txtTeeth3.Text)

        ' Reached only after all four channels have been written.
        CloseSetupFile()
        Exit Sub
SaveError:
        MsgBox(Err.Description)
    End Sub
    Private Sub frmDigital4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000

        Select Case KeyCode

            ' Navigation keys match here but do nothing; Escape closes the form without saving,
            ' like Cancel.
            Case System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Tab

            'Cancel button
            Case System.Windows.Forms.Keys.Escape
                Me.Close()

            Case System.Windows.Forms.Keys.Enter
        End Select
    End Sub

    Private Sub frmDigital4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim x As Short
        Dim index As Short
        Dim Value As Short

        'build prototype of inputs
        Inputs(0) = "Raw Data"
        Inputs(1) = "RPM"
        Inputs(2) = "Speed"
        Inputs(3) = "Frequency"
        Inputs(4) = "Pulse Count"
        Inputs(5) = "Fuel Flow"

        cboType0.Items.Clear()
        For x = 0 To INPUTTYPES
            cboType0.Items.Add(Inputs(x))
        Next x
        ' The lowest set bit among 0 to 5 picks the type, so 516 selects index 2 (Speed); if no
        ' such bit is set the combo keeps no selection. Setting SelectedIndex raises
        ' cboType_SelectedIndexChanged, which sets this channel's teeth and circumference
        ' visibility.
        Value = SetupData.Digital(0).Type
        For index = 0 To INPUTTYPES
            If (Value And 2 ^ index) > 0 Then
                cboType0.SelectedIndex = index
                Exit For
            End If
        Next index
        txtTeeth0.Text = SetupData.Digital(0).Teeth
        ' Reverses the save conversion, so a stored 1994.9 mm / 25.4 / 3.141592 shows as 25.00
        ' inches.
        Me.txtCirc0.Text = Format(SetupData.Digital(0).Circumference / 25.4 / 3.141592, "0.00")
        cboTrig0.Items.Clear()
        cboTrig0.Items.Add("Rising")
        cboTrig0.Items.Add("Falling")
        ' Bit 8 means Rising and bit 9 Falling; if both are set Rising wins, and if neither is set
        ' Rising is the default. For 516 only 512 is set, giving Falling.
        If (Value And 256) > 0 Then
            cboTrig0.SelectedIndex = 0
        ElseIf (Value And 512) > 0 Then
            cboTrig0.SelectedIndex = 1
        Else
            cboTrig0.SelectedIndex = 0
        End If

        cboType1.Items.Clear()
        For x = 0 To INPUTTYPES
            cboType1.Items.Add(Inputs(x))
        Next x
        ' Same decoding as channel 0, applied to channel 1's Type word.
        Value = SetupData.Digital(1).Type
        For index = 0 To INPUTTYPES
            If (Value And 2 ^ index) > 0 Then
                cboType1.SelectedIndex = index
                Exit For
            End If
        Next index
        txtTeeth1.Text = SetupData.Digital(1).Teeth
        Me.txtCirc1.Text = Format(SetupData.Digital(1).Circumference / 25.4 / 3.141592, "0.00")
        cboTrig1.Items.Clear()
        cboTrig1.Items.Add("Rising")
        cboTrig1.Items.Add("Falling")
        If (Value And 256) > 0 Then
            cboTrig1.SelectedIndex = 0
        ElseIf (Value And 512) > 0 Then
            cboTrig1.SelectedIndex = 1
        Else
            cboTrig1.SelectedIndex = 0
        End If

        cboType2.Items.Clear()
        For x = 0 To INPUTTYPES
            cboType2.Items.Add(Inputs(x))
        Next x
        Value = SetupData.Digital(2).Type
        For index = 0 To INPUTTYPES
            If (Value And 2 ^ index) > 0 Then
                cboType2.SelectedIndex = index
                Exit For
            End If
        Next index
        txtTeeth2.Text = SetupData.Digital(2).Teeth
        Me.txtCirc2.Text = Format(SetupData.Digital(2).Circumference / 25.4 / 3.141592, "0.00")
        cboTrig2.Items.Clear()
        cboTrig2.Items.Add("Rising")
        cboTrig2.Items.Add("Falling")
        If (Value And 256) > 0 Then
            cboTrig2.SelectedIndex = 0
        ElseIf (Value And 512) > 0 Then
            cboTrig2.SelectedIndex = 1
        Else
            cboTrig2.SelectedIndex = 0
        End If

        cboType3.Items.Clear()
        For x = 0 To INPUTTYPES
            cboType3.Items.Add(Inputs(x))
        Next x
        Value = SetupData.Digital(3).Type
        For index = 0 To INPUTTYPES
            If (Value And 2 ^ index) > 0 Then
                cboType3.SelectedIndex = index
                Exit For
            End If
        Next index
        txtTeeth3.Text = SetupData.Digital(3).Teeth
        Me.txtCirc3.Text = Format(SetupData.Digital(3).Circumference / 25.4 / 3.141592, "0.00")
        cboTrig3.Items.Clear()
        cboTrig3.Items.Add("Rising")
        cboTrig3.Items.Add("Falling")
        If (Value And 256) > 0 Then
            cboTrig3.SelectedIndex = 0
        ElseIf (Value And 512) > 0 Then
            cboTrig3.SelectedIndex = 1
        Else
            cboTrig3.SelectedIndex = 0
        End If

    End Sub

    Private Sub txtCirc_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCirc0.Leave, txtCirc1.Leave, txtCirc2.Leave, txtCirc3.Leave
        Dim text As String

        text = eventSender.text

        ' A non-positive or non-numeric diameter becomes 1; valid text is rewritten by Val, so
        ' "25.5in" becomes "25.5".
        If Val(text) > 0 Then
            eventSender.Text = CStr(Val(text))
        Else
            eventSender.Text = CStr(1)
        End If
    End Sub

    Private Sub txtTeeth_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTeeth0.Leave, txtTeeth1.Leave, txtTeeth2.Leave, txtTeeth3.Leave
        Dim text As String
        Dim Index As Short

        text = eventSender.text
        Index = eventSender.tag

        ' A bad tooth count reverts to the stored value of the channel named by Tag rather than a
        ' fixed default; valid text is rewritten by Val, so "60x" becomes "60".
        If Val(text) > 0 Then
            eventSender.Text = CStr(Val(text))
        Else
            eventSender.Text = CStr(SetupData.Digital(Index).Teeth)
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Closes without writing anything to SetupData.
        Me.Close()
    End Sub
End Class
