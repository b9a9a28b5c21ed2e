''' <summary>
''' Runs a hardware output test screen. On load it calls SendCodeBytes and, only if
''' SendControlChr("^") returns True, writes a zero byte to PORT_04; however the form closes, "-" is
''' sent. Each output checkbox handler rebuilds the whole byte for its port from every checkbox that
''' shares that port, so toggling one output never clears another output's bit. Three timers repeat
''' pulse patterns for the injector, ignition and SO6 outputs while their boxes are checked. Every
''' write stages its bytes in DataBytes immediately before calling K0R_BlockWriteData, and the first
''' argument always matches the number of entries staged.
''' </summary>
Public Class frmSystemTest

    Private Const PORT_00 As Integer = 65280
    Private Const PORT_01 As Integer = 65281
    Private Const PORT_02 As Integer = 65282
    Private Const PORT_03 As Integer = 65283
    Private Const PORT_04 As Integer = 65284
    Private Const PORT_05 As Integer = 65285
    Private Const PORT_06 As Integer = 65286
    Private Const PORT_07 As Integer = 65287
    Private Const PORT_08 As Integer = 65288
    Private Const PORT_09 As Integer = 65289
    Private Const PORT_10 As Integer = 65290
    Private Const PORT_11 As Integer = 65291
    Private Const PORT_12 As Integer = 65292
    Private Const PORT_13 As Integer = 65293
    Private Const PORT_14 As Integer = 65294
    Private Const PORT_15 As Integer = 65295
    Private Const PTC0 As Integer = 0
    Private Const PTC1 As Integer = 8
    Private Const PTC2 As Integer = 16
    Private Const PTC3 As Integer = 24
    Private Const PTC4 As Integer = 32
    Private Const PTC5 As Integer = 40
    Private Const TDR02 As Integer = 65381
    Private Const TOE0 As Integer = 442
    Private Const TS0L As Integer = 434
    Private Const FG_XWE As Integer = 63424

    Private Sub frmSystemTest_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        'Initialise the code
        SendCodeBytes()
        'Disable the engine control
        If SendControlChr("^") Then
            ' The zero byte goes out only when SendControlChr reports True. If it returns False,
            ' PORT_04 is left as it was and the form still opens.
            DataBytes(0) = &H0
            K0R_BlockWriteData(1, PORT_04, 15)
        End If
    End Sub

    Private Sub frmSystemTest_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown

        Dim intKeyCode, intShift As Short

        intKeyCode = e.KeyCode
        intShift = e.KeyData \ &H10000

        'When display pages click on up or down arrow key
        Select Case intKeyCode

            Case 37 'Left Arrow
            Case 39 'Right Arrow
            Case 38 'Up Arrow
            Case 40 'Down Artow
            Case 9 'Tab
            Case 13 'Enter

            ' The command that restores engine control is sent when the form closes.
            Case 27 'Escape
                'Exit Form
                Me.Close()


        End Select

    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        ' Close raises FormClosed, so Cancel, Escape and the title-bar close box all send the same
        ' "-" command.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sending from FormClosed rather than from each exit path means no way of closing the form can
    ''' skip the command.
    ''' </summary>
    Private Sub frmSystemTest_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        'Send a "-" to enable control and terminate system test, however the form is closed
        SendControlChr("-")
    End Sub

    ''' <summary>
    ''' This handler also handles LO1 because the trans brake bit lives in PORT_13, which it writes
    ''' as well. Both port bytes are rebuilt from the current box states, so repeated writes carry
    ''' the same values.
    ''' </summary>
    Private Sub CB1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CB1.CheckedChanged, CB2.CheckedChanged, CB3.CheckedChanged, CB4.CheckedChanged, CB5.CheckedChanged, LO1.CheckedChanged
        'Set Shifter Outputs
        Dim Data As Byte

        'Shift Output 1
        If CB1.Checked Then Data = Data + &H10
        'Shift Output 2
        If CB2.Checked Then Data = Data + &H20
        'Shift Output 3
        If CB3.Checked Then Data = Data + &H40
        'Shift Output 4
        If CB4.Checked Then Data = Data + &H80

        'Water Injection shares PORT_09
        If WO1.Checked Then Data = Data + &H2

        ' The bits are distinct, so adding them acts as OR and cannot overflow a Byte. With CB1,
        ' CB3 and WO1 checked, Data is &H10 + &H40 + &H2 = &H52. With all five checked it is &HF2.
        DataBytes(0) = Data
        K0R_BlockWriteData(1, PORT_09, 15)

        ' Data must be cleared before reuse, or the PORT_09 bits would leak into the PORT_13 byte.
        Data = &H0
        'Trans brake
        If LO1.Checked Then Data = Data + &H1
        'Auxiliary 1 and 2 share PORT_13
        If SO1.Checked Then Data = Data + &H4
        If SO2.Checked Then Data = Data + &H8
        DataBytes(0) = Data
        K0R_BlockWriteData(1, PORT_13, 15)

    End Sub

    ''' <summary>
    ''' SO3 is folded in so that the chute release bit on PORT_03 keeps its state when a converter
    ''' box changes.
    ''' </summary>
    Private Sub CO1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CO1.CheckedChanged, CO2.CheckedChanged
        'Set Converter Outputs
        Dim Data As Byte

        'Converter 1
        If CO1.Checked Then Data = Data + &H10
        'Converter 2
        If CO2.Checked Then Data = Data + &H20
        'Chute Release shares PORT_03
        If SO3.Checked Then Data = Data + &H40

        DataBytes(0) = Data
        K0R_BlockWriteData(1, PORT_03, 15)

    End Sub

    ''' <summary>
    ''' WO1 is handled here rather than in the shifter handler, so changing it refreshes both
    ''' PORT_11 and PORT_09. The PORT_11 byte uses bits &amp;H4 to &amp;H80 and leaves the two
    ''' lowest bits clear.
    ''' </summary>
    Private Sub NO1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles NO1.CheckedChanged, NO2.CheckedChanged, NO3.CheckedChanged, NO4.CheckedChanged, NO5.CheckedChanged, NO6.CheckedChanged, WO1.CheckedChanged
        'Set Nitrous and Water Injector Outputs
        Dim Data As Byte

        'Nitrous Stage 1
        If NO1.Checked Then Data = Data + &H4
        'Nitrous Stage 2
        If NO2.Checked Then Data = Data + &H8
        'Nitrous Stage 3
        If NO3.Checked Then Data = Data + &H10
        'Nitrous Stage 4
        If NO4.Checked Then Data = Data + &H20
        'Nitrous Stage 5
        If NO5.Checked Then Data = Data + &H40
        'Nitrous Stage 6
        If NO6.Checked Then Data = Data + &H80

        DataBytes(0) = Data
        K0R_BlockWriteData(1, PORT_11, 15)

        ' The bits below must match CB1_CheckedChanged exactly. Otherwise the two handlers would
        ' write different values to PORT_09, depending on which box changed last.
        Data = &H0
        'Water Injection
        If WO1.Checked Then Data = Data + &H2
        'Shift Outputs 1 to 4 share PORT_09
        If CB1.Checked Then Data = Data + &H10
        If CB2.Checked Then Data = Data + &H20
        If CB3.Checked Then Data = Data + &H40
        If CB4.Checked Then Data = Data + &H80

        'Output to Port
        DataBytes(0) = Data
        K0R_BlockWriteData(1, PORT_09, 15)

    End Sub

    ''' <summary>
    ''' SO4 and SO5 are folded in so that the fuel pump and lambda heater bits on PORT_06 keep their
    ''' state. For example, PO2 and SO4 checked give &amp;H8 + &amp;H1 = &amp;H9.
    ''' </summary>
    Private Sub PO1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles PO1.CheckedChanged, PO2.CheckedChanged
        'Set Auto Purge Valve Outputs
        Dim Data As Byte

        'Purge Valve 1
        If PO1.Checked Then Data = Data + &H4
        'Purge Valve 2
        If PO2.Checked Then Data = Data + &H8
        'Fuel Pump and Lambda Heater share PORT_06
        If SO4.Checked Then Data = Data + &H1
        If SO5.Checked Then Data = Data + &H2

        DataBytes(0) = Data
        K0R_BlockWriteData(1, PORT_06, 15)

    End Sub

    ''' <summary>
    ''' Each checked injector gets two one-byte writes per tick, &amp;H20 then &amp;H1, to its own
    ''' address. Boxes are handled in order from IO1 to IO16, so when several are checked their
    ''' pulses go out one after another rather than together.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        'Pulse Injector Outputs
        If IO1.Checked Then
            DataBytes(0) = &H20
            ' The addresses follow a fixed table: IO1 to IO16 use 0, 2, 4, 8, 10, 12, 16, 18, 20,
            ' 24, 26, 28, 32, 34, 36 and 40, skipping every fourth step of two. A new injector box
            ' needs its own block with the matching address.
            K0R_BlockWriteData(1, 0, 7)
            DataBytes(0) = &H1
            K0R_BlockWriteData(1, 0, 7)
        End If
        If IO2.Checked Then
            DataBytes(0) = &H20
            K0R_BlockWriteData(1, 2, 7)
            DataBytes(0) = &H1
            K0R_BlockWriteData(1, 2, 7)
        End If
        If IO3.Checked Then
            DataBytes(0) = &H20
            K0R_BlockWriteData(1, 4, 7)
            DataBytes(0) = &H1
            K0R_BlockWriteData(1, 4, 7)
        End If
        If IO4.Checked Then
            DataBytes(0) = &H20
            K0R_BlockWriteData(1, 8, 7)
            DataBytes(0) = &H1
            K0R_BlockWriteData(1, 8, 7)
        End If
        If IO5.Checked Then
            DataBytes(0) = &H20
            K0R_BlockWriteData(1, 10, 7)
            DataBytes(0) = &H1
            K0R_BlockWriteData(1, 10, 7)
        End If
        If IO6.Checked Then
            DataBytes(0) = &H20
            K0R_BlockWriteData(1, 12, 7)
            DataBytes(0) = &H1
            K0R_BlockWriteData(1, 12, 7)
        End If
        If IO7.Checked Then
            DataBytes(0) = &H20
            K0R_BlockWriteData(1, 16, 7)
            DataBytes(0) = &H1
            K0R_BlockWriteData(1, 16, 7)
        End If
        If IO8.Checked Then
            DataBytes(0) = &H20
            K0R_BlockWriteData(1, 18, 7)
            DataBytes(0) = &H1
            K0R_BlockWriteData(1, 18, 7)
        End If
        If IO9.Checked Then
            DataBytes(0) = &H20
            K0R_BlockWriteData(1, 20, 7)
            DataBytes(0) = &H1
            K0R_BlockWriteData(1, 20, 7)
        End If
        If IO10.Checked Then
            DataBytes(0) = &H20
            K0R_BlockWriteData(1, 24, 7)
            DataBytes(0) = &H1
            K0R_BlockWriteData(1, 24, 7)
        End If
        If IO11.Checked Then
            DataBytes(0) = &H20
            K0R_BlockWriteData(1, 26, 7)
            DataBytes(0) = &H1
            K0R_BlockWriteData(1, 26, 7)
        End If
        If IO12.Checked Then
            DataBytes(0) = &H20
            K0R_BlockWriteData(1, 28, 7)
            DataBytes(0) = &H1
            K0R_BlockWriteData(1, 28, 7)
        End If
        If IO13.Checked Then
            DataBytes(0) = &H20
            K0R_BlockWriteData(1, 32, 7)
            DataBytes(0) = &H1
            K0R_BlockWriteData(1, 32, 7)
        End If
        If IO14.Checked Then
            DataBytes(0) = &H20
            K0R_BlockWriteData(1, 34, 7)
            DataBytes(0) = &H1
            K0R_BlockWriteData(1, 34, 7)
        End If
        If IO15.Checked Then
            DataBytes(0) = &H20
            K0R_BlockWriteData(1, 36, 7)
            DataBytes(0) = &H1
            K0R_BlockWriteData(1, 36, 7)
        End If
        If IO16.Checked Then
            DataBytes(0) = &H20
            K0R_BlockWriteData(1, 40, 7)
            DataBytes(0) = &H1
            K0R_BlockWriteData(1, 40, 7)
        End If
    End Sub

    ''' <summary>
    ''' This single handler for all five chassis boxes rewrites PORT_13, PORT_03 and PORT_06. Each
    ''' byte includes the bits owned by the other handlers on that port, so this code must stay in
    ''' step with CB1_CheckedChanged, CO1_CheckedChanged and PO1_CheckedChanged.
    ''' </summary>
    Private Sub SO1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles SO1.CheckedChanged, SO2.CheckedChanged, SO3.CheckedChanged, SO4.CheckedChanged, SO5.CheckedChanged
        'Set Chassis Outputs
        Dim Data As Byte

        'Auxiliary 1
        If SO1.Checked Then Data = Data + &H4
        'Auxiliary 2
        If SO2.Checked Then Data = Data + &H8
        'Trans brake shares PORT_13
        If LO1.Checked Then Data = Data + &H1

        DataBytes(0) = Data
        K0R_BlockWriteData(1, PORT_13, 15)

        ' Cleared so that the PORT_13 bits do not carry into the PORT_03 byte.
        Data = &H0
        'Chute Release
        If SO3.Checked Then Data = Data + &H40
        'Converters 1 and 2 share PORT_03
        If CO1.Checked Then Data = Data + &H10
        If CO2.Checked Then Data = Data + &H20

        DataBytes(0) = Data
        K0R_BlockWriteData(1, PORT_03, 15)

        ' Cleared again before the PORT_06 byte is built; for example, SO5 and PO1 checked give
        ' &H2 + &H4 = &H6.
        Data = &H0
        'Fuel Pump
        If SO4.Checked Then Data = Data + &H1
        'Lambda Heater
        If SO5.Checked Then Data = Data + &H2
        'Purge Valves 1 and 2 share PORT_06
        If PO1.Checked Then Data = Data + &H4
        If PO2.Checked Then Data = Data + &H8

        DataBytes(0) = Data
        K0R_BlockWriteData(1, PORT_06, 15)

    End Sub

    ''' <summary>
    ''' Data holds only the PORT_03 bits owned by other boxes. Any pulse is added on top of them, so
    ''' ignition testing never switches the converters or the chute release off.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer2.Tick
        'Pulse Ignitions outputs
        Dim Data As Byte

        'Converters 1 and 2 and Chute Release share PORT_03, so each write keeps them
        If CO1.Checked Then Data = Data + &H10
        If CO2.Checked Then Data = Data + &H20
        If SO3.Checked Then Data = Data + &H40

        ' G01 writes the held bits alone and adds no pulse bit of its own.
        If G01.Checked Then
            DataBytes(0) = Data
            ' This repeats every 120 ms while checked.
            K0R_BlockWriteData(1, PORT_03, 15)
        End If
        ' Sending the held bits, then with &H4, then without pulses bit &H4 high after each tick.
        If GO9.Checked Then
            DataBytes(0) = Data
            K0R_BlockWriteData(1, PORT_03, 15)
            ' Data is at most &H70, so adding &H4 sets that bit without carrying into the others.
            ' With only CO1 checked, the three writes are &H10, &H14 and &H10.
            DataBytes(0) = Data + &H4
            K0R_BlockWriteData(1, PORT_03, 15)
            DataBytes(0) = Data
            K0R_BlockWriteData(1, PORT_03, 15)
        End If

    End Sub

    ''' <summary>
    ''' Only the low four bits are used. The byte is built from scratch on each change, so it always
    ''' reflects all four boxes; for example, chkOut2 and chkOut4 give &amp;H2 + &amp;H8 = &amp;HA.
    ''' This write goes to FG_XWE with 0 as the third argument, unlike the port writes.
    ''' </summary>
    Private Sub chkOut1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkOut1.CheckedChanged, chkOut2.CheckedChanged, chkOut3.CheckedChanged, chkOut4.CheckedChanged
        'Set expansion outputs
        Dim Data As Byte

        'digital output 1
        If chkOut1.Checked Then Data = Data + &H1
        'digital output 2
        If chkOut2.Checked Then Data = Data + &H2
        'digital output 3
        If chkOut3.Checked Then Data = Data + &H4
        'digital output 4
        If chkOut4.Checked Then Data = Data + &H8

        'Output to Port
        DataBytes(0) = Data
        K0R_BlockWriteData(1, FG_XWE, 0)
    End Sub

    ''' <summary>
    ''' While SO6 is checked, the two-byte pattern &amp;H0, &amp;H32 is re-sent to address 20 on
    ''' every tick. The first argument is 2 because two DataBytes entries are staged.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer3.Tick
        If SO6.Checked Then
            'PWM on when checked
            DataBytes(0) = &H0
            DataBytes(1) = &H32
            K0R_BlockWriteData(2, 20, 7)
        End If
    End Sub

    ''' <summary>
    ''' Only unchecking is acted on here; checking SO6 writes nothing until Timer3's next tick.
    ''' Unchecking sends &amp;H0, &amp;H1 to the same address, replacing the &amp;H32 pattern.
    ''' </summary>
    Private Sub SO6_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles SO6.CheckedChanged
        If SO6.Checked = False Then
            'Turn off PWM output
            DataBytes(0) = &H0
            DataBytes(1) = &H1
            K0R_BlockWriteData(2, 20, 7)
        End If
    End Sub

End Class
