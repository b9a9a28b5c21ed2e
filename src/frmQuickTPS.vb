' Edits two numbers held in shared variables: on load the text boxes show NumericValue and
' NumericValue2, and the caption comes from NumericText. OK parses both boxes back and sets
' ReturnValue True, while Cancel or Escape sets it False. While the checkbox is unchecked, the
' timer overwrites the first box with a voltage taken from ChannelData(1), so that value follows
' the live reading.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms

Friend Class frmQuickTPS
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds the timer's latest reading, first as a character code, then as volts.
    ''' </summary>
    Dim BV As Single

    Private Sub Check1_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check1.CheckStateChanged
        If Check1.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' Checking the box stops the timer updates and lets the user type the first value.
            txtDataIn0.Enabled = True
        Else
            txtDataIn0.Enabled = False
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        ReturnValue = False
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        ' Val returns 0 for text that does not begin with a number.
        NumericValue = Val(txtDataIn0.Text)
        NumericValue2 = Val(txtDataIn1.Text)
        ReturnValue = True
        Me.Close()
    End Sub

    Private Sub frmQuickTPS_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Left

            Case System.Windows.Forms.Keys.Right

            Case System.Windows.Forms.Keys.Up

            Case System.Windows.Forms.Keys.Down
            Case System.Windows.Forms.Keys.Tab

            Case System.Windows.Forms.Keys.Return

            Case System.Windows.Forms.Keys.Escape

                ' Escape cancels the dialog, and the other listed keys do nothing.
                cmdCancel.PerformClick()
        End Select
    End Sub

    Private Sub frmQuickTPS_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        txtDataIn0.Text = LTrim(FormatDecimal(NumericValue))
        txtDataIn1.Text = LTrim(FormatDecimal(NumericValue2))
        Me.Text = NumericText
    End Sub

    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        ' Takes the character code of the fourth character of ChannelData(1).
        BV = Asc(Mid(ChannelData(1), 4, 1))
        ' Example: 128 / 256 * 5 gives 2.5 volts, and 255 gives about 4.98, so 5 is never reached.
        BV = ((BV) / 256) * 5 'transform 8bit integer into volts (0-5)
        If Check1.CheckState = System.Windows.Forms.CheckState.Unchecked Then  'user determines if ADC calibration is done manually
            txtDataIn0.Text = FormatDecimal(BV)
        End If

    End Sub


    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub
End Class
