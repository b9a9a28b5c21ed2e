' Edits a ten-bit flag value through ten check boxes. On load it reads the shared NumericValue,
' ticks CheckBox0 to CheckBox9 for bits 0 to 9, and labels each box by matching the selected
' constant's name against a fixed list of configuration names. The main form's Timer1 is stopped
' while this form is open and restarted when it closes. The box handlers use the same constant
' name to stop mutually exclusive options from being set together, or to show advisory warnings.
' The close button, or Escape which clicks it, writes the ticked bits back to NumericValue before
' closing; the FormClosed handler itself doesn't save.
Option Strict Off
Option Explicit On
Friend Class frmBitConstant
    Inherits System.Windows.Forms.Form
	'****** THIS FORM LOADS & SAVES A 10 BIT CONSTANT VALUE
	
	
	'SAVE CONSTANT
	Public Sub SaveConstant()
		' Each box adds its own power of two, from 1 for CheckBox0 up to 512 for CheckBox9, so the
		' total runs from 0 to 1023 and holds exactly the ticked bits; for example boxes 0, 3 and
		' 9 give 1 + 8 + 512 = 521. Bits above bit 9 that NumericValue held at load have no box,
		' so they are not carried into the new value.
		Dim Result As Integer
		'Change each Checkbox value to a bit value add it up & assign to new value
		'Then assign new value to active function's global value
		Result = 0
        If CheckBox0.Checked Then Result = Result + &H1
        If CheckBox1.Checked Then Result = Result + &H2
        If CheckBox2.Checked Then Result = Result + &H4
        If CheckBox3.Checked Then Result = Result + &H8
        If CheckBox4.Checked Then Result = Result + &H10
        If CheckBox5.Checked Then Result = Result + &H20
        If CheckBox6.Checked Then Result = Result + &H40
        If CheckBox7.Checked Then Result = Result + &H80
        If CheckBox8.Checked Then Result = Result + &H100
        If CheckBox9.Checked Then Result = Result + &H200
        ' The total replaces the shared NumericValue, the same value Load read, so anything that
        ' reads NumericValue after the form closes gets the edited flags.
        NumericValue = Result

    End Sub

    ''' <summary>
    ''' Saving comes before Close, so NumericValue is already updated when FormClosed runs and the
    ''' main timer restarts.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdClose.Click
        Call SaveConstant()

        Me.Close()
    End Sub

    Private Sub frmBitConstant_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles MyBase.KeyDown
        ' The key code is kept in a Short, which Option Strict Off allows without an explicit
        ' conversion.
        Dim KeyCode As Short = eventArgs.KeyCode

        ' Visual Basic cases don't fall through, so the arrow, Tab and Return cases match but do
        ' nothing. Only Escape acts, and it clicks the close button, which saves the ticked bits
        ' rather than discarding them.
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Left
            Case System.Windows.Forms.Keys.Right
            Case System.Windows.Forms.Keys.Up
            Case System.Windows.Forms.Keys.Down
            Case System.Windows.Forms.Keys.Tab
            Case System.Windows.Forms.Keys.Return
            Case System.Windows.Forms.Keys.Escape
                cmdClose.PerformClick()
        End Select
    End Sub

    Private Sub frmBitConstant_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        Dim TempInt As Integer

        ' The position comes from the shared wXPos and wYPos values.
        Me.Top = wYPos
        Me.Left = wXPos

        ' FormClosed turns the timer back on, so it stays off for as long as this form is open.
        frmMDIForm.Timer1.Enabled = False 'Disable main timer

        ' CInt gives a whole number for the bit tests below, and with Option Strict Off each
        ' masked result is used as a Boolean, so any nonzero result counts as True. A value of 9,
        ' for example, ticks CheckBox0 and CheckBox3 and clears the rest.
        TempInt = CInt(NumericValue) 'read present bit data

        'READ BIT DATA AND CHECK/UNCHECK APPROPRIATE CHECKBOXES
        If TempInt And &H1 Then
            ' Each assignment that changes a box raises CheckBox_CheckedChanged, whose rules read
            ' the constant name, so they already apply during loading. A stored value of 12 under
            ' BOOST CONFIGURATION ticks CheckBox2, then CheckBox3 triggers the warning and is
            ' cleared before the form appears.
            Me.CheckBox0.Checked = True
        Else
            Me.CheckBox0.Checked = False
        End If
        If TempInt And &H2 Then
            Me.CheckBox1.Checked = True
        Else
            Me.CheckBox1.Checked = False
        End If
        If TempInt And &H4 Then
            Me.CheckBox2.Checked = True
        Else
            Me.CheckBox2.Checked = False
        End If
        If TempInt And &H8 Then
            Me.CheckBox3.Checked = True
        Else
            Me.CheckBox3.Checked = False
        End If
        If TempInt And &H10 Then
            Me.CheckBox4.Checked = True
        Else
            Me.CheckBox4.Checked = False
        End If
        If TempInt And &H20 Then
            Me.CheckBox5.Checked = True
        Else
            Me.CheckBox5.Checked = False
        End If
        If TempInt And &H40 Then
            Me.CheckBox6.Checked = True
        Else
            Me.CheckBox6.Checked = False
        End If
        If TempInt And &H80 Then
            Me.CheckBox7.Checked = True
        Else
            Me.CheckBox7.Checked = False
        End If
        If TempInt And &H100 Then
            Me.CheckBox8.Checked = True
        Else
            Me.CheckBox8.Checked = False
        End If
        If TempInt And &H200 Then
            Me.CheckBox9.Checked = True
        Else
            Me.CheckBox9.Checked = False
        End If

        'WRITE BIT DESCRIPTION INTO CHECKBOX CAPTIONS (IF ANY)
        Me.CheckBox0.Text = "Reserved"
        ' Every box starts as Reserved so the Select Case below only needs to name the bits a
        ' configuration uses. Any box a case doesn't rename keeps this caption, and so do all ten
        ' when the name matches no case.
        Me.CheckBox1.Text = "Reserved"
        Me.CheckBox2.Text = "Reserved"
        Me.CheckBox3.Text = "Reserved"
        Me.CheckBox4.Text = "Reserved"
        Me.CheckBox5.Text = "Reserved"
        Me.CheckBox6.Text = "Reserved"
        Me.CheckBox7.Text = "Reserved"
        Me.CheckBox8.Text = "Reserved"
        Me.CheckBox9.Text = "Reserved"
				
        Dim TempString As String

        ' Upper-casing and trimming trailing spaces lets the name match the upper-case labels
        ' whatever its case or padding. FunctionGroup, FGIndex, MCIndex and SelectedConstant must
        ' already point at the constant being edited.
        TempString = UCase$(RTrim$(FunctionGroup(FGIndex).ConBlock(MCIndex).Constant(SelectedConstant).Name))	'get current constant name
				
		' Each case only renames boxes and never changes the stored bits. CheckBox8 and CheckBox9
		' are renamed only under ECU CONFIGURATION.
		Select Case TempString
            Case "ECU CONFIGURATION"
                    Me.CheckBox0.Text = "Set Speed Density Mode"
                    Me.CheckBox1.Text = "Enable Wasted Spark Ignition"
                    Me.CheckBox2.Text = "Invert Crank Pickup Input"
                    Me.CheckBox3.Text = "Invert Sync Pickup Input"
                    Me.CheckBox4.Text = "Invert Wheelspeeds Inputs"
                    Me.CheckBox5.Text = "Enable Ignition Dwell Control"
                    Me.CheckBox6.Text = "Enable Fuel Mixture Switch"
                    Me.CheckBox7.Text = "Run without Sync Pickup"
                    Me.CheckBox8.Text = "Output 3rd party dash data"
                    Me.CheckBox9.Text = "Enable Cylinder Trims f(time)"
            Case "BOOST CONFIGURATION"
                    Me.CheckBox0.Text = "Enable Boost Control"
                    Me.CheckBox1.Text = "Invert Valve Output"
                    Me.CheckBox2.Text = "Select Boost Map Mode"
                    Me.CheckBox3.Text = "Select Boost Trim Mode"
                    Me.CheckBox4.Text = "Select Boost as f(Gear)"
                    Me.CheckBox5.Text = "Enable Secondary Injectors"
            Case "SHIFT CUT CONFIGURATION"
                    Me.CheckBox0.Text = "Enable Gearshift Cut"
                    Me.CheckBox1.Text = "Injection Cut Mode"
                    Me.CheckBox2.Text = "Ignition Cut Mode"
                    Me.CheckBox3.Text = "Gearshift Spark Retard"
                    Me.CheckBox4.Text = "Controlled Shift Cut"
                    Me.CheckBox5.Text = "Paddle Gearshift Cut"
                    Me.CheckBox6.Text = "RPM activated Cut Mode"
                    Me.CheckBox7.Text = "Enable Airshift Mode"
            Case "LAMBDA CONFIGURATION"
                    Me.CheckBox0.Text = "Enable Closed Loop Control"
                    Me.CheckBox1.Text = "Control from Internal Lambda 1"
                    Me.CheckBox2.Text = "Control from Internal Lambda 2"
                    ' The doubled ampersand shows as a single & because a check box caption treats
                    ' a lone ampersand as a mnemonic marker.
                    Me.CheckBox3.Text = "Use Average of Lambda 1 && 2"
                    Me.CheckBox4.Text = "Cylinder Control from XW 1 - 8"
                    Me.CheckBox5.Text = "Enable Setpoint Adjustment"
                    Me.CheckBox6.Text = "Independent Bank Control"
                    Me.CheckBox7.Text = "Enable Self Learn"
            Case "SENSOR CONFIGURATION"
                    Me.CheckBox0.Text = "Enable Lambda Sensor 1"
                    Me.CheckBox1.Text = "Enable Lambda Sensor 2"
                    Me.CheckBox2.Text = "Enable Lambda Sensor 3"
                    Me.CheckBox3.Text = "Enable Lambda Sensor 4"
                    Me.CheckBox4.Text = "Enable Lambda Sensor 5"
                    Me.CheckBox5.Text = "Enable Lambda Sensor 6"
                    Me.CheckBox6.Text = "Enable Lambda Sensor 7"
                    Me.CheckBox7.Text = "Enable Lambda Sensor 8"
            Case "PIT LIMITER CONFIGURATION"
                    Me.CheckBox0.Text = "Enable Pit Speed Limiter"
                    Me.CheckBox1.Text = "Calc Gear from Wheelspeeds"
                    Me.CheckBox2.Text = "Frontwheel Drive Mode"
                    Me.CheckBox3.Text = "Select Hold to Activate"
            Case "KNOCK CONFIGURATION"
                    Me.CheckBox0.Text = "Enable Knock Control"
                    Me.CheckBox1.Text = "Enable Adaptive Mode"
            Case "SLIP CONTROL CONFIGURATION"
                    Me.CheckBox0.Text = "Enable Slip Control"
                    Me.CheckBox1.Text = "Enable Setpoint Adjustment"
            Case "DRIVESHAFT CONFIGURATION"
                    Me.CheckBox0.Text = "Enable Driveshaft Control"
                    Me.CheckBox1.Text = "Enable Rev-limit Table"
                    Me.CheckBox2.Text = "Use RPM as Target in 1st Gear"
            Case "DC MOTOR CONFIGURATION"
                    Me.CheckBox0.Text = "Enable DC Motor Control"
                    Me.CheckBox1.Text = "Drive by Wire Mode"
                    Me.CheckBox2.Text = "Disable Safety Controls"
                    Me.CheckBox3.Text = "Reserved"
                    Me.CheckBox4.Text = "Reserved"
                    Me.CheckBox5.Text = "Enable Auto Downshift"
            Case "NITROUS CONFIGURATION"
                    Me.CheckBox0.Text = "Enable Nitrous Control"
                    Me.CheckBox1.Text = "Enable Auto Purge Valves"
                    Me.CheckBox2.Text = "Enable Output Stages 7 and 8"
                    Me.CheckBox3.Text = "Reserved"
                    Me.CheckBox4.Text = "Enable Over-ride Input"
                    Me.CheckBox5.Text = "Enable Progressive Mode"
                    Me.CheckBox6.Text = "Enable Spark Ramp timers"
            Case "IAC CONFIGURATION"
                    Me.CheckBox0.Text = "Enable IAC Control"
                    Me.CheckBox1.Text = "PWM Idle Control"
                    Me.CheckBox2.Text = "Stepper Motor Control"
                    Me.CheckBox3.Text = "DBW Idle Control"
                    Me.CheckBox4.Text = "Idle Spark Control"
                    Me.CheckBox5.Text = "Enable A/C kick"
            Case "ACCEL CONFIGURATION"
                    Me.CheckBox0.Text = "Enable MAP based accel fuel"
            Case "PROTECTION CONFIGURATION"
                    Me.CheckBox0.Text = "Enable Engine Protection"
                    Me.CheckBox1.Text = "Reset on Power Down"
            Case "TRACTION CONFIGURATION"
                    Me.CheckBox0.Text = "Enable Traction Control"
                    Me.CheckBox1.Text = "Enable TC On/Off switch"
                    Me.CheckBox2.Text = "Enable Wheelie Control"
            Case "LAUNCH CONFIGURATION"
                    Me.CheckBox0.Text = "Enable Launch Control"
                    Me.CheckBox1.Text = "Enable PWM Output"
                    Me.CheckBox2.Text = "Enable 2 Step Nitrous"
                    Me.CheckBox3.Text = "Enable Launch Delay"
                    Me.CheckBox4.Text = "Enable SW1 Spark Table"
                    Me.CheckBox5.Text = "Enable Launch Retard"
            Case "SHIFT CONFIGURATION"
                    Me.CheckBox0.Text = "Enable Shift Controller"
                    Me.CheckBox1.Text = "Lenco Transmission Mode"
                    Me.CheckBox2.Text = "Enable Shift by RPM"
                    Me.CheckBox3.Text = "Enable Shift by Time"
                    Me.CheckBox4.Text = "Enable Manual Shift Mode"
                    Me.CheckBox5.Text = "Enable Shift Retard"
                    Me.CheckBox6.Text = "Enable Shift Mask Timers"
                    Me.CheckBox7.Text = "Shift Reset on Transbrake"
            Case "CHASSIS CONFIGURATION"
                    Me.CheckBox0.Text = "Enable Converter Control"
                    Me.CheckBox1.Text = "Enable Auto Chute Release"
                    Me.CheckBox2.Text = "Enable Water Injection"
                    Me.CheckBox3.Text = "Unlock Converter on Shifts"
                    Me.CheckBox4.Text = "Enable Converter RPM Limits"
                    Me.CheckBox5.Text = "Enable Clutch Control Output"
                    Me.CheckBox6.Text = "Enable Staging Limiter Adjustment"
                    Me.CheckBox7.Text = "Enable 1st Gear Shift Adjustment"
            Case "AUXILIARY CONFIGURATION"
                    Me.CheckBox0.Text = "Enable Auxiliary Outputs"
            Case "GEAR SHIFT CONFIGURATION"
                    Me.CheckBox0.Text = "Enable Gear Shift Correction"
            Case "WHEELIE CONFIGURATION"
                    Me.CheckBox0.Text = "Enable Wheelie Control"
            Case "BLOWER CONFIGURATION"
                    Me.CheckBox0.Text = "Enable Blower Control"
            Case "XWE CONFIGURATION"
                    Me.CheckBox0.Text = "Enable Expansion Outputs"
            Case "SPARK TRIM CONFIGURATION"
                    Me.CheckBox0.Text = "Enable Gear Corrections"
            Case "DASH CONFIGURATION"
                    Me.CheckBox0.Text = "Enable Dash Output"
                    Me.CheckBox1.Text = "Enable Dash Alarms"
            Case "DCM CONFIGURATION"
                    Me.CheckBox0.Text = "Enable DCM Output"
                    Me.CheckBox1.Text = "Enable Operational Flags"
            Case Else
				
		End Select
	End Sub
	
	
	''' <summary>
	''' This runs however the form is closed, so the main timer restarts even when SaveConstant was
	''' not called.
	''' </summary>
	Private Sub frmBitConstant_FormClosed(ByVal eventSender As Object, ByVal eventArgs As FormClosedEventArgs) Handles Me.FormClosed
        frmMDIForm.Timer1.Enabled = True 'enable main timer
    End Sub
	
	''' <summary>
	''' Handles CheckBox0 to CheckBox8 only, and none of the rules below read CheckBox9. When a rule
	''' clears a box, that assignment raises this handler again, but by then the conflicting boxes
	''' are no longer both ticked, so the warning appears only once.
	''' </summary>
	Private Sub CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox0.CheckedChanged, CheckBox1.CheckedChanged, CheckBox2.CheckedChanged, CheckBox3.CheckedChanged, CheckBox4.CheckedChanged, CheckBox5.CheckedChanged, CheckBox6.CheckedChanged, CheckBox7.CheckedChanged, CheckBox8.CheckedChanged
        Dim TempInt As Integer, TempString As String
        ' The counter is used only by the lambda case and starts from zero on every call.
        TempInt = 0
        TempString = UCase$(RTrim$(FunctionGroup(FGIndex).ConBlock(MCIndex).Constant(SelectedConstant).Name))
        Select Case TempString
            ' Chassis bit 0 (converter control) and bit 5 (clutch control output) exclude each
            ' other. Bit 5 is the one cleared, whichever box was ticked last.
            Case "CHASSIS CONFIGURATION"
                If CheckBox0.Checked = True And CheckBox5.Checked = True Then
                    MsgBox("WARNING: Only one of the Converter or Clutch Control options may be selected at a time", MsgBoxStyle.Exclamation, "Chassis Configuration")
                    CheckBox5.Checked = False
                End If
            ' Nitrous bits 1 and 2 exclude each other, and bit 1 (auto purge) is the one cleared,
            ' so the output stages 7 and 8 option is kept.
            Case "NITROUS CONFIGURATION"
                If CheckBox1.Checked = True And CheckBox2.Checked = True Then 'check for Stage1 purge and Stage 7/8 active
                    MsgBox("WARNING: Purge Control cannot be selected if Nitrous Stages 7 & 8 are active", MsgBoxStyle.Exclamation, "Nitrous Configuration")
                    CheckBox1.Checked = False
                End If
            ' IAC bit 1 (PWM) and bit 2 (stepper) exclude each other, and bit 2 is the one
            ' dropped.
            Case "IAC CONFIGURATION"
                If CheckBox1.Checked = True And CheckBox2.Checked = True Then
                    MsgBox("WARNING: Only one of the PWM or Stepper Motor modes can be selected at a time", MsgBoxStyle.Exclamation, "IAC Configuration")
                    CheckBox2.Checked = False
                End If
            Case "BOOST CONFIGURATION"
                If CheckBox2.Checked = True And CheckBox3.Checked = True Then
                    MsgBox("WARNING: Only one of the Boost Control modes can be selected at a time", MsgBoxStyle.Exclamation, "Boost Configuration")
                    ' Bits 2 and 3 may not both be set, and bit 3 is the one cleared.
                    CheckBox3.Checked = False
                End If
            ' Bits 1 to 4 choose the lambda control source, and at most one may be set. If a
            ' second one is ticked, all four are cleared rather than just the new one: with bit 1
            ' set, ticking bit 3 gives a count of 2, and the user must choose again from none set.
            ' While they are being cleared, the re-entered handler counts at most one, so the
            ' warning shows once.
            Case "LAMBDA CONFIGURATION"
                If CheckBox1.Checked Then TempInt = TempInt + 1
                If CheckBox2.Checked Then TempInt = TempInt + 1
                If CheckBox3.Checked Then TempInt = TempInt + 1
                If CheckBox4.Checked Then TempInt = TempInt + 1
                If TempInt > 1 Then
                    MsgBox("WARNING: Only one of these options can be selected at a time", MsgBoxStyle.Exclamation, "Lambda Configuration")
                    CheckBox1.Checked = False
                    CheckBox2.Checked = False
                    CheckBox3.Checked = False
                    CheckBox4.Checked = False
                End If
            Case Else
        End Select

    End Sub

    ''' <summary>
    ''' Click comes from the user's action, not from the Checked assignments in Load, and the box
    ''' has already toggled by then. So this note appears only when a user ticks launch bit 1 (PWM
    ''' output). It only warns and leaves the box ticked; the shared txt variable is overwritten
    ''' here.
    ''' </summary>
    Private Sub CheckBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.Click

        txt = UCase$(RTrim$(FunctionGroup(FGIndex).ConBlock(MCIndex).Constant(SelectedConstant).Name))
        If txt = "LAUNCH CONFIGURATION" Then
            If CheckBox1.Checked Then
                MsgBox("WARNING: The Idle Control Stepper and PWM modes must be disabled to use this function.", MsgBoxStyle.Exclamation, "Launch Configuration")
            End If
        End If
    End Sub

    ''' <summary>
    ''' The same pattern applies to nitrous bit 6 (spark ramp timers): a warning appears when the
    ''' user ticks it, and the box is left unchanged.
    ''' </summary>
    Private Sub CheckBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox6.Click
        txt = UCase$(RTrim$(FunctionGroup(FGIndex).ConBlock(MCIndex).Constant(SelectedConstant).Name))
        If txt = "NITROUS CONFIGURATION" Then
            If CheckBox6.Checked Then
                MsgBox("WARNING: Enabling this feature mandates you have valid slew numbers in all 8 stages", MsgBoxStyle.Exclamation, "Nitrous Configuration")
            End If
        End If
    End Sub
End Class
